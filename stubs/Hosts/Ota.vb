' Stand-in for the channel manager's OTA endpoint (OpenTravel XML posted by Simply Hotel 2's Mdl_Channelmanager), port 5620.
' Per property (POS/Source/RequestorID@ID) in <data>/ota/<property>/: hotel.xml, put there by the tester, e.g.
'   <Hotel Name="Hotel Demo" Firma="Hotel Demo GmbH" Strasse="Hauptstraße 1" PLZ="1010" Ort="Wien" LandCode="AT" Land="Österreich">
'     <Zimmertyp Code="DZ" Anzahl="7" Name="Doppelzimmer"/></Hotel>
' (a property without it is unknown); reservierungen/*.xml, one OTA HotelReservation each, put there by the tester
' (ResStatus="Cancelled" cancels; a changed file is handed out again); and what the server stores itself:
' verfuegbarkeit.txt and preise.txt (date;room type;value), geliefert.txt (handed-out reservations), pms.txt.

Partial Module Mdl_Hosts
    Private ReadOnly OTANs As XNamespace = "http://www.opentravel.org/OTA/2003/05"

    Private Sub ChannelManager(ByVal ctx As HttpListenerContext)
        Dim inhalt = New StreamReader(ctx.Request.InputStream, System.Text.Encoding.UTF8).ReadToEnd()
        Dim antwort = OTAAntwort(inhalt).ToString(SaveOptions.DisableFormatting).Replace("<Success />", "<Success/>")
        Antworte(ctx, 200, "text/xml; charset=utf-8", antwort)
    End Sub

    Private Function OTAAntwort(ByVal inhalt As String) As XElement
        Dim anfrage As XElement
        Try
            anfrage = XElement.Parse(inhalt)
        Catch ex As Xml.XmlException
            Return OTAFehler("OTA_ErrorRS", "7", "450", "Anfrage ist kein gültiges XML: " & ex.Message)
        End Try
        Dim name = anfrage.Name.LocalName
        If Not name.StartsWith("OTA_") OrElse Not name.EndsWith("RQ") Then Return OTAFehler("OTA_ErrorRS", "7", "450", "Keine OTA-Anfrage: " & name)
        Dim rs = If(name = "OTA_ReadRQ", "OTA_ResRetrieveRS", name.Substring(0, name.Length - 2) & "RS")

        Dim requestor = OTAErstes(anfrage, "RequestorID")
        Dim hotelCode = OTAAttribut(requestor, "ID")
        Dim ordner = Path.Combine(Datenordner, "ota", OTADateiname(hotelCode))
        Dim hotelDatei = Path.Combine(ordner, "hotel.xml")
        If OTADateiname(hotelCode) = "" OrElse Not File.Exists(hotelDatei) Then Return OTAFehler(rs, "6", "392", "Unbekannte Property-ID: " & hotelCode)
        Dim hotel = XElement.Load(hotelDatei)
        Dim pms = OTAErstes(requestor, "CompanyName")
        If pms IsNot Nothing Then File.WriteAllText(Path.Combine(ordner, "pms.txt"), pms.Value)

        Try
            Select Case name
                Case "OTA_PingRQ"
                    Return OTAErfolg(rs, New XElement(OTANs + "EchoData", OTAErstes(anfrage, "EchoData")?.Value))
                Case "OTA_HotelSearchRQ"
                    Return OTAErfolg(rs, New XElement(OTANs + "Properties", New XElement(OTANs + "Property",
                        New XAttribute("HotelCode", hotelCode), New XAttribute("HotelName", hotel.@Name & ""))))
                Case "OTA_HotelDescriptiveInfoRQ"
                    Return OTAErfolg(rs, OTABeschreibung(hotel, hotelCode, ordner))
                Case "OTA_HotelInvCountNotifRQ"
                    Return OTASpeichere(rs, hotel, ordner, "verfuegbarkeit.txt", anfrage, "Inventory", "InvCount", "Count")
                Case "OTA_HotelRateAmountNotifRQ"
                    Return OTASpeichere(rs, hotel, ordner, "preise.txt", anfrage, "RateAmountMessage", "BaseByGuestAmt", "AmountAfterTax")
                Case "OTA_HotelAvailRQ"
                    ' The stub reads only the first StayDateRange in the request and answers for
                    ' that one stay. The OTA specification lets an OTA_HotelAvailRQ carry several
                    ' AvailRequestSegments; any further segments, and any guest counts, are
                    ' ignored here.
                    Return OTAVerfuegbarkeit(rs, hotel, ordner, anfrage)
                Case "OTA_ReadRQ"
                    ' Only the SelectionType attribute is read, and only the value "All" changes
                    ' the result. Every other OTA_ReadRQ filter, such as a date range, has no
                    ' effect in this stub. Without "All", the reply lists every reservation file
                    ' whose name and content have not yet been noted as handed out.
                    Dim alle = OTAAttribut(OTAErstes(anfrage, "SelectionCriteria"), "SelectionType") = "All"
                    Return OTAErfolg(rs, New XElement(OTANs + "ReservationsList", OTAReservierungen(ordner, alle)))
                Case "OTA_CancelRQ"
                    ' The stub ignores the CancelType attribute that the OTA specification defines
                    ' for OTA_CancelRQ. Every request that names a known, not yet cancelled
                    ' reservation therefore cancels it at once. A request that only asks to
                    ' initiate a cancellation would also cancel it for good.
                    Return OTAStorno(rs, ordner, anfrage)
                Case Else
                    Return OTAFehler(rs, "2", "450", "Nachricht wird nicht unterstützt: " & name)
            End Select
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentNullException OrElse TypeOf ex Is NullReferenceException
            Return OTAFehler(rs, "10", "321", "Ungültiger oder fehlender Wert: " & ex.Message)
        End Try
    End Function

    Private Function OTAKopf(ByVal rs As String) As XElement
        Return New XElement(OTANs + rs, New XAttribute("TimeStamp", Date.Now.ToString("yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture)), New XAttribute("Version", "1.0"))
    End Function

    Private Function OTAErfolg(ByVal rs As String, ByVal ParamArray inhalt() As Object) As XElement
        Dim antwort = OTAKopf(rs)
        antwort.Add(New XElement(OTANs + "Success"), inhalt)
        Return antwort
    End Function

    Private Function OTAFehler(ByVal rs As String, ByVal typ As String, ByVal code As String, ByVal text As String) As XElement
        Dim antwort = OTAKopf(rs)
        antwort.Add(New XElement(OTANs + "Errors", New XElement(OTANs + "Error", New XAttribute("Type", typ), New XAttribute("Code", code),
                                                                 New XAttribute("Status", "NotProcessed"), New XAttribute("ShortText", text), text)))
        Return antwort
    End Function

    ' The parts of the descriptive info that a PMS reads: name, company, the PMS last seen, room types, address.
    Private Function OTABeschreibung(ByVal hotel As XElement, ByVal hotelCode As String, ByVal ordner As String) As XElement
        Dim pmsDatei = Path.Combine(ordner, "pms.txt")
        Return New XElement(OTANs + "HotelDescriptiveContents", New XElement(OTANs + "HotelDescriptiveContent",
            New XAttribute("HotelCode", hotelCode), New XAttribute("HotelName", hotel.@Name & ""),
            New XElement(OTANs + "HotelInfo", New XElement(OTANs + "HotelName", hotel.@Name & ""),
                New XElement(OTANs + "Descriptions", New XElement(OTANs + "Description", New XAttribute("CreatorID", "42"),
                    New XAttribute("SystemName", If(File.Exists(pmsDatei), File.ReadAllText(pmsDatei), ""))))),
            New XElement(OTANs + "FacilityInfo", New XElement(OTANs + "GuestRooms",
                hotel.Elements("Zimmertyp").Select(Function(z) New XElement(OTANs + "GuestRoom",
                    New XAttribute("Code", z.@Code & ""), New XAttribute("Quantity", z.@Anzahl & ""), New XAttribute("RoomTypeName", z.@Name & ""))))),
            New XElement(OTANs + "ContactInfos", New XElement(OTANs + "ContactInfo",
                New XElement(OTANs + "Addresses", New XElement(OTANs + "Address",
                    New XElement(OTANs + "StreetNmbr", hotel.@Strasse & ""), New XElement(OTANs + "CityName", hotel.@Ort & ""),
                    New XElement(OTANs + "PostalCode", hotel.@PLZ & ""),
                    New XElement(OTANs + "CountryName", New XAttribute("Code", hotel.@LandCode & ""), hotel.@Land & ""))),
                New XElement(OTANs + "CompanyName", New XAttribute("CompanyShortName", hotel.@Firma & ""), hotel.@Firma & "")))))
    End Function

    ' Inventory counts or rates: each element (Inventory / RateAmountMessage) names a date range and a room
    ' type of the hotel; its value is stored for every day of the range. Nothing is stored if one is invalid.
    Private Function OTASpeichere(ByVal rs As String, ByVal hotel As XElement, ByVal ordner As String, ByVal datei As String,
                                 ByVal anfrage As XElement, ByVal eintrag As String, ByVal wertElement As String, ByVal wertAttribut As String) As XElement
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim typen = hotel.Elements("Zimmertyp").Select(Function(z) z.@Code).ToList()
        Dim werte = OTALadeTage(Path.Combine(ordner, datei))
        Dim anzahl = 0
        For Each e In OTASuche(anfrage, eintrag)
            Dim steuerung = OTAErstes(e, "StatusApplicationControl")
            Dim typ = OTAAttribut(steuerung, "InvTypeCode")
            If Not typen.Contains(typ) Then Return OTAFehler(rs, "3", "402", "Unbekannter Zimmertyp: " & typ)
            Dim von = Date.ParseExact(steuerung.@Start, "yyyy-MM-dd", inv)
            Dim bis = Date.ParseExact(steuerung.@End, "yyyy-MM-dd", inv)
            ' Only the first value element in each entry is taken, with the given attribute. In
            ' the OTA specification, a rate entry may hold several BaseByGuestAmt elements, one
            ' per number of guests. An inventory entry may hold several InvCount elements with
            ' different CountType values. This stub ignores all but the first and does not look at
            ' NumberOfGuests or CountType.
            Dim wert = Decimal.Parse(OTAErstes(e, wertElement).Attribute(wertAttribut).Value, inv)
            If bis < von OrElse wert < 0 Then Return OTAFehler(rs, "3", "450", "Ungültiger Zeitraum oder Wert für " & typ)
            Dim tag = von
            Do While tag <= bis
                werte(tag.ToString("yyyy-MM-dd") & ";" & typ) = wert.ToString(inv)
                tag = tag.AddDays(1)
                anzahl += 1
            Loop
        Next
        File.WriteAllLines(Path.Combine(ordner, datei), werte.OrderBy(Function(w) w.Key).Select(Function(w) w.Key & ";" & w.Value))
        Console.WriteLine("OTA " & datei & ": " & anzahl & " Tageswerte gespeichert")
        Return OTAErfolg(rs)
    End Function

    Private Function OTALadeTage(ByVal datei As String) As Dictionary(Of String, String)
        Dim werte As New Dictionary(Of String, String)
        If File.Exists(datei) Then
            For Each zeile In File.ReadAllLines(datei)
                Dim teile = zeile.Split(";"c)
                If teile.Length = 3 Then werte(teile(0) & ";" & teile(1)) = teile(2)
            Next
        End If
        Return werte
    End Function

    ' Per room type: the fewest rooms uploaded for the nights of the stay, and the sum of the uploaded rates.
    Private Function OTAVerfuegbarkeit(ByVal rs As String, ByVal hotel As XElement, ByVal ordner As String, ByVal anfrage As XElement) As XElement
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim zeitraum = OTAErstes(anfrage, "StayDateRange")
        If zeitraum Is Nothing Then Return OTAFehler(rs, "10", "321", "StayDateRange fehlt")
        Dim von = Date.ParseExact(zeitraum.@Start, "yyyy-MM-dd", inv)
        Dim bis = Date.ParseExact(zeitraum.@End, "yyyy-MM-dd", inv)
        If bis <= von Then Return OTAFehler(rs, "3", "450", "Ungültiger Zeitraum")
        Dim zimmer = OTALadeTage(Path.Combine(ordner, "verfuegbarkeit.txt"))
        Dim preise = OTALadeTage(Path.Combine(ordner, "preise.txt"))
        Dim aufenthalte As New XElement(OTANs + "RoomStays")
        For Each typ In hotel.Elements("Zimmertyp").Select(Function(z) z.@Code)
            Dim frei = Integer.MaxValue
            Dim summe As Decimal = 0
            Dim mitPreis = True
            Dim tag = von
            Do While tag < bis
                Dim schluessel = tag.ToString("yyyy-MM-dd") & ";" & typ
                frei = Math.Min(frei, If(zimmer.ContainsKey(schluessel), CInt(zimmer(schluessel)), 0))
                If preise.ContainsKey(schluessel) Then summe += Decimal.Parse(preise(schluessel), inv) Else mitPreis = False
                tag = tag.AddDays(1)
            Loop
            Dim aufenthalt As New XElement(OTANs + "RoomStay",
                New XElement(OTANs + "RoomTypes", New XElement(OTANs + "RoomType", New XAttribute("RoomTypeCode", typ), New XAttribute("NumberOfUnits", frei))),
                New XElement(OTANs + "TimeSpan", New XAttribute("Start", zeitraum.@Start), New XAttribute("End", zeitraum.@End)))
            If mitPreis Then aufenthalt.Add(New XElement(OTANs + "Total", New XAttribute("AmountAfterTax", summe.ToString("0.00", inv))))
            aufenthalte.Add(aufenthalt)
        Next
        Return OTAErfolg(rs, aufenthalte)
    End Function

    ' The reservations in reservierungen/ (by file name); without "All" only those not handed out in this
    ' version. Each one handed out is noted in geliefert.txt as file name and content hash.
    Private Function OTAReservierungen(ByVal ordner As String, ByVal alle As Boolean) As List(Of XElement)
        Dim liste As New List(Of XElement)
        Dim resOrdner = Path.Combine(ordner, "reservierungen")
        If Not Directory.Exists(resOrdner) Then Return liste
        Dim geliefertDatei = Path.Combine(ordner, "geliefert.txt")
        Dim geliefert As New HashSet(Of String)(If(File.Exists(geliefertDatei), File.ReadAllLines(geliefertDatei), New String() {}))
        For Each datei In Directory.GetFiles(resOrdner, "*.xml").OrderBy(Function(d) d)
            Dim kennung = Path.GetFileName(datei) & ";" & OTAHash(File.ReadAllBytes(datei))
            If Not alle AndAlso geliefert.Contains(kennung) Then Continue For
            Dim reservierung As XElement
            Try
                reservierung = XElement.Load(datei)
            Catch ex As Xml.XmlException
                Console.WriteLine("OTA: " & datei & " ist kein gültiges XML: " & ex.Message)
                Continue For
            End Try
            reservierung.DescendantsAndSelf().Attributes().Where(Function(a) a.IsNamespaceDeclaration).Remove()
            For Each e In reservierung.DescendantsAndSelf()
                e.Name = OTANs + e.Name.LocalName
            Next
            liste.Add(reservierung)
            If geliefert.Add(kennung) Then File.AppendAllText(geliefertDatei, kennung & vbLf)
        Next
        Return liste
    End Function

    ' The hotel's cancellation of a reservation: it is marked Cancelled with the reason, and so handed out again.
    Private Function OTAStorno(ByVal rs As String, ByVal ordner As String, ByVal anfrage As XElement) As XElement
        Dim id = OTAAttribut(OTAErstes(anfrage, "UniqueID"), "ID")
        Dim resOrdner = Path.Combine(ordner, "reservierungen")
        If id <> "" AndAlso Directory.Exists(resOrdner) Then
            For Each datei In Directory.GetFiles(resOrdner, "*.xml")
                Dim reservierung As XElement
                Try
                    reservierung = XElement.Load(datei)
                Catch ex As Xml.XmlException
                    Continue For
                End Try
                If OTAAttribut(OTAErstes(reservierung, "UniqueID"), "ID") <> id Then Continue For
                If (reservierung.@ResStatus & "").StartsWith("Cancel") Then Return OTAFehler(rs, "3", "95", "Reservierung bereits storniert: " & id)
                reservierung.SetAttributeValue("ResStatus", "Cancelled")
                Dim grund = OTAErstes(anfrage, "Reasons")
                If grund IsNot Nothing Then reservierung.Add(grund)
                reservierung.Save(datei)
                Dim antwort = OTAErfolg(rs, New XElement(OTANs + "UniqueID", New XAttribute("Type", "14"), New XAttribute("ID", id)))
                antwort.SetAttributeValue("Status", "Cancelled")
                Return antwort
            Next
        End If
        Return OTAFehler(rs, "3", "245", "Reservierung nicht gefunden: " & id)
    End Function

    Private Function OTASuche(ByVal e As XElement, ByVal name As String) As IEnumerable(Of XElement)
        Return e.Descendants().Where(Function(x) x.Name.LocalName = name)
    End Function

    Private Function OTAErstes(ByVal e As XElement, ByVal name As String) As XElement
        If e Is Nothing Then Return Nothing
        Return OTASuche(e, name).FirstOrDefault()
    End Function

    Private Function OTAAttribut(ByVal e As XElement, ByVal name As String) As String
        If e Is Nothing OrElse e.Attribute(name) Is Nothing Then Return ""
        Return e.Attribute(name).Value
    End Function

    Private Function OTADateiname(ByVal text As String) As String
        Return String.Concat(If(text, "").Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "-"c))
    End Function

    Private Function OTAHash(ByVal daten As Byte()) As String
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            Return BitConverter.ToString(sha.ComputeHash(daten)).Replace("-", "")
        End Using
    End Function
End Module
