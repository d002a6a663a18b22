Partial Public Class Frm_buchung
    Inherits System.Windows.Forms.Form

    '-----   Rechnung   ----------------------------------------------------------------

    Private Sub ComboBox_Formular_KeyUp(sender As Object, e As KeyEventArgs) Handles ComboBox_Formular.KeyUp
        ComboBox_Formular_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Collapses the text box back to one line. The preview is redrawn only while no reprint is
    ''' chosen, so a loaded reprint invoice is not replaced by the live preview.
    ''' </summary>
    Private Sub TextBox_IndividuellerRechnungstext_LostFocus(sender As Object, e As EventArgs) Handles TextBox_IndividuellerRechnungstext.LostFocus
        TextBox_IndividuellerRechnungstext.Height = 20
        If ComboBox_Rechnungsnachdruck.Text = "" Then ZeigeRechnung("")
    End Sub

    Private Sub ComboBox_Ausgabe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Ausgabe.SelectedIndexChanged
        ' The medium is only kept in memory here and written to disk on LostFocus. The form
        ' handler then redraws the preview for the new medium.
        My.Settings.AusgabeMedium = ComboBox_Ausgabe.Text
        ComboBox_Formular_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub ComboBox_Ausgabe_LostFocus(sender As Object, e As EventArgs) Handles ComboBox_Ausgabe.LostFocus
        My.Settings.AusgabeMedium = ComboBox_Ausgabe.Text
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Adds one entry for each of the slots 0 to 99 that has an invoice number, in slot order, as
    ''' "Formular Nummer vom short date (amount with two decimals)". The reprint handler reads
    ''' RechnungenZurBuchung at the combo's SelectedIndex, so entries match slots only while the
    ''' numbered invoices fill the slots from 0 without gaps.
    ''' </summary>
    Private Sub FuelleRechnungsnachdruck()
        ComboBox_Rechnungsnachdruck.Items.Clear()
        For a = 0 To 99
            If RechnungenZurBuchung(a).Rechnungsnummer <> "" Then
                ComboBox_Rechnungsnachdruck.Items.Add(RechnungenZurBuchung(a).Formular & " " & RechnungenZurBuchung(a).Rechnungsnummer & " vom " & CDate(RechnungenZurBuchung(a).Datum).ToShortDateString & " (" & FormatNumber(RechnungenZurBuchung(a).Betrag, 2) & ")")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Angebot and Buchungsbestätigung are only put out. Every other form becomes an invoice of the
    ''' marked, open positions: saved with its number, the positions get that number.
    ''' </summary>
    Private Sub Button_RechnungErstellen_Click(sender As Object, e As EventArgs) Handles Button_RechnungErstellen.Click
        ' The form name must match exactly, so any other text, including an empty one, counts as a
        ' stored invoice.
        Dim Speichern As Boolean = ComboBox_Formular.Text <> "Angebot" And ComboBox_Formular.Text <> "Buchungsbestätigung"
        If Speichern Then
            ' The booking is saved first; if that fails, nothing is printed or numbered.
            If Not SpeichereBuchung() Then Exit Sub
            ' The open rounding line covers the whole booking; the invoice gets its own.
            For i = 1 To MaxBuchungsPositionen
                ' A blanked description makes the line count as empty for the preview and for the
                ' numbering loop below.
                If BuchungsPositionen(i).ArtDerPosition = 6 And BuchungsPositionen(i).Rechnungsnummer = "" Then BuchungsPositionen(i).Artikelbezeichnung = ""
            Next
        End If
        ' Rebuilds RechnungsPositionen from the booking. The label shows when nothing is left to
        ' invoice, and then nothing is put out.
        ZeigeRechnung("")
        If Label_KeineLeistungenVorhanden.Visible Then Exit Sub
        ' Angebot and Buchungsbestätigung leave without rounding, totals, number or marking of
        ' positions.
        If Not Speichern Then
            GibRechnungAus()
            Exit Sub
        End If

        ' The order matters: rounding may change the lines, the totals are taken from the final
        ' lines, and the number is read only after the invoice is saved.
        Pruefe5CentRappenRundungInRechnungsPos()
        SummiereRechnung()
        SpeichereRechnung()
        Dim Nr As String = Rechnung(1).Rechnungsnummer_NODB
        ' Signing runs only when both settings hold and uses the totals just summed.
        If My.Settings.EFSTA_Aktiv And My.Settings.EFSTA_Land = 2 Then SendeRechnungAnEFSTAD(Nr)

        For i = 1 To MaxBuchungsPositionen
            ' Only marked, non-empty, still-open positions get the number, so they drop out of the
            ' next preview. Positions that were already invoiced keep their old number.
            If BuchungsPositionen(i).Artikelbezeichnung <> "" And BuchungsPositionen(i).Markierung_NoDB <> "" And BuchungsPositionen(i).Rechnungsnummer = "" Then BuchungsPositionen(i).Rechnungsnummer = Nr
        Next
        For j = 1 To MaxRechnungsPosAnzeige
            ' Each rounding line of the invoice is stored as its own booking position carrying the
            ' invoice number. If FreieBuchungsPosition finds no free slot (0), the line is
            ' skipped. The slot it returns is also written as PositionsNummer.
            If RechnungsPositionen(j).ArtderPosition = 6 AndAlso RechnungsPositionen(j).Artikelbezeichnung <> "" AndAlso FreieBuchungsPosition() > 0 Then
                Dim Slot As Integer = FreieBuchungsPosition()
                BuchungsPositionen(Slot) = New BuchungsPositionen_struct With {.Reservierungsnummer = AktuelleReservierungInBearbeitung, .ArtDerPosition = 6, .PositionsNummer = Slot,
                    .Artikelbezeichnung = RechnungsPositionen(j).Artikelbezeichnung, .Menge = RechnungsPositionen(j).Menge, .Preis = RechnungsPositionen(j).Preis, .Steuersatz = RechnungsPositionen(j).Steuer, .Rechnungsnummer = Nr}
                ' Counts the added slot so that saving includes it.
                MaxPositionengeladen += 1
            End If
        Next
        ' Saves the positions before the invoice list is reloaded, and reloads that list before
        ' the reprint combo is refilled from it.
        SpeichereBuchungsPositionen(AktuelleReservierungInBearbeitung)
        LadeRechnungenZurBuchung(AktuelleReservierungInBearbeitung)
        FuelleRechnungsnachdruck()
        ZeigeBuchungsPositionen()

        ' The preview now shows the rest; the saved invoice is loaded back for the output.
        LadeGespeicherteRechnung(Nr)
        ' Set after the load, so the label does not hide the invoice that is put out.
        Label_KeineLeistungenVorhanden.Visible = False
        GibRechnungAus()
    End Sub

    ''' <summary>Totals of Rechnung(1) from RechnungsPositionen, as ZeigeRechnung sums them.</summary>
    Private Sub SummiereRechnung()
        With Rechnung(1)
            ' All totals are reset because Rechnung(1) may still hold the values of an earlier
            ' invoice.
            .Bruttobetrag = 0 : .Nettobetrag = 0 : .NettoA = 0 : .NettoB = 0 : .NettoC = 0 : .NettoD = 0 : .NettoE = 0
            ' True only when the logis rate differs from all four company rates. Only then does
            ' NettoE get its own total.
            Dim LogisEigenerSatz As Boolean = Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz1 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz2 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz3 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz4
            For j = 1 To MaxRechnungsPosAnzeige
                Dim P As RechnungPos_Structure = RechnungsPositionen(j)
                If P.Artikelbezeichnung = "" Then Continue For
                ' Prices are gross. For example, Menge 2, Preis 59.50 and Steuer 19 give 119 / 119
                ' × 100 = 100 net.
                Dim Netto As Double = P.Menge * P.Preis / (100 + P.Steuer) * 100
                .Bruttobetrag += P.Menge * P.Preis
                .Nettobetrag += Netto
                ' The first matching rate wins, so if two company rates are equal, only the first
                ' bucket is used. A rate that matches none of them adds to the totals but to no
                ' bucket.
                Select Case P.Steuer
                    Case Firmendaten(1).Steuersatz1 : .NettoA += Netto
                    Case Firmendaten(1).Steuersatz2 : .NettoB += Netto
                    Case Firmendaten(1).Steuersatz3 : .NettoC += Netto
                    Case Firmendaten(1).Steuersatz4 : .NettoD += Netto
                End Select
                ' If the logis rate equals one of the four rates, it already sits in that bucket
                ' and NettoE stays 0.
                If LogisEigenerSatz And P.Steuer = Firmendaten(1).SteuersatzFuerLogis Then .NettoE += Netto
            Next
        End With
    End Sub

    ''' <summary>Signs the saved invoice with the German fiscal service; the result is stored and printed.</summary>
    Private Sub SendeRechnungAnEFSTAD(Nr As String)
        ' Index 0 is never filled; every fiscal array is used from index 1.
        ReDim EFSTA_D_ESR(1)
        EFSTA_D_ESR(1).Opr = AktuellerBenutzer
        EFSTA_D_ESR(1).OprN = Benutzer(AktuellerBenutzer).Name
        EFSTA_D_ESR(1).T = Rechnung(1).Bruttobetrag
        EFSTA_D_ESR(1).TP = AktuelleReservierungInBearbeitung
        EFSTA_D_ESR(1).DT = UCase(Rechnung(1).Formular)
        EFSTA_D_ESR(1).DN = Nr

        ' PN keeps the invoice line index, so empty lines leave gaps with default entries.
        ReDim EFSTA_D_PosA(MaxRechnungsPosAnzeige)
        For j = 1 To MaxRechnungsPosAnzeige
            Dim P As RechnungPos_Structure = RechnungsPositionen(j)
            If P.Artikelbezeichnung = "" Then Continue For
            EFSTA_D_PosA(j).PN = j
            EFSTA_D_PosA(j).Dsc = P.Artikelbezeichnung
            EFSTA_D_PosA(j).Qty = P.Menge
            EFSTA_D_PosA(j).Pri = P.Preis
            EFSTA_D_PosA(j).Amt = P.Menge * P.Preis
            ' Rates that match none of the four company rates go to group E. That differs from
            ' SummiereRechnung, where NettoE takes only the logis rate.
            Select Case P.Steuer
                Case Firmendaten(1).Steuersatz1 : EFSTA_D_PosA(j).TaxG = "A"
                Case Firmendaten(1).Steuersatz2 : EFSTA_D_PosA(j).TaxG = "B"
                Case Firmendaten(1).Steuersatz3 : EFSTA_D_PosA(j).TaxG = "C"
                Case Firmendaten(1).Steuersatz4 : EFSTA_D_PosA(j).TaxG = "D"
                Case Else : EFSTA_D_PosA(j).TaxG = "E"
            End Select
        Next

        ' The invoice amount stays open until it is paid (PayG 8, as the payment books it off).
        ReDim EFSTA_D_PayA(Maxzahlungen)
        ' A single open payment line carries the full gross amount.
        EFSTA_D_PayA(1).Dsc = "Offen"
        EFSTA_D_PayA(1).Amt = Rechnung(1).Bruttobetrag
        EFSTA_D_PayA(1).PayG = "8"
        EFSTA_D_PayA(1).UID = ""

        ReDim EFSTA_D_Ctm(1)
        ' Customer data is sent only when the invoice has a customer number. It is taken from
        ' AktuellerGast(2).
        If Rechnung(1).Kundennummer_Rechnung <> "" Then
            EFSTA_D_Ctm(1).CN = Rechnung(1).Kundennummer_Rechnung
            EFSTA_D_Ctm(1).Nam = Trim(AktuellerGast(2).vorname & " " & AktuellerGast(2).nachname)
            EFSTA_D_Ctm(1).Nam2 = AktuellerGast(2).firma
            EFSTA_D_Ctm(1).Adr = AktuellerGast(2).adresse
            EFSTA_D_Ctm(1).Zip = AktuellerGast(2).plz
            EFSTA_D_Ctm(1).City = AktuellerGast(2).ort
            EFSTA_D_Ctm(1).Ctry = AktuellerGast(2).land
            EFSTA_D_Ctm(1).TaxId = AktuellerGast(2).uid
        End If
        ' The answer is read from EFSTA_D_TRA(1) after this call.
        SendeRechnung_EFSTAD()

        ' The label text starts with the register IDs, then adds up to ten "label value" lines,
        ' skipping empty labels.
        Dim Labels As String = "Kassen-ID: " & My.Settings.EFSTAD_KassennummerTL & "/" & My.Settings.EFSTAD_KassennummerTT & vbCrLf
        For Labelposition = 1 To 10
            If EFSTA_D_TRA(1).Tag_Label(Labelposition) <> "" Then Labels &= EFSTA_D_TRA(1).Tag_Label(Labelposition) & " " & EFSTA_D_TRA(1).Tag_Value(Labelposition) & vbCrLf
        Next
        ' Kept in Rechnung(1) so the output that follows prints them, and stored with the invoice
        ' under Nr.
        Rechnung(1).Fiskalnummer_Memo = EFSTA_D_TRA(1).Code
        Rechnung(1).FiskalLabel_Memo = Labels
        Aktualisiere_Rechnung_EFSTAD_ZusatzDaten(Nr, EFSTA_D_TRA(1).Code, Labels)
    End Sub

    ''' <summary>LadeRechnung without losing the count of booking positions.</summary>
    Private Sub LadeGespeicherteRechnung(Nr As String)
        Dim Geladen As Integer = MaxPositionengeladen
        LadeRechnung(Nr, True)
        ' Restores the count, which includes the rounding slots added after saving.
        MaxPositionengeladen = Geladen
    End Sub

    ''' <summary>Puts Rechnung(1) out by ComboBox_Ausgabe: printer, or a PDF in the data folder that is opened or mailed.</summary>
    Private Sub GibRechnungAus()
        ' For example, "Rechnung R100 zu Buchung 42"; without a number it becomes "Angebot zu
        ' Buchung 42". The title is also the PDF file name.
        Dim Titel As String = Rechnung(1).Formular & If(Rechnung(1).Rechnungsnummer_NODB <> "", " " & Rechnung(1).Rechnungsnummer_NODB, "") & " zu Buchung " & Rechnung(1).Reservierungsnummer
        GlobalPDFViewerTitel = Titel
        ' Only the medium "Drucker" passes True. Every other medium builds the document for
        ' display.
        ErstelleAuftragsPDF(ComboBox_Ausgabe.Text = "Drucker", False, Panel_RundUmVPEDokument)
        ' Any medium other than PDF or Email ends here.
        If ComboBox_Ausgabe.Text <> "PDF" And ComboBox_Ausgabe.Text <> "Email" Then Exit Sub

        ' A second output with the same title writes to the same file.
        Dim Pfad As String = IO.Path.Combine(SH2_Datenordner, "pdf", Titel & ".pdf")
        VPEReport.WriteDoc(Pfad)
        If ComboBox_Ausgabe.Text = "Email" Then
            ' The written PDF is attached to the mail.
            EmailMitVorlageVersenden(Rechnung(1).Email_Rechnung, EmailKonto(1).fixCC, EmailKonto(1).fixBCC, Titel, "", Pfad)
        Else
            ' Opens the PDF with the program that Windows has registered for it.
            Process.Start(Pfad)
        End If
    End Sub

    '-----   Nachdruck   ---------------------------------------------------------------

    Private Sub ComboBox_Rechnungsnachdruck_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Rechnungsnachdruck.SelectedIndexChanged
        ' BeendeNachdruck sets the index to -1, which fires this handler again; nothing is loaded
        ' then.
        If ComboBox_Rechnungsnachdruck.SelectedIndex < 0 Then Exit Sub
        Nachdrucksrechnung = RechnungenZurBuchung(ComboBox_Rechnungsnachdruck.SelectedIndex).Rechnungsnummer
        LadeGespeicherteRechnung(Nachdrucksrechnung)
        Label_KeineLeistungenVorhanden.Visible = False
        ' Displays the document only, never printing it. Creating a new invoice is hidden and the
        ' form locked while a reprint is shown.
        ErstelleAuftragsPDF(False, False, Panel_RundUmVPEDokument)
        Button_RechnungErstellen.Visible = False
        Button_RechnungNachdrucken.Location = Button_RechnungErstellen.Location
        Button_RechnungNachdrucken.Visible = True
        Button_NachdruckBeenden.Visible = True
        ComboBox_Formular.Enabled = False
    End Sub

    Private Sub Button_RechnungNachdrucken_Click(sender As Object, e As EventArgs) Handles Button_RechnungNachdrucken.Click
        ' Reloaded each time, so the output is the saved invoice even if the preview changed
        ' meanwhile.
        If Nachdrucksrechnung = "" Then Exit Sub
        LadeGespeicherteRechnung(Nachdrucksrechnung)
        GibRechnungAus()
    End Sub

    Private Sub BeendeNachdruck()
        Nachdrucksrechnung = ""
        ComboBox_Rechnungsnachdruck.SelectedIndex = -1
        ' An empty text lets the LostFocus handler of the invoice text redraw the live preview
        ' again.
        ComboBox_Rechnungsnachdruck.Text = ""
        Button_NachdruckBeenden.Visible = False
        Button_RechnungNachdrucken.Visible = False
        Button_RechnungErstellen.Visible = True
        ComboBox_Formular.Enabled = True
    End Sub

    Private Sub Button_NachdruckBeenden_Click(sender As Object, e As EventArgs) Handles Button_NachdruckBeenden.Click
        BeendeNachdruck()
        ' Rebuilds the live preview for the selected form after the reprint view is left.
        ComboBox_Formular_SelectedIndexChanged(sender, e)
    End Sub

    '-----   Zahlung   -----------------------------------------------------------------

    Private Sub Button_Zahlungeingeben_Click(sender As Object, e As EventArgs) Handles Button_Zahlungeingeben.Click
        ' The booking must save before a payment is entered, otherwise no dialog opens.
        If Not SpeichereBuchung() Then Exit Sub
        ZeigeBuchungsPositionen()
        ' Set before the dialog opens.
        Zahlbelegdrucken = True
        Frm_Zahlung.ShowDialog()
        ' Redrawn after the dialog closes so the positions show whatever it changed.
        ZeigeBuchungsPositionen()
    End Sub

End Class
