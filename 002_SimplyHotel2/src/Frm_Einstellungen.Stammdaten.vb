Partial Public Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into Auftragsarten of the document type whose fields are on the forms page. While it
    ''' is -1, UebernehmeAuftragsart writes nothing back. ComboBox_BelegTypen_SelectedIndexChanged
    ''' sets it, and ZeigeStammdaten resets it to -1 before refilling the list.
    ''' </summary>
    Private AngezeigteAuftragsart As Integer = -1
    ''' <summary>
    ''' Text of the country button last clicked. UebernehmeStammdaten copies it into
    ''' Firmendaten(1).Einsatzland. ZeigeStammdaten first sets it from the stored country, so the
    ''' stored value survives even when no button text matches it.
    ''' </summary>
    Private GewaehltesEinsatzland As String = ""

    ''' <summary>
    ''' NochImLadeVorgang stays True while the controls are filled, so change handlers such as
    ''' CheckBox_AnmeldungErforderlich_CheckedChanged do not write the values back into My.Settings.
    ''' The Finally clears the flag even if one of the fill steps throws.
    ''' </summary>
    Private Sub Frm_Einstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NochImLadeVorgang = True
        Try
            ' The designer's positions are scaled with the font (AutoScaleMode), so the window takes its width from the
            ' title bar and the page height (680 at 6x13) scaled alike.
            ClientSize = New Size(Panel_EinstellungenTitel.Width - 2, Panel_EinstellungenTitel.Bottom + Panel_EinstellungenTitel.Height * 680 \ 84)
            ' Centering comes after the resize, so it uses the final window size.
            CenterToParent()
            Text = "Simply Hotel 2 - ©" & Year(Now()).ToString() & " torlevia.at Software OG [" & VariableProduktVersion & "] - Einstellungen"
            ' Shows the first page by calling the click handler directly. This must follow the
            ' resize, because Seite_Click sizes every page panel from the current ClientSize.
            Seite_Click(Button_EinstellungenGrunddaten, e)
            Label_EinstellungenUnterTitel.Visible = DemoModus
            ' One capacity per line, in the order of the labels beside it; the room entry is shown
            ' as MaxZimmerAnzahl - 1.
            Label_Systemkapazitaeten.Text = String.Join(vbCrLf, {MaxZimmerAnzahl - 1, MaxKategorien, MaxSaisonPreise, MaxLeistungen, MaxArrangements, MaxBenutzer}.Select(Function(Wert) Wert.ToString))

            ' Grunddaten
            TextBox_NetzwerkPfad.Text = My.Settings.SH2_Datenordner
            TextBox_RestaurantKassenPfad.Text = My.Settings.HS3Pfad
            CheckBox_RestaurantDurchlaeufer.Checked = My.Settings.HS3Steuerfrei
            CheckBox_RestaurantleistungenZusatzoptionen.Checked = My.Settings.HS3Zusatzoptionen
            CheckBox_AnmeldungErforderlich.Checked = My.Settings.BenutzerAnmeldungErforderlich
            ZeigeLizenz()

            ' System
            CheckBox_NeueBuchungNachfragen.Checked = My.Settings.NeueBuchungNachfragen
            CheckBox_StandardZimmerPreisGestaltung.Checked = My.Settings.StandardZimmerpreisGestaltungIstmanuell
            ' Each stored number goes through SetzeWert, so a setting outside the control's range
            ' is clamped instead of throwing.
            SetzeWert(NumericUpDown_Mindestaufenthalt, My.Settings.MinLOS)

            ' Channel Manager
            TextBox_CM_PropertyID.Text = My.Settings.CM_PropertyID
            TextBox_CM_Modulaktivierung.Text = My.Settings.CM_Modulaktivierung
            ' Runs the key check on the loaded text by calling the key handler with no
            ' KeyEventArgs.
            TextBox_CM_Modulaktivierung_KeyUp(TextBox_CM_Modulaktivierung, Nothing)
            SetzeWert(NumericUpDown_ReduktionProzent, My.Settings.CM_ReduktionProzent)
            SetzeWert(NumericUpDown_ReduktionAbsolut, My.Settings.CM_ReduktionAbsolut)
            ' Each radio button is checked only when the stored number matches its value, so a
            ' stored value other than 0 or 1 leaves both unchecked.
            RadioButton_CM_CM.Checked = My.Settings.CM_PreiseAus = 0
            RadioButton_CM_SH2.Checked = My.Settings.CM_PreiseAus = 1
            ' CM_Intervall 0 (every 30 minutes) has no button on this page.
            RadioButton_CM_IntervallBuchung.Checked = My.Settings.CM_Intervall = 1
            RadioButton_CM_IntervallManuell.Checked = My.Settings.CM_Intervall = 2
            ComboBox_AbrufIntervall.Text = My.Settings.CM_BuchungenAbholenIntervall.ToString
            SetzeWert(NumericUpDown_CM_X1, My.Settings.CM_AusLastungUnter)
            SetzeWert(NumericUpDown_CM_Y1, My.Settings.CM_AusLastungUnterReduzieren)
            SetzeWert(NumericUpDown_CM_X2, My.Settings.CM_AusLastungUeber)
            SetzeWert(NumericUpDown_CM_Y2, My.Settings.CM_AusLastungUeberErhoehen)
            CheckBox_CMLogging.Checked = My.Settings.CM_Logging

            ' Web Applications
            CheckBox_AppsVerwenden.Checked = My.Settings.APPAktiv
            ' The upload button follows the stored activation flag; it is not tied here to the
            ' checkbox state.
            Button_APPUpload.Enabled = My.Settings.APPAktiv
            TextBox_AppsModulaktivierung.Text = My.Settings.APPAktivierungskey
            ' TextChanged does not fire for an empty key, so the check runs here as well.
            TextBox_AppsModulaktivierung_KeyUp(TextBox_AppsModulaktivierung, Nothing)
            ' APPIntervall 0, 1 and 2 each have a button; any other value leaves all three
            ' unchecked.
            RadioButton_APP_Intervall30.Checked = My.Settings.APPIntervall = 0
            RadioButton_APP_IntervallEreignis.Checked = My.Settings.APPIntervall = 1
            RadioButton_APP_IntervallManuell.Checked = My.Settings.APPIntervall = 2
            TextBox_AppsHotelbezeichnung.Text = My.Settings.APPHotelname

            ' Fiskal
            TextBox_EFSTA_IP.Text = My.Settings.EFSTA_IP
            ' Both link labels show addresses built from the stored IP, port 5618 and a fixed
            ' path.
            LinkLabel_EFSTADienst.Text = "http://" & My.Settings.EFSTA_IP & ":5618/config"
            LinkLabel_Efsta_cfg.Text = "http://" & My.Settings.EFSTA_IP & ":5618/demo/cfg"
            TextBox_Kassennummer.Text = My.Settings.EFSTA_Kassennummer
            ' A stored country outside 0 to 2 falls back to index 0. For example, a stored value
            ' of 5 selects entry 0.
            ComboBox_Fiskalland.SelectedIndex = If(My.Settings.EFSTA_Land >= 0 And My.Settings.EFSTA_Land <= 2, My.Settings.EFSTA_Land, 0)
            ' Called directly because assigning the index that the combo already has raises no
            ' SelectedIndexChanged, and the two country panels would keep their designer state.
            ComboBox_Fiskalland_SelectedIndexChanged(ComboBox_Fiskalland, e)
            CheckBox_EFSTAverwenden.Checked = My.Settings.EFSTA_Aktiv
            CheckBox_EFSTA_Statusfenster.Checked = My.Settings.EFSTA_StatusFensterAnzeigen
            TextBox_KassennummerTT.Text = My.Settings.EFSTAD_KassennummerTT
            TextBox_KassennummerTL.Text = My.Settings.EFSTAD_KassennummerTL
            ' The label shows the TL number first, then the TT number, separated by "/".
            Label_KassenIDDE.Text = "Kassen-ID: " & My.Settings.EFSTAD_KassennummerTL & "/" & My.Settings.EFSTAD_KassennummerTT
            CheckBox_EFSTAD_QR.Checked = My.Settings.EFSTAD_DruckeQR

            ' Fills the master data pages after the settings, from the arrays already in memory.
            ZeigeStammdaten()

            ZeigeBenutzerListeAPP()
            ErmittleRoomCount()
            ZeigeCMKatListview()
            ZeigeCMHotelInfos()
        Finally
            NochImLadeVorgang = False
        End Try
    End Sub

    ''' <summary>
    ''' NumericUpDown.Value throws ArgumentOutOfRangeException outside Minimum..Maximum, so the
    ''' value is clamped first. With Minimum 0 and Maximum 30, a value of 45 becomes 30 and -2
    ''' becomes 0.
    ''' </summary>
    Private Sub SetzeWert(Feld As NumericUpDown, Wert As Double)
        Feld.Value = Math.Min(Feld.Maximum, Math.Max(Feld.Minimum, CDec(Wert)))
    End Sub

    ''' <summary>
    ''' The licence as PruefeDongle found it at the start; a serial entered here applies from the next start.
    ''' </summary>
    Private Sub ZeigeLizenz()
        ' Fills the three serial boxes only when the stored serial splits into exactly three
        ' parts. An empty setting gives one part, so the boxes keep their designer text.
        Dim Teile() As String = My.Settings.Programmseriennummer.Split("-"c)
        If Teile.Length = 3 Then
            TextBox_SNTeil1.Text = Teile(0)
            TextBox_SNTeil2.Text = Teile(1)
            TextBox_SNTeil3.Text = Teile(2)
        End If
        ' The labels below read the Programmseriennummer object, not the My.Settings string split
        ' above, so a serial saved during this session does not change them.
        With Programmseriennummer
            lbl_SNSN.Text = If(.Seriennummer = "", "keine", .Seriennummer)
            Lbl_SN_Titel.Text = "Lizenzstatus: " & If(DemoModus, "Demoversion", .ZusatzinfoUeberLizenz)
            If DemoModus Then
                lbl_SNGueltigkeitsdauer.Text = "unbekannt"
            ' A licence of 10000 days or more counts as unlimited. Otherwise the end is
            ' Erstaktivierung plus the day count; for example, 365 days after first activation,
            ' with the remaining days in parentheses.
            ElseIf .GenerelleLizenzdauerInTagen >= 10000 Then
                lbl_SNGueltigkeitsdauer.Text = "unbegrenzt"
            Else
                lbl_SNGueltigkeitsdauer.Text = "bis " & .Erstaktivierung.AddDays(.GenerelleLizenzdauerInTagen).ToShortDateString & " (" & .AnzahlVerbleibenderTage.ToString & " Tage)"
            End If
            ' A hardware dongle number of 0 counts as "no module". That one test drives the yes/no
            ' label, the number label and the not-found warning.
            Label_ModulGesteckt.Text = If(.DongleSeriennummerAusHardware <> 0, "ja", "nein")
            lbl_DongleNummer.Text = .DongleSeriennummerAusHardware.ToString
            Label_LizenzModulNichtGefunden.Visible = .DongleSeriennummerAusHardware = 0
        End With
        ' Strings.Right keeps only the last 10 characters of the version string. The deadline is
        ' written with the full month name of the current culture.
        lbl_SNVersionsnummer.Text = "SH2 " & Strings.Right(VariableProduktVersion, 10) & " (Update erforderlich bis spätestens " & AblaufDatum.ToString("dd. MMMM yyyy") & ")"
    End Sub

    ''' <summary>
    ''' Fills the master data pages from the loaded arrays. The lists are display-only.
    ''' </summary>
    Private Sub ZeigeStammdaten()
        ' Only record 1 of Firmendaten is edited; the arrays here are used from index 1.
        With Firmendaten(1)
            GewaehltesEinsatzland = .Einsatzland
            ' Clicks the button whose caption equals the stored country, which highlights it and
            ' sets GewaehltesEinsatzland again. If no caption matches, nothing is highlighted.
            For Each Knopf As Button In {Button_LandOesterreich, Button_LandDeutschland, ButtonLandSchweiz}
                If Knopf.Text = .Einsatzland Then Einsatzland_Click(Knopf, EventArgs.Empty)
            Next
            ' Label4: not to be changed once the fiscal register is active.
            Panel_Einsatzland.Enabled = Not My.Settings.EFSTA_Aktiv
            TextBox_Steuersatz1.Text = .Steuersatz1.ToString
            TextBox_Steuersatz2.Text = .Steuersatz2.ToString
            TextBox_Steuersatz3.Text = .Steuersatz3.ToString
            TextBox_Steuersatz4.Text = .Steuersatz4.ToString
            TextBox_SteuersatzBeherbergung.Text = .SteuersatzFuerLogis.ToString
            ComboBox_Waehrung.Text = .WaehrungsKuerzelHauptwaehrung
            TextBox_ZweitWaehrungskuerzel.Text = .WaehrungsKuerzelZweitwaehrung
            TextBox_Umrechnungsfaktor.Text = .WaehrungsUmrechnungsfaktor.ToString
            CheckBox_fuenfrappenrundung.Checked = .FuenfRappenRundung
            ' FormatNumber writes the number in the current culture. Zahl later parses it with the
            ' same culture, so an unchanged field reads back as the same value.
            TextBox_KurtaxePreis.Text = FormatNumber(.Ortstaxe, 2)
            ComboBox_OrtsTaxeBezeichnung.Text = .OrtstaxeBezeichnung
            CheckBox_Kurtaxeautomatisch.Checked = .OrtstaxeAutomatisch
            CheckBox_KurtaxeNull.Checked = .OrtstaxeNull
        End With

        With Rechnungsformular(1)
            Checkbox_RLBriefkopfzentrieren.Checked = .Kopfzentrieren
            textbox_RL_Zeile1.Text = .Kopfzeile1
            textbox_RL_Zeile2.Text = .Kopfzeile2
            textbox_RL_Zeile3.Text = .Kopfzeile3
            textbox_RL_Logooben.Text = .Logooben
            Checkbox_RLLogoOberhalb.Checked = .LogoOberhalb
            ' A width of 0 or less means the logo uses no width of its own: the box is unchecked
            ' and the text is blank. UebernehmeStammdaten writes 0 back whenever the box is
            ' unchecked.
            Checkbox_RLEigeneBreite.Checked = .LogoBreite > 0
            Textbox_RLEigeneBreite.Text = If(.LogoBreite > 0, .LogoBreite.ToString, "")
            textbox_RL_Absender.Text = .Absender
            textbox_RL_Logorechts.Text = .Logorechts
            CheckBox_RL_UID.Checked = .KundeUID
            CheckBox_RL_Telefon.Checked = .KundeTelefon
            CheckBox_RL_Email.Checked = .KundeEmail
            CheckBox_RL_Reservierungsnummer.Checked = .Reservierungsnummer
            CheckBox_RL_Bearbeiter.Checked = .Bearbeiter
            CheckBox_RL_Kundennummer.Checked = .Kundennummer
            CheckBox_RL_EinzelpreiseZeigen.Checked = .Einzelpreise
            CheckBox_RL_NureinElementInFusszeile.Checked = .NureinElementInFusszeile
            textbox_RL_Fusszeile1.Text = .Fusszeile1
            textbox_RL_Fusszeile2.Text = .Fusszeile2
            textbox_RL_Fusszeile3.Text = .Fusszeile3
        End With

        ' Reset before the list is refilled, so the SelectedIndexChanged raised at the end of this
        ' block does not write the old page into a stale index.
        AngezeigteAuftragsart = -1
        ComboBox_BelegTypen.Items.Clear()
        ' Auftragsarten is scanned from index 0. Blank names are skipped, so combo positions do
        ' not match array indexes, which is why the selection handler looks the type up by name.
        For i = 0 To UBound(Auftragsarten)
            If Auftragsarten(i).Bezeichnung <> "" Then ComboBox_BelegTypen.Items.Add(Auftragsarten(i).Bezeichnung)
        Next
        ' Selecting entry 0 raises SelectedIndexChanged, which loads that type's flag and texts
        ' into the page.
        If ComboBox_BelegTypen.Items.Count > 0 Then ComboBox_BelegTypen.SelectedIndex = 0

        With EmailKonto(1)
            textbox_EmailName.Text = .vonName
            textbox_EmailAdresse.Text = .vonEmail
            textbox_EmailLogin.Text = .login
            textbox_EmailPassword.Text = .passwort
            textbox_EmailSMTPServer.Text = .Host
            textbox_EmailSMTPPort.Text = .port.ToString
            CheckBox_EmailSMTPSSLErforderlich.Checked = .ssl
            textbox_EmailCC.Text = .fixCC
            textbox_EmailBCC.Text = .fixBCC
            CheckBox_Outlook.Checked = .mitOutlookVersenden
        End With

        ' No template is selected after the refill, so the content box stays empty until the user
        ' picks a subject.
        ComboBox_EmailVorlagen.Items.Clear()
        TextBox_EmailVorlageInhalt.Text = ""
        For i = 1 To MaxEmailVorlagen
            If EmailVorlagen(i).Betreff <> "" Then ComboBox_EmailVorlagen.Items.Add(EmailVorlagen(i).Betreff)
        Next

        ' Each list is collected as string rows and passed to ZeigeListe together with its
        ' "title:width" column specs.
        Dim Zeilen As New List(Of String())
        For k = 1 To MaxKategorien
            ' The number column is the array index k, and only named categories are listed.
            If Kategorien(k).Bezeichnung <> "" Then Zeilen.Add({k.ToString, Kategorien(k).Bezeichnung, FormatNumber(Kategorien(k).Grundpreisbrutto, 2), If(Kategorien(k).PreiseGeltenProPerson, "pro Person", "pro Zimmer"), Kategorien(k).InventoryCode})
        Next
        ZeigeListe(ListView_Kategorienliste, Zeilen, "Nr:40", "Kategorie:200", "Grundpreis:90", "Preise gelten:90", "I-Code:60")

        Zeilen = New List(Of String())
        Dim Aktiv As Integer = 0, Online As Integer = 0
        ' The loop is capped at MaxZimmerAnzahl so Zimmer(z) stays in range. The total stored in
        ' record 1 still feeds the text box and title below.
        For z = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            Dim k As Integer = Zimmer(z).KategorieId
            ' A KategorieId outside 1..MaxKategorien, for example 0, gives an empty category cell
            ' instead of an index error.
            Zeilen.Add({z.ToString, Zimmer(z).Bezeichnung, If(k >= 1 And k <= MaxKategorien, Kategorien(k).Bezeichnung, ""), Zimmer(z).Betten.ToString, If(Zimmer(z).online, "ja", ""), If(Zimmer(z).ZaehltAlsZimmer, "ja", ""), If(Zimmer(z).IstLabel, "ja", "")})
            ' Label entries count in neither total. A room that counts as a room and is online is
            ' counted in both.
            If Zimmer(z).ZaehltAlsZimmer And Not Zimmer(z).IstLabel Then Aktiv += 1
            If Zimmer(z).online And Not Zimmer(z).IstLabel Then Online += 1
        Next
        ZeigeListe(ListView_Zimmerliste, Zeilen, "Nr:40", "Zimmer:120", "Kategorie:200", "Betten:60", "online:60", "aktiv:60", "Label:60")
        TextBox_Zimmeranzahl.Text = Zimmer(1).AnzahlZimmerGlobal.ToString
        Label_ZimmerInformationTitel.Text = "Zimmer: " & Zimmer(1).AnzahlZimmerGlobal.ToString & " Einträge, " & Aktiv.ToString & " aktive Zimmer, " & Online.ToString & " online freigegeben"

        Zeilen = New List(Of String())
        For i = 1 To MaxLeistungen
            If Leistungen(i).Bezeichnung <> "" Then Zeilen.Add({Leistungen(i).Bezeichnung, FormatNumber(Leistungen(i).Preis, 2), FormatNumber(Leistungen(i).Steuersatz, 2) & " %", Leistungen(i).Gruppe})
        Next
        ZeigeListe(ListView_Leistungen, Zeilen, "Leistung:280", "Preis:80", "Steuer:70", "Gruppe:150")

        ' Each package (ID = GruppenID) followed by its positions.
        Zeilen = New List(Of String())
        For i = 1 To MaxArrangements
            ' Only package heads, where ID equals GruppenID, start a group. Every other entry is
            ' listed only under its head by the inner loop.
            If Arrangements(i).Bezeichnung = "" Or Arrangements(i).ID <> Arrangements(i).GruppenID Then Continue For
            Zeilen.Add({Arrangements(i).Bezeichnung, "", FormatNumber(Arrangements(i).Preis, 2), FormatNumber(Arrangements(i).Steuersatz, 2) & " %"})
            ' Scans the whole array for positions whose GruppenID is this head's ID, skipping the
            ' head itself, and indents them by four spaces. For example, a head with ID 5 is
            ' followed by every named entry with GruppenID 5, in array order.
            For j = 1 To MaxArrangements
                If j <> i And Arrangements(j).Bezeichnung <> "" And Arrangements(j).GruppenID = Arrangements(i).ID Then Zeilen.Add({"    " & Arrangements(j).Bezeichnung, FormatNumber(Arrangements(j).Menge, 2), FormatNumber(Arrangements(j).Preis, 2), FormatNumber(Arrangements(j).Steuersatz, 2) & " %"})
            Next
        Next
        ZeigeListe(ListView_Arrangements, Zeilen, "Paket / Leistung:260", "Menge:60", "Preis:80", "Steuer:70")

        Zeilen = New List(Of String())
        For i = 1 To MaxBenutzer
            ' The password column only shows whether a code is set. The rights number indexes the
            ' items of ComboBox_BenutzerRechte, and a number outside that list gives a blank cell.
            If Benutzer(i).Name <> "" Then Zeilen.Add({Benutzer(i).Name, If(Benutzer(i).Code = "", "", "***"), If(Benutzer(i).Berechtigungen >= 0 And Benutzer(i).Berechtigungen < ComboBox_BenutzerRechte.Items.Count, ComboBox_BenutzerRechte.Items(Benutzer(i).Berechtigungen).ToString, "")})
        Next
        ZeigeListe(ListView_Benutzer, Zeilen, "Name:250", "Passwort:100", "Rechte:120")
    End Sub

    ''' <summary>
    ''' Fills a list inset by 1 px in its framing panel; a column is "title:width".
    ''' </summary>
    Private Sub ZeigeListe(Liste As ListView, Zeilen As List(Of String()), ParamArray Spalten() As String)
        ' BeginUpdate/EndUpdate suppress redrawing while columns and items are rebuilt.
        With Liste
            .BeginUpdate()
            ' A 1 px inset on every side leaves the parent panel's edge visible around the list.
            .SetBounds(1, 1, .Parent.Width - 2, .Parent.Height - 2)
            ' Clear drops both the columns and the items, so repeated calls rebuild the list from
            ' scratch.
            .Clear()
            For Each Spalte As String In Spalten
                ' The text before ":" is the title and the text after it is the pixel width;
                ' "Nr:40" becomes a left-aligned column "Nr", 40 px wide.
                .Columns.Add(Spalte.Split(":"c)(0), CInt(Spalte.Split(":"c)(1)), HorizontalAlignment.Left)
            Next
            For Each Zeile As String() In Zeilen
                ' The first string of a row becomes the item text and the rest become subitems, in
                ' column order.
                .Items.Add(New ListViewItem(Zeile))
            Next
            .EndUpdate()
        End With
    End Sub

    ''' <summary>
    ''' CInt rounds the NumericUpDown decimals to the nearest integer, with halves going to the even
    ''' number.
    ''' </summary>
    Private Sub Frm_Einstellungen_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Values without a handler of their own, and those taken only on LostFocus.
        My.Settings.NeueBuchungNachfragen = CheckBox_NeueBuchungNachfragen.Checked
        My.Settings.StandardZimmerpreisGestaltungIstmanuell = CheckBox_StandardZimmerPreisGestaltung.Checked
        My.Settings.MinLOS = CInt(NumericUpDown_Mindestaufenthalt.Value)
        My.Settings.EFSTAD_DruckeQR = CheckBox_EFSTAD_QR.Checked
        My.Settings.APPHotelname = TextBox_AppsHotelbezeichnung.Text
        My.Settings.CM_AusLastungUnter = CInt(NumericUpDown_CM_X1.Value)
        My.Settings.CM_AusLastungUnterReduzieren = CInt(NumericUpDown_CM_Y1.Value)
        My.Settings.CM_AusLastungUeber = CInt(NumericUpDown_CM_X2.Value)
        My.Settings.CM_AusLastungUeberErhoehen = CInt(NumericUpDown_CM_Y2.Value)
        ' Save persists everything in My.Settings, including values that other handlers changed
        ' earlier without saving.
        My.Settings.Save()

        ' The edits are taken from the controls first; otherwise the four saves below would write
        ' the old records.
        UebernehmeStammdaten()
        SpeichereStammdaten("firmendaten", Firmendaten)
        SpeichereStammdaten("rechnungsformular", Rechnungsformular)
        SpeichereStammdaten("auftragsarten", Auftragsarten)
        SpeichereStammdaten("emailkonto", EmailKonto)
    End Sub

    ''' <summary>
    ''' Takes the single-record pages back into Firmendaten, Rechnungsformular, Auftragsarten and EmailKonto.
    ''' A number that does not parse keeps its old value.
    ''' </summary>
    Private Sub UebernehmeStammdaten()
        With Firmendaten(1)
            .Einsatzland = GewaehltesEinsatzland
            ' Zahl keeps the old rate when the text does not parse. "20" gives 20, while "abc" or
            ' an empty box leaves the rate unchanged.
            .Steuersatz1 = Zahl(TextBox_Steuersatz1, .Steuersatz1)
            .Steuersatz2 = Zahl(TextBox_Steuersatz2, .Steuersatz2)
            .Steuersatz3 = Zahl(TextBox_Steuersatz3, .Steuersatz3)
            .Steuersatz4 = Zahl(TextBox_Steuersatz4, .Steuersatz4)
            .SteuersatzFuerLogis = Zahl(TextBox_SteuersatzBeherbergung, .SteuersatzFuerLogis)
            .WaehrungsKuerzelHauptwaehrung = ComboBox_Waehrung.Text
            .WaehrungsKuerzelZweitwaehrung = TextBox_ZweitWaehrungskuerzel.Text
            .WaehrungsUmrechnungsfaktor = Zahl(TextBox_Umrechnungsfaktor, .WaehrungsUmrechnungsfaktor)
            .FuenfRappenRundung = CheckBox_fuenfrappenrundung.Checked
            .Ortstaxe = Zahl(TextBox_KurtaxePreis, .Ortstaxe)
            .OrtstaxeBezeichnung = ComboBox_OrtsTaxeBezeichnung.Text
            .OrtstaxeAutomatisch = CheckBox_Kurtaxeautomatisch.Checked
            .OrtstaxeNull = CheckBox_KurtaxeNull.Checked
        End With

        With Rechnungsformular(1)
            .Kopfzentrieren = Checkbox_RLBriefkopfzentrieren.Checked
            .Kopfzeile1 = textbox_RL_Zeile1.Text
            .Kopfzeile2 = textbox_RL_Zeile2.Text
            .Kopfzeile3 = textbox_RL_Zeile3.Text
            .Logooben = textbox_RL_Logooben.Text
            .LogoOberhalb = Checkbox_RLLogoOberhalb.Checked
            ' An unchecked "own width" stores 0, which ZeigeStammdaten shows again as unchecked
            ' with an empty box.
            .LogoBreite = If(Checkbox_RLEigeneBreite.Checked, Zahl(Textbox_RLEigeneBreite, .LogoBreite), 0)
            .Absender = textbox_RL_Absender.Text
            .Logorechts = textbox_RL_Logorechts.Text
            .KundeUID = CheckBox_RL_UID.Checked
            .KundeTelefon = CheckBox_RL_Telefon.Checked
            .KundeEmail = CheckBox_RL_Email.Checked
            .Reservierungsnummer = CheckBox_RL_Reservierungsnummer.Checked
            .Bearbeiter = CheckBox_RL_Bearbeiter.Checked
            .Kundennummer = CheckBox_RL_Kundennummer.Checked
            .Einzelpreise = CheckBox_RL_EinzelpreiseZeigen.Checked
            .NureinElementInFusszeile = CheckBox_RL_NureinElementInFusszeile.Checked
            .Fusszeile1 = textbox_RL_Fusszeile1.Text
            .Fusszeile2 = textbox_RL_Fusszeile2.Text
            .Fusszeile3 = textbox_RL_Fusszeile3.Text
        End With

        ' Writes the document type currently on the page back into Auftragsarten. Types edited
        ' earlier were written back when the selection changed.
        UebernehmeAuftragsart()

        With EmailKonto(1)
            .vonName = textbox_EmailName.Text
            .vonEmail = textbox_EmailAdresse.Text
            .login = textbox_EmailLogin.Text
            .passwort = textbox_EmailPassword.Text
            .Host = textbox_EmailSMTPServer.Text
            ' The port goes through Zahl as a Double and is then rounded by CInt; "587" gives 587,
            ' and an unparsable entry keeps the old port.
            .port = CInt(Zahl(textbox_EmailSMTPPort, .port))
            .ssl = CheckBox_EmailSMTPSSLErforderlich.Checked
            .fixCC = textbox_EmailCC.Text
            .fixBCC = textbox_EmailBCC.Text
            .mitOutlookVersenden = CheckBox_Outlook.Checked
        End With
    End Sub

    ''' <summary>
    ''' Double.TryParse uses the current culture, the same one FormatNumber used to fill the boxes.
    ''' A failed parse returns Vorher, so bad input never clears a stored number.
    ''' </summary>
    Private Function Zahl(Feld As Control, Vorher As Double) As Double
        Dim Wert As Double
        Return If(Double.TryParse(Feld.Text, Wert), Wert, Vorher)
    End Function

    Private Sub UebernehmeAuftragsart()
        ' Nothing has been shown yet, for example before the list has a selection.
        If AngezeigteAuftragsart < 0 Then Exit Sub
        Auftragsarten(AngezeigteAuftragsart).aktiv = CheckBox_BelegtypAktiv.Checked
        Auftragsarten(AngezeigteAuftragsart).TextOberhalb = TextBox_AuftragbezogenOben.Text
        Auftragsarten(AngezeigteAuftragsart).TextUnterhalb = TextBox_AuftragbezogenUnten.Text
    End Sub

    Private Sub ComboBox_BelegTypen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_BelegTypen.SelectedIndexChanged
        ' Saves the edits of the type being left before the page is overwritten with the newly
        ' chosen one; without this they would be lost.
        UebernehmeAuftragsart()
        ' Looks the type up by name because combo positions skip blank entries. With duplicate
        ' names, the first match wins; an empty combo text matches nothing.
        AngezeigteAuftragsart = Array.FindIndex(Auftragsarten, Function(a) a.Bezeichnung <> "" And a.Bezeichnung = ComboBox_BelegTypen.Text)
        If AngezeigteAuftragsart < 0 Then Exit Sub
        CheckBox_BelegtypAktiv.Checked = Auftragsarten(AngezeigteAuftragsart).aktiv
        TextBox_AuftragbezogenOben.Text = Auftragsarten(AngezeigteAuftragsart).TextOberhalb
        TextBox_AuftragbezogenUnten.Text = Auftragsarten(AngezeigteAuftragsart).TextUnterhalb
    End Sub

    ''' <summary>
    ''' Searches the templates by subject, without stopping at the first hit, so with duplicate
    ''' subjects the last one's content is shown. With no match, the content box keeps its text.
    ''' </summary>
    Private Sub ComboBox_EmailVorlagen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_EmailVorlagen.SelectedIndexChanged
        For i = 1 To MaxEmailVorlagen
            If EmailVorlagen(i).Betreff <> "" And EmailVorlagen(i).Betreff = ComboBox_EmailVorlagen.Text Then TextBox_EmailVorlageInhalt.Text = EmailVorlagen(i).Inhalt
        Next
    End Sub

    ''' <summary>
    ''' Highlights the clicked country button, greys the other two, and remembers its caption.
    ''' ZeigeStammdaten also calls this to show the stored country.
    ''' </summary>
    Private Sub Einsatzland_Click(sender As Object, e As EventArgs) Handles Button_LandOesterreich.Click, Button_LandDeutschland.Click, ButtonLandSchweiz.Click
        For Each Knopf As Button In {Button_LandOesterreich, Button_LandDeutschland, ButtonLandSchweiz}
            Knopf.BackColor = If(Knopf Is sender, Color.LimeGreen, Color.White)
            Knopf.ForeColor = If(Knopf Is sender, Color.White, Color.FromArgb(64, 64, 64))
        Next
        GewaehltesEinsatzland = CType(sender, Button).Text
    End Sub

    ''' <summary>
    ''' The ten buttons and the ten page panels are paired by array position, so both arrays must
    ''' stay in the same order. Every panel is sized to fill the client area below the title panel,
    ''' and only the one paired with the sender stays visible.
    ''' </summary>
    Private Sub Seite_Click(sender As Object, e As EventArgs) Handles Button_EinstellungenGrunddaten.Click, Button_EinstellungenKategorien.Click, Button_EinstellungenZimmer.Click, Button_EinstellungenFormulare.Click, Button_EinstellungenSystem.Click, Button_EinstellungenLeistungen.Click, Button_EinstellungenSonstiges.Click, Button_EinstellungenChannelManager.Click, Button_EinstellungenWebBuchung.Click, Button_EinstellungenFiskal.Click
        Dim Knoepfe() As Button = {Button_EinstellungenGrunddaten, Button_EinstellungenKategorien, Button_EinstellungenZimmer, Button_EinstellungenFormulare, Button_EinstellungenSystem, Button_EinstellungenLeistungen, Button_EinstellungenSonstiges, Button_EinstellungenChannelManager, Button_EinstellungenWebBuchung, Button_EinstellungenFiskal}
        Dim Seiten() As Panel = {Panel_Grunddaten, Panel_Kategorien, Panel_Zimmer, Panel_Formular, Panel_System, Panel_Leistungen, Panel_Sonstiges, Panel_ChannelManager, Panel_Webbuchung, Panel_Fiscal}
        For i As Integer = 0 To 9
            Knoepfe(i).BackColor = If(Knoepfe(i) Is sender, Color.LimeGreen, Color.White)
            Knoepfe(i).ForeColor = If(Knoepfe(i) Is sender, Color.White, Color.FromArgb(64, 64, 64))
            Seiten(i).SetBounds(0, Panel_EinstellungenTitel.Bottom, ClientSize.Width, ClientSize.Height - Panel_EinstellungenTitel.Bottom)
            Seiten(i).Visible = Knoepfe(i) Is sender
        Next
        Label_EinstellungenTitel.Text = CType(sender, Button).Text
    End Sub

    ''' <summary>
    ''' The gradient runs over twice the form's width, so the colour reaches only about halfway to
    ''' white at the right edge. Width and height are reduced by 1 so the grey frame's right and
    ''' bottom lines fall inside the surface.
    ''' </summary>
    Private Sub FarbverlaufMitRahmen_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim Breite As Integer = CType(sender, Control).Width - 1
        Dim Hoehe As Integer = CType(sender, Control).Height - 1
        Using Verlauf As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(Breite * 2, 0), CType(sender, Control).BackColor, Color.White), RahmenStift As New Pen(Color.Gray, 1)
            e.Graphics.FillRectangle(Verlauf, 0, 0, Breite, Hoehe)
            e.Graphics.DrawRectangle(RahmenStift, New Rectangle(0, 0, Breite, Hoehe))
        End Using
    End Sub

    ''' <summary>
    ''' Each repaint switches off the panel's own border and draws a light grey 1 px frame just
    ''' inside its edges instead.
    ''' </summary>
    Private Sub PaintEventAllerPanelsFuerRahmenSilber(sender As Object, e As PaintEventArgs) Handles Panel_APPZugang.Paint, Panel_HousekeepingApp.Paint, Panel_RundUmAPPRechte.Paint, Panel_Zweitwaehrung.Paint
        Dim Rahmen As Panel = CType(sender, Panel)
        Rahmen.BorderStyle = BorderStyle.None
        Using RahmenStift As New Pen(Color.FromArgb(224, 224, 224), 1)
            e.Graphics.DrawRectangle(RahmenStift, New Rectangle(0, 0, Rahmen.Width - 1, Rahmen.Height - 1))
        End Using
    End Sub

    ''' <summary>
    ''' Austria (RKSV) or Germany (KassenSichV): only the chosen country's panel is enabled. EFSTA_Land is
    ''' stored by CheckBox_EFSTAverwenden_Click.
    ''' </summary>
    Private Sub ComboBox_Fiskalland_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Fiskalland.SelectedIndexChanged
        ' Index 0 leaves both country panels disabled.
        Panel_RKSV.Enabled = ComboBox_Fiskalland.SelectedIndex = 1
        Panel_KassenSichV.Enabled = ComboBox_Fiskalland.SelectedIndex = 2
    End Sub

    ''' <summary>
    ''' Runs the key check of TextBox_AppsModulaktivierung_KeyUp, which does not read its KeyEventArgs.
    ''' </summary>
    Private Sub TextBox_AppsModulaktivierung_TextChanged(sender As Object, e As EventArgs) Handles TextBox_AppsModulaktivierung.TextChanged
        TextBox_AppsModulaktivierung_KeyUp(sender, Nothing)
    End Sub

    Private Sub CheckBox_AnmeldungErforderlich_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_AnmeldungErforderlich.CheckedChanged
        ' Ignores the programmatic check made during Load. A user change is stored in My.Settings
        ' at once and persisted by the Save when the form closes.
        If NochImLadeVorgang Then Exit Sub
        My.Settings.BenutzerAnmeldungErforderlich = CheckBox_AnmeldungErforderlich.Checked
    End Sub

    ''' <summary>
    ''' Compacts each database file that exists in the data folder and lists names and sizes in two
    ''' text boxes, line by line. A result of 0 from CompactDatabase counts as a failure. Sizes are
    ''' shown in KB; for example, 2,048,000 bytes shows as 2,000 KB. DoEvents lets both boxes
    ''' repaint between files.
    ''' </summary>
    Private Sub Button_DatenbankOptimieren_Click(sender As Object, e As EventArgs) Handles Button_DatenbankOptimieren.Click
        Me.Cursor = Cursors.WaitCursor
        TextBox_Datenbanken.Text = ""
        TextBox_Datenbanken1.Text = ""
        For Each Name As String In {"stammdaten", "rechnungen", "gast", "kalender", "restaurant", "zahlungen", "reservierungendetails", "buchungspositionen", "reservierungen", "cm"}
            Dim Datei As String = IO.Path.Combine(SH2_Datenordner, Name & ".sh2")
            If Not IO.File.Exists(Datei) Then Continue For
            Dim Vorher As Long = New IO.FileInfo(Datei).Length
            Dim Nachher As Long = CompactDatabase(Datei, DatenbankPasswort)
            TextBox_Datenbanken.Text &= Name & ".sh2" & vbCrLf
            TextBox_Datenbanken1.Text &= If(Nachher = 0, "Fehler beim Optimieren", FormatNumber(Vorher / 1024, 0) & " KB → " & FormatNumber(Nachher / 1024, 0) & " KB") & vbCrLf
            Application.DoEvents()
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_DSFINvK_Export_Click(sender As Object, e As EventArgs) Handles Button_DSFINvK_Export.Click
        ' The dialog starts on the desktop, and the wait cursor stays while the export runs.
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            EfstaDEPExportD(FolderBrowserDialog1.SelectedPath)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Button_EFSTAD_TSEInfos_Click(sender As Object, e As EventArgs) Handles Button_EFSTAD_TSEInfos.Click
        RichTextBox_EFSTAD.Text = GetTSE_STATE()
    End Sub

    Private Sub Button_EFSTAD_CFGInfo_Click(sender As Object, e As EventArgs) Handles Button_EFSTAD_CFGInfo.Click
        RichTextBox_EFSTAD.Text = EFR_CFG_Auslesen()
    End Sub

    Private Sub Button_EFSTARegisterPruefen_Click(sender As Object, e As EventArgs) Handles Button_EFSTARegisterPruefen.Click
        Dim Antwort As String = GetEFSTA_STATE_V2()
        ' NOEFSTA: GetEFSTA_STATE_V2 has already shown the connection error.
        If Antwort <> "NOEFSTA" Then MessageBox.Show(Antwort, "Register prüfen", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' A sample document of the chosen type with the layout as currently shown (written to the pdf folder).
    ''' </summary>
    Private Sub Btn_RL_PDFVorschau_Click(sender As Object, e As EventArgs) Handles Btn_RL_PDFVorschau.Click
        ' Takes the unsaved edits from the form first, so the preview uses the layout and document
        ' type texts as currently shown.
        UebernehmeStammdaten()
        ' Rechnung(1) and RechnungsPositionen are replaced by sample data here, so whatever
        ' invoice they held before is overwritten.
        Rechnung(1) = New Rechnung_struct
        With Rechnung(1)
            .Formular = ComboBox_BelegTypen.Text
            .Rechnungsnummer_NODB = "Vorschau"
            .Reservierungsnummer = "Muster"
            .Rechnungsdatum = Today
            .Bearbeiter = Benutzer(AktuellerBenutzer).Name
            .Kundennummer_Rechnung = "100001"
            .AdressFeldRechnung_Memo = "Herr" & vbNewLine & "Max Muster" & vbNewLine & "Musterstraße 1" & vbNewLine & "1010 Musterstadt"
            .UID_Rechnung = "ATU00000000"
            .Telefon_Rechnung = "0123456789"
            .Email_Rechnung = "max@muster.example"
            .Bruttobetrag = 200
            ' The net amount is taken back out of the gross total with the lodging rate. At a rate
            ' of 10, 200 / 1.1 gives 181.82.
            .NettoE = Math.Round(200 / (1 + Firmendaten(1).SteuersatzFuerLogis / 100), 2)
            .Nettobetrag = .NettoE
        End With
        ' ReDim clears all positions, and only position 1 is filled. Its 2 × 100 matches the gross
        ' total of 200.
        ReDim RechnungsPositionen(MaxRechnungsPosAnzeige)
        RechnungsPositionen(1).Artikelbezeichnung = "Doppelzimmer (2 Nächte)"
        RechnungsPositionen(1).Menge = 2
        RechnungsPositionen(1).Preis = 100
        RechnungsPositionen(1).Steuer = Firmendaten(1).SteuersatzFuerLogis
        ' With no payments recorded, the sample shows no paid amount.
        Gesamt_Zahlungen = 0
        ErstelleAuftragsPDF(False, True)
    End Sub

    Private Sub btn_Lizenzverlaengern_Click(sender As Object, e As EventArgs) Handles btn_Lizenzverlaengern.Click
        frm_LizenzverlaengerungOnline.ShowDialog()
    End Sub

    Private Sub btn_LizenzAktivieren_Click(sender As Object, e As EventArgs) Handles btn_LizenzAktivieren.Click
        ' The trimmed parts are joined with dashes. With Like, each "#" matches exactly one digit,
        ' so only 5, 8 and 2 digits pass; a first part of four digits fails.
        Dim Seriennummer As String = Trim(TextBox_SNTeil1.Text) & "-" & Trim(TextBox_SNTeil2.Text) & "-" & Trim(TextBox_SNTeil3.Text)
        If Not Seriennummer Like "#####-########-##" Then
            MessageBox.Show("Bitte geben Sie die Seriennummer vollständig ein (5, 8 und 2 Ziffern).", "Seriennummer unvollständig", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The serial is only saved here; the licence labels keep the state found at program start.
        My.Settings.Programmseriennummer = Seriennummer
        My.Settings.Save()
        MessageBox.Show("Die Seriennummer " & Seriennummer & " wurde gespeichert. Sie wird beim nächsten Start von Simply Hotel 2 mit dem USB-Lizenzmodul geprüft.", "Lizenz aktivieren", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btn_Demoverwenden_Click(sender As Object, e As EventArgs) Handles btn_Demoverwenden.Click
        ' With an empty serial, ZeigeLizenz will later find one part instead of three and leave
        ' the serial boxes as designed.
        My.Settings.Programmseriennummer = ""
        My.Settings.Save()
        MessageBox.Show("Simply Hotel 2 wird ab dem nächsten Start als Demoversion verwendet.", "Demoversion", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Btn_KontoSpeichern_Click(sender As Object, e As EventArgs) Handles Btn_KontoSpeichern.Click
        ' The account is taken and saved before sending, so the test uses the values just entered.
        ' The mail goes to the sender address itself, with ten empty attachment slots, and the
        ' status text is read from GlobalMessage after the call.
        UebernehmeStammdaten()
        SpeichereStammdaten("emailkonto", EmailKonto)
        Label_EmailSendeStatus.Text = "Testemail wird gesendet ..."
        Label_EmailSendeStatus.Refresh()
        Dim Anhang(9) As String
        NeueEmailSenden(EmailKonto(1).vonEmail, "", "", "Simply Hotel 2 - Testemail", "Diese Email wurde mit der Emailkonfiguration von Simply Hotel 2 versendet.", Anhang)
        Label_EmailSendeStatus.Text = GlobalMessage
    End Sub

#Region "Kundendatenimport"

    ''' <summary>
    ''' The chosen path is kept in CSVImportFile. LeseImportDatei fills ImportDaten and the row and
    ''' column counts that ImportiereKundenDaten reads, and any refusal stops before the import
    ''' starts.
    ''' </summary>
    Private Sub Button_KundenDatenImport_Click(sender As Object, e As EventArgs) Handles Button_KundenDatenImport.Click
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "CSV-Dateien (*.csv;*.txt)|*.csv;*.txt|Alle Dateien (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        CSVImportFile = OpenFileDialog1.FileName

        Dim Fehler As String = LeseImportDatei(CSVImportFile, ComboBox_Trennzeichen.Text)
        If Fehler <> "" Then
            MessageBox.Show(Fehler, "Import nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The button stays disabled during the import, because the DoEvents calls inside the
        ' import would otherwise let a second click start a new run.
        Button_KundenDatenImport.Enabled = False
        ImportiereKundenDaten()
        Button_KundenDatenImport.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the file into ImportDaten: row 0 the header, rows 1 to GesamtImportZeilen (at most MaxImportAnzahl)
    ''' the data. Trennzeichen "auto" takes the one of ; , TAB found most often in the first line. Returns why
    ''' the file is refused, or "".
    ''' </summary>
    Public Function LeseImportDatei(Datei As String, Trennzeichen As String) As String
        ' The file is decoded as strict UTF-8, which throws on invalid bytes. It then falls back
        ' to code page 1252, so a file without valid UTF-8 still reads with its special
        ' characters.
        Dim Inhalt As String
        Try
            Dim Bytes() As Byte = IO.File.ReadAllBytes(Datei)
            Try
                Inhalt = New System.Text.UTF8Encoding(False, True).GetString(Bytes)
            Catch ex As System.Text.DecoderFallbackException
                Inhalt = System.Text.Encoding.GetEncoding(1252).GetString(Bytes)
            End Try
        Catch ex As Exception
            Return "Die Datei kann nicht gelesen werden: " & ex.Message
        End Try
        ' A byte order mark survives decoding as U+FEFF and would otherwise stick to the first
        ' header name.
        Inhalt = Inhalt.TrimStart(ChrW(&HFEFF))
        If Inhalt.Trim = "" Then Return "Die Datei ist leer."

        ' Leading blank lines are skipped, and CRLF, LF and CR endings are all accepted, so the
        ' delimiter guess sees the real header line.
        Dim ErsteZeile As String = Inhalt.TrimStart(vbCr, vbLf).Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.None)(0)
        ' "TAB" becomes a tab character, and ";" or "," are used as given. Any other value counts
        ' the fields each candidate would produce and takes the highest. OrderByDescending keeps
        ' ties in the order ; , TAB. For example, "Vorname;Nachname" picks ";", and a line with
        ' none of them also gives ";".
        Select Case Trennzeichen
            Case "TAB"
                Trennzeichen = vbTab
            Case ";", ","
            Case Else
                Trennzeichen = {";", ",", vbTab}.OrderByDescending(Function(t) ErsteZeile.Split(t(0)).Length).First
        End Select

        Dim Zeilen As New List(Of String())
        Using Parser As New FileIO.TextFieldParser(New IO.StringReader(Inhalt))
            Parser.SetDelimiters(Trennzeichen)
            ' Quoted fields may contain the delimiter and line breaks.
            Parser.HasFieldsEnclosedInQuotes = True
            Try
                ' Stops once the header plus MaxImportAnzahl data rows have been read. With a
                ' limit of 1000, at most 1001 rows are kept.
                Do While Not Parser.EndOfData And Zeilen.Count <= MaxImportAnzahl
                    Dim Felder() As String = Parser.ReadFields()
                    If Felder IsNot Nothing Then Zeilen.Add(Felder)
                Loop
            Catch ex As FileIO.MalformedLineException
                ' For example, an unclosed quote ends the read with its line number, and
                ' ImportDaten is left untouched.
                Return "Zeile " & ex.LineNumber.ToString & " der Datei kann nicht gelesen werden."
            End Try
        End Using

        GesamtImportZeilen = Zeilen.Count - 1
        ' The widest row sets the column count. Cells missing from shorter rows stay Nothing, and
        ' Trim turns them into "" during the import.
        GesamtImportSpalten = Zeilen.Max(Function(Z) Z.Length)
        ReDim ImportDaten(GesamtImportZeilen, GesamtImportSpalten - 1)
        For z = 0 To GesamtImportZeilen
            For s = 0 To Zeilen(z).Length - 1
                ImportDaten(z, s) = Zeilen(z)(s)
            Next
        Next

        ' Must run after ImportDaten and GesamtImportSpalten are set, because ImportSpalten reads
        ' both.
        If ImportSpalten().All(Function(F) F Is Nothing) Then Return "Die erste Zeile der Datei enthält keine bekannten Spaltennamen (z.B. Anrede, Vorname, Nachname, Firma, Adresse, PLZ, Ort, Land, Telefon, Email)."
        If GesamtImportZeilen = 0 Then Return "Die Datei enthält außer der Kopfzeile keine Daten."
        Return ""
    End Function

    ''' <summary>
    ''' The guest field named by each header column (Nothing for an unknown name). Case, blanks, "-", "_" and the
    ''' suffix "_Memo" are ignored; Kundennummer is not imported, every guest gets a new number.
    ''' </summary>
    Private Function ImportSpalten() As Reflection.FieldInfo()
        ' "_memo" is removed before "_", or it would leave "memo" behind. "E-Mail" and "e_mail"
        ' both become "email", and "Adresse_Memo" becomes "adresse". An empty header cell
        ' normalises to "" and matches no field.
        Dim Normalisiert As Func(Of String, String) = Function(Name) LCase(If(Name, "")).Replace("_memo", "").Replace("_", "").Replace("-", "").Replace(" ", "")
        Dim Felder(GesamtImportSpalten - 1) As Reflection.FieldInfo
        For s = 0 To GesamtImportSpalten - 1
            Dim Spalte As String = Normalisiert(ImportDaten(0, s))
            ' Compares against the public fields of Gast_struct. If two columns map to the same
            ' field, both are written, and the later column wins for each row.
            Felder(s) = GetType(Gast_struct).GetFields().FirstOrDefault(Function(F) F.Name <> "Kundennummer" And Normalisiert(F.Name) = Spalte)
        Next
        Return Felder
    End Function

    ''' <summary>
    ''' Saves each non-empty row of ImportDaten as a new guest through SpeichereGastDaten. Returns the count.
    ''' </summary>
    Public Function ImportiereKundenDaten() As Integer
        ' Numbering continues from the highest existing number. If the highest is 100250, the
        ' first imported guest gets 100251.
        Dim Felder() As Reflection.FieldInfo = ImportSpalten()
        Dim Nummer As Long = HoechsteKundennummer()
        Dim Anzahl As Integer = 0
        ProgressBar_Import.Maximum = GesamtImportZeilen
        ProgressBar_Import.Value = 0
        ProgressBar_Import.Visible = True

        For z = 1 To GesamtImportZeilen
            ' Boxed, so that SetValue changes this copy.
            Dim Gast As ValueType = New Gast_struct
            ' Every string field starts as "" rather than Nothing, so unmapped fields are saved as
            ' empty text.
            For Each Feld As Reflection.FieldInfo In GetType(Gast_struct).GetFields()
                If Feld.FieldType Is GetType(String) Then Feld.SetValue(Gast, "")
            Next
            ' Only cells in recognised columns count. A row with text solely in unknown columns is
            ' skipped and uses no number.
            Dim Leer As Boolean = True
            For s = 0 To GesamtImportSpalten - 1
                Dim Wert As String = Trim(ImportDaten(z, s))
                If Felder(s) Is Nothing Or Wert = "" Then Continue For
                Leer = False
                ' Dates and integers are parsed with the current culture; a value that does not
                ' parse leaves the field at its default. For Boolean fields, only the listed words
                ' mean True and anything else means False. Any other field type gets the text as
                ' it is.
                If Felder(s).FieldType Is GetType(Date) Then
                    Dim Datum As Date
                    If Date.TryParse(Wert, Datum) Then Felder(s).SetValue(Gast, Datum)
                ElseIf Felder(s).FieldType Is GetType(Boolean) Then
                    Felder(s).SetValue(Gast, {"ja", "j", "x", "1", "true", "wahr", "yes"}.Contains(LCase(Wert)))
                ElseIf Felder(s).FieldType Is GetType(Integer) Then
                    Dim Ganzzahl As Integer
                    If Integer.TryParse(Wert, Ganzzahl) Then Felder(s).SetValue(Gast, Ganzzahl)
                Else
                    Felder(s).SetValue(Gast, Wert)
                End If
            Next

            If Not Leer Then
                Nummer += 1
                ' The boxed copy is unboxed into AktuellerGast(1), given the next number, and then
                ' saved under that number.
                AktuellerGast(1) = CType(Gast, Gast_struct)
                AktuellerGast(1).Kundennummer = Nummer.ToString
                ' A birth date left unset by the file is replaced with the fixed date parsed here.
                If AktuellerGast(1).geburtsdatum = Nothing Then AktuellerGast(1).geburtsdatum = Date.Parse("01.01.1800")
                SpeichereGastDaten(AktuellerGast(1).Kundennummer)
                Anzahl += 1
            End If

            ' The progress bar moves on every row. The label and DoEvents run every 50 rows and on
            ' the last row; 120 rows update at 50, 100 and 120.
            ProgressBar_Import.Value = z
            If z Mod 50 = 0 Or z = GesamtImportZeilen Then
                Label_Importstatus.Text = "Importiere Zeile " & z.ToString & " von " & GesamtImportZeilen.ToString & " ..."
                Application.DoEvents()
            End If
        Next

        ProgressBar_Import.Visible = False
        ' The number shown is the last one assigned. If nothing was imported, it is the previous
        ' highest number.
        Label_Importstatus.Text = Anzahl.ToString & " Kunden importiert (Kundennummern bis " & Nummer.ToString & ")"
        Return Anzahl
    End Function

    ''' <summary>
    ''' The highest numeric customer number in gast.sh2, at least 100000.
    ''' </summary>
    Private Function HoechsteKundennummer() As Long
        ' Starts at 100000, so the result is never lower even for an empty table. Numbers that are
        ' not numeric are ignored: "100017" and "A5" give 100017.
        Dim Hoechste As Long = 100000
        ' Opens gast.sh2 read-only through the Jet OLE DB provider with the database password, for
        ' a single pass over the customer numbers.
        Dim objDBConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & IO.Path.Combine(SH2_Datenordner, "gast.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDb.OleDbCommand("SELECT kundennummer FROM gast", objDBConn)
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            Dim Nummer As Long
            If Long.TryParse(objDBReader("kundennummer").ToString, Nummer) And Nummer > Hoechste Then Hoechste = Nummer
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
        Return Hoechste
    End Function

#End Region

End Class
