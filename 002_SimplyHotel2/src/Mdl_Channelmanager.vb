''' <summary>
''' Builds OpenTravel request messages, posts them to the channel manager over HTTP and turns the
''' replies into local bookings. Each public message function builds only its payload, wraps it with
''' OTANachricht and sends it through SendeAnCM, which returns the reply text or an error text and
''' can log both. The inventory and rate notifications read the module-wide ZimmerFreiArray and
''' ZimmerFreiArrayEndPreis, which GetFreieZimmerInZeitaum fills, and merge runs of equal days with
''' Zeitraeume. NeueReservierungAuswerten first fills CMRes from a reservation reply and only then
''' passes each entry to VerarbeiteCMEintrag, which books it with LegeBuchungAn or cancels it with
''' StorniereBuchung.
''' </summary>
Module Mdl_Channelmanager

    ' OpenTravel (OTA) XML messages, posted to My.Settings.CM_ServerURL for the property CM_PropertyID.
    ' Every function returns the reply text. A reply that never arrived is returned as a text with
    ' "Error" and "NotProcessed", so the callers' checks treat it as a failure.

    Private ReadOnly OTA As XNamespace = "http://www.opentravel.org/OTA/2003/05"
    ''' <summary>
    ''' Dates and amounts are formatted with the invariant culture, so a price of 12.5 goes out as
    ''' "12.50" and never as "12,50", whatever the machine's regional settings are.
    ''' </summary>
    Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

