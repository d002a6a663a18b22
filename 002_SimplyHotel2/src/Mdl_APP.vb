''' <summary>
''' LadeAPPCSV fetches the cleaning-status changes made in the app, collects them in APPReinigung
''' and then applies each to the room in Zimmer with the same name, recolouring its button and
''' saving the room master data once at the end. ErstelleAppCSV builds one text from the rooms,
''' today's bookings and the APPBenutzer list and posts it. Both go through APPAnfrage, which builds
''' the address from the settings and turns any failure into a log entry and Nothing. Feld is
''' applied to free-text values so they cannot break the field or line structure.
''' </summary>
Module Mdl_APP

    ' Data exchange with the housekeeping APP portal at My.Settings.APP_ServerURL, per hotel
    ' (My.Settings.APPHotelname), semicolon-separated text:
    ' GET  reinigung?hotel=…  the cleaning-status changes made in the app, one per line:
    '                         room;new status;old status;dd.MM.yyyy HH:mm:ss (status as number or name)
    ' POST upload?hotel=…     the app's data: sections #ZIMMER, #BUCHUNGEN (today's arrivals,
    '                         stays and departures) and #BENUTZER.
    ' Both return False when the exchange failed (the reason goes to the error log).

    Function LadeAPPCSV() As Boolean
        ' Passing Nothing as the content makes APPAnfrage send a GET instead of a POST.
        Dim Antwort As String = APPAnfrage("reinigung", Nothing)
        If Antwort Is Nothing Then Return False

        ' The ReDim clears entries from an earlier call; slot 0 stays unused and at most
        ' MaxZimmerAnzahl lines are kept, so further lines are skipped.
        ReDim APPReinigung(MaxZimmerAnzahl)
        Dim Anzahl As Integer = 0
        ' Either line ending is accepted, and blank lines are dropped before parsing.
        For Each Zeile In Antwort.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim Felder() As String = Zeile.Split(";"c)
            ' Fields beyond the fourth are ignored.
            If Felder.Length < 4 Or Anzahl >= MaxZimmerAnzahl Then Continue For
            Dim Geaendert As Date
            ' A line whose date does not parse in the current culture is dropped without using up
            ' a slot.
            If Not Date.TryParse(Felder(3), Geaendert) Then Continue For
            Anzahl += 1
            APPReinigung(Anzahl).ZimmerBezeichnung = Felder(0).Trim
            APPReinigung(Anzahl).ReinigungsStatus = Felder(1).Trim
            APPReinigung(Anzahl).AlterReinigungsStatus = Felder(2).Trim
            APPReinigung(Anzahl).DatumDerAenderung = Geaendert
        Next

        Dim Gespeichert As Boolean = False
        For n = 1 To Anzahl
            Dim z As Integer = 0
            ' The search never goes past the array bound, skips label entries and takes the first
            ' room with a matching name.
            For i = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
                If Not Zimmer(i).IstLabel And Zimmer(i).Bezeichnung = APPReinigung(n).ZimmerBezeichnung Then
                    z = i
                    Exit For
                End If
            Next
            ' A status given as a number or a name both resolve here; -1 means neither matched.
            Dim Status As Integer = ReinigungsStatusNummer(APPReinigung(n).ReinigungsStatus)
            If z = 0 Or Status < 0 Then
                ErrorLog("APP: Reinigungsstatus für Zimmer '" & APPReinigung(n).ZimmerBezeichnung & "' nicht übernommen: " & APPReinigung(n).ReinigungsStatus)
                Continue For
            End If
            ' A change made here after the one in the app wins.
            If APPReinigung(n).DatumDerAenderung < Zimmer(z).ReinigungsDatum Then Continue For
            Zimmer(z).ReinigungsStatus = Status
            Zimmer(z).ReinigungsDatum = APPReinigung(n).DatumDerAenderung
            ' When no button exists for the room, only the stored status and date change.
            If ZimmerButtons(z) IsNot Nothing Then
                ZimmerButtons(z).BackColor = ZimmerReinigungsstatus(Status).Farbe
                ZimmerButtons(z).ForeColor = If(Status = 3, Color.White, Color.FromArgb(64, 64, 64))
            End If
            Gespeichert = True
        Next
        ' Saving happens once after all lines, and only if a room changed; the result is still
        ' True when every line was rejected.
        If Gespeichert Then SpeichereStammdaten("zimmer", Zimmer)
        Return True
    End Function

    Function ErstelleAppCSV() As Boolean
        Dim Csv As New System.Text.StringBuilder
        Csv.AppendLine("#HOTEL;" & Feld(My.Settings.APPHotelname) & ";" & Now.ToString("dd.MM.yyyy HH:mm:ss"))

        Csv.AppendLine("#ZIMMER")
        Csv.AppendLine("Zimmernummer;Bezeichnung;Kategorie;Reinigungsstatus;Statusbezeichnung;Datum")
        For z = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            If Zimmer(z).IstLabel Then Continue For
            ' A category id outside the table gives an empty name instead of an index error.
            Dim Kategorie As String = If(Zimmer(z).KategorieId >= 0 And Zimmer(z).KategorieId <= MaxKategorien, Kategorien(Zimmer(z).KategorieId).Bezeichnung, "")
            ' The first column is the room's slot index, and an unset date is written as an empty
            ' field.
            Csv.AppendLine(String.Join(";", z, Feld(Zimmer(z).Bezeichnung), Feld(Kategorie), Zimmer(z).ReinigungsStatus,
                                       Feld(ZimmerReinigungsstatus(Zimmer(z).ReinigungsStatus).Bezeichnung), If(Zimmer(z).ReinigungsDatum = Nothing, "", Zimmer(z).ReinigungsDatum.ToString("dd.MM.yyyy HH:mm:ss"))))
        Next

        Csv.AppendLine("#BUCHUNGEN")
        Csv.AppendLine("Art;Zimmer;Reservierungsnummer;von;bis;Status;Text;Erwachsene;Kinder")
        ' Fills ReservierungenfuerAPP with the bookings for today only.
        LadeBuchungenFuerAPP(Today, Today)
        For i = 1 To MaxReservierungengeladenFuerApp
            With ReservierungenfuerAPP(i)
                If .status = BuchungsBalkenState.nichtverfuegbar Or .status = BuchungsBalkenState.ausgeblendet Then Continue For
                ' Only bookings whose span includes today pass, e.g. arrival yesterday and
                ' departure tomorrow.
                If .von.Date > Today Or .bis.Date < Today Or .zimmernummer < 1 Or .zimmernummer > MaxZimmerAnzahl Then Continue For
                ' Arrival is checked first, so a booking that starts and ends today is sent as
                ' Anreise.
                Dim Art As String = If(.von.Date = Today, "Anreise", If(.bis.Date = Today, "Abreise", "Aufenthalt"))
                ' This overwrites ReservierungenDetails(1), whose adult and child counts are read
                ' on the next line.
                LadeReservierungsNurDetails(.reservierungsnummer)
                Csv.AppendLine(String.Join(";", Art, Feld(Zimmer(.zimmernummer).Bezeichnung), Feld(.reservierungsnummer), .von.ToString("dd.MM.yyyy"), .bis.ToString("dd.MM.yyyy"),
                                           Feld(Buchungsbalken(.status).Bezeichnung), Feld(.buttonbezeichnung), ReservierungenDetails(1).Erwachsene, ReservierungenDetails(1).Kinder))
            End With
        Next

        ' The users as the settings page stores them: name (";" already replaced), password, rights.
        Csv.AppendLine("#BENUTZER")
        Csv.AppendLine("Name;Passwort;Rechte")
        For n = 1 To MaxBenutzer
            ' Empty slots and the placeholder entry for a new user are not sent.
            If APPBenutzer(n).Name <> "" And APPBenutzer(n).Name <> "### Neuer Benutzer ###" Then
                Csv.AppendLine(String.Join(";", Feld(APPBenutzer(n).Name), APPBenutzer(n).Code, APPBenutzer(n).Berechtigungen))
            End If
        Next

        ' Success only means the server answered without an exception; the reply text is not
        ' checked.
        Return APPAnfrage("upload", Csv.ToString) IsNot Nothing
    End Function

    Private Function ReinigungsStatusNummer(Status As String) As Integer
        ' Numbers outside 0 to 3 are rejected; names are compared ignoring case.
        If IsNumeric(Status) Then Return If(CInt(Status) >= 0 And CInt(Status) <= 3, CInt(Status), -1)
        For s = 0 To 3
            If String.Equals(ZimmerReinigungsstatus(s).Bezeichnung, Status, StringComparison.OrdinalIgnoreCase) Then Return s
        Next
        Return -1
    End Function

    Private Function Feld(Text As String) As String
        ' Appending "" turns Nothing into an empty text; e.g. "A;B" becomes "A,B" and a line break
        ' becomes a space, so a value cannot add fields or lines.
        Return Replace(Replace(Replace(Text & "", ";", ","), vbCr, " "), vbLf, " ")
    End Function

    ' The reply text, or Nothing when the exchange failed.
    Private Function APPAnfrage(Pfad As String, Inhalt As String) As String
        If My.Settings.APP_ServerURL = "" Or My.Settings.APPHotelname = "" Then
            ErrorLog("APP: Adresse (APP_ServerURL) oder Hotelbezeichnung fehlt")
            Return Nothing
        End If
        ' The trailing slash is trimmed so the path is not joined with a double slash, and the
        ' hotel name is escaped for the query string.
        Dim Adresse As String = My.Settings.APP_ServerURL.TrimEnd("/"c) & "/" & Pfad & "?hotel=" & Uri.EscapeDataString(My.Settings.APPHotelname)
        Try
            Using Client As New Net.WebClient
                Client.Encoding = System.Text.Encoding.UTF8
                ' With content, UploadString sends it as a POST body.
                If Inhalt Is Nothing Then Return Client.DownloadString(Adresse)
                Client.Headers(Net.HttpRequestHeader.ContentType) = "text/csv; charset=utf-8"
                Return Client.UploadString(Adresse, Inhalt)
            End Using
        Catch ex As Exception
            ' Any exception, including an HTTP error status, ends here and yields Nothing.
            ErrorLog("APP: " & Adresse & " - " & ex.Message)
            Return Nothing
        End Try
    End Function

End Module
