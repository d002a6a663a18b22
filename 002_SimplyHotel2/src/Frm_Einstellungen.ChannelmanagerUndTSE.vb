' Backs the settings-form tabs for the channel manager and for the EFSTA cash-register link with
' click, focus and value handlers. Channel-manager actions first check the connection with a ping
' request and only then send the real request. For the hotel-info request, the handler cuts values
' out of the returned XML by plain text searching, stores them in the shared CMHotelinfo array and
' has ZeigeCMHotelInfos display them. The upload buttons are enabled only after a successful
' hotel-info fetch. Most other handlers copy a control's value into My.Settings. The EFSTA test
' sends a training transaction and prints the send and receive strings and the fields of
' EFSTA_D_TRA(1).
Imports System.Drawing.Drawing2D
Imports System.Web.Script.Serialization



Partial Public Class Frm_Einstellungen
    Inherits Form

    Private Sub Button_CM_Hotelinfos_Click(sender As Object, e As EventArgs) Handles Button_CM_Hotelinfos.Click
        ' Nothing is sent without a property ID; an empty setting stops here before the button is
        ' disabled.
        If My.Settings.CM_PropertyID = "" Then
            MessageBox.Show("Property-ID nicht angegeben", "Wichtige Daten fehlen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The button stays disabled and the wait cursor stays up for the whole exchange; each
        ' early exit below restores both before leaving.
        Button_CM_Hotelinfos.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The reply must contain the literal text "<Success/>"; otherwise the raw reply itself is
        ' shown as the error message.
        Dim Anfrage As String = Modul_OTA_PingRQ("Pingtest_SH2")
        If InStr(Anfrage, "<Success/>") = 0 Then
            MessageBox.Show(Anfrage, "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Button_CM_Hotelinfos.Enabled = True
            Exit Sub
        End If
        Dim AntwortvonCM As String = Anfrage


        Anfrage = Modul_OTA_HotelDescriptiveInfoRQ()
        ' An empty reply or "NOTPROCESSED" anywhere in it, in any letter case, counts as failure;
        ' the message text comes from ErrorMeldungVorhanden.
        If Anfrage = "" Or InStr(UCase(Anfrage), "NOTPROCESSED") <> 0 Then
            MessageBox.Show(ErrorMeldungVorhanden(Anfrage), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Button_CM_Hotelinfos.Enabled = True
            Exit Sub
        End If

        ' Line breaks are removed so that each attribute search below sees contiguous text. Pairs
        ' of spaces are removed too: four indent spaces vanish, while an odd run leaves one space
        ' behind, including inside values.
        Anfrage = Anfrage.Replace(vbNewLine, "")
        Anfrage = Anfrage.Replace(vbCr, "")
        Anfrage = Anfrage.Replace(vbLf, "")
        Anfrage = Anfrage.Replace("  ", "")
        ' ReDim drops any earlier entries, so a repeated fetch starts from an empty list; slots 1
        ' to 100 are used and slot 0 stays empty.
        ReDim CMHotelinfo(100)

        ' Starts at 1 because ZeigeCMHotelInfos only reads slots 1 to 100.
        Dim Akt_Index As Integer = 1 'Merker für den aktuellen Index-Wert
        Dim AntB As String = Anfrage 'Antwort Bereinigt
        Dim VB1, END_POS As Integer
        ' InStr is 1-based, so Right keeps Length minus p characters and drops everything up to
        ' and including the "F" of the first "FacilityInfo". For "abFacilityInfo…", p is 3 and
        ' "abF" is cut. If the word is missing, p is 0 and the whole text is kept.
        AntB = Strings.Right(AntB, AntB.Length - InStr(AntB, "FacilityInfo"))
        ' One pass per room element; each pass cuts the text past its last value, so the next pass
        ' finds the following room.
        Do While AntB.Contains("GuestRoom Code=") = True
            ' Skipping the name and one more character lands on the value's first character. If
            ' the name starts at 10, its 15 characters end at 24, the quote is at 25 and VB1 is
            ' 26.
            VB1 = InStr(AntB, "GuestRoom Code=") + "GuestRoom Code=".Length + 1
            ' The scan stops at the next double quote. If none is found, END_POS keeps its value
            ' from the previous search.
            For x = VB1 To AntB.Length
                If Mid(AntB, x, 1) = Chr(34) Then
                    END_POS = x
                    Exit For
                End If
            Next

            CMHotelinfo(Akt_Index).Feld = "Category (id | max | name)"
            ' The length END_POS − VB1 takes the text between the quotes: for Code="DZ", VB1
            ' points at D and END_POS at the closing quote, giving 2 characters.
            CMHotelinfo(Akt_Index).Wert = Mid(AntB, VB1, END_POS - VB1)

            ' This search starts at the beginning of the remaining text, so it takes the first
            ' Quantity after the previous cut point as belonging to this room.
            VB1 = InStr(AntB, "Quantity=") + "Quantity=".Length + 1
            For x = VB1 To AntB.Length
                If Mid(AntB, x, 1) = Chr(34) Then
                    END_POS = x
                    Exit For
                End If
            Next
            CMHotelinfo(Akt_Index).Wert += " | " & Mid(AntB, VB1, END_POS - VB1)

            VB1 = InStr(AntB, "RoomTypeName=") + "RoomTypeName=".Length + 1
            For x = VB1 To AntB.Length
                If Mid(AntB, x, 1) = Chr(34) Then
                    END_POS = x
                    Exit For
                End If
            Next
            CMHotelinfo(Akt_Index).Wert += " | " & Mid(AntB, VB1, END_POS - VB1)

            Akt_Index += 1
            ' The text is cut through the closing quote of RoomTypeName, so the same room is not
            ' found again.
            AntB = Strings.Right(AntB, AntB.Length - END_POS)
        Loop

        'Hier jetzt die Adress-Daten rausfiltern
        AntB = Anfrage

        ' The header fields below are searched in the full cleaned reply, not in the shortened
        ' remainder. The element value starts right after the tag, so there is no quote offset
        ' here; the closing tag is 12 characters long.
        VB1 = InStr(AntB, "<HotelName>") + "<HotelName>".Length
        For x = VB1 To AntB.Length
            If Mid(AntB, x, 12) = "</HotelName>" Then
                END_POS = x
                Exit For
            End If
        Next

        CMHotelinfo(Akt_Index).Feld = "Hotel Name"
        CMHotelinfo(Akt_Index).Wert = Mid(AntB, VB1, END_POS - VB1)
        ' CDATA wrappers are stripped so that only the inner text is displayed.
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("<![CDATA[", "")
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("]]>", "")
        Akt_Index += 1

        AntB = Anfrage
        VB1 = InStr(AntB, "CompanyShortName=") + "CompanyShortName=".Length + 1
        For x = VB1 To AntB.Length
            If Mid(AntB, x, 1) = Chr(34) Then
                END_POS = x
                Exit For
            End If
        Next

        CMHotelinfo(Akt_Index).Feld = "Company Name"
        CMHotelinfo(Akt_Index).Wert = Mid(AntB, VB1, END_POS - VB1)
        Akt_Index += 1

        AntB = Anfrage

        ' Besides the prefix, 13 more fixed characters are skipped, and the value then runs up to
        ' the next quote. The result therefore depends on the exact attribute layout that follows
        ' CreatorID="42".
        VB1 = InStr(AntB, "<Description CreatorID=""42""") + "<Description CreatorID=""42""".Length + 13
        For x = VB1 To AntB.Length
            If Mid(AntB, x, 1) = Chr(34) Then
                END_POS = x
                Exit For
            End If
        Next

        CMHotelinfo(Akt_Index).Feld = "PMS-System"
        CMHotelinfo(Akt_Index).Wert = Mid(AntB, VB1, END_POS - VB1)
        Akt_Index += 1

        AntB = Anfrage
        ' The street value runs from the end of the opening tag to the start of "</StreetNmbr>";
        ' CDATA markers are removed afterwards.
        VB1 = InStr(AntB, "<StreetNmbr>") + "<StreetNmbr>".Length
        For x = VB1 To AntB.Length
            If Mid(AntB, x, "</StreetNmbr>".Length) = "</StreetNmbr>" Then
                END_POS = x
                Exit For
            End If
        Next

        CMHotelinfo(Akt_Index).Feld = "Street + Number"
        CMHotelinfo(Akt_Index).Wert = Mid(AntB, VB1, END_POS - VB1)
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("<![CDATA[", "")
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("]]>", "")
        Akt_Index += 1


        AntB = Anfrage
        VB1 = InStr(AntB, "<PostalCode>") + "<PostalCode>".Length
        For x = VB1 To AntB.Length
            If Mid(AntB, x, "</PostalCode>".Length) = "</PostalCode>" Then
                END_POS = x
                Exit For
            End If
        Next

        ' Postal code, city and country go into one slot: the city and country are appended below,
        ' and the index moves on only after the country.
        CMHotelinfo(Akt_Index).Feld = "Postalcode, City, Country"
        CMHotelinfo(Akt_Index).Wert = Mid(AntB, VB1, END_POS - VB1)
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("<![CDATA[", "")
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("]]>", "")

        AntB = Anfrage
        VB1 = InStr(AntB, "<CityName>") + "<CityName>".Length
        For x = VB1 To AntB.Length
            If Mid(AntB, x, "</CityName>".Length) = "</CityName>" Then
                END_POS = x
                Exit For
            End If
        Next

        CMHotelinfo(Akt_Index).Wert &= " " & Mid(AntB, VB1, END_POS - VB1)
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("<![CDATA[", "")
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("]]>", "")

        AntB = Anfrage
        ' A fixed 6 characters after "<CountryName Code" are skipped, so the value read up to
        ' "</CountryName>" depends on the exact length of the text in between.
        VB1 = InStr(AntB, "<CountryName Code") + "<CountryName Code".Length + 6
        For x = VB1 To AntB.Length
            If Mid(AntB, x, "</CountryName>".Length) = "</CountryName>" Then
                END_POS = x
                Exit For
            End If
        Next

        CMHotelinfo(Akt_Index).Wert &= ", " & Mid(AntB, VB1, END_POS - VB1)
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("<![CDATA[", "")
        CMHotelinfo(Akt_Index).Wert = CMHotelinfo(Akt_Index).Wert.Replace("]]>", "")
        Akt_Index += 1

        ' Only a completed fetch reaches this point, which is why the availability and price
        ' upload buttons are enabled here.
        ZeigeCMHotelInfos()
        Button_CM_VerfuegbarkeitenHochladen.Enabled = True
        Button_CM_Preishochladen.Enabled = True
        Me.Cursor = Cursors.Default
        Button_CM_Hotelinfos.Enabled = True
    End Sub

    ''' <summary>
    ''' Sizes the list to fill its panel with a one-pixel margin. It then clears both items and
    ''' columns, rebuilds the two columns and adds one row per CMHotelinfo slot whose Feld is not
    ''' empty. BeginUpdate and EndUpdate suspend redrawing while this happens.
    ''' </summary>
    Public Sub ZeigeCMHotelInfos()
        With ListView_CM_Hotelinfos
            .BeginUpdate()
            .Left = 1
            .Top = 1
            .Width = Panel_RundUmHotelInfos.Width - 2
            .Height = Panel_RundUmHotelInfos.Height - 2
            .Clear()
            .Columns.Add("Feld", 160, HorizontalAlignment.Left)
            .Columns.Add("Wert", 190, HorizontalAlignment.Left)
        End With

        Dim AktLI As ListViewItem
        For x = 1 To 100
            If CMHotelinfo(x).Feld <> "" Then
                AktLI = ListView_CM_Hotelinfos.Items.Add(CMHotelinfo(x).Feld)
                AktLI.UseItemStyleForSubItems = False
                AktLI.SubItems.Add(CMHotelinfo(x).Wert)
            End If
        Next
        ListView_CM_Hotelinfos.EndUpdate()
    End Sub

    Private Sub LinkLabel_CM_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_CM.LinkClicked
        ' The label's own text is handed to the shell, which opens it with the program registered
        ' for it.
        System.Diagnostics.Process.Start(LinkLabel_CM.Text)
    End Sub


    Private Sub NumericUpDown_ReduktionProzent_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_ReduktionProzent.ValueChanged
        ' NochImLadeVorgang suppresses saving while the form is still filling its controls, so
        ' loading values does not trigger a recalculation.
        If NochImLadeVorgang = True Then Exit Sub
        My.Settings.CM_ReduktionProzent = NumericUpDown_ReduktionProzent.Value
        ' The new value is stored in the setting first; then the room counts are recalculated and
        ' the category list is redrawn.
        ErmittleRoomCount()
        ZeigeCMKatListview()
    End Sub

    ''' <summary>
    ''' Same sequence as the percentage handler, but for the absolute reduction.
    ''' </summary>
    Private Sub NumericUpDown_ReduktionAbsolut_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_ReduktionAbsolut.ValueChanged
        If NochImLadeVorgang = True Then Exit Sub
        My.Settings.CM_ReduktionAbsolut = NumericUpDown_ReduktionAbsolut.Value
        ErmittleRoomCount()
        ZeigeCMKatListview()
    End Sub


    ''' <summary>
    ''' Fetches bookings with a ping first, then Modul_OTA_ReadRQ(True), and passes the reply to
    ''' NeueReservierungAuswerten. Unlike the hotel-info fetch, an empty reply is not rejected here.
    ''' </summary>
    Private Sub Button_CM_AlleBuchungenAbrufen_Click(sender As Object, e As EventArgs) Handles Button_CM_AlleBuchungenAbrufen.Click
        Me.Cursor = Cursors.WaitCursor
        Dim Anfrage As String = Modul_OTA_PingRQ("Pingtest_SH2")
        If InStr(Anfrage, "<Success/>") = 0 Then
            MessageBox.Show(Anfrage, "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Anfrage = Modul_OTA_ReadRQ(True)
        If InStr(UCase(Anfrage), "NOTPROCESSED") <> 0 Then
            MessageBox.Show(ErrorMeldungVorhanden(Anfrage), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        NeueReservierungAuswerten(Anfrage)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_CM_VerfuegbarkeitenHochladen_Click(sender As Object, e As EventArgs) Handles Button_CM_VerfuegbarkeitenHochladen.Click
        If My.Settings.CM_PropertyID = "" Then
            MessageBox.Show("Property-ID nicht angegeben", "Wichtige Daten fehlen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Button_CM_VerfuegbarkeitenHochladen.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' DoEvents lets the disabled button and the wait cursor paint before the long-running
        ' calculation starts.
        Application.DoEvents()
        ' Free rooms are calculated for a window from now to 366 days ahead before the inventory
        ' notification is built.
        GetFreieZimmerInZeitaum(Now, Now.AddDays(366), True)

        Dim Anfrage As String = Modul_OTA_HotelInvCountNotifRQ()
        ' A failed upload only shows a message; the button and cursor are restored either way.
        If InStr(UCase(Anfrage), "NOTPROCESSED") <> 0 Then MessageBox.Show(ErrorMeldungVorhanden(Anfrage), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Button_CM_VerfuegbarkeitenHochladen.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_CM_Preishochladen_Click(sender As Object, e As EventArgs) Handles Button_CM_Preishochladen.Click
        If My.Settings.CM_PropertyID = "" Then
            MessageBox.Show("Property-ID nicht angegeben", "Wichtige Daten fehlen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' While prices are configured to come from the channel manager, uploading prices from here
        ' is refused.
        If RadioButton_CM_CM.Checked = True Then
            MessageBox.Show("Die Preise werden vom Channel Manager zur Verfügung gestellt. Preisänderungen bitte über das Cultswitch/MappingMaster Portal!", "Nicht möglich!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Button_CM_Preishochladen.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()
        ' Prices use a longer window of 732 days from now.
        GetFreieZimmerInZeitaum(Now, Now.AddDays(732), True)
        Dim Anfrage As String = Modul_OTA_HotelRateAmountNotifRQ()
        If InStr(UCase(Anfrage), "NOTPROCESSED") <> 0 Then MessageBox.Show(ErrorMeldungVorhanden(Anfrage), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Button_CM_Preishochladen.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TextBox_CM_PropertyID_GotFocus(sender As Object, e As EventArgs) Handles TextBox_CM_PropertyID.GotFocus
        ' The property-ID box cannot keep the focus while the activation field is empty; the focus
        ' is pushed back to the activation field.
        If TextBox_CM_Modulaktivierung.Text = "" Then TextBox_CM_Modulaktivierung.Focus()
    End Sub


    ''' <summary>
    ''' In demo mode each keystroke wipes the activation text. Otherwise the text is saved on every
    ''' key. The property ID is editable only while the text equals Pruefsumme followed by
    ''' Prefix5Stellig, both as strings; any mismatch disables the box and clears it.
    ''' </summary>
    Private Sub TextBox_CM_Modulaktivierung_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_CM_Modulaktivierung.KeyUp
        If DemoModus = True Then
            TextBox_CM_Modulaktivierung.Text = ""
            Exit Sub
        End If
        My.Settings.CM_Modulaktivierung = TextBox_CM_Modulaktivierung.Text
        If My.Settings.CM_Modulaktivierung = Programmseriennummer.Pruefsumme.ToString + Programmseriennummer.Prefix5Stellig.ToString Then
            TextBox_CM_PropertyID.Enabled = True
        Else
            TextBox_CM_PropertyID.Enabled = False
            TextBox_CM_PropertyID.Text = ""
        End If
    End Sub

    Private Sub RadioButton_CM_Intervall30_Click(sender As Object, e As EventArgs)
        My.Settings.CM_Intervall = 0
    End Sub

    Private Sub RadioButton_CM_IntervallBuchung_Click(sender As Object, e As EventArgs) Handles RadioButton_CM_IntervallBuchung.Click
        My.Settings.CM_Intervall = 1
    End Sub

    Private Sub RadioButton_CM_IntervallManuell_Click(sender As Object, e As EventArgs) Handles RadioButton_CM_IntervallManuell.Click
        My.Settings.CM_Intervall = 2
    End Sub

    Private Sub RadioButton_CM_CM_Click(sender As Object, e As EventArgs) Handles RadioButton_CM_CM.Click
        My.Settings.CM_PreiseAus = 0
    End Sub

    Private Sub RadioButton_CM_SH2_Click(sender As Object, e As EventArgs) Handles RadioButton_CM_SH2.Click
        My.Settings.CM_PreiseAus = 1
    End Sub

    ''' <summary>
    ''' Non-numeric text is replaced by 10 before conversion, so entering "abc" stores 10.
    ''' </summary>
    Private Sub ComboBox_AbrufIntervall_LostFocus(sender As Object, e As EventArgs) Handles ComboBox_AbrufIntervall.LostFocus
        If IsNumeric(ComboBox_AbrufIntervall.Text) = False Then
            ComboBox_AbrufIntervall.Text = "10"
        End If
        My.Settings.CM_BuchungenAbholenIntervall = CInt(ComboBox_AbrufIntervall.Text)
    End Sub

    ''' <summary>
    ''' These thresholds are saved on LostFocus, so a changed value is written only once the control
    ''' loses focus.
    ''' </summary>
    Private Sub NumericUpDown_CM_X2_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_CM_X2.LostFocus
        My.Settings.CM_AusLastungUeber = NumericUpDown_CM_X2.Value
    End Sub

    Private Sub NumericUpDown_CM_Y2_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_CM_Y2.LostFocus
        My.Settings.CM_AusLastungUeberErhoehen = NumericUpDown_CM_Y2.Value
    End Sub

    Private Sub NumericUpDown_CM_X1_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_CM_X1.LostFocus
        My.Settings.CM_AusLastungUnter = NumericUpDown_CM_X1.Value
    End Sub

    Private Sub NumericUpDown_CM_Y1_LostFocus(sender As Object, e As EventArgs) Handles NumericUpDown_CM_Y1.LostFocus
        My.Settings.CM_AusLastungUnterReduzieren = NumericUpDown_CM_Y1.Value
    End Sub

    Private Sub Label97_Click(sender As Object, e As EventArgs) Handles Label97.Click

    End Sub

    Private Sub Button_Preisvorschau_Click(sender As Object, e As EventArgs) Handles Button_Preisvorschau.Click
        Frm_Channelmanager.ShowDialog()
    End Sub

    Private Sub CheckBox_CMLogging_Click(sender As Object, e As EventArgs) Handles CheckBox_CMLogging.Click
        My.Settings.CM_Logging = CheckBox_CMLogging.Checked
    End Sub

    Private Sub RadioButton_CM_SH2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_CM_SH2.CheckedChanged

    End Sub

    Private Sub TextBox_KassennummerD_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBox_KassennummerD_LostFocus(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button_Archivieren_Click(sender As Object, e As EventArgs) Handles Button_Archivieren.Click
        Dim testvar As String = InputBox("Geben Sie als Sicherheitsbestätigung den Code '124578' ein!", "Sicherheitsabfrage")
        If testvar <> "124578" Then Exit Sub
    End Sub

    Private Sub Button_KassenID_D_Speichern_Click(sender As Object, e As EventArgs) Handles Button_KassenID_D_Speichern.Click
        ' Both cash-register numbers are required. After saving, both boxes are locked and the
        ' label shows them as TL/TT.
        If TextBox_KassennummerTT.Text = "" Then Exit Sub
        If TextBox_KassennummerTL.Text = "" Then Exit Sub
        My.Settings.EFSTAD_KassennummerTT = TextBox_KassennummerTT.Text
        My.Settings.EFSTAD_KassennummerTL = TextBox_KassennummerTL.Text
        ' Unlike the other handlers in this file, this one calls Save, so the IDs are persisted at
        ' once.
        My.Settings.Save()
        TextBox_KassennummerTL.Enabled = False
        TextBox_KassennummerTT.Enabled = False
        Label_KassenIDDE.Text = "Kassen-ID: " & My.Settings.EFSTAD_KassennummerTL & "/" & My.Settings.EFSTAD_KassennummerTT
    End Sub

    Private Sub Button_EFSTAD_Test_Click(sender As Object, e As EventArgs) Handles Button_EFSTAD_Test.Click


        ' The test runs only with both numbers set, EFSTA active and EFSTA_Land equal to 2.
        If My.Settings.EFSTAD_KassennummerTT = "" Or My.Settings.EFSTAD_KassennummerTL = "" Or My.Settings.EFSTA_Aktiv = False Or My.Settings.EFSTA_Land <> 2 Then
            MessageBox.Show("Wichtige Parameter fehlen!", "Kassen-ID, Einsatzland oder Aktivierung fehlt!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        RichTextBox_EFSTAD.Text = ""
        ' The box shows the global send and receive strings as they stand after EFSTAD_GetNewTID,
        ' and again after the test transaction below.
        Dim NeueTID As String = EFSTAD_GetNewTID()
        RichTextBox_EFSTAD.Text = "SEND:" + vbNewLine + EFSTAD_GlobalSendString + vbNewLine + vbNewLine + "RECEIVE:" + vbNewLine + EFSTAD_GlobalEmpfangsString & vbNewLine & vbNewLine
        ' The request is a single ESR element inside Tra. It carries TL, TT, NFS="TRAINING", the
        ' new TID, a description text and T="0".
        Dim StartMeldung As String = "<Tra><ESR TL=" & Chr(34) & My.Settings.EFSTAD_KassennummerTL & Chr(34) & " TT=" & Chr(34) & My.Settings.EFSTAD_KassennummerTT & Chr(34) & " NFS=" & Chr(34) & "TRAINING" & Chr(34) & " TID=" & Chr(34) & NeueTID & Chr(34) & "  DN=" & Chr(34) & "Testtransaktion zur Kontrolle der Funktikonen der TSE" & Chr(34) & " T=" & Chr(34) & "0" & Chr(34) & " /></Tra>"
        SendEFSTA_V2_DE(StartMeldung)
        RichTextBox_EFSTAD.Text &= "SEND:" + vbNewLine + EFSTAD_GlobalSendString + vbNewLine + vbNewLine + "RECEIVE:" + vbNewLine + EFSTAD_GlobalEmpfangsString

        RichTextBox_TSEBelegvorschau.Text = ""
        RichTextBox_TSEBelegvorschau.Text &= "Kassen-ID: " & My.Settings.EFSTAD_KassennummerTL & "/" & My.Settings.EFSTAD_KassennummerTT & vbNewLine
        ' Results are read from slot 1 of EFSTA_D_TRA. The error, message and warning lines appear
        ' only when ErrorCode is set, followed by up to 10 tag label/value pairs, skipping empty
        ' labels.
        If EFSTA_D_TRA(1).ErrorCode <> "" Then RichTextBox_TSEBelegvorschau.Text &= "ErrorCode   : " & EFSTA_D_TRA(1).ErrorCode & vbNewLine
        If EFSTA_D_TRA(1).ErrorCode <> "" Then RichTextBox_TSEBelegvorschau.Text &= "UserMessage : " & EFSTA_D_TRA(1).UserMessage & vbNewLine
        If EFSTA_D_TRA(1).ErrorCode <> "" Then RichTextBox_TSEBelegvorschau.Text &= "Warning     : " & EFSTA_D_TRA(1).Warning & vbNewLine
        For x = 1 To 10
            If EFSTA_D_TRA(1).Tag_Label(x) <> "" Then
                RichTextBox_TSEBelegvorschau.Text &= EFSTA_D_TRA(1).Tag_Label(x) & " " & EFSTA_D_TRA(1).Tag_Value(x) & vbNewLine
            End If
        Next
    End Sub

    ''' <summary>
    ''' Both export buttons share this handler and call the main form's Finanzexport.
    ''' </summary>
    Private Sub Button_Finanzexport_Click(sender As Object, e As EventArgs) Handles Button_Finanzexport.Click, Button_FinanzexportD.Click
        Frm_Hauptform.Finanzexport()
    End Sub

End Class