#Region "Nachrichten"

    ''' <summary>
    ''' The echo text is sent as EchoData, which makes this a quick connectivity check that needs no
    ''' hotel data.
    ''' </summary>
    Function Modul_OTA_PingRQ(EchoText As String) As String
        Return SendeAnCM(OTANachricht("OTA_PingRQ", New XElement(OTA + "EchoData", EchoText)))
    End Function

    Function Modul_OTA_HotelSearchRQ() As String
        Return SendeAnCM(OTANachricht("OTA_HotelSearchRQ",
            New XElement(OTA + "Criteria", New XElement(OTA + "Criterion", HotelRef()))))
    End Function

    ''' <summary>
    ''' Asks for room availability for a single night, from today to tomorrow, with both dates
    ''' written as yyyy-MM-dd.
    ''' </summary>
    Function Modul_OTA_HotelAvailRQ() As String
        Return SendeAnCM(OTANachricht("OTA_HotelAvailRQ",
            New XElement(OTA + "AvailRequestSegments", New XElement(OTA + "AvailRequestSegment", New XAttribute("AvailReqType", "Room"),
                New XElement(OTA + "StayDateRange", New XAttribute("Start", Today.ToString("yyyy-MM-dd", Inv)), New XAttribute("End", Today.AddDays(1).ToString("yyyy-MM-dd", Inv))),
                New XElement(OTA + "HotelSearchCriteria", New XElement(OTA + "Criterion", HotelRef()))))))
    End Function

    Function Modul_OTA_HotelDescriptiveInfoRQ() As String
        Return SendeAnCM(OTANachricht("OTA_HotelDescriptiveInfoRQ",
            New XElement(OTA + "HotelDescriptiveInfos", New XElement(OTA + "HotelDescriptiveInfo", New XAttribute("HotelCode", My.Settings.CM_PropertyID)))))
    End Function

    ''' <summary>
    ''' AlleBuchungen: every reservation the channel manager holds; otherwise only those not yet
    ''' delivered.
    ''' </summary>
    Function Modul_OTA_ReadRQ(AlleBuchungen As Boolean) As String
        ' Only the SelectionType attribute differs between the two modes: "All" or "Undelivered".
        Return SendeAnCM(OTANachricht("OTA_ReadRQ",
            New XElement(OTA + "ReadRequests", New XElement(OTA + "HotelReadRequest", New XAttribute("HotelCode", My.Settings.CM_PropertyID),
                New XElement(OTA + "SelectionCriteria", New XAttribute("SelectionType", If(AlleBuchungen, "All", "Undelivered")))))))
    End Function

    ''' <summary>
    ''' The reservation is identified by its ID with a fixed Type of "14". The reason carries Typ as
    ''' an attribute and Grund as its text.
    ''' </summary>
    Function Modul_OTA_CancelRQ(UniqueID As String, Grund As String, Typ As String) As String
        Return SendeAnCM(OTANachricht("OTA_CancelRQ",
            New XElement(OTA + "UniqueID", New XAttribute("Type", "14"), New XAttribute("ID", UniqueID)),
            New XElement(OTA + "Reasons", New XElement(OTA + "Reason", New XAttribute("Type", Typ), Grund))))
    End Function

    ''' <summary>
    ''' Free rooms per category and day from ZimmerFreiArray (GetFreieZimmerInZeitaum); days with the
    ''' same count are sent as one range.
    ''' </summary>
    Function Modul_OTA_HotelInvCountNotifRQ() As String
        ' The free-room table is computed only while its first date cell is still empty; otherwise
        ' the range from the last call is reused as it stands, whatever its length. Here the range
        ' is 367 days (t = 0 to 366), with the reductions applied.
        If ZimmerFreiArray(0, 0) = "" Then GetFreieZimmerInZeitaum(Now, Now.AddDays(366), True)
        Dim Inventare As New XElement(OTA + "Inventories", New XAttribute("HotelCode", My.Settings.CM_PropertyID))
        ' Row 0 of ZimmerFreiArray holds the dates, so categories start at 1. A category with no
        ' InventoryCode is never sent.
        For k = 1 To ZimmerFreiArray.GetUpperBound(0)
            If Kategorien(k).InventoryCode = "" Then Continue For
            ' Each run of consecutive days with the same free count becomes one Inventory element,
            ' with Start and End taken from the date row.
            For Each Abschnitt In Zeitraeume(k, False)
                Inventare.Add(New XElement(OTA + "Inventory",
                    New XElement(OTA + "StatusApplicationControl", New XAttribute("Start", Abschnitt.Item1), New XAttribute("End", Abschnitt.Item2), New XAttribute("InvTypeCode", Kategorien(k).InventoryCode)),
                    New XElement(OTA + "InvCounts", New XElement(OTA + "InvCount", New XAttribute("CountType", "2"), New XAttribute("Count", Abschnitt.Item3)))))
            Next
        Next
        Return SendeAnCM(OTANachricht("OTA_HotelInvCountNotifRQ", Inventare))
    End Function

    ''' <summary>
    ''' Prices per category and day from ZimmerFreiArrayEndPreis; per-person prices go out for one guest.
    ''' </summary>
    Function Modul_OTA_HotelRateAmountNotifRQ() As String
        ' The table is filled for 733 days only when it is empty. If the inventory message already
        ' filled it, that shorter range is reused.
        If ZimmerFreiArray(0, 0) = "" Then GetFreieZimmerInZeitaum(Now, Now.AddDays(732), True)
        Dim Nachrichten As New XElement(OTA + "RateAmountMessages", New XAttribute("HotelCode", My.Settings.CM_PropertyID))
        For k = 1 To ZimmerFreiArray.GetUpperBound(0)
            If Kategorien(k).InventoryCode = "" Then Continue For
            ' Prices are grouped by their "0.00" text, so days whose prices differ by less than a
            ' cent fall into one range.
            For Each Abschnitt In Zeitraeume(k, True)
                ' Appending "" to the currency code turns a missing code into an empty attribute
                ' value instead of Nothing.
                Dim Betrag As New XElement(OTA + "BaseByGuestAmt", New XAttribute("AmountAfterTax", Abschnitt.Item3), New XAttribute("CurrencyCode", Firmendaten(1).WaehrungsKuerzelHauptwaehrung & ""))
                ' For per-person categories, NumberOfGuests="1" marks the amount as the price for
                ' one guest.
                If Kategorien(k).PreiseGeltenProPerson Then Betrag.Add(New XAttribute("NumberOfGuests", "1"))
                Nachrichten.Add(New XElement(OTA + "RateAmountMessage",
                    New XElement(OTA + "StatusApplicationControl", New XAttribute("Start", Abschnitt.Item1), New XAttribute("End", Abschnitt.Item2), New XAttribute("InvTypeCode", Kategorien(k).InventoryCode)),
                    New XElement(OTA + "Rates", New XElement(OTA + "Rate", New XElement(OTA + "BaseByGuestAmts", Betrag)))))
            Next
        Next
        Return SendeAnCM(OTANachricht("OTA_HotelRateAmountNotifRQ", Nachrichten))
    End Function

    ''' <summary>
    ''' The texts of the Error elements of an OTA reply; a reply without them is returned as it is.
    ''' </summary>
    Function ErrorMeldungVorhanden(Antwort As String) As String
        ' Every element named Error is collected, at any depth and in any namespace. Its text is
        ' used, or else its ShortText attribute, and the code is added when present. Example:
        ' <Error Code="E1">Bad dates</Error> gives "Bad dates (Code E1)". Several messages are
        ' joined by line breaks.
        Try
            Dim Meldungen As New List(Of String)
            For Each Fehler In Suche(XElement.Parse(Antwort), "Error")
                Dim Meldung As String = If(Fehler.Value <> "", Fehler.Value, Fehler.@ShortText)
                If Fehler.@Code <> "" Then Meldung &= " (Code " & Fehler.@Code & ")"
                Meldungen.Add(Meldung)
            Next
            If Meldungen.Count > 0 Then Return String.Join(vbNewLine, Meldungen)
        Catch ex As Xml.XmlException
        End Try
        ' A reply that is not XML, such as the error text from SendeAnCM, raises XmlException and
        ' is returned unchanged. So is XML without Error elements.
        Return Antwort
    End Function

    ''' <summary>
    ''' Every message gets a new GUID as EchoToken, the local time without a zone as TimeStamp, and
    ''' a POS block that identifies the requestor by the property ID and the program version. Inhalt
    ''' is appended as the payload children after POS.
    ''' </summary>
    Private Function OTANachricht(Name As String, ParamArray Inhalt() As Object) As XElement
        Return New XElement(OTA + Name,
            New XAttribute("EchoToken", Guid.NewGuid.ToString),
            New XAttribute("TimeStamp", Now.ToString("yyyy-MM-ddTHH:mm:ss", Inv)),
            New XAttribute("Version", "1.0"),
            New XElement(OTA + "POS", New XElement(OTA + "Source",
                New XElement(OTA + "RequestorID", New XAttribute("ID", My.Settings.CM_PropertyID), New XAttribute("Type", "10"),
                    New XElement(OTA + "CompanyName", "Simply Hotel 2 " & VariableProduktVersion)))),
            Inhalt)
    End Function

    Private Function HotelRef() As XElement
        Return New XElement(OTA + "HotelRef", New XAttribute("HotelCode", My.Settings.CM_PropertyID))
    End Function

    ''' <summary>
    ''' Missing settings give an error text at once, without any network call and without logging.
    ''' Every failure text contains "Error" and "NotProcessed", as the module comment requires.
    ''' </summary>
    Private Function SendeAnCM(Anfrage As XElement) As String
        If My.Settings.CM_ServerURL = "" Then Return "Keine Channel Manager Adresse (CM_ServerURL) eingestellt (Error: NotProcessed)"
        If My.Settings.CM_PropertyID = "" Then Return "Property-ID nicht angegeben (Error: NotProcessed)"
        Dim Antwort As String
        Try
            ' The XML declaration is prepended by hand, and ContentLength below is set from the
            ' byte count of this array, so the header always matches the bytes written.
            Dim Daten() As Byte = StrToByteArray("<?xml version=""1.0"" encoding=""utf-8""?>" & Anfrage.ToString(SaveOptions.DisableFormatting))
            Dim Verbindung = CType(Net.WebRequest.Create(My.Settings.CM_ServerURL), Net.HttpWebRequest)
            Verbindung.Method = "POST"
            Verbindung.ContentType = "text/xml; charset=utf-8"
            ' The 30000 ms timeout covers the connection. When it expires, GetRequestStream or
            ' GetResponse throws, and the Catch below turns that into an error text.
            Verbindung.Timeout = 30000
            Verbindung.ContentLength = Daten.Length
            Using Strom = Verbindung.GetRequestStream()
                Strom.Write(Daten, 0, Daten.Length)
            End Using
            ' GetResponse throws WebException on an HTTP error status, so a reply body is only
            ' read for successful requests. It is decoded as UTF-8.
            Using Rueckmeldung = Verbindung.GetResponse(), Leser As New IO.StreamReader(Rueckmeldung.GetResponseStream(), System.Text.Encoding.UTF8)
                Antwort = Leser.ReadToEnd()
            End Using
        Catch ex As Exception
            Antwort = "Channel Manager nicht erreichbar: " & ex.Message & " (Error: NotProcessed)"
        End Try
        ' When logging is on, the request and the reply are appended to one file per day in the
        ' LOG folder. Any logging error is swallowed, so it never changes the returned reply.
        If My.Settings.CM_Logging Then
            Try
                IO.File.AppendAllText(IO.Path.Combine(SH2_Datenordner, "LOG", "cm_" & Now.ToString("yyyyMMdd") & ".log"),
                                      Now.ToString & " >> " & Anfrage.ToString(SaveOptions.DisableFormatting) & vbNewLine & Now.ToString & " << " & Antwort & vbNewLine)
            Catch
            End Try
        End If
        Return Antwort
    End Function

    ' Consecutive days with the same value as (Start, End, value); the dates come from ZimmerFreiArray(0, t).
    Private Function Zeitraeume(k As Integer, Preise As Boolean) As List(Of Tuple(Of String, String, String))
        ' Run-length grouping over days. Example: the free counts for t = 0..3 are
        ' "2","2","3","3", giving (day0, day1, "2") and (day2, day3, "3"). End is the last day of
        ' the run, included.
        Dim Liste As New List(Of Tuple(Of String, String, String))
        Dim Letzter As Integer = ZimmerFreiArray.GetUpperBound(1)
        Dim Anfang As Integer = 0
        For t = 0 To Letzter
            ' The t = Letzter test comes first and uses OrElse, so day t + 1 is never read past
            ' the end of the array. The last open run is always closed here.
            If t = Letzter OrElse Tageswert(k, t + 1, Preise) <> Tageswert(k, t, Preise) Then
                Liste.Add(Tuple.Create(ZimmerFreiArray(0, Anfang), ZimmerFreiArray(0, t), Tageswert(k, t, Preise)))
                ' The next run starts on the day after the one just closed.
                Anfang = t + 1
            End If
        Next
        Return Liste
    End Function

    ''' <summary>
    ''' Prices are compared and sent as invariant "0.00" text, and free counts as the stored text,
    ''' so both kinds of value group the same way.
    ''' </summary>
    Private Function Tageswert(k As Integer, t As Integer, Preise As Boolean) As String
        Return If(Preise, ZimmerFreiArrayEndPreis(k, t).ToString("0.00", Inv), ZimmerFreiArray(k, t))
    End Function

#End Region

#Region "Reservierungen"

    ''' <summary>
    ''' Each room of each HotelReservation of the reply becomes an entry CMRes(1..), stored in cm.sh2
    ''' (key UniqueID, RoomTypeCode, RoomCount = running number of the room). A new entry becomes a
    ''' booking in a free room of its category; an entry without a free room stays open in cm.sh2 and
    ''' is tried again on the next read. A cancellation (ResStatus Cancel…) cancels the booking.
    ''' </summary>
    Sub NeueReservierungAuswerten(Antwort As String)
        ' Parsing happens before CMRes is reset, so a reply that is not XML only logs its first
        ' 300 characters and leaves the previous entries untouched.
        Dim Dokument As XElement
        Try
            Dokument = XElement.Parse(Antwort)
        Catch ex As Xml.XmlException
            ErrorLog("Channel Manager: Antwort ist kein XML: " & Strings.Left(Antwort, 300))
            Exit Sub
        End Try

        ' CMRes is cleared on every call. Entries are numbered from 1, and Anzahl holds the last
        ' index used.
        ReDim CMRes(MaxCMResMoeglich)
        ' Column 0 counts guests of any other age code. Column 1 counts those with
        ' AgeQualifyingCode "8", which is passed on as Kinder.
        Dim Personen(MaxCMRes, 1) As Integer
        Dim Anzahl As Integer = 0
        For Each Reservierung In Suche(Dokument, "HotelReservation")
            ' Appending "" turns a missing ResStatus into an empty string, so StartsWith never
            ' gets Nothing. Any status beginning with Cancel, in any case, counts as a
            ' cancellation.
            Dim Storno As Boolean = (Reservierung.@ResStatus & "").StartsWith("Cancel", StringComparison.OrdinalIgnoreCase)
            Dim Grund As XElement = Erstes(Reservierung, "Reason")
            ' Erstes on Nothing returns Nothing and Betrag on Nothing returns 0, so a missing
            ' ResGlobalInfo or Total simply gives 0.
            Dim Gesamtbetrag As Double = Betrag(Erstes(Erstes(Reservierung, "ResGlobalInfo"), "Total"))
            For Each Aufenthalt In Suche(Reservierung, "RoomStay")
                Dim Zimmertyp As XElement = Erstes(Aufenthalt, "RoomType")
                ' Each unit of a RoomStay becomes its own entry. A missing or zero NumberOfUnits
                ' is treated as 1.
                Dim Einheiten As Integer = Math.Max(1, CInt(Val(Attribut(Zimmertyp, "NumberOfUnits"))))
                Dim Zeitraum As XElement = Erstes(Aufenthalt, "TimeSpan")
                Dim RPH As String = Attribut(Erstes(Aufenthalt, "ResGuestRPH"), "RPH")
                Dim Gast As XElement = Nothing
                ' Picks the last ResGuest whose ResGuestRPH matches the stay's RPH. When none
                ' matches, the first ResGuest is kept.
                For Each Person In Suche(Reservierung, "ResGuest")
                    If Gast Is Nothing Or Person.@ResGuestRPH = RPH Then Gast = Person
                Next
                Dim Kunde As XElement = Erstes(Gast, "Customer")
                Dim Adresse As XElement = Erstes(Kunde, "Address")
                Dim Aufenthaltsbetrag As Double = Betrag(Erstes(Aufenthalt, "Total"))
                ' When the stay has no Total of its own, the reservation total is used for the
                ' whole stay.
                If Aufenthaltsbetrag = 0 Then Aufenthaltsbetrag = Gesamtbetrag
                For Einheit = 1 To Einheiten
                    ' Exit For leaves only the unit loop. Once MaxCMRes entries exist, every later
                    ' stay stops at once, so further rooms are dropped.
                    If Anzahl >= MaxCMRes Then Exit For
                    Anzahl += 1
                    With CMRes(Anzahl)
                        .UniqueID = Attribut(Erstes(Reservierung, "UniqueID"), "ID")
                        .CreateDateTime = Datum(Attribut(Reservierung, "CreateDateTime"), Now)
                        ' A missing Start falls back to today, and a missing End falls back to
                        ' Start. That gives zero nights, which LegeBuchungAn refuses to book.
                        .Start = Datum(Attribut(Zeitraum, "Start"), Today).Date
                        .Ende = Datum(Attribut(Zeitraum, "End"), .Start).Date
                        ' The running unit number is part of the key in cm.sh2. It keeps two
                        ' identical rooms of one reservation apart.
                        .RoomCount = Einheit
                        .RoomTypeCode = Attribut(Zimmertyp, "RoomTypeCode")
                        ' An unknown RoomTypeCode gives category 0, which LegeBuchungAn never
                        ' books.
                        .Kategorie = KategorieZumCode(.RoomTypeCode)
                        .RoomTypeName = Attribut(Erstes(Zimmertyp, "RoomDescription"), "Name")
                        If .RoomTypeName = "" Then .RoomTypeName = Kategorien(.Kategorie).Bezeichnung & ""
                        ' The stay amount is split evenly between its units. Example: 300 for 2
                        ' units gives 150 for each room.
                        .AmmountAfterTaxPerRoom = Aufenthaltsbetrag / Einheiten
                        .AmmountAfterTaxPerTotal = If(Gesamtbetrag <> 0, Gesamtbetrag, Aufenthaltsbetrag)
                        .ResGuestRPH = RPH
                        .CompanyName = Wert(Erstes(Reservierung, "CompanyName"))
                        .Vorname = Wert(Erstes(Kunde, "GivenName"))
                        .Nachname = Wert(Erstes(Kunde, "Surname"))
                        .Telefon = Attribut(Erstes(Kunde, "Telephone"), "PhoneNumber")
                        .Email = Wert(Erstes(Kunde, "Email"))
                        .StrasseNummer = String.Join(" ", Suche(Adresse, "AddressLine").Select(Function(x) x.Value))
                        .Stadt = Wert(Erstes(Adresse, "CityName"))
                        .Postleitzahl = Wert(Erstes(Adresse, "PostalCode"))
                        .LaenderCode = Attribut(Erstes(Adresse, "CountryName"), "Code")
                        .ReservierungsnummerInSH = ""
                        ' For a cancellation, the Reason text is used, or else "storniert". The
                        ' type comes from the Reason, or else from ResStatus. This makes
                        ' StornoType non-empty exactly when the reservation is cancelled.
                        .StornoGrund = If(Storno, If(Wert(Grund) <> "", Wert(Grund), "storniert"), "")
                        .StornoType = If(Storno, If(Attribut(Grund, "Type") <> "", Attribut(Grund, "Type"), Reservierung.@ResStatus), "")
                    End With
                    ' All GuestCount elements of the stay are summed and then divided between its
                    ' units by integer division. Example: 5 adults in 2 units gives 2 adults per
                    ' entry, and the remainder is dropped.
                    For Each Anzahlgaeste In Suche(Aufenthalt, "GuestCount")
                        Dim Spalte As Integer = If(Anzahlgaeste.@AgeQualifyingCode = "8", 1, 0)
                        Personen(Anzahl, Spalte) += CInt(Val(Anzahlgaeste.@Count))
                    Next
                    Personen(Anzahl, 0) = Personen(Anzahl, 0) \ Einheiten
                    Personen(Anzahl, 1) = Personen(Anzahl, 1) \ Einheiten
                Next
            Next
        Next

        ' Booking numbers handed out in this run are shared across all entries, so two rooms
        ' booked in the same second never get the same number.
        Dim Vergeben As New HashSet(Of String)
        For i = 1 To Anzahl
            VerarbeiteCMEintrag(i, Personen(i, 0), Personen(i, 1), Vergeben)
        Next
    End Sub

    Private Sub VerarbeiteCMEintrag(i As Integer, Erwachsene As Integer, Kinder As Integer, Vergeben As HashSet(Of String))
        ' The stored entries for this UniqueID are then searched for the same UniqueID,
        ' RoomTypeCode and RoomCount.
        LadeCM(CMRes(i).UniqueID, True)
        Dim Gespeichert As Integer = -1
        For n = 0 To MaxCMLokalUnbearbeitet - 1
            If CMResFormDatabase(n).UniqueID = CMRes(i).UniqueID And CMResFormDatabase(n).RoomTypeCode = CMRes(i).RoomTypeCode And CMResFormDatabase(n).RoomCount = CMRes(i).RoomCount Then
                Gespeichert = n
                Exit For
            End If
        Next

        ' A new entry is booked unless it is already cancelled. It is stored in every case, even
        ' with an empty booking number when no room was free, so a later read can retry it.
        If Gespeichert < 0 Then
            If CMRes(i).StornoType = "" Then CMRes(i).ReservierungsnummerInSH = LegeBuchungAn(CMRes(i), Erwachsene, Kinder, Vergeben)
            SchreibeCMEintrag(i)
        ElseIf CMRes(i).StornoType <> "" Then
            If CMResFormDatabase(Gespeichert).StornoType <> "" Then Exit Sub
            If CMResFormDatabase(Gespeichert).ReservierungsnummerInSH <> "" Then StorniereBuchung(CMResFormDatabase(Gespeichert).ReservierungsnummerInSH, CMRes(i).StornoGrund)
            CMResFormDatabase(Gespeichert).StornoGrund = CMRes(i).StornoGrund
            CMResFormDatabase(Gespeichert).StornoType = CMRes(i).StornoType
            AktualisiereCMEintrag(Gespeichert)
        ElseIf CMResFormDatabase(Gespeichert).ReservierungsnummerInSH = "" And CMResFormDatabase(Gespeichert).StornoType = "" Then
            Dim Nummer As String = LegeBuchungAn(CMRes(i), Erwachsene, Kinder, Vergeben)
            If Nummer <> "" Then
                CMResFormDatabase(Gespeichert).ReservierungsnummerInSH = Nummer
                AktualisiereCMEintrag(Gespeichert)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Books the first free room of the entry's category at the channel manager's price (manual room
    ''' price; with automatic tourist tax a tax position, included in that price when
    ''' CM_Tourismusabgabeenthalten). Returns the booking number, "" when no room is free.
    ''' </summary>
    Private Function LegeBuchungAn(R As CMRes_struct, Erwachsene As Integer, Kinder As Integer, Vergeben As HashSet(Of String)) As String
        ' Nights are the whole days between the two dates. Example: arrival on day 1 and departure
        ' on day 4 gives 3 nights.
        Dim Naechte As Integer = CInt((R.Ende - R.Start).TotalDays)
        Dim Zimmernummer As Integer = 0
        If R.Kategorie > 0 And Naechte > 0 Then
            ' A room counts as taken if any booking that is not hidden overlaps the stay. The
            ' first free room of the category, by room number, that is not a label is chosen.
            Dim Belegt() As Boolean = BelegteZimmer(R.Start, R.Ende)
            For z = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
                If Zimmer(z).KategorieId = R.Kategorie And Not Zimmer(z).IstLabel And Not Belegt(z) Then
                    Zimmernummer = z
                    Exit For
                End If
            Next
        End If
        If Zimmernummer = 0 Then
            ErrorLog("Channel Manager: kein freies Zimmer der Kategorie " & R.RoomTypeCode & " für " & R.UniqueID & " (" & R.Start.ToShortDateString & " - " & R.Ende.ToShortDateString & ")")
            Return ""
        End If

        ' The number is made from the current second and the room, so wait for a new one if needed.
        LadeReservierungsDetails("", Zimmernummer, R.Start, R.Ende)
        ' LadeReservierungsDetails with an empty number prepares a new record for the room and
        ' dates. It is reloaded every 200 ms until its number has not been handed out in this run.
        Do While Vergeben.Contains(ReservierungenDetails(1).reservierungsnummer)
            Threading.Thread.Sleep(200)
            LadeReservierungsDetails("", Zimmernummer, R.Start, R.Ende)
        Loop
        Dim Nummer As String = ReservierungenDetails(1).reservierungsnummer
        Vergeben.Add(Nummer)

        With ReservierungenDetails(1)
            .status = BuchungsBalkenState.bestaetigt
            .buttonbezeichnung = Trim(R.Nachname & " " & R.Vorname)
            .bemerkungmemo = "Online-Buchung über Channel Manager (" & R.UniqueID & ")"
            ' Empty parts of the address are left out, so the memo has no blank lines.
            .KundenAdressememo = String.Join(vbNewLine, {R.CompanyName, Trim(R.Vorname & " " & R.Nachname), R.StrasseNummer, Trim(R.Postleitzahl & " " & R.Stadt), R.LaenderCode, R.Telefon, R.Email}.Where(Function(x) x <> ""))
            ' The adult count is overwritten only when the reply gave adults, so a reply without
            ' adults keeps the value from the prepared record.
            If Erwachsene > 0 Then .Erwachsene = Erwachsene
            .Kinder = Kinder
            .Zimmerpreisgestaltung = 2
            .CMUniqueID = R.UniqueID
            .Bearbeiter = "Channel Manager"
        End With

        ' Positions are rebuilt from scratch: position 1 is the lodging, and position 2 is the
        ' tourist tax when the tax is automatic.
        ReDim BuchungsPositionen(MaxBuchungsPositionen)
        Dim Logis As Double = R.AmmountAfterTaxPerRoom
        MaxPositionengeladen = 1
        If Firmendaten(1).OrtstaxeAutomatisch Then
            ' With OrtstaxeNull, the tax position is still created, but at a price of 0.
            Dim Taxe As Double = If(Firmendaten(1).OrtstaxeNull, 0, Firmendaten(1).Ortstaxe)
            MaxPositionengeladen = 2
            With BuchungsPositionen(2)
                .ArtDerPosition = ArtDerLeistung.isteinetaxe
                .Artikelbezeichnung = If(Firmendaten(1).OrtstaxeBezeichnung <> "", Firmendaten(1).OrtstaxeBezeichnung, "Tourismusabgabe")
                ' The tax quantity is nights times adults, read from the record after the adult
                ' count has been set above.
                .Menge = Naechte * ReservierungenDetails(1).Erwachsene
                .Preis = Taxe
                .Rechnungsnummer = ""
            End With
            ' Example: a total of 300 for 3 nights with 2 adults and a tax of 2.00 gives a tax
            ' quantity of 6. Then 12 is taken off, leaving 288 for lodging, or 96 per night.
            If My.Settings.CM_Tourismusabgabeenthalten Then Logis -= BuchungsPositionen(2).Menge * Taxe
        End If
        With BuchungsPositionen(1)
            .ArtDerPosition = ArtDerLeistung.logis
            .Artikelbezeichnung = "Übernachtung im " & If(Zimmer(Zimmernummer).Rechnungstext <> "", Zimmer(Zimmernummer).Rechnungstext, Kategorien(R.Kategorie).Bezeichnung) & vbNewLine &
                "(" & Naechte.ToString & If(Naechte = 1, " Nacht", " Nächte") & " | " & R.Start.ToShortDateString & " - " & R.Ende.ToShortDateString & " | Channel Manager " & R.UniqueID & ")"
            .Menge = Naechte
            ' The price is per night, so Menge times Preis gives back the lodging amount.
            .Preis = Logis / Naechte
            .Steuersatz = Firmendaten(1).SteuersatzFuerLogis
            .Rechnungsnummer = ""
        End With
        ' Both positions get the booking number and their position number before anything is
        ' saved.
        For p = 1 To MaxPositionengeladen
            BuchungsPositionen(p).Reservierungsnummer = Nummer
            BuchungsPositionen(p).PositionsNummer = p
        Next

        ' The booking is saved first and its positions second, both under the same number.
        SpeichereReservierungKomplett()
        SpeichereBuchungsPositionen(Nummer)
        Return Nummer
    End Function

    ' Cancelled bookings are hidden (status 7, which no longer blocks the room); open positions go.
    Private Sub StorniereBuchung(Reservierungsnummer As String, Grund As String)
        LadeReservierungsDetails(Reservierungsnummer)
        ' If no booking with this number is found, the loaded record carries a different number
        ' and nothing is changed.
        If ReservierungenDetails(1).reservierungsnummer <> Reservierungsnummer Then Exit Sub
        ReservierungenDetails(1).status = BuchungsBalkenState.ausgeblendet
        ReservierungenDetails(1).buttonbezeichnung = "STORNO " & ReservierungenDetails(1).buttonbezeichnung
        ReservierungenDetails(1).bemerkungmemo &= vbNewLine & "Storniert über Channel Manager: " & Grund
        SpeichereReservierungKomplett()
        LadeBuchungsPositionen(Reservierungsnummer)
        ' Only positions not yet on an invoice lose their text. Invoiced positions stay as they
        ' are.
        For p = 1 To MaxBuchungsPositionen
            If BuchungsPositionen(p).Rechnungsnummer = "" Then BuchungsPositionen(p).Artikelbezeichnung = ""
        Next
        SpeichereBuchungsPositionen(Reservierungsnummer)
    End Sub

    Private Function KategorieZumCode(Code As String) As Integer
        For k = 1 To MaxKategorien
            ' Matching is case-insensitive and takes the first category found. An empty code
            ' always gives 0.
            If Code <> "" And String.Equals(Kategorien(k).InventoryCode, Code, StringComparison.OrdinalIgnoreCase) Then Return k
        Next
        Return 0
    End Function

    ' Elements are found by local name, so replies with or without the OTA namespace are read alike.
    Private Function Suche(Element As XElement, Name As String) As IEnumerable(Of XElement)
        ' Nothing gives an empty sequence, so calls can be chained through missing elements. Only
        ' descendants are searched, never the element itself.
        If Element Is Nothing Then Return New XElement() {}
        Return Element.Descendants().Where(Function(x) x.Name.LocalName = Name)
    End Function

    Private Function Erstes(Element As XElement, Name As String) As XElement
        Return Suche(Element, Name).FirstOrDefault()
    End Function

    Private Function Attribut(Element As XElement, Name As String) As String
        If Element Is Nothing OrElse Element.Attribute(Name) Is Nothing Then Return ""
        Return Element.Attribute(Name).Value
    End Function

    Private Function Wert(Element As XElement) As String
        Return If(Element Is Nothing, "", Element.Value.Trim())
    End Function

    ''' <summary>
    ''' A missing or unreadable AmountAfterTax gives 0. With NumberStyles.Float, thousands
    ''' separators are not accepted, so "1,234.50" also gives 0.
    ''' </summary>
    Private Function Betrag(Element As XElement) As Double
        Dim Zahl As Double
        Double.TryParse(Attribut(Element, "AmountAfterTax"), Globalization.NumberStyles.Float, Inv, Zahl)
        Return Zahl
    End Function

    Private Function Datum(Text As String, Vorgabe As Date) As Date
        Dim Ergebnis As Date
        ' Text is parsed with the invariant culture, and anything that fails to parse gives the
        ' supplied default.
        If Date.TryParse(Text, Inv, Globalization.DateTimeStyles.None, Ergebnis) Then Return Ergebnis
        Return Vorgabe
    End Function

