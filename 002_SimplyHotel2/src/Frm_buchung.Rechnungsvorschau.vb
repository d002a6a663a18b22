' Builds the invoice preview for the reservation being edited, using the form's shared state.
' ZeigeRechnung fills Rechnung(1) and RechnungsPositionen from the billing and guest address data
' and the marked, not yet invoiced booking positions. It sums gross and net totals per tax rate,
' then either renders the document into Panel_RundUmVPEDokument or closes the report and shows the
' "no services" label. Changing the form type and adding a discount both end by calling
' ZeigeRechnung(""), and the refresh button reuses the preview button's handler. Only an empty
' invoice number is handled; any other value just shows a message box.
Partial Public Class Frm_buchung
    Inherits System.Windows.Forms.Form


    Public Sub ZeigeRechnung(Rechnungsnummer As String)
        ' ReDim without Preserve clears all positions and every Rechnung(1) total, so the += sums
        ' below start from zero on each preview instead of growing with every call.
        ReDim RechnungsPositionen(MaxRechnungsPosAnzeige)
        ReDim Rechnung(1)
        ListView_Buchungspositionen.Visible = True

        Label_hinterPositionen.Text = "Lade Leistungen ..."

        Dim LeistungsPosVorhanden As Boolean
        If Rechnungsnummer = "" Then

            Rechnung(1).Rechnungsnummer_NODB = ""
            Rechnung(1).Reservierungsnummer = AktuelleReservierungInBearbeitung
            Rechnung(1).Rechnungsdatum = Now
            Rechnung(1).IndividuellerText = TextBox_IndividuellerRechnungstext.Text
            ' The billing customer is loaded into slot 2 only when one is set; otherwise slot 2
            ' keeps whatever it held before.
            If ReservierungenDetails(1).rechnungsadresse <> "" Then Call LadeGastDatenEinzeln(ReservierungenDetails(1).rechnungsadresse, 2)
            Rechnung(1).Email_Rechnung = AktuellerGast(2).email
            Rechnung(1).Telefon_Rechnung = AktuellerGast(2).telefon
            Rechnung(1).Bearbeiter = Benutzer(AktuellerBenutzer).Name
            Rechnung(1).UID_Rechnung = AktuellerGast(2).uid
            Rechnung(1).Formular = ComboBox_Formular.Text
            Rechnung(1).Kundennummer_Gast = ReservierungenDetails(1).gastadresse
            Rechnung(1).Kundennummer_Rechnung = ReservierungenDetails(1).rechnungsadresse

            ' The block is built as an optional company line, then salutation, title and name on
            ' one line, then street, postcode plus town, and country. Empty company, salutation,
            ' title or name parts are skipped, but the last three lines are always appended.
            Rechnung(1).AdressFeldRechnung_Memo = ""
            If AktuellerGast(2).firma <> "" Then Rechnung(1).AdressFeldRechnung_Memo &= AktuellerGast(2).firma & vbNewLine

            If AktuellerGast(2).anrede <> "" Then Rechnung(1).AdressFeldRechnung_Memo &= AktuellerGast(2).anrede & " "
            If AktuellerGast(2).titel <> "" Then Rechnung(1).AdressFeldRechnung_Memo &= AktuellerGast(2).titel & " "


            If Trim(AktuellerGast(2).vorname & " " & AktuellerGast(2).nachname) <> "" Then Rechnung(1).AdressFeldRechnung_Memo &= Trim(AktuellerGast(2).vorname & " " & AktuellerGast(2).nachname) & vbNewLine
            Rechnung(1).AdressFeldRechnung_Memo &= AktuellerGast(2).adresse & vbNewLine & AktuellerGast(2).plz & " " & AktuellerGast(2).ort & vbNewLine & AktuellerGast(2).land


            ' The guest is loaded into slot 1 only after the billing block is finished, so the two
            ' address blocks come from separate slots.
            If ReservierungenDetails(1).gastadresse <> "" Then Call LadeGastDatenEinzeln(ReservierungenDetails(1).gastadresse, 1)

            Rechnung(1).AdressFeldGast_Memo = ""
            If AktuellerGast(1).firma <> "" Then Rechnung(1).AdressFeldGast_Memo &= AktuellerGast(1).firma & vbNewLine
            If AktuellerGast(1).anrede <> "" Then Rechnung(1).AdressFeldGast_Memo &= AktuellerGast(1).anrede & " "
            If AktuellerGast(1).titel <> "" Then Rechnung(1).AdressFeldGast_Memo &= AktuellerGast(1).titel & " "


            If Trim(AktuellerGast(1).vorname & " " & AktuellerGast(1).nachname) <> "" Then Rechnung(1).AdressFeldGast_Memo &= Trim(AktuellerGast(1).vorname & " " & AktuellerGast(1).nachname) & vbNewLine
            Rechnung(1).AdressFeldGast_Memo &= AktuellerGast(1).adresse & vbNewLine & AktuellerGast(1).plz & " " & AktuellerGast(1).ort & vbNewLine & AktuellerGast(1).land

            ' With no separate guest customer number, the guest number and address block are
            ' copied from the billing side, so both fields are always filled.
            If Rechnung(1).Kundennummer_Gast = "" Then
                Rechnung(1).Kundennummer_Gast = Rechnung(1).Kundennummer_Rechnung
                Rechnung(1).AdressFeldGast_Memo = Rechnung(1).AdressFeldRechnung_Memo
            End If


            ' neuePos packs the chosen booking positions densely from index 1. A position is taken
            ' only if it has a description, is marked, and has no invoice number yet.
            Dim neuePos As Integer = 1
            For bpcount = 1 To MaxBuchungsPositionen
                If BuchungsPositionen(bpcount).Artikelbezeichnung <> "" And BuchungsPositionen(bpcount).Markierung_NoDB <> "" And BuchungsPositionen(bpcount).Rechnungsnummer = "" Then
                    RechnungsPositionen(neuePos).Artikelbezeichnung = BuchungsPositionen(bpcount).Artikelbezeichnung
                    RechnungsPositionen(neuePos).Menge = BuchungsPositionen(bpcount).Menge
                    RechnungsPositionen(neuePos).Preis = BuchungsPositionen(bpcount).Preis
                    RechnungsPositionen(neuePos).Steuer = BuchungsPositionen(bpcount).Steuersatz
                    ' A marked position with quantity, price and tax rate all zero is still copied
                    ' but does not count as a service for the render decision below.
                    If BuchungsPositionen(bpcount).Menge <> 0 Then LeistungsPosVorhanden = True
                    If BuchungsPositionen(bpcount).Preis <> 0 Then LeistungsPosVorhanden = True
                    If BuchungsPositionen(bpcount).Steuersatz <> 0 Then LeistungsPosVorhanden = True

                    If BuchungsPositionen(bpcount).ArtDerPosition = 3 And BuchungsPositionen(bpcount).ArrangementID <> BuchungsPositionen(bpcount).ArrangementSubID Then
                        RechnungsPositionen(neuePos).ArtderPosition = 3
                    Else
                        RechnungsPositionen(neuePos).ArtderPosition = BuchungsPositionen(bpcount).ArtDerPosition
                    End If

                    ' Prices are gross, and net is gross × 100 / (100 + rate). Example: 2 × 110 at
                    ' 10 % gives 220 gross and 220 / 110 × 100 = 200 net.
                    Rechnung(1).Bruttobetrag += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis
                    Rechnung(1).Nettobetrag += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis / (100 + RechnungsPositionen(neuePos).Steuer) * 100

                    ' Select Case takes only the first matching case, so if two configured rates
                    ' are equal, the amount goes only to the earlier bucket. A rate matching none
                    ' of the four adds to no bucket here.
                    Select Case RechnungsPositionen(neuePos).Steuer
                        Case Firmendaten(1).Steuersatz1
                            Rechnung(1).NettoA += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis / (100 + RechnungsPositionen(neuePos).Steuer) * 100
                        Case Firmendaten(1).Steuersatz2
                            Rechnung(1).NettoB += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis / (100 + RechnungsPositionen(neuePos).Steuer) * 100
                        Case Firmendaten(1).Steuersatz3
                            Rechnung(1).NettoC += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis / (100 + RechnungsPositionen(neuePos).Steuer) * 100
                        Case Firmendaten(1).Steuersatz4
                            Rechnung(1).NettoD += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis / (100 + RechnungsPositionen(neuePos).Steuer) * 100
                    End Select


                    ' NettoE is used only when the lodging rate differs from all four configured
                    ' rates; positions at that rate then collect there.
                    If Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz1 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz2 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz3 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz4 Then
                        If Firmendaten(1).SteuersatzFuerLogis = RechnungsPositionen(neuePos).Steuer Then
                            Rechnung(1).NettoE += RechnungsPositionen(neuePos).Menge * RechnungsPositionen(neuePos).Preis / (100 + RechnungsPositionen(neuePos).Steuer) * 100
                        End If
                    End If
                    neuePos = neuePos + 1

                End If
            Next

        Else
            MsgBox("diese Meldung sollte nie erscheinen")

        End If


        ' The document is rendered only if at least one position carries a non-zero value;
        ' otherwise the form selector is disabled and the label is shown.
        If LeistungsPosVorhanden = True Then
            Label_KeineLeistungenVorhanden.Visible = False
            ComboBox_Formular.Enabled = True
            ErstelleAuftragsPDF(False, False, Panel_RundUmVPEDokument)
        Else

            ' The report document is closed and the panel repainted, so the preview area shows the
            ' empty state instead of a rendered invoice.
            VPEReport.CloseDoc()
            ComboBox_Formular.Enabled = False
            Label_KeineLeistungenVorhanden.Visible = True
            Panel_RundUmVPEDokument.Refresh()
        End If

    End Sub


    Private Sub TextBox_IndividuellerRechnungstext_TextChanged(sender As Object, e As EventArgs) Handles TextBox_IndividuellerRechnungstext.TextChanged


    End Sub

    Private Sub TextBox_IndividuellerRechnungstext_Click(sender As Object, e As EventArgs) Handles TextBox_IndividuellerRechnungstext.Click
        ' Clicking or typing sets the text box to 120 pixels high; nothing in these handlers sets
        ' it back.
        TextBox_IndividuellerRechnungstext.Height = 120


    End Sub

    Private Sub TextBox_IndividuellerRechnungstext_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_IndividuellerRechnungstext.KeyUp
        TextBox_IndividuellerRechnungstext.Height = 120
    End Sub

    Private Sub Button_FormulaAktualisieren_Click(sender As Object, e As EventArgs) Handles Button_FormulaAktualisieren.Click

        ' The same sender and event arguments are passed on, so the refresh runs exactly as if the
        ' preview button had been clicked.
        Button_Rechnungsvorschau_Click(sender, e)
    End Sub

    Private Sub ComboBox_Formular_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Formular.SelectedIndexChanged
        ' A non-empty reprint selection leaves the button caption and the preview unchanged.
        If ComboBox_Rechnungsnachdruck.Text <> "" Then Exit Sub

        ' An output mode other than the three listed leaves the caption as it was.
        Select Case ComboBox_Ausgabe.Text
            Case "Drucker"
                Button_RechnungErstellen.Text = ComboBox_Formular.Text & " drucken"
            Case "PDF"
                Button_RechnungErstellen.Text = ComboBox_Formular.Text & " als PDF"
            Case "Email"
                Button_RechnungErstellen.Text = ComboBox_Formular.Text & " mailen"
        End Select

        ' The rebuild copies ComboBox_Formular.Text into Rechnung(1).Formular, so the preview uses
        ' the newly chosen form.
        ZeigeRechnung("")

    End Sub

    Private Sub Button_Prozenthinzufuegen_Click(sender As Object, e As EventArgs) Handles Button_Prozenthinzufuegen.Click
        ' The discount is booked as a position with quantity -1 at the lodging tax rate, so a
        ' positive price yields a negative line total.
        If NumericUpDown_Rabatt.Value = 0 Then Exit Sub
        NumericUpDown_LeistungenMenge.Value = -1
        ComboBox_LeistungenSteuer.Text = Firmendaten(1).SteuersatzFuerLogis.ToString

        If RadioButton_fix.Checked = True Then
            TextBox_LeistungenBezeichnung.Text = "Rabatt"
            NumericUpDown1_LeistungenPreis.Value = NumericUpDown_Rabatt.Value

        End If

        ' Percent mode: with Gesamt_Preis 250 and 10, the price is 250 / 100 × 10 = 25, the text
        ' is "10% Rabatt", and the line total is -25. If neither radio button is checked, the
        ' description and price keep their earlier input.
        If RadioButton_Prozent.Checked = True Then
            TextBox_LeistungenBezeichnung.Text = NumericUpDown_Rabatt.Value.ToString & "% Rabatt"
            NumericUpDown1_LeistungenPreis.Value = Gesamt_Preis / 100 * NumericUpDown_Rabatt.Value


        End If

        ' The booking comes before both refreshes, so the position list and the preview are
        ' rebuilt after the discount entry is submitted. The discount field is then reset to 0 so
        ' a second click does nothing.
        BucheLeistungenImBuchungsSchirm(False)
        NumericUpDown_Rabatt.Value = 0

        ZeigeBuchungsPositionen()

        ZeigeRechnung("")
    End Sub


End Class
