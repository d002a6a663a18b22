Partial Public Class Frm_buchung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps combo position to room index, because label entries are skipped; e.g. rooms 1, 2 (a
    ''' label) and 3 give the list [1, 3], so combo item 1 is room 3.
    ''' </summary>
    Private ZimmerImCombo As New List(Of Integer)
    ''' <summary>
    ''' The same mapping for the category combo on the group page: combo position to index in
    ''' Kategorien, with unnamed categories left out.
    ''' </summary>
    Private KategorieImCombo As New List(Of Integer)
    ''' <summary>
    ''' Slot in BuchungsPositionen of the row being edited; 0 means none, and the move, delete,
    ''' split and update buttons then do nothing.
    ''' </summary>
    Private AusgewaehltePosition As Integer
    ''' <summary>
    ''' Index into Arrangements of the package last picked in the services list, or 0 for a single
    ''' service or no pick; it decides whether Button_LeistungenNeu books a package.
    ''' </summary>
    Private GewaehltesArrangement As Integer

    '-----   Buchung in die Maske / aus der Maske   -----------------------------------

    Private Sub ZeigeBuchungImFormular()
        ' Fills the controls from ReservierungenDetails(1) and loads its positions, payments,
        ' invoices and both guest records. BuchungBereitsGeladen is set only at the end, so if it
        ' was False on entry, the change handlers fired by filling the controls return at once.
        With ReservierungenDetails(1)
            AktuelleReservierungInBearbeitung = .reservierungsnummer
            ' A booking whose note is exactly "neu" counts as new: the note field stays empty and
            ' lodging positions are computed below.
            Dim IstNeu As Boolean = (.bemerkungmemo = "neu")

            LadeBuchungsPositionen(.reservierungsnummer)
            LadeZahlungen(.reservierungsnummer)
            LadeRechnungenZurBuchung(.reservierungsnummer)
            ' The second argument selects the AktuellerGast slot read below: 1 for the guest and 2
            ' for the billing address, matching the reset in
            ' Button_RechnungsAdresseLoeschen_Click.
            LadeGastDatenEinzeln(.gastadresse, 1)
            LadeGastDatenEinzeln(.rechnungsadresse, 2)

            ComboBox_Zimmernummer.Items.Clear()
            ZimmerImCombo.Clear()
            ' Zimmer(1).AnzahlZimmerGlobal gives the room count; label entries stay out of the
            ' combo, and ZimmerImCombo records each kept room's index in the same order.
            For i = 1 To Zimmer(1).AnzahlZimmerGlobal
                If Not Zimmer(i).IstLabel Then
                    ComboBox_Zimmernummer.Items.Add(Zimmer(i).Bezeichnung)
                    ZimmerImCombo.Add(i)
                End If
            Next
            ' IndexOf gives -1 when the booked room is not in the list, which leaves the combo
            ' without a selection.
            ComboBox_Zimmernummer.SelectedIndex = ZimmerImCombo.IndexOf(.zimmernummer)

            MonthCalendarVon.SetDate(.von)
            MonthCalendarBis.SetDate(.bis)
            TextBox_Balkentext.Text = .buttonbezeichnung
            TextBox_IndividuelleInformationen.Text = If(IstNeu, "", .bemerkungmemo)
            TextBox_Gastadresse.Text = .gastadresse
            ' A stored address block takes precedence; otherwise one is built from the loaded
            ' guest record, which comes out empty when that record has no customer number.
            TextBox_GastAdressfeld.Text = If(.KundenAdressememo <> "", .KundenAdressememo, Adressfeld(AktuellerGast(1)))
            TextBox_Rechnungsadresse.Text = .rechnungsadresse
            TextBox_RechnungsAdressfeld.Text = If(.RechnungsAdressememo <> "", .RechnungsAdressememo, Adressfeld(AktuellerGast(2)))
            ' The counts are clamped into the controls' ranges, since a NumericUpDown rejects
            ' values outside them; e.g. 12 adults with a maximum of 10 show as 10.
            NumericUpDown_Erwachsene.Value = Math.Max(NumericUpDown_Erwachsene.Minimum, Math.Min(NumericUpDown_Erwachsene.Maximum, .Erwachsene))
            NumericUpDown_Kinder.Value = Math.Max(0, Math.Min(NumericUpDown_Kinder.Maximum, .Kinder))
            CheckBox_Zimmerfix.Checked = .ZimmerFix
            CheckBox_barrierefrei.Checked = .barrierefrei
            CheckBox_Haustier.Checked = .Haustier
            CheckBox_keineOrtstaxe.Checked = .KeineOrtstaxe
            CheckBox_Zustellbett.Checked = .Zustellbett
            CheckBox_Parkplatz.Checked = .Parkplatz
            CheckBox_Geburtstag.Checked = .Geburtstag
            CheckBox_Unvertraeglichkeit.Checked = .Unvertraeglichkeit
            ' earlylate is a bit field: 1 for early check-in, 2 for late check-out, 3 for both;
            ' UebernehmeFormularInReservierung writes it back the same way.
            CheckBox_earlyCheckin.Checked = (.earlylate And 1) <> 0
            CheckBox_LateCheckout.Checked = (.earlylate And 2) <> 0
            ' A stored board value beyond the list falls back to the first entry; e.g. 5 with four
            ' items selects index 0.
            ComboBox_Verpflegung.SelectedIndex = If(.ReserveDBL < ComboBox_Verpflegung.Items.Count, CInt(.ReserveDBL), 0)
            ComboBox_Marketingcode.Text = .Marketingcode
            ' Any price mode above 2 is shown as mode 2.
            ComboBox_Zimmerpreisgestaltung.SelectedIndex = If(.Zimmerpreisgestaltung <= 2, .Zimmerpreisgestaltung, 2)
            NumericUpDown_DepositBetrag.Value = CDec(.Deposit)
            TextBox_Gruppenreservierungsnummer.Text = .gruppenreservierungsnummer
            ' Clears the reprint state, the custom invoice text, the info line and the position
            ' selection before the page is shown.
            BeendeNachdruck()
            TextBox_IndividuellerRechnungstext.Text = ""
            Label_Buchungsinformationen.Visible = False
            AusgewaehltePosition = 0

            ' New bookings get their lodging positions here, before the position list is drawn.
            If IstNeu Then BerechneLogisPositionen()
        End With

        ZeigeBelegung()
        ZeigeBuchungsPositionen()
        Button_Grunddaten_Click(Me, EventArgs.Empty)
        BuchungBereitsGeladen = True

        ' The jump request is used up here: the flag is cleared, then the invoice preview page
        ' opens instead of the basic data page.
        If SpringeDirektZurRechnung Then
            SpringeDirektZurRechnung = False
            Button_Rechnungsvorschau_Click(Me, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Builds a multi-line address block: the company and name lines only when not empty, then
    ''' street, postcode and city, then country. The nested Trim calls close gaps from missing
    ''' parts, e.g. anrede "Frau", empty titel, vorname "A" and nachname "B" give the name line
    ''' "Frau A B".
    ''' </summary>
    Private Function Adressfeld(G As Gast_struct) As String
        ' A record without a customer number gives an empty block, so the address field stays
        ' empty.
        If G.Kundennummer = "" Then Return ""
        Dim Name As String = Trim(Trim(G.anrede & " " & G.titel) & " " & Trim(G.vorname & " " & G.nachname))
        Return If(G.firma <> "", G.firma & vbNewLine, "") & If(Name <> "", Name & vbNewLine, "") & G.adresse & vbNewLine & Trim(G.plz & " " & G.ort) & vbNewLine & G.land
    End Function

    ''' <summary>
    ''' Writes every control back into ReservierungenDetails(1). Combos without a selection keep the
    ''' stored room, status and price mode, and the current user is stored as the editor. Handlers
    ''' that read the booking record call this first so they see the form's current values.
    ''' </summary>
    Private Sub UebernehmeFormularInReservierung()
        With ReservierungenDetails(1)
            .von = MonthCalendarVon.SelectionStart.Date
            .bis = MonthCalendarBis.SelectionStart.Date
            ' The combo position is turned back into a room index through ZimmerImCombo.
            If ComboBox_Zimmernummer.SelectedIndex >= 0 Then .zimmernummer = ZimmerImCombo(ComboBox_Zimmernummer.SelectedIndex)
            If ComboBox_Buchungsstatus.SelectedIndex >= 0 Then .status = ComboBox_Buchungsstatus.SelectedIndex
            .buttonbezeichnung = TextBox_Balkentext.Text
            .bemerkungmemo = TextBox_IndividuelleInformationen.Text
            .gastadresse = TextBox_Gastadresse.Text
            .KundenAdressememo = TextBox_GastAdressfeld.Text
            .rechnungsadresse = TextBox_Rechnungsadresse.Text
            .RechnungsAdressememo = TextBox_RechnungsAdressfeld.Text
            .Erwachsene = CInt(NumericUpDown_Erwachsene.Value)
            .Kinder = CInt(NumericUpDown_Kinder.Value)
            .ZimmerFix = CheckBox_Zimmerfix.Checked
            .barrierefrei = CheckBox_barrierefrei.Checked
            .Haustier = CheckBox_Haustier.Checked
            .KeineOrtstaxe = CheckBox_keineOrtstaxe.Checked
            .Zustellbett = CheckBox_Zustellbett.Checked
            .Parkplatz = CheckBox_Parkplatz.Checked
            .Geburtstag = CheckBox_Geburtstag.Checked
            .Unvertraeglichkeit = CheckBox_Unvertraeglichkeit.Checked
            .earlylate = If(CheckBox_earlyCheckin.Checked, 1, 0) + If(CheckBox_LateCheckout.Checked, 2, 0)
            ' No board selection (SelectedIndex -1) is stored as 0.
            .ReserveDBL = Math.Max(0, ComboBox_Verpflegung.SelectedIndex)
            .Marketingcode = ComboBox_Marketingcode.Text
            If ComboBox_Zimmerpreisgestaltung.SelectedIndex >= 0 Then .Zimmerpreisgestaltung = ComboBox_Zimmerpreisgestaltung.SelectedIndex
            .Deposit = CDbl(NumericUpDown_DepositBetrag.Value)
            .gruppenreservierungsnummer = TextBox_Gruppenreservierungsnummer.Text
            .Bearbeiter = Benutzer(AktuellerBenutzer).Name
        End With
    End Sub

    ''' <summary>Dates, nights, persons, over-occupancy and price basis as labels.</summary>
    Private Sub ZeigeBelegung()
        With ReservierungenDetails(1)
            ' Nights are whole calendar days between the dates; e.g. arrival on the 3rd and
            ' departure on the 6th give 3 nights.
            Dim Naechte As Integer = CInt(.bis.Date.Subtract(.von.Date).TotalDays)
            Label_von.Text = "von " & .von.ToString("dddd, dd.MM.yyyy")
            Label_bis.Text = "bis " & .bis.ToString("dddd, dd.MM.yyyy")
            Label_BuchungUnterTitel.Text = Personentext(.Erwachsene, .Kinder) & " | " & Naechte.ToString & If(Naechte = 1, " Nacht", " Nächte")
            Label_Ueberbelegung.Text = "Achtung: Zimmer hat nur " & Zimmer(.zimmernummer).Betten.ToString & " Betten."
            ' The warning compares only adults with the room's beds; children are not counted.
            Label_Ueberbelegung.Visible = .Erwachsene > Zimmer(.zimmernummer).Betten
            ' The price basis label follows the setting of the room's category.
            Label_PreisGiltFuer.Text = If(Kategorien(Zimmer(.zimmernummer).KategorieId).PreiseGeltenProPerson, "Preis pro Person", "Preis pro Zimmer")
        End With
        ZeigeZimmerpreisgestaltung()
    End Sub

    ''' <summary>
    ''' Rebuilds the price list for the current price mode. Mode 0 lists each night with its season
    ''' and category price, mode 1 lists the package headers to pick from, and any other mode leaves
    ''' the list empty, since Clear also removes the columns.
    ''' </summary>
    Private Sub ZeigeZimmerpreisgestaltung()
        With ListView_Zimmerpreisgestaltung
            .BeginUpdate()
            .Clear()
            .Left = 1
            .Top = 1
            .Width = Panel_Zimmerpreisgestaltung.Width - 2
            .Height = Panel_Zimmerpreisgestaltung.Height - 2
            Select Case ReservierungenDetails(1).Zimmerpreisgestaltung
                Case 0
                    .Columns.Add("Nacht", 150)
                    .Columns.Add("Saison", 180)
                    .Columns.Add("Preis", 90, HorizontalAlignment.Right)
                    ' One row per night, from arrival to the night before departure; e.g. 3 nights
                    ' give n = 0, 1, 2. A departure on or before arrival gives no rows.
                    For n = 0 To CInt(ReservierungenDetails(1).bis.Date.Subtract(ReservierungenDetails(1).von.Date).TotalDays) - 1
                        Dim d As Date = ReservierungenDetails(1).von.Date.AddDays(n)
                        Dim Kp As KatBerechnung_struct = GetKatPreis(ReservierungenDetails(1).zimmernummer, d)
                        With .Items.Add(d.ToString("ddd, dd.MM.yyyy"))
                            .SubItems.Add(Kp.saison)
                            .SubItems.Add(FormatNumber(Kp.preis, 2))
                        End With
                    Next
                Case 1
                    .Columns.Add("Arrangement", 330)
                    .Columns.Add("Preis", 90, HorizontalAlignment.Right)
                    For i = 1 To MaxArrangements
                        If Arrangements(i).Bezeichnung <> "" And IstArrangementKopf(i) Then
                            With .Items.Add(Arrangements(i).Bezeichnung)
                                ' Tag keeps the Arrangements index, which
                                ' ListView_Zimmerpreisgestaltung_SelectedIndexChanged reads back
                                ' when a row is picked.
                                .Tag = i
                                .SubItems.Add(FormatNumber(Arrangements(i).Preis, 2))
                            End With
                        End If
                    Next
            End Select
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' An empty text hides the info label.
    ''' </summary>
    Private Sub ZeigeHinweis(Text As String)
        Label_Buchungsinformationen.Text = Text
        Label_Buchungsinformationen.Visible = (Text <> "")
    End Sub

    ''' <summary>
    ''' Recomputes lodging after a change to dates, room, persons, tourist tax or price mode. The
    ''' form is copied into the record first, then the labels, positions and list are redrawn, and
    ''' the position selection is cleared.
    ''' </summary>
    Private Sub AktualisiereLogis()
        If Not BuchungBereitsGeladen Then Exit Sub
        UebernehmeFormularInReservierung()
        ZeigeBelegung()
        BerechneLogisPositionen()
        ZeigeBuchungsPositionen()
        WaehlePosition(0)
    End Sub

    Private Sub Buchungsdaten_Geaendert(sender As Object, e As EventArgs) Handles MonthCalendarVon.DateChanged, MonthCalendarBis.DateChanged, ComboBox_Zimmernummer.SelectedIndexChanged, NumericUpDown_Erwachsene.ValueChanged, NumericUpDown_Kinder.ValueChanged, CheckBox_keineOrtstaxe.CheckedChanged, ComboBox_Zimmerpreisgestaltung.SelectedIndexChanged
        If Not BuchungBereitsGeladen Then Exit Sub
        ' When the arrival moves onto or past the departure, the departure becomes the day after
        ' arrival; e.g. arrival moved to the 10th with departure on the 8th gives the 11th. The
        ' flag is dropped around SetDate so the resulting DateChanged does not recompute, and the
        ' single recompute follows below.
        If sender Is MonthCalendarVon AndAlso MonthCalendarBis.SelectionStart.Date <= MonthCalendarVon.SelectionStart.Date Then
            BuchungBereitsGeladen = False
            MonthCalendarBis.SetDate(MonthCalendarVon.SelectionStart.Date.AddDays(1))
            BuchungBereitsGeladen = True
        End If
        AktualisiereLogis()
    End Sub

    '-----   Seiten   ------------------------------------------------------------------

    Private Sub Button_GruppenBuchung_Click(sender As Object, e As EventArgs) Handles Button_GruppenBuchung.Click
        ' Opens the group page, fills the category combo, preselects the category of this
        ' booking's room and searches at once.
        ResetteAllePanels()
        Button_GruppenBuchung.ForeColor = Color.White
        Button_GruppenBuchung.BackColor = Color.LimeGreen
        With Panel_Sonstiges
            .Left = 16
            .Top = 101
            .Height = 641
            .Width = 823
            .Visible = True
        End With
        UebernehmeFormularInReservierung()
        Label15.Text = Label_von.Text
        Label19.Text = Label_bis.Text
        TextBox_Gruppenreservierungsnummer.Text = ReservierungenDetails(1).gruppenreservierungsnummer
        ' The flag keeps the combo's change handler from starting a search while the list is
        ' filled; one search runs at the end.
        istInGruppenBuchungsListViewAufbau = True
        ComboBox_ZimmerKategorieInGruppenRes.Items.Clear()
        KategorieImCombo.Clear()
        For i = 1 To MaxKategorien
            If Kategorien(i).Bezeichnung <> "" Then
                ComboBox_ZimmerKategorieInGruppenRes.Items.Add(Kategorien(i).Bezeichnung)
                KategorieImCombo.Add(i)
            End If
        Next
        ' The result is -1 if the room's category is unnamed and missing from the combo; the
        ' search then takes every category.
        ComboBox_ZimmerKategorieInGruppenRes.SelectedIndex = KategorieImCombo.IndexOf(Zimmer(ReservierungenDetails(1).zimmernummer).KategorieId)
        istInGruppenBuchungsListViewAufbau = False
        Button_SucheFreieZimmer_Click(sender, e)
    End Sub

    Private Sub Button_Rechnungsvorschau_Click(sender As Object, e As EventArgs) Handles Button_Rechnungsvorschau.Click
        ResetteAllePanels()
        Button_Rechnungsvorschau.ForeColor = Color.White
        Button_Rechnungsvorschau.BackColor = Color.LimeGreen
        With Panel_Rechnungsvorschau
            .Left = 16
            .Top = 101
            .Height = 641
            .Width = 823
            .Visible = True
        End With
        ' The forms are added only on the first visit; just named, active order types from index 1
        ' on are offered.
        If ComboBox_Formular.Items.Count = 0 Then
            For i = 1 To UBound(Auftragsarten)
                If Auftragsarten(i).Bezeichnung <> "" And Auftragsarten(i).aktiv Then ComboBox_Formular.Items.Add(Auftragsarten(i).Bezeichnung)
            Next
        End If
        BeendeNachdruck()
        ' A saved output medium is preselected.
        If My.Settings.AusgabeMedium <> "" Then ComboBox_Ausgabe.Text = My.Settings.AusgabeMedium
        FuelleRechnungsnachdruck()
        ' Called directly so the preview matches the current form selection.
        ComboBox_Formular_SelectedIndexChanged(sender, e)
    End Sub

    '-----   Grunddaten   --------------------------------------------------------------

    Private Sub BefuelleComboMitBuchungsstatus(Combo As ComboBox)
        ' Statuses 0 to 7 in order, so a combo index equals the status value stored in the
        ' booking.
        Combo.Items.Clear()
        For i = 0 To 7
            Combo.Items.Add(Buchungsbalken(i).Bezeichnung)
        Next
    End Sub

    Private Sub BefuelleComboMitMarketingCodes()
        ComboBox_Marketingcode.Items.Clear()
        ' MarketingCodes uses slots 1 to 200; an empty name marks a free slot and is skipped.
        For i = 1 To 200
            If MarketingCodes(i).Bezeichnung <> "" Then ComboBox_Marketingcode.Items.Add(MarketingCodes(i).Bezeichnung)
        Next
    End Sub

    Private Sub ComboBox_Buchungsstatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Buchungsstatus.SelectedIndexChanged
        ' Ignored while the form is being filled and when the selection is cleared.
        If Not BuchungBereitsGeladen Or ComboBox_Buchungsstatus.SelectedIndex < 0 Then Exit Sub
        SetzeStatus(ComboBox_Buchungsstatus.SelectedIndex)
    End Sub

    Private Sub SetzeStatus(Status As Integer)
        ReservierungenDetails(1).status = Status
        ' The text and background follow the Buchungsbalken entry of the new status.
        ComboBox_Buchungsstatus.Text = Buchungsbalken(Status).Bezeichnung
        ComboBox_Buchungsstatus.BackColor = Buchungsbalken(Status).Farbe
    End Sub

    Private Sub Button_Status_Bestaetigt_Click(sender As Object, e As EventArgs) Handles Button_Status_Bestaetigt.Click
        SetzeStatus(BuchungsBalkenState.abgerechnet)
    End Sub

    Private Sub Button_Status_Checkin_Click(sender As Object, e As EventArgs) Handles Button_Status_Checkin.Click
        SetzeStatus(BuchungsBalkenState.einchecheckt)
    End Sub

    Private Sub TextBox_Balkentext_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Balkentext.LostFocus
        ' Written as soon as the field loses focus, not only when the whole form is copied into
        ' the record.
        ReservierungenDetails(1).buttonbezeichnung = TextBox_Balkentext.Text
    End Sub

    Private Sub Button_ButtonTextLoeschen_Click(sender As Object, e As EventArgs) Handles Button_ButtonTextLoeschen.Click
        TextBox_Balkentext.Text = ""
        ReservierungenDetails(1).buttonbezeichnung = ""
    End Sub

    Private Sub Button_RechnungsAdresseLoeschen_Click(sender As Object, e As EventArgs) Handles Button_RechnungsAdresseLoeschen.Click
        TextBox_Rechnungsadresse.Text = ""
        TextBox_RechnungsAdressfeld.Text = ""
        ReservierungenDetails(1).rechnungsadresse = ""
        ReservierungenDetails(1).RechnungsAdressememo = ""
        ' The billing guest record is reset too, so no later address block is built from the
        ' removed entry.
        AktuellerGast(2) = New Gast_struct
    End Sub

    Private Sub Button_DepositFreigeben_Click(sender As Object, e As EventArgs) Handles Button_DepositFreigeben.Click
        NumericUpDown_DepositBetrag.Value = 0
        ReservierungenDetails(1).Deposit = 0
    End Sub

    Private Sub ComboBox_Marketingcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Marketingcode.SelectedIndexChanged
        If Not BuchungBereitsGeladen Then Exit Sub
        ReservierungenDetails(1).Marketingcode = ComboBox_Marketingcode.Text
    End Sub

    Private Sub MarketingcodeHinzufügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketingcodeHinzufügenToolStripMenuItem.Click
        ' The current combo text is offered as the default; the input is trimmed, and empty or
        ' already listed codes are ignored.
        Dim Code As String = Trim(InputBox("Neuer Marketingcode:", "Marketingcode hinzufügen", ComboBox_Marketingcode.Text))
        If Code = "" Or ComboBox_Marketingcode.Items.Contains(Code) Then Exit Sub
        ' The code goes into the first free slot and the master data is saved at once; when all
        ' 200 slots are taken, nothing happens.
        For i = 1 To 200
            If MarketingCodes(i).Bezeichnung = "" Then
                MarketingCodes(i).Bezeichnung = Code
                SpeichereStammdaten("marketingcodes", MarketingCodes)
                BefuelleComboMitMarketingCodes()
                ComboBox_Marketingcode.Text = Code
                Exit Sub
            End If
        Next
    End Sub

    Private Sub MarketingcodeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarketingcodeLöschenToolStripMenuItem.Click
        Dim Code As String = ComboBox_Marketingcode.Text
        If Code = "" Then Exit Sub
        For i = 1 To 200
            ' Every slot with this name is cleared, so duplicates go as well.
            If MarketingCodes(i).Bezeichnung = Code Then MarketingCodes(i).Bezeichnung = ""
        Next
        SpeichereStammdaten("marketingcodes", MarketingCodes)
        BefuelleComboMitMarketingCodes()
        ComboBox_Marketingcode.Text = ""
    End Sub

    '-----   Leistungen   --------------------------------------------------------------

    Private Function IstArrangementKopf(i As Integer) As Boolean
        ' A package header is the entry whose ID equals its GruppenID; its parts carry the
        ' header's ID as GruppenID and their own ID.
        Return Arrangements(i).ID = Arrangements(i).GruppenID
    End Function

    ''' <summary>
    ''' Rebuilds the service list from both catalogues, filtered by group and by a case-insensitive
    ''' substring search. The key in the zero-width ID column is "L" or "A" plus the index, and the
    ''' selection handler parses it back.
    ''' </summary>
    Private Sub ZeigeLeistungenInDerBuchungListview()
        Dim Suche As String = TextBox_LeistungenSuche.Text.Trim.ToLower
        Dim Gruppe As String = ComboBox_Gruppe.Text
        With ListView_Leistungen
            .BeginUpdate()
            .Clear()
            .Left = 1
            .Top = 1
            .Width = Panel_RundumListViewLeistungen.Width - 2
            .Height = Panel_RundumListViewLeistungen.Height - 2
            .Columns.Add("ID", 0)
            .Columns.Add("Bezeichnung", 330)
            .Columns.Add("Gruppe", 130)
            .Columns.Add("Preis", 80, HorizontalAlignment.Right)
            .Columns.Add("MwSt.", 55, HorizontalAlignment.Right)
            For i = 1 To MaxLeistungen
                If Leistungen(i).Bezeichnung <> "" AndAlso (Gruppe = "" Or Leistungen(i).Gruppe = Gruppe) AndAlso (Suche = "" OrElse Leistungen(i).Bezeichnung.ToLower.Contains(Suche)) Then
                    With .Items.Add("L" & i.ToString)
                        .SubItems.Add(Leistungen(i).Bezeichnung)
                        .SubItems.Add(Leistungen(i).Gruppe)
                        .SubItems.Add(FormatNumber(Leistungen(i).Preis, 2))
                        .SubItems.Add(FormatNumber(Leistungen(i).Steuersatz, 2) & "%")
                    End With
                End If
            Next
            For i = 1 To MaxArrangements
                ' Package headers are listed only while no group filter is set.
                If Arrangements(i).Bezeichnung <> "" AndAlso IstArrangementKopf(i) And Gruppe = "" AndAlso (Suche = "" OrElse Arrangements(i).Bezeichnung.ToLower.Contains(Suche)) Then
                    With .Items.Add("A" & i.ToString)
                        .SubItems.Add(Arrangements(i).Bezeichnung)
                        .SubItems.Add("Arrangement")
                        .SubItems.Add(FormatNumber(Arrangements(i).Preis, 2))
                        .SubItems.Add(FormatNumber(Arrangements(i).Steuersatz, 2) & "%")
                    End With
                End If
            Next
            .EndUpdate()
        End With
    End Sub

    Private Sub ComboBox_Gruppe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Gruppe.SelectedIndexChanged
        ZeigeLeistungenInDerBuchungListview()
    End Sub

    Private Sub TextBox_LeistungenSuche_TextChanged(sender As Object, e As EventArgs) Handles TextBox_LeistungenSuche.TextChanged
        ZeigeLeistungenInDerBuchungListview()
    End Sub

    Private Sub TextBox_LeistungenSuche_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_LeistungenSuche.KeyUp
        ' Enter selects the first hit, and the selection handler then fills the entry fields.
        If e.KeyCode = Keys.Enter And ListView_Leistungen.Items.Count > 0 Then ListView_Leistungen.Items(0).Selected = True
    End Sub

    Private Sub Button_LeistungenSucheReset_Click(sender As Object, e As EventArgs) Handles Button_LeistungenSucheReset.Click
        TextBox_LeistungenSuche.Text = ""
        TextBox_LeistungenSuche.Focus()
    End Sub

    Private Sub Button_LeistungenSucheResetGruppe_Click(sender As Object, e As EventArgs) Handles Button_LeistungenSucheResetGruppe.Click
        ' An empty group text means no group filter.
        ComboBox_Gruppe.Text = ""
        ZeigeLeistungenInDerBuchungListview()
    End Sub

    Private Sub ListView_Leistungen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Leistungen.SelectedIndexChanged, ListView_Leistungen.MouseClick
        If ListView_Leistungen.SelectedItems.Count = 0 Then Exit Sub
        Dim Schluessel As String = ListView_Leistungen.SelectedItems(0).Text
        ' The first letter picks the catalogue and the rest is the index; e.g. "A12" loads
        ' Arrangements(12) and remembers it as the picked package.
        Dim i As Integer = CInt(Schluessel.Substring(1))
        GewaehltesArrangement = 0
        If Schluessel.StartsWith("L") Then
            TextBox_LeistungenBezeichnung.Text = Leistungen(i).Bezeichnung
            NumericUpDown1_LeistungenPreis.Value = CDec(Leistungen(i).Preis)
            ComboBox_LeistungenSteuer.Text = Leistungen(i).Steuersatz.ToString
            CheckBox_LeistungenistOrtstaxe.Checked = Leistungen(i).IstOrtstaxe
        Else
            GewaehltesArrangement = i
            TextBox_LeistungenBezeichnung.Text = Arrangements(i).Bezeichnung
            NumericUpDown1_LeistungenPreis.Value = CDec(Arrangements(i).Preis)
            ComboBox_LeistungenSteuer.Text = Arrangements(i).Steuersatz.ToString
            ' A package is never booked as tourist tax, so the box is cleared.
            CheckBox_LeistungenistOrtstaxe.Checked = False
        End If
        NumericUpDown_LeistungenMenge.Value = 1
    End Sub

    Private Sub ListView_Leistungen_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView_Leistungen.MouseDoubleClick
        If ListView_Leistungen.SelectedItems.Count = 0 Then Exit Sub
        Button_LeistungenNeu_Click(sender, e)
    End Sub

    Private Sub Button_LeistungenNeu_Click(sender As Object, e As EventArgs) Handles Button_LeistungenNeu.Click
        ' A package is booked only when the last pick in the list was one; typing in the fields
        ' without a pick books a single item.
        BucheLeistungenImBuchungsSchirm(GewaehltesArrangement <> 0)
        ZeigeBuchungsPositionen()
        Button_LeistungsFormularLeeren_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Resets the entry fields to quantity 1 and VAT 20 and forgets any picked package.
    ''' </summary>
    Private Sub Button_LeistungsFormularLeeren_Click(sender As Object, e As EventArgs) Handles Button_LeistungsFormularLeeren.Click
        TextBox_LeistungenBezeichnung.Text = ""
        NumericUpDown1_LeistungenPreis.Value = 0
        NumericUpDown_LeistungenMenge.Value = 1
        ComboBox_LeistungenSteuer.Text = "20"
        CheckBox_LeistungenistOrtstaxe.Checked = False
        ListView_Leistungen.SelectedItems.Clear()
        GewaehltesArrangement = 0
    End Sub

    ''' <summary>
    ''' Books the entry fields as an open, marked position after the last one. With Arrangement the
    ''' chosen package is booked as a header with its parts (ArtDerPosition 3).
    ''' </summary>
    Private Sub BucheLeistungenImBuchungsSchirm(Arrangement As Boolean)
        ' Nothing is booked without a description, with quantity 0, or when FreieBuchungsPosition
        ' returns 0.
        If Trim(TextBox_LeistungenBezeichnung.Text) = "" Or NumericUpDown_LeistungenMenge.Value = 0 Then Exit Sub
        Dim Steuer As Double
        ' A VAT text that does not parse leaves Steuer at 0.
        Double.TryParse(ComboBox_LeistungenSteuer.Text, Steuer)
        Dim Slot As Integer = FreieBuchungsPosition()
        If Slot = 0 Then Exit Sub
        Dim B As New BuchungsPositionen_struct
        B.Reservierungsnummer = AktuelleReservierungInBearbeitung
        B.Artikelbezeichnung = TextBox_LeistungenBezeichnung.Text
        B.Menge = CDbl(NumericUpDown_LeistungenMenge.Value)
        B.Preis = CDbl(NumericUpDown1_LeistungenPreis.Value)
        B.Steuersatz = Steuer
        B.ArtDerPosition = If(CheckBox_LeistungenistOrtstaxe.Checked, ArtDerLeistung.isteinetaxe, ArtDerLeistung.isteinartikel)
        B.Rechnungsnummer = ""
        ' Markierung_NoDB "1" marks the new position; a click on its first two columns toggles the
        ' mark.
        B.Markierung_NoDB = "1"
        If Arrangement Then
            B.ArtDerPosition = ArtDerLeistung.isteinarrangement
            ' The header stores the package ID as both ArrangementID and ArrangementSubID; its
            ' parts keep the ArrangementID and use their own ID as the sub-ID.
            B.ArrangementID = Arrangements(GewaehltesArrangement).ID
            B.ArrangementSubID = B.ArrangementID
        End If
        B.PositionsNummer = Slot
        BuchungsPositionen(Slot) = B
        MaxPositionengeladen += 1
        ' A single service ends here.
        If Not Arrangement Then Exit Sub
        For i = 1 To MaxArrangements
            ' Each part goes into the slot after the previous one, with no slot past
            ' MaxBuchungsPositionen. E.g. a header in slot 5 with two parts fills slots 6 and 7
            ' and raises MaxPositionengeladen by 3 in all.
            If Arrangements(i).Bezeichnung <> "" And Arrangements(i).GruppenID = B.ArrangementID And Not IstArrangementKopf(i) And Slot < MaxBuchungsPositionen Then
                Slot += 1
                Dim T As BuchungsPositionen_struct = B
                T.Artikelbezeichnung = Arrangements(i).Bezeichnung
                ' The part quantity scales with the booked quantity: part quantity 2 booked 3
                ' times gives 6, at the part's own price.
                T.Menge = Arrangements(i).Menge * B.Menge
                T.Preis = Arrangements(i).Preis
                T.Steuersatz = Arrangements(i).Steuersatz
                T.ArrangementSubID = Arrangements(i).ID
                T.PositionsNummer = Slot
                BuchungsPositionen(Slot) = T
                MaxPositionengeladen += 1
            End If
        Next
    End Sub

    '-----   Positionen   --------------------------------------------------------------

    Private Sub ListView_Buchungspositionen_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView_Buchungspositionen.MouseClick
        ' Each row's text is its slot number; a click outside a row or on a row without text is
        ' ignored.
        Dim Zeile As ListViewItem = ListView_Buchungspositionen.GetItemAt(e.X, e.Y)
        If Zeile Is Nothing OrElse Zeile.Text = "" Then Exit Sub
        Dim Slot As Integer = CInt(Zeile.Text)
        ' A click inside the first two columns toggles the mark of a position not yet invoiced; a
        ' click anywhere then selects the row for editing.
        If e.X < ListView_Buchungspositionen.Columns(0).Width + ListView_Buchungspositionen.Columns(1).Width And BuchungsPositionen(Slot).Rechnungsnummer = "" Then
            BuchungsPositionen(Slot).Markierung_NoDB = If(BuchungsPositionen(Slot).Markierung_NoDB = "", "1", "")
            ZeigeBuchungsPositionen()
        End If
        WaehlePosition(Slot)
    End Sub

    ''' <summary>Selects the row of a slot and fills the position fields; only open positions can be edited.</summary>
    Private Sub WaehlePosition(Slot As Integer)
        ' The fields are disabled first, so an empty or invalid slot leaves nothing to edit.
        AusgewaehltePosition = 0
        Textbox_Positionsbezeichnung.Enabled = False
        NumericUpDown_Preis.Enabled = False
        NumericUpDown_Menge.Enabled = False
        If Slot < 1 OrElse BuchungsPositionen(Slot).Artikelbezeichnung = "" Then Exit Sub
        For Each Zeile As ListViewItem In ListView_Buchungspositionen.Items
            If Zeile.Text = Slot.ToString Then
                Zeile.Selected = True
                Zeile.EnsureVisible()
            End If
        Next
        AusgewaehltePosition = Slot
        Textbox_Positionsbezeichnung.Text = BuchungsPositionen(Slot).Artikelbezeichnung
        NumericUpDown_Preis.Value = CDec(BuchungsPositionen(Slot).Preis)
        NumericUpDown_Menge.Value = CDec(BuchungsPositionen(Slot).Menge)
        ' A position with an invoice number is shown read-only.
        Dim Offen As Boolean = (BuchungsPositionen(Slot).Rechnungsnummer = "")
        Textbox_Positionsbezeichnung.Enabled = Offen
        NumericUpDown_Preis.Enabled = Offen
        NumericUpDown_Menge.Enabled = Offen
    End Sub

    Private Sub Button_PositionUp_Click(sender As Object, e As EventArgs) Handles Button_PositionUp.Click
        If AusgewaehltePosition = 0 Then Exit Sub
        ' VerschiebeBuchungsPosition returns the slot the position ends up in, which is selected
        ' again after the redraw.
        Dim Slot As Integer = VerschiebeBuchungsPosition(AusgewaehltePosition, -1)
        ZeigeBuchungsPositionen()
        WaehlePosition(Slot)
    End Sub

    Private Sub Button_PositionDown_Click(sender As Object, e As EventArgs) Handles Button_PositionDown.Click
        If AusgewaehltePosition = 0 Then Exit Sub
        Dim Slot As Integer = VerschiebeBuchungsPosition(AusgewaehltePosition, 1)
        ZeigeBuchungsPositionen()
        WaehlePosition(Slot)
    End Sub

    Private Sub Button_PositionLoeschen_Click(sender As Object, e As EventArgs) Handles Button_PositionLoeschen.Click
        If AusgewaehltePosition = 0 Then Exit Sub
        LoescheBuchungsPosition(AusgewaehltePosition)
        ZeigeBuchungsPositionen()
        WaehlePosition(0)
    End Sub

    Private Sub Button_PositionTeilen_Click(sender As Object, e As EventArgs) Handles Button_PositionTeilen.Click
        If AusgewaehltePosition = 0 Then Exit Sub
        ' The quantity field holds the amount to split off, which must be smaller than the
        ' position's quantity; afterwards the row in the following slot is selected.
        If Not TeileBuchungsPosition(AusgewaehltePosition, CDbl(NumericUpDown_Menge.Value)) Then
            ZeigeHinweis("Zum Teilen eine Menge kleiner als die der Position eingeben.")
            Exit Sub
        End If
        ZeigeBuchungsPositionen()
        WaehlePosition(AusgewaehltePosition + 1)
    End Sub

    Private Sub Button_PositionAktualisieren_Click(sender As Object, e As EventArgs) Handles Button_PositionAktualisieren.Click
        ' Invoiced positions and empty descriptions are not written back.
        If AusgewaehltePosition = 0 OrElse BuchungsPositionen(AusgewaehltePosition).Rechnungsnummer <> "" Then Exit Sub
        If Trim(Textbox_Positionsbezeichnung.Text) = "" Then Exit Sub
        BuchungsPositionen(AusgewaehltePosition).Artikelbezeichnung = Textbox_Positionsbezeichnung.Text
        BuchungsPositionen(AusgewaehltePosition).Preis = CDbl(NumericUpDown_Preis.Value)
        BuchungsPositionen(AusgewaehltePosition).Menge = CDbl(NumericUpDown_Menge.Value)
        ZeigeBuchungsPositionen()
        WaehlePosition(AusgewaehltePosition)
    End Sub

    Private Sub Button_Listeaktualisieren_Click(sender As Object, e As EventArgs) Handles Button_Listeaktualisieren.Click
        ' Reloads payments and invoices for this booking and redraws the positions.
        LadeZahlungen(AktuelleReservierungInBearbeitung)
        LadeRechnungenZurBuchung(AktuelleReservierungInBearbeitung)
        ZeigeBuchungsPositionen()
    End Sub

    Private Sub ListView_Zimmerpreisgestaltung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Zimmerpreisgestaltung.SelectedIndexChanged
        ' Acts only in package pricing (mode 1): the picked package replaces the open lodging
        ' positions and is booked once per night.
        If Not BuchungBereitsGeladen Or ReservierungenDetails(1).Zimmerpreisgestaltung <> 1 Or ListView_Zimmerpreisgestaltung.SelectedItems.Count = 0 Then Exit Sub
        Dim a As Integer = CInt(ListView_Zimmerpreisgestaltung.SelectedItems(0).Tag)
        Dim Naechte As Integer = CInt(ReservierungenDetails(1).bis.Date.Subtract(ReservierungenDetails(1).von.Date).TotalDays)
        For i = 1 To MaxBuchungsPositionen
            ' Open lodging positions are emptied by clearing their description; invoiced ones
            ' stay.
            If BuchungsPositionen(i).ArtDerPosition = ArtDerLeistung.logis And BuchungsPositionen(i).Rechnungsnummer = "" Then BuchungsPositionen(i).Artikelbezeichnung = ""
        Next
        GewaehltesArrangement = a
        TextBox_LeistungenBezeichnung.Text = Arrangements(a).Bezeichnung & vbNewLine & "(" & Naechte.ToString & If(Naechte = 1, " Nacht", " Nächte") & " | " & ReservierungenDetails(1).von.ToShortDateString & " - " & ReservierungenDetails(1).bis.ToShortDateString & " | " & Personentext(ReservierungenDetails(1).Erwachsene, ReservierungenDetails(1).Kinder) & ")"
        NumericUpDown1_LeistungenPreis.Value = CDec(Arrangements(a).Preis)
        ' The quantity is the number of nights; e.g. 3 nights book the header 3 times and each
        ' part 3 times its package quantity.
        NumericUpDown_LeistungenMenge.Value = Naechte
        ComboBox_LeistungenSteuer.Text = Arrangements(a).Steuersatz.ToString
        CheckBox_LeistungenistOrtstaxe.Checked = False
        ' The first free slot is taken before booking, and the loop below marks it and every later
        ' non-empty slot as lodging; when no slot is free, nothing is marked.
        Dim Erste As Integer = FreieBuchungsPosition()
        BucheLeistungenImBuchungsSchirm(True)
        For i = Math.Max(Erste, 1) To MaxBuchungsPositionen
            If Erste > 0 And BuchungsPositionen(i).Artikelbezeichnung <> "" Then BuchungsPositionen(i).ArtDerPosition = ArtDerLeistung.logis
        Next
        Button_LeistungsFormularLeeren_Click(sender, e)
        ZeigeBuchungsPositionen()
    End Sub

    Private Sub CheckBox_automatischzurmitte_Click(sender As Object, e As EventArgs) Handles CheckBox_automatischzurmitte.Click
        My.Settings.AutomatischZurMitte = CheckBox_automatischzurmitte.Checked
        ' The setting is stored and the invoice preview redrawn.
        ZeigeRechnung("")
    End Sub

    '-----   Gruppenbuchung   ----------------------------------------------------------

    Private Sub Button_SucheFreieZimmer_Click(sender As Object, e As EventArgs) Handles Button_SucheFreieZimmer.Click
        ' Lists rooms of the chosen category (any when none is chosen) that are not labels, not
        ' this booking's room, and whose VerfuegbareZimmer entry, as set by
        ' ErmittleAlleFreienZimmer for the booking's dates, is False.
        UebernehmeFormularInReservierung()
        Dim Kategorie As Integer = If(ComboBox_ZimmerKategorieInGruppenRes.SelectedIndex >= 0, KategorieImCombo(ComboBox_ZimmerKategorieInGruppenRes.SelectedIndex), 0)
        istInGruppenBuchungsListViewAufbau = True
        ErmittleAlleFreienZimmer(ReservierungenDetails(1).von, ReservierungenDetails(1).bis)
        With ListView_Gruppenvorschlag
            .BeginUpdate()
            .Clear()
            .Left = 1
            .Top = 1
            .Width = Panel_RundUmGruppenVorschlag.Width - 2
            .Height = Panel_RundUmGruppenVorschlag.Height - 2
            .Columns.Add("Zimmer", 200)
            .Columns.Add("Kategorie", 200)
            .Columns.Add("Betten", 60, HorizontalAlignment.Right)
            For i = 1 To Zimmer(1).AnzahlZimmerGlobal
                If Not Zimmer(i).IstLabel And Not VerfuegbareZimmer(i) And i <> ReservierungenDetails(1).zimmernummer And (Kategorie = 0 Or Zimmer(i).KategorieId = Kategorie) Then
                    With .Items.Add(Zimmer(i).Bezeichnung)
                        ' Tag keeps the room index for ZaehleGruppe and the booking loop.
                        .Tag = i
                        .SubItems.Add(Kategorien(Zimmer(i).KategorieId).Bezeichnung)
                        .SubItems.Add(Zimmer(i).Betten.ToString)
                    End With
                End If
            Next
            .EndUpdate()
            ' An empty list is hidden and a note shown in its place.
            .Visible = (.Items.Count > 0)
            Label_KeineZimmerFuerGruppe.Visible = Not .Visible
        End With
        istInGruppenBuchungsListViewAufbau = False
        ZaehleGruppe()
    End Sub

    Private Sub ComboBox_ZimmerKategorieInGruppenRes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_ZimmerKategorieInGruppenRes.SelectedIndexChanged, ComboBox_ZimmerKategorieInGruppenRes.KeyUp
        ' Skipped while the group page or a search is filling the combo and list.
        If istInGruppenBuchungsListViewAufbau Then Exit Sub
        Button_SucheFreieZimmer_Click(sender, e)
    End Sub

    Private Sub ListView_Gruppenvorschlag_Geaendert(sender As Object, e As EventArgs) Handles ListView_Gruppenvorschlag.SelectedIndexChanged, ListView_Gruppenvorschlag.ItemChecked
        If istInGruppenBuchungsListViewAufbau Then Exit Sub
        ZaehleGruppe()
    End Sub

    ''' <summary>
    ''' Counts the checked rooms and adds up their beds as the possible number of persons.
    ''' </summary>
    Private Sub ZaehleGruppe()
        Dim Betten As Integer
        For Each Zeile As ListViewItem In ListView_Gruppenvorschlag.CheckedItems
            Betten += Zimmer(CInt(Zeile.Tag)).Betten
        Next
        Label_GruppeZimmer.Text = ListView_Gruppenvorschlag.CheckedItems.Count.ToString
        Label_GruppenPersonen.Text = Betten.ToString
    End Sub

    ''' <summary>
    ''' Books every checked room as its own booking with its lodging positions, under the group
    ''' number of this booking (its own number when it has none yet).
    ''' </summary>
    Private Sub Button_GruppeBuchen_Click(sender As Object, e As EventArgs) Handles Button_GruppeBuchen.Click
        If ListView_Gruppenvorschlag.CheckedItems.Count = 0 Then Exit Sub
        UebernehmeFormularInReservierung()
        ' Without a group number, the booking's own reservation number becomes the group number;
        ' e.g. "R100" with an empty field puts every new booking in group "R100".
        If Trim(TextBox_Gruppenreservierungsnummer.Text) = "" Then TextBox_Gruppenreservierungsnummer.Text = ReservierungenDetails(1).reservierungsnummer
        ReservierungenDetails(1).gruppenreservierungsnummer = TextBox_Gruppenreservierungsnummer.Text

        ' The booking, its positions and their count are set aside because each room is built in
        ' ReservierungenDetails(1) and BuchungsPositionen; all three are restored after the loop.
        Dim Buchung As ResDetails_struct = ReservierungenDetails(1)
        Dim Positionen() As BuchungsPositionen_struct = CType(BuchungsPositionen.Clone(), BuchungsPositionen_struct())
        Dim Geladen As Integer = MaxPositionengeladen
        Dim Belegt As String = ""

        ProgressBar_GruppenBuchung.Maximum = ListView_Gruppenvorschlag.CheckedItems.Count
        ProgressBar_GruppenBuchung.Value = 0
        ProgressBar_GruppenBuchung.Visible = True
        For Each Zeile As ListViewItem In ListView_Gruppenvorschlag.CheckedItems
            Dim Nr As Integer = CInt(Zeile.Tag)
            ' Each room is checked again just before booking; rooms taken in the meantime are
            ' collected in Belegt and reported.
            If IstZimmerNochFrei(Nr, Buchung.von, Buchung.bis) Then
                ' A record for the room and dates is loaded into slot 1, then guest, addresses,
                ' status, bar text, marketing code, board and tourist tax setting are taken over
                ' from this booking.
                LadeReservierungsDetails("", Nr, Buchung.von, Buchung.bis)
                With ReservierungenDetails(1)
                    .bemerkungmemo = ""
                    .status = Buchung.status
                    .buttonbezeichnung = Buchung.buttonbezeichnung
                    .gruppenreservierungsnummer = Buchung.gruppenreservierungsnummer
                    .gastadresse = Buchung.gastadresse
                    .rechnungsadresse = Buchung.rechnungsadresse
                    .KundenAdressememo = Buchung.KundenAdressememo
                    .RechnungsAdressememo = Buchung.RechnungsAdressememo
                    .Marketingcode = Buchung.Marketingcode
                    .ReserveDBL = Buchung.ReserveDBL
                    .KeineOrtstaxe = Buchung.KeineOrtstaxe
                    ' Group rooms are priced per night whatever this booking's price mode is.
                    .Zimmerpreisgestaltung = 0
                    .Bearbeiter = Buchung.Bearbeiter
                End With
                ' A fresh position array gives each room only its own lodging positions.
                ReDim BuchungsPositionen(MaxBuchungsPositionen)
                BerechneLogisPositionen()
                SpeichereReservierungKomplett()
                SpeichereBuchungsPositionen(ReservierungenDetails(1).reservierungsnummer)
            Else
                Belegt &= " " & Zimmer(Nr).Bezeichnung
            End If
            ProgressBar_GruppenBuchung.Value += 1
        Next
        ProgressBar_GruppenBuchung.Visible = False

        ' Restores this booking, its positions and their count, so the form goes on editing it.
        ReservierungenDetails(1) = Buchung
        AktuelleReservierungInBearbeitung = Buchung.reservierungsnummer
        BuchungsPositionen = Positionen
        MaxPositionengeladen = Geladen
        ZeigeHinweis(If(Belegt = "", "", "Inzwischen belegt, nicht gebucht:" & Belegt))
        ' The list is rebuilt after booking.
        Button_SucheFreieZimmer_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Loads all bookings of the group ordered by room, loads the first one's details and builds
    ''' the list, then restores the loaded reservations and this booking.
    ''' </summary>
    Private Sub Button_GruppenlisteErstellen_Click(sender As Object, e As EventArgs) Handles Button_GruppenlisteErstellen.Click
        UebernehmeFormularInReservierung()
        If ReservierungenDetails(1).gruppenreservierungsnummer = "" Then
            ZeigeHinweis("Diese Buchung gehört zu keiner Gruppe.")
            Exit Sub
        End If
        Dim Buchung As ResDetails_struct = ReservierungenDetails(1)
        Dim Alle() As Res_struct = CType(Reservierungen.Clone(), Res_struct())
        Dim AlleGeladen As Integer = MaxReservierungengeladen
        LadeBuchungenMitSQLString("SELECT * FROM reservierungen WHERE GruppenReservierungsNummer=? ORDER BY Zimmernummer", Buchung.gruppenreservierungsnummer)
        ' No rows means the group number is not saved on any booking yet.
        If MaxReservierungengeladen > 0 Then
            LadeReservierungsDetails(Reservierungen(1).reservierungsnummer, 0, Date.MinValue, Date.MinValue)
            ErstelleGruppenListe()
        Else
            ZeigeHinweis("Die Gruppe ist noch nicht gespeichert.")
        End If
        Reservierungen = Alle
        MaxReservierungengeladen = AlleGeladen
        ReservierungenDetails(1) = Buchung
        AktuelleReservierungInBearbeitung = Buchung.reservierungsnummer
    End Sub

    '-----   Speichern / Abbrechen   ---------------------------------------------------

    ''' <summary>Saves the booking with its positions unless the room is taken in the meantime.</summary>
    Private Function SpeichereBuchung() As Boolean
        ' Returns False with a hint when the departure is not after the arrival or the room is
        ' taken; the own reservation number is passed so the booking does not clash with itself.
        ' The clashing booking is shown from ZimmerBelegtDurchGlobalMessage.
        UebernehmeFormularInReservierung()
        With ReservierungenDetails(1)
            If .bis.Date <= .von.Date Then
                ZeigeHinweis("Die Abreise muss nach der Anreise liegen.")
                Return False
            End If
            If Not IstZimmerNochFrei(.zimmernummer, .von, .bis, .reservierungsnummer) Then
                ZeigeHinweis("Zimmer " & Zimmer(.zimmernummer).Bezeichnung & " ist in dieser Zeit schon belegt (Buchung " & ZimmerBelegtDurchGlobalMessage & ").")
                Return False
            End If
            SpeichereReservierungKomplett()
            SpeichereBuchungsPositionen(.reservierungsnummer)
        End With
        Return True
    End Function

    Private Sub Button_Speichern_Click(sender As Object, e As EventArgs) Handles Button_Speichern.Click
        If SpeichereBuchung() Then
            ' The dialog closes with OK only after a successful save; otherwise it stays open with
            ' the hint.
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

    Private Sub Button_BuchungAbbrechen_Click(sender As Object, e As EventArgs) Handles Button_BuchungAbbrechen.Click
        ' Closes with Cancel and without saving.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