#End Region

#Region "Verfügbarkeit"

    ''' <summary>
    ''' Per category: RoomCount = its rooms, OnlineFrei = its online rooms less the CM reductions
    ''' (CM_ReduktionProzent of the rooms, plus CM_ReduktionAbsolut).
    ''' </summary>
    Sub ErmittleRoomCount()
        ' Both counts are reset first, so each call recounts from the current room list.
        For k = 1 To MaxKategorien
            Kategorien(k).RoomCount = 0
            Kategorien(k).OnlineFrei = 0
        Next
        For z = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            Dim k As Integer = Zimmer(z).KategorieId
            ' Label rows and rooms whose category lies outside 1..MaxKategorien are not counted.
            If Zimmer(z).IstLabel Or k < 1 Or k > MaxKategorien Then Continue For
            Kategorien(k).RoomCount += 1
            If Zimmer(z).online Then Kategorien(k).OnlineFrei += 1
        Next
        For k = 1 To MaxKategorien
            ' The reduction never drives the free online count below 0.
            Kategorien(k).OnlineFrei = Math.Max(0, Kategorien(k).OnlineFrei - OnlineReduktion(k))
        Next
    End Sub

    Private Function OnlineReduktion(k As Integer) As Integer
        ' Example: 10 rooms, 15 % and an absolute reduction of 1 gives Round(1.5) = 2 (halves
        ' round away from zero), plus 1, for 3 rooms held back.
        Return My.Settings.CM_ReduktionAbsolut + CInt(Math.Round(Kategorien(k).RoomCount * My.Settings.CM_ReduktionProzent / 100, MidpointRounding.AwayFromZero))
    End Function

    ''' <summary>
    ''' For each day t from von to bis: ZimmerFreiArray(0, t) = the date (yyyy-MM-dd), ZimmerFreiArray(k, t)
    ''' = free online rooms of category k (less the CM reductions when Reduzieren), ZimmerFreiArrayEndPreis(k, t)
    ''' = its price (GetKatPreis), lowered or raised by the occupancy rules CM_AusLastung* and rounded.
    ''' </summary>
    Sub GetFreieZimmerInZeitaum(von As Date, bis As Date, Reduzieren As Boolean)
        ' Both end days are included. A range of 366 days gives indexes 0 to 366, and a bis before
        ' von gives the single day von.
        Dim Tage As Integer = Math.Max(0, CInt((bis.Date - von.Date).TotalDays))
        ReDim ZimmerFreiArray(MaxKategorien, Tage)
        ReDim ZimmerFreiArrayEndPreis(MaxKategorien, Tage)
        Dim AnzahlZimmer As Integer = Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
        Dim Belegt(AnzahlZimmer, Tage) As Boolean
        LadeBuchungenFuerAPP(von.Date, bis.Date)
        For i = 1 To MaxReservierungengeladenFuerApp
            With ReservierungenfuerAPP(i)
                If .status = BuchungsBalkenState.ausgeblendet Or .zimmernummer < 1 Or .zimmernummer > AnzahlZimmer Then Continue For
                ' A booking blocks its arrival day up to the day before departure, clipped to the
                ' range. Example: arrival at t = 2 and departure at t = 5 marks t = 2, 3 and 4.
                For t = Math.Max(0, CInt((.von.Date - von.Date).TotalDays)) To Math.Min(Tage, CInt((.bis.Date - von.Date).TotalDays) - 1)
                    Belegt(.zimmernummer, t) = True
                Next
            End With
        Next

        ' Room counts must be fresh before OnlineReduktion is used, because the percentage
        ' reduction is based on RoomCount.
        ErmittleRoomCount()
        Dim ErstesZimmer(MaxKategorien) As Integer
        ' The rooms are walked downward, so the lowest-numbered room of each category is the one
        ' left in ErstesZimmer, and its day price stands for the category.
        For z = AnzahlZimmer To 1 Step -1
            If Not Zimmer(z).IstLabel And Zimmer(z).KategorieId >= 1 And Zimmer(z).KategorieId <= MaxKategorien Then ErstesZimmer(Zimmer(z).KategorieId) = z
        Next

        For t = 0 To Tage
            Dim Tag As Date = von.Date.AddDays(t)
            ZimmerFreiArray(0, t) = Tag.ToString("yyyy-MM-dd", Inv)
            Dim Frei(MaxKategorien) As Integer
            Dim ZimmerGesamt As Integer = 0
            Dim ZimmerBelegt As Integer = 0
            For z = 1 To AnzahlZimmer
                Dim k As Integer = Zimmer(z).KategorieId
                If Zimmer(z).IstLabel Or k < 1 Or k > MaxKategorien Then Continue For
                ZimmerGesamt += 1
                ' Occupancy counts every occupied room of a real category. Only free rooms marked
                ' online are offered, so a free room that is not online counts toward the total
                ' and is never sold.
                If Belegt(z, t) Then
                    ZimmerBelegt += 1
                ElseIf Zimmer(z).online Then
                    Frei(k) += 1
                End If
            Next
            ' Occupancy is a percentage of all rooms, and a house with no rooms counts as 0 %.
            Dim Auslastung As Double = If(ZimmerGesamt = 0, 0, ZimmerBelegt * 100 / ZimmerGesamt)
            For k = 1 To MaxKategorien
                If Reduzieren Then Frei(k) = Math.Max(0, Frei(k) - OnlineReduktion(k))
                ZimmerFreiArray(k, t) = Frei(k).ToString
                ' A category with no rooms falls back to its gross base price.
                Dim Preis As Double = If(ErstesZimmer(k) > 0, GetKatPreis(ErstesZimmer(k), Tag).preis, Kategorien(k).Grundpreisbrutto)
                ' A threshold of 0 turns its rule off. Both comparisons are strict. Example: a
                ' price of 100 at 20 % occupancy with a lower threshold of 30 and a reduction of
                ' 10 gives 90, rounded to whole units.
                If My.Settings.CM_AusLastungUnter > 0 And Auslastung < My.Settings.CM_AusLastungUnter Then
                    Preis = Math.Round(Preis * (100 - My.Settings.CM_AusLastungUnterReduzieren) / 100, MidpointRounding.AwayFromZero)
                ElseIf My.Settings.CM_AusLastungUeber > 0 And Auslastung > My.Settings.CM_AusLastungUeber Then
                    Preis = Math.Round(Preis * (100 + My.Settings.CM_AusLastungUeberErhoehen) / 100, MidpointRounding.AwayFromZero)
                End If
                ZimmerFreiArrayEndPreis(k, t) = Preis
            Next
        Next
    End Sub

    ' Rooms with a booking (not hidden) in any night from von to bis.
    Private Function BelegteZimmer(von As Date, bis As Date) As Boolean()
        Dim Belegt(MaxZimmerAnzahl) As Boolean
        LadeBuchungenFuerAPP(von, bis)
        For i = 1 To MaxReservierungengeladenFuerApp
            With ReservierungenfuerAPP(i)
                ' The intervals overlap only if the booking arrives before bis and leaves after
                ' von. A booking that leaves on the arrival day therefore does not block the room.
                If .status <> BuchungsBalkenState.ausgeblendet And .von.Date < bis.Date And .bis.Date > von.Date And .zimmernummer >= 0 And .zimmernummer <= MaxZimmerAnzahl Then Belegt(.zimmernummer) = True
            End With
        Next
        Return Belegt
    End Function

#End Region

End Module
