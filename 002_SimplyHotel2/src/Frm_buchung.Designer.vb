Partial Class Frm_buchung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_buchung))
        Me.Panel_EinstellungenTitel = New System.Windows.Forms.Panel()
        Me.Button_Zahlungeingeben = New System.Windows.Forms.Button()
        Me.Label_Buchungsinformationen = New System.Windows.Forms.Label()
        Me.Button_Rechnungsvorschau = New System.Windows.Forms.Button()
        Me.Button_GruppenBuchung = New System.Windows.Forms.Button()
        Me.Button_Leistungen = New System.Windows.Forms.Button()
        Me.Button_Grunddaten = New System.Windows.Forms.Button()
        Me.Label_BuchungTitel = New System.Windows.Forms.Label()
        Me.Label_Titel3 = New System.Windows.Forms.Label()
        Me.Label_Titel2 = New System.Windows.Forms.Label()
        Me.Label_Titel1 = New System.Windows.Forms.Label()
        Me.Label_BuchungUnterTitel = New System.Windows.Forms.Label()
        Me.Panel_RundUmBuchungsPositionen = New System.Windows.Forms.Panel()
        Me.ListView_Buchungspositionen = New System.Windows.Forms.ListView()
        Me.Label_hinterPositionen = New System.Windows.Forms.Label()
        Me.Button_RechnungNachdrucken = New System.Windows.Forms.Button()
        Me.Panel_Grunddaten = New System.Windows.Forms.Panel()
        Me.ComboBox_Verpflegung = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip_Marketingcodes = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MarketingcodeHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MarketingcodeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox_Marketingcode = New System.Windows.Forms.ComboBox()
        Me.TextBox_IndividuelleInformationen = New System.Windows.Forms.TextBox()
        Me.Button_Status_Bestaetigt = New System.Windows.Forms.Button()
        Me.Button_Status_Checkin = New System.Windows.Forms.Button()
        Me.Button_ButtonTextLoeschen = New System.Windows.Forms.Button()
        Me.Button_RechnungsAdresseLoeschen = New System.Windows.Forms.Button()
        Me.Panel_PreisPro = New System.Windows.Forms.Panel()
        Me.Label_PreisGiltFuer = New System.Windows.Forms.Label()
        Me.TextBox_Balkentext = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label_Ueberbelegung = New System.Windows.Forms.Label()
        Me.CheckBox_LateCheckout = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown_Kinder = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown_Erwachsene = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_Unvertraeglichkeit = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Zustellbett = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Geburtstag = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Parkplatz = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Haustier = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox_Zimmerpreisgestaltung = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel_Zimmerpreisgestaltung = New System.Windows.Forms.Panel()
        Me.ListView_Zimmerpreisgestaltung = New System.Windows.Forms.ListView()
        Me.CheckBox_earlyCheckin = New System.Windows.Forms.CheckBox()
        Me.CheckBox_barrierefrei = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox_keineOrtstaxe = New System.Windows.Forms.CheckBox()
        Me.Button_RechnungsAdressSuche = New System.Windows.Forms.Button()
        Me.TextBox_Rechnungsadresse = New System.Windows.Forms.TextBox()
        Me.Button_RechnungsadresseAuswaehlen = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_RechnungsAdressfeld = New System.Windows.Forms.TextBox()
        Me.Button_GastAdressSuche = New System.Windows.Forms.Button()
        Me.TextBox_Gastadresse = New System.Windows.Forms.TextBox()
        Me.Button_Gastauswaehlen = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_GastAdressfeld = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckBox_Zimmerfix = New System.Windows.Forms.CheckBox()
        Me.Label_bis = New System.Windows.Forms.Label()
        Me.Label_von = New System.Windows.Forms.Label()
        Me.MonthCalendarBis = New System.Windows.Forms.MonthCalendar()
        Me.MonthCalendarVon = New System.Windows.Forms.MonthCalendar()
        Me.ComboBox_Zimmernummer = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_Buchungsstatus = New System.Windows.Forms.ComboBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Panel_Zusammenfassung = New System.Windows.Forms.Panel()
        Me.NumericUpDown_Preis = New System.Windows.Forms.NumericUpDown()
        Me.Button_PositionTeilen = New System.Windows.Forms.Button()
        Me.Button_PositionDown = New System.Windows.Forms.Button()
        Me.Button_PositionUp = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.NumericUpDown_Menge = New System.Windows.Forms.NumericUpDown()
        Me.Button_PositionLoeschen = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Textbox_Positionsbezeichnung = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Button_PositionAktualisieren = New System.Windows.Forms.Button()
        Me.Panel_Leistungen = New System.Windows.Forms.Panel()
        Me.NumericUpDown1_LeistungenPreis = New System.Windows.Forms.NumericUpDown()
        Me.Button_LeistungenSucheResetGruppe = New System.Windows.Forms.Button()
        Me.Button_LeistungenNeu = New System.Windows.Forms.Button()
        Me.ComboBox_Gruppe = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button_LeistungsFormularLeeren = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown_LeistungenMenge = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox_LeistungenistOrtstaxe = New System.Windows.Forms.CheckBox()
        Me.ComboBox_LeistungenSteuer = New System.Windows.Forms.ComboBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TextBox_LeistungenBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Button_LeistungenSucheReset = New System.Windows.Forms.Button()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TextBox_LeistungenSuche = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Panel_RundumListViewLeistungen = New System.Windows.Forms.Panel()
        Me.ListView_Leistungen = New System.Windows.Forms.ListView()
        Me.Panel_Sonstiges = New System.Windows.Forms.Panel()
        Me.Button_GruppenlisteErstellen = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label_GruppeZimmer = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_GruppenPersonen = New System.Windows.Forms.Label()
        Me.ProgressBar_GruppenBuchung = New System.Windows.Forms.ProgressBar()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox_Gruppenreservierungsnummer = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel_RundUmGruppenVorschlag = New System.Windows.Forms.Panel()
        Me.ListView_Gruppenvorschlag = New System.Windows.Forms.ListView()
        Me.Label_KeineZimmerFuerGruppe = New System.Windows.Forms.Label()
        Me.Button_GruppeBuchen = New System.Windows.Forms.Button()
        Me.Button_SucheFreieZimmer = New System.Windows.Forms.Button()
        Me.ComboBox_ZimmerKategorieInGruppenRes = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel_Rechnungsvorschau = New System.Windows.Forms.Panel()
        Me.CheckBox_automatischzurmitte = New System.Windows.Forms.CheckBox()
        Me.Button_NachdruckBeenden = New System.Windows.Forms.Button()
        Me.Panel_Deposit = New System.Windows.Forms.Panel()
        Me.Button_DepositFreigeben = New System.Windows.Forms.Button()
        Me.NumericUpDown_DepositBetrag = New System.Windows.Forms.NumericUpDown()
        Me.Panel_RechnungErstellen = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ComboBox_Ausgabe = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_RechnungErstellen = New System.Windows.Forms.Button()
        Me.ComboBox_Formular = New System.Windows.Forms.ComboBox()
        Me.Panel_Rabatt = New System.Windows.Forms.Panel()
        Me.NumericUpDown_Rabatt = New System.Windows.Forms.NumericUpDown()
        Me.RadioButton_Prozent = New System.Windows.Forms.RadioButton()
        Me.RadioButton_fix = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Button_Prozenthinzufuegen = New System.Windows.Forms.Button()
        Me.ComboBox_Rechnungsnachdruck = New System.Windows.Forms.ComboBox()
        Me.Button_FormulaAktualisieren = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox_IndividuellerRechnungstext = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel_RundUmVPEDokument = New System.Windows.Forms.Panel()
        Me.Label_KeineLeistungenVorhanden = New System.Windows.Forms.Label()
        Me.Button_Speichern = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Button_BuchungAbbrechen = New System.Windows.Forms.Button()
        Me.Button_Listeaktualisieren = New System.Windows.Forms.Button()
        Me.Panel_EinstellungenTitel.SuspendLayout()
        Me.Panel_RundUmBuchungsPositionen.SuspendLayout()
        Me.Panel_Grunddaten.SuspendLayout()
        Me.ContextMenuStrip_Marketingcodes.SuspendLayout()
        Me.Panel_PreisPro.SuspendLayout()
        CType(Me.NumericUpDown_Kinder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Erwachsene, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Zimmerpreisgestaltung.SuspendLayout()
        Me.Panel_Zusammenfassung.SuspendLayout()
        CType(Me.NumericUpDown_Preis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_Menge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Leistungen.SuspendLayout()
        CType(Me.NumericUpDown1_LeistungenPreis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_LeistungenMenge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_RundumListViewLeistungen.SuspendLayout()
        Me.Panel_Sonstiges.SuspendLayout()
        Me.Panel_RundUmGruppenVorschlag.SuspendLayout()
        Me.Panel_Rechnungsvorschau.SuspendLayout()
        Me.Panel_Deposit.SuspendLayout()
        CType(Me.NumericUpDown_DepositBetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_RechnungErstellen.SuspendLayout()
        Me.Panel_Rabatt.SuspendLayout()
        CType(Me.NumericUpDown_Rabatt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_RundUmVPEDokument.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_EinstellungenTitel
        '
        Me.Panel_EinstellungenTitel.BackColor = System.Drawing.Color.White
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_Zahlungeingeben)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Buchungsinformationen)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_Rechnungsvorschau)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_GruppenBuchung)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_Leistungen)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_Grunddaten)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_BuchungTitel)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Titel3)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Titel2)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Titel1)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_BuchungUnterTitel)
        Me.Panel_EinstellungenTitel.Location = New System.Drawing.Point(-1, -1)
        Me.Panel_EinstellungenTitel.Name = "Panel_EinstellungenTitel"
        Me.Panel_EinstellungenTitel.Size = New System.Drawing.Size(1271, 84)
        Me.Panel_EinstellungenTitel.TabIndex = 75
        '
        'Button_Zahlungeingeben
        '
        Me.Button_Zahlungeingeben.BackColor = System.Drawing.Color.White
        Me.Button_Zahlungeingeben.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Zahlungeingeben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Zahlungeingeben.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Zahlungeingeben.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Zahlungeingeben.Location = New System.Drawing.Point(414, 61)
        Me.Button_Zahlungeingeben.Name = "Button_Zahlungeingeben"
        Me.Button_Zahlungeingeben.Size = New System.Drawing.Size(136, 23)
        Me.Button_Zahlungeingeben.TabIndex = 366
        Me.Button_Zahlungeingeben.TabStop = False
        Me.Button_Zahlungeingeben.Text = "Zahlung eingeben"
        Me.Button_Zahlungeingeben.UseVisualStyleBackColor = False
        '
        'Label_Buchungsinformationen
        '
        Me.Label_Buchungsinformationen.AutoSize = True
        Me.Label_Buchungsinformationen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Buchungsinformationen.ForeColor = System.Drawing.Color.Red
        Me.Label_Buchungsinformationen.Location = New System.Drawing.Point(876, 64)
        Me.Label_Buchungsinformationen.Name = "Label_Buchungsinformationen"
        Me.Label_Buchungsinformationen.Size = New System.Drawing.Size(353, 13)
        Me.Label_Buchungsinformationen.TabIndex = 365
        Me.Label_Buchungsinformationen.Text = "Warnmeldung wenn eine Eingabe möglicherweise nicht korrekt ist."
        Me.Label_Buchungsinformationen.Visible = False
        '
        'Button_Rechnungsvorschau
        '
        Me.Button_Rechnungsvorschau.BackColor = System.Drawing.Color.White
        Me.Button_Rechnungsvorschau.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Rechnungsvorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Rechnungsvorschau.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Rechnungsvorschau.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Rechnungsvorschau.Location = New System.Drawing.Point(549, 61)
        Me.Button_Rechnungsvorschau.Name = "Button_Rechnungsvorschau"
        Me.Button_Rechnungsvorschau.Size = New System.Drawing.Size(119, 23)
        Me.Button_Rechnungsvorschau.TabIndex = 96
        Me.Button_Rechnungsvorschau.TabStop = False
        Me.Button_Rechnungsvorschau.Text = "Rechnung"
        Me.Button_Rechnungsvorschau.UseVisualStyleBackColor = False
        '
        'Button_GruppenBuchung
        '
        Me.Button_GruppenBuchung.BackColor = System.Drawing.Color.White
        Me.Button_GruppenBuchung.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GruppenBuchung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GruppenBuchung.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_GruppenBuchung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GruppenBuchung.Location = New System.Drawing.Point(267, 61)
        Me.Button_GruppenBuchung.Name = "Button_GruppenBuchung"
        Me.Button_GruppenBuchung.Size = New System.Drawing.Size(148, 23)
        Me.Button_GruppenBuchung.TabIndex = 85
        Me.Button_GruppenBuchung.TabStop = False
        Me.Button_GruppenBuchung.Text = "Gruppenbuchung"
        Me.Button_GruppenBuchung.UseVisualStyleBackColor = False
        '
        'Button_Leistungen
        '
        Me.Button_Leistungen.BackColor = System.Drawing.Color.White
        Me.Button_Leistungen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Leistungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Leistungen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Leistungen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Leistungen.Location = New System.Drawing.Point(156, 61)
        Me.Button_Leistungen.Name = "Button_Leistungen"
        Me.Button_Leistungen.Size = New System.Drawing.Size(112, 23)
        Me.Button_Leistungen.TabIndex = 84
        Me.Button_Leistungen.TabStop = False
        Me.Button_Leistungen.Text = "Leistungen"
        Me.Button_Leistungen.UseVisualStyleBackColor = False
        '
        'Button_Grunddaten
        '
        Me.Button_Grunddaten.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Grunddaten.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Grunddaten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Grunddaten.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Grunddaten.ForeColor = System.Drawing.Color.White
        Me.Button_Grunddaten.Location = New System.Drawing.Point(1, 61)
        Me.Button_Grunddaten.Name = "Button_Grunddaten"
        Me.Button_Grunddaten.Size = New System.Drawing.Size(156, 23)
        Me.Button_Grunddaten.TabIndex = 83
        Me.Button_Grunddaten.TabStop = False
        Me.Button_Grunddaten.Text = "Grunddaten und Gast"
        Me.Button_Grunddaten.UseVisualStyleBackColor = False
        '
        'Label_BuchungTitel
        '
        Me.Label_BuchungTitel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BuchungTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_BuchungTitel.Location = New System.Drawing.Point(729, 8)
        Me.Label_BuchungTitel.Name = "Label_BuchungTitel"
        Me.Label_BuchungTitel.Size = New System.Drawing.Size(524, 30)
        Me.Label_BuchungTitel.TabIndex = 73
        Me.Label_BuchungTitel.Text = "Buchung 329 bearbeiten"
        Me.Label_BuchungTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Titel3
        '
        Me.Label_Titel3.AutoSize = True
        Me.Label_Titel3.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel3.Location = New System.Drawing.Point(78, 31)
        Me.Label_Titel3.Name = "Label_Titel3"
        Me.Label_Titel3.Size = New System.Drawing.Size(115, 16)
        Me.Label_Titel3.TabIndex = 68
        Me.Label_Titel3.Text = "simple and powerful"
        '
        'Label_Titel2
        '
        Me.Label_Titel2.AutoSize = True
        Me.Label_Titel2.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel2.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label_Titel2.Location = New System.Drawing.Point(83, 10)
        Me.Label_Titel2.Name = "Label_Titel2"
        Me.Label_Titel2.Size = New System.Drawing.Size(65, 26)
        Me.Label_Titel2.TabIndex = 72
        Me.Label_Titel2.Text = "Hotel"
        '
        'Label_Titel1
        '
        Me.Label_Titel1.AutoSize = True
        Me.Label_Titel1.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel1.Location = New System.Drawing.Point(12, 10)
        Me.Label_Titel1.Name = "Label_Titel1"
        Me.Label_Titel1.Size = New System.Drawing.Size(155, 26)
        Me.Label_Titel1.TabIndex = 67
        Me.Label_Titel1.Text = "Simply Hotel 2"
        '
        'Label_BuchungUnterTitel
        '
        Me.Label_BuchungUnterTitel.BackColor = System.Drawing.Color.White
        Me.Label_BuchungUnterTitel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BuchungUnterTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_BuchungUnterTitel.Location = New System.Drawing.Point(335, 38)
        Me.Label_BuchungUnterTitel.Name = "Label_BuchungUnterTitel"
        Me.Label_BuchungUnterTitel.Size = New System.Drawing.Size(915, 20)
        Me.Label_BuchungUnterTitel.TabIndex = 95
        Me.Label_BuchungUnterTitel.Text = "2 Erwachsene | 1 Kind | 4 Nächte"
        Me.Label_BuchungUnterTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_RundUmBuchungsPositionen
        '
        Me.Panel_RundUmBuchungsPositionen.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmBuchungsPositionen.Controls.Add(Me.ListView_Buchungspositionen)
        Me.Panel_RundUmBuchungsPositionen.Controls.Add(Me.Label_hinterPositionen)
        Me.Panel_RundUmBuchungsPositionen.Location = New System.Drawing.Point(859, 118)
        Me.Panel_RundUmBuchungsPositionen.Name = "Panel_RundUmBuchungsPositionen"
        Me.Panel_RundUmBuchungsPositionen.Size = New System.Drawing.Size(386, 450)
        Me.Panel_RundUmBuchungsPositionen.TabIndex = 80
        '
        'ListView_Buchungspositionen
        '
        Me.ListView_Buchungspositionen.BackColor = System.Drawing.Color.White
        Me.ListView_Buchungspositionen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Buchungspositionen.FullRowSelect = True
        Me.ListView_Buchungspositionen.GridLines = True
        Me.ListView_Buchungspositionen.HideSelection = False
        Me.ListView_Buchungspositionen.Location = New System.Drawing.Point(19, 3)
        Me.ListView_Buchungspositionen.Name = "ListView_Buchungspositionen"
        Me.ListView_Buchungspositionen.ShowItemToolTips = True
        Me.ListView_Buchungspositionen.Size = New System.Drawing.Size(336, 173)
        Me.ListView_Buchungspositionen.TabIndex = 35
        Me.ListView_Buchungspositionen.TabStop = False
        Me.ListView_Buchungspositionen.UseCompatibleStateImageBehavior = False
        Me.ListView_Buchungspositionen.View = System.Windows.Forms.View.Details
        '
        'Label_hinterPositionen
        '
        Me.Label_hinterPositionen.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_hinterPositionen.ForeColor = System.Drawing.Color.Gray
        Me.Label_hinterPositionen.Location = New System.Drawing.Point(19, 213)
        Me.Label_hinterPositionen.Name = "Label_hinterPositionen"
        Me.Label_hinterPositionen.Size = New System.Drawing.Size(349, 32)
        Me.Label_hinterPositionen.TabIndex = 402
        Me.Label_hinterPositionen.Text = "Lade Leistungen ..."
        Me.Label_hinterPositionen.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button_RechnungNachdrucken
        '
        Me.Button_RechnungNachdrucken.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_RechnungNachdrucken.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RechnungNachdrucken.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RechnungNachdrucken.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RechnungNachdrucken.ForeColor = System.Drawing.Color.White
        Me.Button_RechnungNachdrucken.Location = New System.Drawing.Point(315, 5)
        Me.Button_RechnungNachdrucken.Name = "Button_RechnungNachdrucken"
        Me.Button_RechnungNachdrucken.Size = New System.Drawing.Size(137, 51)
        Me.Button_RechnungNachdrucken.TabIndex = 457
        Me.Button_RechnungNachdrucken.Text = "Rechnungskopie"
        Me.Button_RechnungNachdrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_RechnungNachdrucken.UseVisualStyleBackColor = False
        Me.Button_RechnungNachdrucken.Visible = False
        '
        'Panel_Grunddaten
        '
        Me.Panel_Grunddaten.BackColor = System.Drawing.Color.White
        Me.Panel_Grunddaten.Controls.Add(Me.ComboBox_Verpflegung)
        Me.Panel_Grunddaten.Controls.Add(Me.Label18)
        Me.Panel_Grunddaten.Controls.Add(Me.ComboBox_Marketingcode)
        Me.Panel_Grunddaten.Controls.Add(Me.TextBox_IndividuelleInformationen)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_Status_Bestaetigt)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_Status_Checkin)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_ButtonTextLoeschen)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_RechnungsAdresseLoeschen)
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_PreisPro)
        Me.Panel_Grunddaten.Controls.Add(Me.TextBox_Balkentext)
        Me.Panel_Grunddaten.Controls.Add(Me.Label32)
        Me.Panel_Grunddaten.Controls.Add(Me.Label_Ueberbelegung)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_LateCheckout)
        Me.Panel_Grunddaten.Controls.Add(Me.NumericUpDown_Kinder)
        Me.Panel_Grunddaten.Controls.Add(Me.NumericUpDown_Erwachsene)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_Unvertraeglichkeit)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_Zustellbett)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_Geburtstag)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_Parkplatz)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_Haustier)
        Me.Panel_Grunddaten.Controls.Add(Me.Label11)
        Me.Panel_Grunddaten.Controls.Add(Me.Label10)
        Me.Panel_Grunddaten.Controls.Add(Me.Label9)
        Me.Panel_Grunddaten.Controls.Add(Me.ComboBox_Zimmerpreisgestaltung)
        Me.Panel_Grunddaten.Controls.Add(Me.Label8)
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_Zimmerpreisgestaltung)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_earlyCheckin)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_barrierefrei)
        Me.Panel_Grunddaten.Controls.Add(Me.Label7)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_keineOrtstaxe)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_RechnungsAdressSuche)
        Me.Panel_Grunddaten.Controls.Add(Me.TextBox_Rechnungsadresse)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_RechnungsadresseAuswaehlen)
        Me.Panel_Grunddaten.Controls.Add(Me.Label5)
        Me.Panel_Grunddaten.Controls.Add(Me.TextBox_RechnungsAdressfeld)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_GastAdressSuche)
        Me.Panel_Grunddaten.Controls.Add(Me.TextBox_Gastadresse)
        Me.Panel_Grunddaten.Controls.Add(Me.Button_Gastauswaehlen)
        Me.Panel_Grunddaten.Controls.Add(Me.Label6)
        Me.Panel_Grunddaten.Controls.Add(Me.TextBox_GastAdressfeld)
        Me.Panel_Grunddaten.Controls.Add(Me.Label4)
        Me.Panel_Grunddaten.Controls.Add(Me.CheckBox_Zimmerfix)
        Me.Panel_Grunddaten.Controls.Add(Me.Label_bis)
        Me.Panel_Grunddaten.Controls.Add(Me.Label_von)
        Me.Panel_Grunddaten.Controls.Add(Me.MonthCalendarBis)
        Me.Panel_Grunddaten.Controls.Add(Me.MonthCalendarVon)
        Me.Panel_Grunddaten.Controls.Add(Me.ComboBox_Zimmernummer)
        Me.Panel_Grunddaten.Controls.Add(Me.Label1)
        Me.Panel_Grunddaten.Controls.Add(Me.ComboBox_Buchungsstatus)
        Me.Panel_Grunddaten.Controls.Add(Me.Label124)
        Me.Panel_Grunddaten.Location = New System.Drawing.Point(1305, 13)
        Me.Panel_Grunddaten.Name = "Panel_Grunddaten"
        Me.Panel_Grunddaten.Size = New System.Drawing.Size(835, 641)
        Me.Panel_Grunddaten.TabIndex = 81
        Me.Panel_Grunddaten.Visible = False
        '
        'ComboBox_Verpflegung
        '
        Me.ComboBox_Verpflegung.ContextMenuStrip = Me.ContextMenuStrip_Marketingcodes
        Me.ComboBox_Verpflegung.FormattingEnabled = True
        Me.ComboBox_Verpflegung.Items.AddRange(New Object() {"", "Frühstück", "Halbpension", "Vollpension", "All inclusive", "Sonder 1", "Sonder 2", "Sonder 3"})
        Me.ComboBox_Verpflegung.Location = New System.Drawing.Point(723, 174)
        Me.ComboBox_Verpflegung.Name = "ComboBox_Verpflegung"
        Me.ComboBox_Verpflegung.Size = New System.Drawing.Size(74, 21)
        Me.ComboBox_Verpflegung.TabIndex = 436
        '
        'ContextMenuStrip_Marketingcodes
        '
        Me.ContextMenuStrip_Marketingcodes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MarketingcodeHinzufügenToolStripMenuItem, Me.MarketingcodeLöschenToolStripMenuItem})
        Me.ContextMenuStrip_Marketingcodes.Name = "ContextMenuStrip_Marketingcodes"
        Me.ContextMenuStrip_Marketingcodes.Size = New System.Drawing.Size(218, 48)
        '
        'MarketingcodeHinzufügenToolStripMenuItem
        '
        Me.MarketingcodeHinzufügenToolStripMenuItem.Name = "MarketingcodeHinzufügenToolStripMenuItem"
        Me.MarketingcodeHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.MarketingcodeHinzufügenToolStripMenuItem.Text = "Marketingcode hinzufügen"
        '
        'MarketingcodeLöschenToolStripMenuItem
        '
        Me.MarketingcodeLöschenToolStripMenuItem.Name = "MarketingcodeLöschenToolStripMenuItem"
        Me.MarketingcodeLöschenToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.MarketingcodeLöschenToolStripMenuItem.Text = "Marketingcode löschen"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(720, 153)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(74, 13)
        Me.Label18.TabIndex = 437
        Me.Label18.Text = "Verpflegung:"
        '
        'ComboBox_Marketingcode
        '
        Me.ComboBox_Marketingcode.ContextMenuStrip = Me.ContextMenuStrip_Marketingcodes
        Me.ComboBox_Marketingcode.FormattingEnabled = True
        Me.ComboBox_Marketingcode.Location = New System.Drawing.Point(603, 49)
        Me.ComboBox_Marketingcode.Name = "ComboBox_Marketingcode"
        Me.ComboBox_Marketingcode.Size = New System.Drawing.Size(103, 21)
        Me.ComboBox_Marketingcode.TabIndex = 435
        '
        'TextBox_IndividuelleInformationen
        '
        Me.TextBox_IndividuelleInformationen.Location = New System.Drawing.Point(491, 329)
        Me.TextBox_IndividuelleInformationen.Multiline = True
        Me.TextBox_IndividuelleInformationen.Name = "TextBox_IndividuelleInformationen"
        Me.TextBox_IndividuelleInformationen.Size = New System.Drawing.Size(307, 106)
        Me.TextBox_IndividuelleInformationen.TabIndex = 389
        '
        'Button_Status_Bestaetigt
        '
        Me.Button_Status_Bestaetigt.BackColor = System.Drawing.Color.White
        Me.Button_Status_Bestaetigt.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Status_Bestaetigt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Status_Bestaetigt.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Status_Bestaetigt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Status_Bestaetigt.Location = New System.Drawing.Point(712, 47)
        Me.Button_Status_Bestaetigt.Name = "Button_Status_Bestaetigt"
        Me.Button_Status_Bestaetigt.Size = New System.Drawing.Size(87, 23)
        Me.Button_Status_Bestaetigt.TabIndex = 434
        Me.Button_Status_Bestaetigt.TabStop = False
        Me.Button_Status_Bestaetigt.Text = "abgerechnet"
        Me.Button_Status_Bestaetigt.UseVisualStyleBackColor = False
        '
        'Button_Status_Checkin
        '
        Me.Button_Status_Checkin.BackColor = System.Drawing.Color.White
        Me.Button_Status_Checkin.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Status_Checkin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Status_Checkin.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Status_Checkin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Status_Checkin.Location = New System.Drawing.Point(712, 21)
        Me.Button_Status_Checkin.Name = "Button_Status_Checkin"
        Me.Button_Status_Checkin.Size = New System.Drawing.Size(87, 23)
        Me.Button_Status_Checkin.TabIndex = 433
        Me.Button_Status_Checkin.TabStop = False
        Me.Button_Status_Checkin.Text = "eingecheckt"
        Me.Button_Status_Checkin.UseVisualStyleBackColor = False
        '
        'Button_ButtonTextLoeschen
        '
        Me.Button_ButtonTextLoeschen.BackColor = System.Drawing.Color.White
        Me.Button_ButtonTextLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_ButtonTextLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_ButtonTextLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ButtonTextLoeschen.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_ButtonTextLoeschen.Image = My.Resources.Resources.abbruch_12
        Me.Button_ButtonTextLoeschen.Location = New System.Drawing.Point(773, 604)
        Me.Button_ButtonTextLoeschen.Name = "Button_ButtonTextLoeschen"
        Me.Button_ButtonTextLoeschen.Size = New System.Drawing.Size(26, 20)
        Me.Button_ButtonTextLoeschen.TabIndex = 432
        Me.Button_ButtonTextLoeschen.UseVisualStyleBackColor = False
        '
        'Button_RechnungsAdresseLoeschen
        '
        Me.Button_RechnungsAdresseLoeschen.BackColor = System.Drawing.Color.White
        Me.Button_RechnungsAdresseLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_RechnungsAdresseLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RechnungsAdresseLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RechnungsAdresseLoeschen.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_RechnungsAdresseLoeschen.Image = My.Resources.Resources.abbruch_12
        Me.Button_RechnungsAdresseLoeschen.Location = New System.Drawing.Point(590, 473)
        Me.Button_RechnungsAdresseLoeschen.Name = "Button_RechnungsAdresseLoeschen"
        Me.Button_RechnungsAdresseLoeschen.Size = New System.Drawing.Size(26, 20)
        Me.Button_RechnungsAdresseLoeschen.TabIndex = 431
        Me.Button_RechnungsAdresseLoeschen.UseVisualStyleBackColor = False
        '
        'Panel_PreisPro
        '
        Me.Panel_PreisPro.Controls.Add(Me.Label_PreisGiltFuer)
        Me.Panel_PreisPro.Location = New System.Drawing.Point(665, 245)
        Me.Panel_PreisPro.Name = "Panel_PreisPro"
        Me.Panel_PreisPro.Size = New System.Drawing.Size(132, 36)
        Me.Panel_PreisPro.TabIndex = 418
        '
        'Label_PreisGiltFuer
        '
        Me.Label_PreisGiltFuer.AutoSize = True
        Me.Label_PreisGiltFuer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PreisGiltFuer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_PreisGiltFuer.Location = New System.Drawing.Point(24, 2)
        Me.Label_PreisGiltFuer.Name = "Label_PreisGiltFuer"
        Me.Label_PreisGiltFuer.Size = New System.Drawing.Size(92, 13)
        Me.Label_PreisGiltFuer.TabIndex = 417
        Me.Label_PreisGiltFuer.Text = "Preis pro Zimmer"
        '
        'TextBox_Balkentext
        '
        Me.TextBox_Balkentext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox_Balkentext.Location = New System.Drawing.Point(173, 604)
        Me.TextBox_Balkentext.Name = "TextBox_Balkentext"
        Me.TextBox_Balkentext.Size = New System.Drawing.Size(599, 20)
        Me.TextBox_Balkentext.TabIndex = 416
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(16, 607)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(160, 13)
        Me.Label32.TabIndex = 415
        Me.Label32.Text = "Text für den Buchungsbalken:"
        '
        'Label_Ueberbelegung
        '
        Me.Label_Ueberbelegung.AutoSize = True
        Me.Label_Ueberbelegung.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ueberbelegung.ForeColor = System.Drawing.Color.Red
        Me.Label_Ueberbelegung.Location = New System.Drawing.Point(489, 286)
        Me.Label_Ueberbelegung.Name = "Label_Ueberbelegung"
        Me.Label_Ueberbelegung.Size = New System.Drawing.Size(182, 13)
        Me.Label_Ueberbelegung.TabIndex = 414
        Me.Label_Ueberbelegung.Text = "Achtung: Zimmer hat nur x Betten."
        Me.Label_Ueberbelegung.Visible = False
        '
        'CheckBox_LateCheckout
        '
        Me.CheckBox_LateCheckout.AutoSize = True
        Me.CheckBox_LateCheckout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_LateCheckout.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_LateCheckout.Location = New System.Drawing.Point(603, 176)
        Me.CheckBox_LateCheckout.Name = "CheckBox_LateCheckout"
        Me.CheckBox_LateCheckout.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox_LateCheckout.TabIndex = 411
        Me.CheckBox_LateCheckout.Text = "late checkout"
        Me.CheckBox_LateCheckout.UseVisualStyleBackColor = True
        '
        'NumericUpDown_Kinder
        '
        Me.NumericUpDown_Kinder.Location = New System.Drawing.Point(578, 260)
        Me.NumericUpDown_Kinder.Name = "NumericUpDown_Kinder"
        Me.NumericUpDown_Kinder.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDown_Kinder.TabIndex = 410
        '
        'NumericUpDown_Erwachsene
        '
        Me.NumericUpDown_Erwachsene.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericUpDown_Erwachsene.Location = New System.Drawing.Point(492, 260)
        Me.NumericUpDown_Erwachsene.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_Erwachsene.Name = "NumericUpDown_Erwachsene"
        Me.NumericUpDown_Erwachsene.Size = New System.Drawing.Size(66, 20)
        Me.NumericUpDown_Erwachsene.TabIndex = 409
        Me.NumericUpDown_Erwachsene.Value = New Decimal(New Integer() {33, 0, 0, 0})
        '
        'CheckBox_Unvertraeglichkeit
        '
        Me.CheckBox_Unvertraeglichkeit.AutoSize = True
        Me.CheckBox_Unvertraeglichkeit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Unvertraeglichkeit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Unvertraeglichkeit.Location = New System.Drawing.Point(603, 129)
        Me.CheckBox_Unvertraeglichkeit.Name = "CheckBox_Unvertraeglichkeit"
        Me.CheckBox_Unvertraeglichkeit.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox_Unvertraeglichkeit.TabIndex = 408
        Me.CheckBox_Unvertraeglichkeit.Text = "Unverträglichkeit"
        Me.CheckBox_Unvertraeglichkeit.UseVisualStyleBackColor = True
        '
        'CheckBox_Zustellbett
        '
        Me.CheckBox_Zustellbett.AutoSize = True
        Me.CheckBox_Zustellbett.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Zustellbett.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Zustellbett.Location = New System.Drawing.Point(603, 152)
        Me.CheckBox_Zustellbett.Name = "CheckBox_Zustellbett"
        Me.CheckBox_Zustellbett.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Zustellbett.TabIndex = 407
        Me.CheckBox_Zustellbett.Text = "Zustellbett"
        Me.CheckBox_Zustellbett.UseVisualStyleBackColor = True
        '
        'CheckBox_Geburtstag
        '
        Me.CheckBox_Geburtstag.AutoSize = True
        Me.CheckBox_Geburtstag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Geburtstag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Geburtstag.Location = New System.Drawing.Point(491, 152)
        Me.CheckBox_Geburtstag.Name = "CheckBox_Geburtstag"
        Me.CheckBox_Geburtstag.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox_Geburtstag.TabIndex = 406
        Me.CheckBox_Geburtstag.Text = "Geburtstag"
        Me.CheckBox_Geburtstag.UseVisualStyleBackColor = True
        '
        'CheckBox_Parkplatz
        '
        Me.CheckBox_Parkplatz.AutoSize = True
        Me.CheckBox_Parkplatz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Parkplatz.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Parkplatz.Location = New System.Drawing.Point(732, 129)
        Me.CheckBox_Parkplatz.Name = "CheckBox_Parkplatz"
        Me.CheckBox_Parkplatz.Size = New System.Drawing.Size(67, 17)
        Me.CheckBox_Parkplatz.TabIndex = 405
        Me.CheckBox_Parkplatz.Text = "Parkplatz"
        Me.CheckBox_Parkplatz.UseVisualStyleBackColor = True
        '
        'CheckBox_Haustier
        '
        Me.CheckBox_Haustier.AutoSize = True
        Me.CheckBox_Haustier.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Haustier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Haustier.Location = New System.Drawing.Point(732, 106)
        Me.CheckBox_Haustier.Name = "CheckBox_Haustier"
        Me.CheckBox_Haustier.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox_Haustier.TabIndex = 404
        Me.CheckBox_Haustier.Text = "Haustier"
        Me.CheckBox_Haustier.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(575, 244)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 13)
        Me.Label11.TabIndex = 402
        Me.Label11.Text = "Kinder:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(489, 221)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(127, 13)
        Me.Label10.TabIndex = 401
        Me.Label10.Text = "Belegungsinformation:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(489, 244)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 399
        Me.Label9.Text = "Erwachsene:"
        '
        'ComboBox_Zimmerpreisgestaltung
        '
        Me.ComboBox_Zimmerpreisgestaltung.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox_Zimmerpreisgestaltung.FormattingEnabled = True
        Me.ComboBox_Zimmerpreisgestaltung.Items.AddRange(New Object() {"automatisch aus Kategorien und Saisonpreisen", "Arrangement auswählen", "manuell"})
        Me.ComboBox_Zimmerpreisgestaltung.Location = New System.Drawing.Point(173, 228)
        Me.ComboBox_Zimmerpreisgestaltung.Name = "ComboBox_Zimmerpreisgestaltung"
        Me.ComboBox_Zimmerpreisgestaltung.Size = New System.Drawing.Size(296, 21)
        Me.ComboBox_Zimmerpreisgestaltung.TabIndex = 396
        Me.ComboBox_Zimmerpreisgestaltung.Text = "automatisch aus Kategorien und Saisonpreisen"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(16, 231)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 395
        Me.Label8.Text = "Zimmerpreisgestaltung:"
        '
        'Panel_Zimmerpreisgestaltung
        '
        Me.Panel_Zimmerpreisgestaltung.BackColor = System.Drawing.Color.White
        Me.Panel_Zimmerpreisgestaltung.Controls.Add(Me.ListView_Zimmerpreisgestaltung)
        Me.Panel_Zimmerpreisgestaltung.Location = New System.Drawing.Point(19, 255)
        Me.Panel_Zimmerpreisgestaltung.Name = "Panel_Zimmerpreisgestaltung"
        Me.Panel_Zimmerpreisgestaltung.Size = New System.Drawing.Size(450, 180)
        Me.Panel_Zimmerpreisgestaltung.TabIndex = 394
        '
        'ListView_Zimmerpreisgestaltung
        '
        Me.ListView_Zimmerpreisgestaltung.BackColor = System.Drawing.Color.White
        Me.ListView_Zimmerpreisgestaltung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Zimmerpreisgestaltung.FullRowSelect = True
        Me.ListView_Zimmerpreisgestaltung.GridLines = True
        Me.ListView_Zimmerpreisgestaltung.HideSelection = False
        Me.ListView_Zimmerpreisgestaltung.Location = New System.Drawing.Point(20, 18)
        Me.ListView_Zimmerpreisgestaltung.Name = "ListView_Zimmerpreisgestaltung"
        Me.ListView_Zimmerpreisgestaltung.ShowItemToolTips = True
        Me.ListView_Zimmerpreisgestaltung.Size = New System.Drawing.Size(336, 77)
        Me.ListView_Zimmerpreisgestaltung.TabIndex = 36
        Me.ListView_Zimmerpreisgestaltung.TabStop = False
        Me.ListView_Zimmerpreisgestaltung.UseCompatibleStateImageBehavior = False
        Me.ListView_Zimmerpreisgestaltung.View = System.Windows.Forms.View.Details
        '
        'CheckBox_earlyCheckin
        '
        Me.CheckBox_earlyCheckin.AutoSize = True
        Me.CheckBox_earlyCheckin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_earlyCheckin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_earlyCheckin.Location = New System.Drawing.Point(491, 176)
        Me.CheckBox_earlyCheckin.Name = "CheckBox_earlyCheckin"
        Me.CheckBox_earlyCheckin.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox_earlyCheckin.TabIndex = 393
        Me.CheckBox_earlyCheckin.Text = "early checkin"
        Me.CheckBox_earlyCheckin.UseVisualStyleBackColor = True
        '
        'CheckBox_barrierefrei
        '
        Me.CheckBox_barrierefrei.AutoSize = True
        Me.CheckBox_barrierefrei.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_barrierefrei.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_barrierefrei.Location = New System.Drawing.Point(603, 106)
        Me.CheckBox_barrierefrei.Name = "CheckBox_barrierefrei"
        Me.CheckBox_barrierefrei.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_barrierefrei.TabIndex = 392
        Me.CheckBox_barrierefrei.Text = "barrierefrei"
        Me.CheckBox_barrierefrei.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(488, 309)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(201, 13)
        Me.Label7.TabIndex = 391
        Me.Label7.Text = "Individuelle Buchungsinformationen:"
        '
        'CheckBox_keineOrtstaxe
        '
        Me.CheckBox_keineOrtstaxe.AutoSize = True
        Me.CheckBox_keineOrtstaxe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_keineOrtstaxe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_keineOrtstaxe.Location = New System.Drawing.Point(491, 129)
        Me.CheckBox_keineOrtstaxe.Name = "CheckBox_keineOrtstaxe"
        Me.CheckBox_keineOrtstaxe.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox_keineOrtstaxe.TabIndex = 390
        Me.CheckBox_keineOrtstaxe.Text = "keine Ortstaxe"
        Me.CheckBox_keineOrtstaxe.UseVisualStyleBackColor = True
        '
        'Button_RechnungsAdressSuche
        '
        Me.Button_RechnungsAdressSuche.BackColor = System.Drawing.Color.White
        Me.Button_RechnungsAdressSuche.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RechnungsAdressSuche.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RechnungsAdressSuche.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RechnungsAdressSuche.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RechnungsAdressSuche.Image = My.Resources.Resources.lupe
        Me.Button_RechnungsAdressSuche.Location = New System.Drawing.Point(559, 447)
        Me.Button_RechnungsAdressSuche.Name = "Button_RechnungsAdressSuche"
        Me.Button_RechnungsAdressSuche.Size = New System.Drawing.Size(23, 20)
        Me.Button_RechnungsAdressSuche.TabIndex = 388
        Me.Button_RechnungsAdressSuche.UseVisualStyleBackColor = False
        Me.Button_RechnungsAdressSuche.Visible = False
        '
        'TextBox_Rechnungsadresse
        '
        Me.TextBox_Rechnungsadresse.Location = New System.Drawing.Point(418, 473)
        Me.TextBox_Rechnungsadresse.Name = "TextBox_Rechnungsadresse"
        Me.TextBox_Rechnungsadresse.Size = New System.Drawing.Size(166, 20)
        Me.TextBox_Rechnungsadresse.TabIndex = 387
        '
        'Button_RechnungsadresseAuswaehlen
        '
        Me.Button_RechnungsadresseAuswaehlen.BackColor = System.Drawing.Color.White
        Me.Button_RechnungsadresseAuswaehlen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RechnungsadresseAuswaehlen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RechnungsadresseAuswaehlen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RechnungsadresseAuswaehlen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RechnungsadresseAuswaehlen.Image = My.Resources.Resources.lupe
        Me.Button_RechnungsadresseAuswaehlen.Location = New System.Drawing.Point(623, 467)
        Me.Button_RechnungsadresseAuswaehlen.Name = "Button_RechnungsadresseAuswaehlen"
        Me.Button_RechnungsadresseAuswaehlen.Size = New System.Drawing.Size(175, 26)
        Me.Button_RechnungsadresseAuswaehlen.TabIndex = 386
        Me.Button_RechnungsadresseAuswaehlen.Text = "Rechnungsadresse wählen"
        Me.Button_RechnungsadresseAuswaehlen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_RechnungsadresseAuswaehlen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_RechnungsadresseAuswaehlen.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(415, 454)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 385
        Me.Label5.Text = "Rechnungsadresse:"
        '
        'TextBox_RechnungsAdressfeld
        '
        Me.TextBox_RechnungsAdressfeld.Location = New System.Drawing.Point(418, 499)
        Me.TextBox_RechnungsAdressfeld.Multiline = True
        Me.TextBox_RechnungsAdressfeld.Name = "TextBox_RechnungsAdressfeld"
        Me.TextBox_RechnungsAdressfeld.Size = New System.Drawing.Size(380, 99)
        Me.TextBox_RechnungsAdressfeld.TabIndex = 384
        '
        'Button_GastAdressSuche
        '
        Me.Button_GastAdressSuche.BackColor = System.Drawing.Color.White
        Me.Button_GastAdressSuche.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GastAdressSuche.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_GastAdressSuche.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GastAdressSuche.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GastAdressSuche.Image = My.Resources.Resources.lupe
        Me.Button_GastAdressSuche.Location = New System.Drawing.Point(194, 447)
        Me.Button_GastAdressSuche.Name = "Button_GastAdressSuche"
        Me.Button_GastAdressSuche.Size = New System.Drawing.Size(23, 20)
        Me.Button_GastAdressSuche.TabIndex = 383
        Me.Button_GastAdressSuche.UseVisualStyleBackColor = False
        Me.Button_GastAdressSuche.Visible = False
        '
        'TextBox_Gastadresse
        '
        Me.TextBox_Gastadresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox_Gastadresse.Location = New System.Drawing.Point(19, 473)
        Me.TextBox_Gastadresse.Name = "TextBox_Gastadresse"
        Me.TextBox_Gastadresse.Size = New System.Drawing.Size(199, 20)
        Me.TextBox_Gastadresse.TabIndex = 382
        '
        'Button_Gastauswaehlen
        '
        Me.Button_Gastauswaehlen.BackColor = System.Drawing.Color.White
        Me.Button_Gastauswaehlen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Gastauswaehlen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Gastauswaehlen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Gastauswaehlen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Gastauswaehlen.Image = My.Resources.Resources.lupe
        Me.Button_Gastauswaehlen.Location = New System.Drawing.Point(224, 467)
        Me.Button_Gastauswaehlen.Name = "Button_Gastauswaehlen"
        Me.Button_Gastauswaehlen.Size = New System.Drawing.Size(175, 26)
        Me.Button_Gastauswaehlen.TabIndex = 380
        Me.Button_Gastauswaehlen.Text = "Gastadresse auswählen"
        Me.Button_Gastauswaehlen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Gastauswaehlen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Gastauswaehlen.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(16, 454)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 379
        Me.Label6.Text = "Gastadresse:"
        '
        'TextBox_GastAdressfeld
        '
        Me.TextBox_GastAdressfeld.Location = New System.Drawing.Point(19, 499)
        Me.TextBox_GastAdressfeld.Multiline = True
        Me.TextBox_GastAdressfeld.Name = "TextBox_GastAdressfeld"
        Me.TextBox_GastAdressfeld.Size = New System.Drawing.Size(380, 99)
        Me.TextBox_GastAdressfeld.TabIndex = 378
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(489, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 374
        Me.Label4.Text = "Marketingcode:"
        '
        'CheckBox_Zimmerfix
        '
        Me.CheckBox_Zimmerfix.AutoSize = True
        Me.CheckBox_Zimmerfix.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Zimmerfix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Zimmerfix.Location = New System.Drawing.Point(491, 106)
        Me.CheckBox_Zimmerfix.Name = "CheckBox_Zimmerfix"
        Me.CheckBox_Zimmerfix.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox_Zimmerfix.TabIndex = 372
        Me.CheckBox_Zimmerfix.Text = "Zimmer fix"
        Me.CheckBox_Zimmerfix.UseVisualStyleBackColor = True
        '
        'Label_bis
        '
        Me.Label_bis.AutoSize = True
        Me.Label_bis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_bis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_bis.Location = New System.Drawing.Point(245, 26)
        Me.Label_bis.Name = "Label_bis"
        Me.Label_bis.Size = New System.Drawing.Size(127, 13)
        Me.Label_bis.TabIndex = 371
        Me.Label_bis.Text = "bis Montag, 25.12.2020"
        '
        'Label_von
        '
        Me.Label_von.AutoSize = True
        Me.Label_von.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_von.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_von.Location = New System.Drawing.Point(16, 26)
        Me.Label_von.Name = "Label_von"
        Me.Label_von.Size = New System.Drawing.Size(134, 13)
        Me.Label_von.TabIndex = 370
        Me.Label_von.Text = "von Samstag, 23.12.2020"
        '
        'MonthCalendarBis
        '
        Me.MonthCalendarBis.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendarBis.Location = New System.Drawing.Point(248, 45)
        Me.MonthCalendarBis.MaxSelectionCount = 1
        Me.MonthCalendarBis.Name = "MonthCalendarBis"
        Me.MonthCalendarBis.ShowToday = False
        Me.MonthCalendarBis.ShowTodayCircle = False
        Me.MonthCalendarBis.ShowWeekNumbers = True
        Me.MonthCalendarBis.TabIndex = 369
        Me.MonthCalendarBis.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendarBis.TitleForeColor = System.Drawing.Color.Black
        Me.MonthCalendarBis.TrailingForeColor = System.Drawing.Color.OrangeRed
        '
        'MonthCalendarVon
        '
        Me.MonthCalendarVon.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendarVon.Location = New System.Drawing.Point(19, 45)
        Me.MonthCalendarVon.MaxSelectionCount = 1
        Me.MonthCalendarVon.Name = "MonthCalendarVon"
        Me.MonthCalendarVon.ShowToday = False
        Me.MonthCalendarVon.ShowTodayCircle = False
        Me.MonthCalendarVon.ShowWeekNumbers = True
        Me.MonthCalendarVon.TabIndex = 368
        Me.MonthCalendarVon.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendarVon.TitleForeColor = System.Drawing.Color.Black
        Me.MonthCalendarVon.TrailingForeColor = System.Drawing.Color.OrangeRed
        '
        'ComboBox_Zimmernummer
        '
        Me.ComboBox_Zimmernummer.FormattingEnabled = True
        Me.ComboBox_Zimmernummer.Location = New System.Drawing.Point(603, 76)
        Me.ComboBox_Zimmernummer.Name = "ComboBox_Zimmernummer"
        Me.ComboBox_Zimmernummer.Size = New System.Drawing.Size(195, 21)
        Me.ComboBox_Zimmernummer.TabIndex = 367
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(489, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 366
        Me.Label1.Text = "Zimmer:"
        '
        'ComboBox_Buchungsstatus
        '
        Me.ComboBox_Buchungsstatus.FormattingEnabled = True
        Me.ComboBox_Buchungsstatus.Items.AddRange(New Object() {"angefragt", "bestätigt", "NoShow", "eingecheckt", "ausgecheckt", "abgerechnet", "nicht verfügbar", "ausgeblendet"})
        Me.ComboBox_Buchungsstatus.Location = New System.Drawing.Point(603, 23)
        Me.ComboBox_Buchungsstatus.Name = "ComboBox_Buchungsstatus"
        Me.ComboBox_Buchungsstatus.Size = New System.Drawing.Size(103, 21)
        Me.ComboBox_Buchungsstatus.TabIndex = 365
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label124.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label124.Location = New System.Drawing.Point(489, 26)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(92, 13)
        Me.Label124.TabIndex = 364
        Me.Label124.Text = "Buchungsstatus:"
        '
        'Panel_Zusammenfassung
        '
        Me.Panel_Zusammenfassung.BackColor = System.Drawing.Color.White
        Me.Panel_Zusammenfassung.Controls.Add(Me.NumericUpDown_Preis)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Button_PositionTeilen)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Button_PositionDown)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Button_PositionUp)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Label12)
        Me.Panel_Zusammenfassung.Controls.Add(Me.NumericUpDown_Menge)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Button_PositionLoeschen)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Label44)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Textbox_Positionsbezeichnung)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Label29)
        Me.Panel_Zusammenfassung.Controls.Add(Me.Button_PositionAktualisieren)
        Me.Panel_Zusammenfassung.Location = New System.Drawing.Point(859, 574)
        Me.Panel_Zusammenfassung.Name = "Panel_Zusammenfassung"
        Me.Panel_Zusammenfassung.Size = New System.Drawing.Size(386, 130)
        Me.Panel_Zusammenfassung.TabIndex = 82
        '
        'NumericUpDown_Preis
        '
        Me.NumericUpDown_Preis.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericUpDown_Preis.DecimalPlaces = 2
        Me.NumericUpDown_Preis.Location = New System.Drawing.Point(107, 46)
        Me.NumericUpDown_Preis.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_Preis.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDown_Preis.Name = "NumericUpDown_Preis"
        Me.NumericUpDown_Preis.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDown_Preis.TabIndex = 455
        Me.NumericUpDown_Preis.ThousandsSeparator = True
        '
        'Button_PositionTeilen
        '
        Me.Button_PositionTeilen.BackColor = System.Drawing.Color.White
        Me.Button_PositionTeilen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionTeilen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_PositionTeilen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_PositionTeilen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionTeilen.Location = New System.Drawing.Point(196, 46)
        Me.Button_PositionTeilen.Name = "Button_PositionTeilen"
        Me.Button_PositionTeilen.Size = New System.Drawing.Size(50, 26)
        Me.Button_PositionTeilen.TabIndex = 454
        Me.Button_PositionTeilen.TabStop = False
        Me.Button_PositionTeilen.Text = "teilen"
        Me.Button_PositionTeilen.UseVisualStyleBackColor = False
        '
        'Button_PositionDown
        '
        Me.Button_PositionDown.BackColor = System.Drawing.Color.White
        Me.Button_PositionDown.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_PositionDown.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_PositionDown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionDown.Location = New System.Drawing.Point(313, 46)
        Me.Button_PositionDown.Name = "Button_PositionDown"
        Me.Button_PositionDown.Size = New System.Drawing.Size(55, 26)
        Me.Button_PositionDown.TabIndex = 414
        Me.Button_PositionDown.Text = "Pos ▼"
        Me.Button_PositionDown.UseVisualStyleBackColor = False
        '
        'Button_PositionUp
        '
        Me.Button_PositionUp.BackColor = System.Drawing.Color.White
        Me.Button_PositionUp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_PositionUp.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_PositionUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionUp.Location = New System.Drawing.Point(252, 46)
        Me.Button_PositionUp.Name = "Button_PositionUp"
        Me.Button_PositionUp.Size = New System.Drawing.Size(55, 26)
        Me.Button_PositionUp.TabIndex = 413
        Me.Button_PositionUp.Text = "Pos ▲"
        Me.Button_PositionUp.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(16, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(46, 13)
        Me.Label12.TabIndex = 412
        Me.Label12.Text = "Menge:"
        '
        'NumericUpDown_Menge
        '
        Me.NumericUpDown_Menge.DecimalPlaces = 2
        Me.NumericUpDown_Menge.Location = New System.Drawing.Point(107, 71)
        Me.NumericUpDown_Menge.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown_Menge.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDown_Menge.Name = "NumericUpDown_Menge"
        Me.NumericUpDown_Menge.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDown_Menge.TabIndex = 411
        '
        'Button_PositionLoeschen
        '
        Me.Button_PositionLoeschen.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_PositionLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_PositionLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_PositionLoeschen.ForeColor = System.Drawing.Color.White
        Me.Button_PositionLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Me.Button_PositionLoeschen.Location = New System.Drawing.Point(278, 95)
        Me.Button_PositionLoeschen.Name = "Button_PositionLoeschen"
        Me.Button_PositionLoeschen.Size = New System.Drawing.Size(90, 26)
        Me.Button_PositionLoeschen.TabIndex = 309
        Me.Button_PositionLoeschen.TabStop = False
        Me.Button_PositionLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_PositionLoeschen.UseVisualStyleBackColor = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(16, 46)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(34, 13)
        Me.Label44.TabIndex = 307
        Me.Label44.Text = "Preis:"
        '
        'Textbox_Positionsbezeichnung
        '
        Me.Textbox_Positionsbezeichnung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Textbox_Positionsbezeichnung.Location = New System.Drawing.Point(107, 17)
        Me.Textbox_Positionsbezeichnung.Name = "Textbox_Positionsbezeichnung"
        Me.Textbox_Positionsbezeichnung.Size = New System.Drawing.Size(261, 20)
        Me.Textbox_Positionsbezeichnung.TabIndex = 306
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(16, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(76, 13)
        Me.Label29.TabIndex = 304
        Me.Label29.Text = "Bezeichnung:"
        '
        'Button_PositionAktualisieren
        '
        Me.Button_PositionAktualisieren.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_PositionAktualisieren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_PositionAktualisieren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_PositionAktualisieren.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_PositionAktualisieren.ForeColor = System.Drawing.Color.White
        Me.Button_PositionAktualisieren.Location = New System.Drawing.Point(107, 95)
        Me.Button_PositionAktualisieren.Name = "Button_PositionAktualisieren"
        Me.Button_PositionAktualisieren.Size = New System.Drawing.Size(165, 26)
        Me.Button_PositionAktualisieren.TabIndex = 305
        Me.Button_PositionAktualisieren.Text = "Position aktualisieren"
        Me.Button_PositionAktualisieren.UseVisualStyleBackColor = False
        '
        'Panel_Leistungen
        '
        Me.Panel_Leistungen.BackColor = System.Drawing.Color.White
        Me.Panel_Leistungen.Controls.Add(Me.NumericUpDown1_LeistungenPreis)
        Me.Panel_Leistungen.Controls.Add(Me.Button_LeistungenSucheResetGruppe)
        Me.Panel_Leistungen.Controls.Add(Me.Button_LeistungenNeu)
        Me.Panel_Leistungen.Controls.Add(Me.ComboBox_Gruppe)
        Me.Panel_Leistungen.Controls.Add(Me.Label13)
        Me.Panel_Leistungen.Controls.Add(Me.Button_LeistungsFormularLeeren)
        Me.Panel_Leistungen.Controls.Add(Me.Label3)
        Me.Panel_Leistungen.Controls.Add(Me.NumericUpDown_LeistungenMenge)
        Me.Panel_Leistungen.Controls.Add(Me.CheckBox_LeistungenistOrtstaxe)
        Me.Panel_Leistungen.Controls.Add(Me.ComboBox_LeistungenSteuer)
        Me.Panel_Leistungen.Controls.Add(Me.Label123)
        Me.Panel_Leistungen.Controls.Add(Me.TextBox_LeistungenBezeichnung)
        Me.Panel_Leistungen.Controls.Add(Me.Label121)
        Me.Panel_Leistungen.Controls.Add(Me.Label122)
        Me.Panel_Leistungen.Controls.Add(Me.Button_LeistungenSucheReset)
        Me.Panel_Leistungen.Controls.Add(Me.Label118)
        Me.Panel_Leistungen.Controls.Add(Me.TextBox_LeistungenSuche)
        Me.Panel_Leistungen.Controls.Add(Me.Label117)
        Me.Panel_Leistungen.Controls.Add(Me.Panel_RundumListViewLeistungen)
        Me.Panel_Leistungen.Location = New System.Drawing.Point(1765, 23)
        Me.Panel_Leistungen.Name = "Panel_Leistungen"
        Me.Panel_Leistungen.Size = New System.Drawing.Size(819, 649)
        Me.Panel_Leistungen.TabIndex = 83
        Me.Panel_Leistungen.Visible = False
        '
        'NumericUpDown1_LeistungenPreis
        '
        Me.NumericUpDown1_LeistungenPreis.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericUpDown1_LeistungenPreis.DecimalPlaces = 2
        Me.NumericUpDown1_LeistungenPreis.Location = New System.Drawing.Point(124, 597)
        Me.NumericUpDown1_LeistungenPreis.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown1_LeistungenPreis.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDown1_LeistungenPreis.Name = "NumericUpDown1_LeistungenPreis"
        Me.NumericUpDown1_LeistungenPreis.Size = New System.Drawing.Size(83, 20)
        Me.NumericUpDown1_LeistungenPreis.TabIndex = 456
        Me.NumericUpDown1_LeistungenPreis.ThousandsSeparator = True
        '
        'Button_LeistungenSucheResetGruppe
        '
        Me.Button_LeistungenSucheResetGruppe.BackColor = System.Drawing.Color.White
        Me.Button_LeistungenSucheResetGruppe.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_LeistungenSucheResetGruppe.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_LeistungenSucheResetGruppe.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_LeistungenSucheResetGruppe.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_LeistungenSucheResetGruppe.Image = My.Resources.Resources.abbruch_12
        Me.Button_LeistungenSucheResetGruppe.Location = New System.Drawing.Point(545, 22)
        Me.Button_LeistungenSucheResetGruppe.Name = "Button_LeistungenSucheResetGruppe"
        Me.Button_LeistungenSucheResetGruppe.Size = New System.Drawing.Size(26, 20)
        Me.Button_LeistungenSucheResetGruppe.TabIndex = 430
        Me.Button_LeistungenSucheResetGruppe.UseVisualStyleBackColor = False
        '
        'Button_LeistungenNeu
        '
        Me.Button_LeistungenNeu.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_LeistungenNeu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_LeistungenNeu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_LeistungenNeu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_LeistungenNeu.ForeColor = System.Drawing.Color.White
        Me.Button_LeistungenNeu.Location = New System.Drawing.Point(683, 572)
        Me.Button_LeistungenNeu.Name = "Button_LeistungenNeu"
        Me.Button_LeistungenNeu.Size = New System.Drawing.Size(120, 46)
        Me.Button_LeistungenNeu.TabIndex = 382
        Me.Button_LeistungenNeu.Text = "Leistung buchen"
        Me.Button_LeistungenNeu.UseVisualStyleBackColor = False
        '
        'ComboBox_Gruppe
        '
        Me.ComboBox_Gruppe.FormattingEnabled = True
        Me.ComboBox_Gruppe.Items.AddRange(New Object() {"", "Logis", "Verpflegung", "Fremdleistungen", "Minibar", "Spa & Wellness", "Hotelleistungen", "Sonstige Artikel", "Gebühren"})
        Me.ComboBox_Gruppe.Location = New System.Drawing.Point(410, 22)
        Me.ComboBox_Gruppe.Name = "ComboBox_Gruppe"
        Me.ComboBox_Gruppe.Size = New System.Drawing.Size(132, 21)
        Me.ComboBox_Gruppe.TabIndex = 429
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(360, 26)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 428
        Me.Label13.Text = "Gruppe:"
        '
        'Button_LeistungsFormularLeeren
        '
        Me.Button_LeistungsFormularLeeren.BackColor = System.Drawing.Color.White
        Me.Button_LeistungsFormularLeeren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_LeistungsFormularLeeren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_LeistungsFormularLeeren.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_LeistungsFormularLeeren.ForeColor = System.Drawing.Color.White
        Me.Button_LeistungsFormularLeeren.Image = My.Resources.Resources.abbruch_12
        Me.Button_LeistungsFormularLeeren.Location = New System.Drawing.Point(635, 572)
        Me.Button_LeistungsFormularLeeren.Name = "Button_LeistungsFormularLeeren"
        Me.Button_LeistungsFormularLeeren.Size = New System.Drawing.Size(29, 20)
        Me.Button_LeistungsFormularLeeren.TabIndex = 414
        Me.Button_LeistungsFormularLeeren.TabStop = False
        Me.Button_LeistungsFormularLeeren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_LeistungsFormularLeeren.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(347, 600)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 412
        Me.Label3.Text = "Menge:"
        '
        'NumericUpDown_LeistungenMenge
        '
        Me.NumericUpDown_LeistungenMenge.Location = New System.Drawing.Point(396, 597)
        Me.NumericUpDown_LeistungenMenge.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_LeistungenMenge.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDown_LeistungenMenge.Name = "NumericUpDown_LeistungenMenge"
        Me.NumericUpDown_LeistungenMenge.Size = New System.Drawing.Size(53, 20)
        Me.NumericUpDown_LeistungenMenge.TabIndex = 411
        '
        'CheckBox_LeistungenistOrtstaxe
        '
        Me.CheckBox_LeistungenistOrtstaxe.AutoSize = True
        Me.CheckBox_LeistungenistOrtstaxe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_LeistungenistOrtstaxe.Location = New System.Drawing.Point(465, 599)
        Me.CheckBox_LeistungenistOrtstaxe.Name = "CheckBox_LeistungenistOrtstaxe"
        Me.CheckBox_LeistungenistOrtstaxe.Size = New System.Drawing.Size(78, 17)
        Me.CheckBox_LeistungenistOrtstaxe.TabIndex = 388
        Me.CheckBox_LeistungenistOrtstaxe.Text = "ist Ortstaxe"
        Me.CheckBox_LeistungenistOrtstaxe.UseVisualStyleBackColor = True
        '
        'ComboBox_LeistungenSteuer
        '
        Me.ComboBox_LeistungenSteuer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_LeistungenSteuer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_LeistungenSteuer.FormattingEnabled = True
        Me.ComboBox_LeistungenSteuer.Items.AddRange(New Object() {"0", "10", "20", "13", "19", "7", "16", "5"})
        Me.ComboBox_LeistungenSteuer.Location = New System.Drawing.Point(279, 596)
        Me.ComboBox_LeistungenSteuer.Name = "ComboBox_LeistungenSteuer"
        Me.ComboBox_LeistungenSteuer.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_LeistungenSteuer.TabIndex = 385
        Me.ComboBox_LeistungenSteuer.Text = "20"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label123.Location = New System.Drawing.Point(212, 600)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(63, 13)
        Me.Label123.TabIndex = 384
        Me.Label123.Text = "Steuersatz:"
        '
        'TextBox_LeistungenBezeichnung
        '
        Me.TextBox_LeistungenBezeichnung.Location = New System.Drawing.Point(124, 572)
        Me.TextBox_LeistungenBezeichnung.Name = "TextBox_LeistungenBezeichnung"
        Me.TextBox_LeistungenBezeichnung.Size = New System.Drawing.Size(515, 20)
        Me.TextBox_LeistungenBezeichnung.TabIndex = 380
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label121.Location = New System.Drawing.Point(21, 598)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(68, 13)
        Me.Label121.TabIndex = 377
        Me.Label121.Text = "Artikelpreis:"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label122.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label122.Location = New System.Drawing.Point(22, 573)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(76, 13)
        Me.Label122.TabIndex = 378
        Me.Label122.Text = "Bezeichnung:"
        '
        'Button_LeistungenSucheReset
        '
        Me.Button_LeistungenSucheReset.BackColor = System.Drawing.Color.White
        Me.Button_LeistungenSucheReset.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_LeistungenSucheReset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_LeistungenSucheReset.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_LeistungenSucheReset.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_LeistungenSucheReset.Image = My.Resources.Resources.abbruch_12
        Me.Button_LeistungenSucheReset.Location = New System.Drawing.Point(777, 23)
        Me.Button_LeistungenSucheReset.Name = "Button_LeistungenSucheReset"
        Me.Button_LeistungenSucheReset.Size = New System.Drawing.Size(26, 20)
        Me.Button_LeistungenSucheReset.TabIndex = 359
        Me.Button_LeistungenSucheReset.UseVisualStyleBackColor = False
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label118.Location = New System.Drawing.Point(18, 27)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(152, 13)
        Me.Label118.TabIndex = 358
        Me.Label118.Text = "Leistungen / Zusatzverkauf:"
        '
        'TextBox_LeistungenSuche
        '
        Me.TextBox_LeistungenSuche.Location = New System.Drawing.Point(635, 23)
        Me.TextBox_LeistungenSuche.Name = "TextBox_LeistungenSuche"
        Me.TextBox_LeistungenSuche.Size = New System.Drawing.Size(139, 20)
        Me.TextBox_LeistungenSuche.TabIndex = 357
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label117.Location = New System.Drawing.Point(586, 26)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(41, 13)
        Me.Label117.TabIndex = 356
        Me.Label117.Text = "Suche:"
        '
        'Panel_RundumListViewLeistungen
        '
        Me.Panel_RundumListViewLeistungen.BackColor = System.Drawing.Color.White
        Me.Panel_RundumListViewLeistungen.Controls.Add(Me.ListView_Leistungen)
        Me.Panel_RundumListViewLeistungen.Location = New System.Drawing.Point(21, 51)
        Me.Panel_RundumListViewLeistungen.Name = "Panel_RundumListViewLeistungen"
        Me.Panel_RundumListViewLeistungen.Size = New System.Drawing.Size(782, 505)
        Me.Panel_RundumListViewLeistungen.TabIndex = 355
        '
        'ListView_Leistungen
        '
        Me.ListView_Leistungen.BackColor = System.Drawing.Color.White
        Me.ListView_Leistungen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Leistungen.FullRowSelect = True
        Me.ListView_Leistungen.GridLines = True
        Me.ListView_Leistungen.HideSelection = False
        Me.ListView_Leistungen.Location = New System.Drawing.Point(20, 17)
        Me.ListView_Leistungen.MultiSelect = False
        Me.ListView_Leistungen.Name = "ListView_Leistungen"
        Me.ListView_Leistungen.ShowItemToolTips = True
        Me.ListView_Leistungen.Size = New System.Drawing.Size(463, 154)
        Me.ListView_Leistungen.TabIndex = 35
        Me.ListView_Leistungen.TabStop = False
        Me.ListView_Leistungen.UseCompatibleStateImageBehavior = False
        Me.ListView_Leistungen.View = System.Windows.Forms.View.Details
        '
        'Panel_Sonstiges
        '
        Me.Panel_Sonstiges.BackColor = System.Drawing.Color.White
        Me.Panel_Sonstiges.Controls.Add(Me.Button_GruppenlisteErstellen)
        Me.Panel_Sonstiges.Controls.Add(Me.Label16)
        Me.Panel_Sonstiges.Controls.Add(Me.Label_GruppeZimmer)
        Me.Panel_Sonstiges.Controls.Add(Me.Label14)
        Me.Panel_Sonstiges.Controls.Add(Me.Label_GruppenPersonen)
        Me.Panel_Sonstiges.Controls.Add(Me.ProgressBar_GruppenBuchung)
        Me.Panel_Sonstiges.Controls.Add(Me.Label21)
        Me.Panel_Sonstiges.Controls.Add(Me.Label33)
        Me.Panel_Sonstiges.Controls.Add(Me.TextBox_Gruppenreservierungsnummer)
        Me.Panel_Sonstiges.Controls.Add(Me.Label20)
        Me.Panel_Sonstiges.Controls.Add(Me.Label19)
        Me.Panel_Sonstiges.Controls.Add(Me.Label15)
        Me.Panel_Sonstiges.Controls.Add(Me.Panel_RundUmGruppenVorschlag)
        Me.Panel_Sonstiges.Controls.Add(Me.Button_GruppeBuchen)
        Me.Panel_Sonstiges.Controls.Add(Me.Button_SucheFreieZimmer)
        Me.Panel_Sonstiges.Controls.Add(Me.ComboBox_ZimmerKategorieInGruppenRes)
        Me.Panel_Sonstiges.Controls.Add(Me.Label17)
        Me.Panel_Sonstiges.Location = New System.Drawing.Point(1592, 74)
        Me.Panel_Sonstiges.Name = "Panel_Sonstiges"
        Me.Panel_Sonstiges.Size = New System.Drawing.Size(833, 641)
        Me.Panel_Sonstiges.TabIndex = 84
        Me.Panel_Sonstiges.Visible = False
        '
        'Button_GruppenlisteErstellen
        '
        Me.Button_GruppenlisteErstellen.BackColor = System.Drawing.Color.White
        Me.Button_GruppenlisteErstellen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GruppenlisteErstellen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GruppenlisteErstellen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_GruppenlisteErstellen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GruppenlisteErstellen.Location = New System.Drawing.Point(490, 53)
        Me.Button_GruppenlisteErstellen.Name = "Button_GruppenlisteErstellen"
        Me.Button_GruppenlisteErstellen.Size = New System.Drawing.Size(147, 23)
        Me.Button_GruppenlisteErstellen.TabIndex = 469
        Me.Button_GruppenlisteErstellen.TabStop = False
        Me.Button_GruppenlisteErstellen.Text = "Gruppenliste erstellen"
        Me.Button_GruppenlisteErstellen.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(152, 557)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(47, 13)
        Me.Label16.TabIndex = 442
        Me.Label16.Text = "Zimmer:"
        '
        'Label_GruppeZimmer
        '
        Me.Label_GruppeZimmer.AutoSize = True
        Me.Label_GruppeZimmer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GruppeZimmer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_GruppeZimmer.Location = New System.Drawing.Point(215, 557)
        Me.Label_GruppeZimmer.Name = "Label_GruppeZimmer"
        Me.Label_GruppeZimmer.Size = New System.Drawing.Size(17, 13)
        Me.Label_GruppeZimmer.TabIndex = 441
        Me.Label_GruppeZimmer.Text = "??"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(21, 557)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 440
        Me.Label14.Text = "Betten:"
        '
        'Label_GruppenPersonen
        '
        Me.Label_GruppenPersonen.AutoSize = True
        Me.Label_GruppenPersonen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GruppenPersonen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_GruppenPersonen.Location = New System.Drawing.Point(85, 557)
        Me.Label_GruppenPersonen.Name = "Label_GruppenPersonen"
        Me.Label_GruppenPersonen.Size = New System.Drawing.Size(17, 13)
        Me.Label_GruppenPersonen.TabIndex = 439
        Me.Label_GruppenPersonen.Text = "??"
        '
        'ProgressBar_GruppenBuchung
        '
        Me.ProgressBar_GruppenBuchung.Location = New System.Drawing.Point(24, 581)
        Me.ProgressBar_GruppenBuchung.Name = "ProgressBar_GruppenBuchung"
        Me.ProgressBar_GruppenBuchung.Size = New System.Drawing.Size(449, 30)
        Me.ProgressBar_GruppenBuchung.TabIndex = 438
        Me.ProgressBar_GruppenBuchung.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(21, 153)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(313, 13)
        Me.Label21.TabIndex = 437
        Me.Label21.Text = "Wählen Sie die Zimmer die Sie als Gruppe buchen möchten:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(647, 33)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(150, 13)
        Me.Label33.TabIndex = 436
        Me.Label33.Text = "Gruppenbuchungsnummer:"
        '
        'TextBox_Gruppenreservierungsnummer
        '
        Me.TextBox_Gruppenreservierungsnummer.Location = New System.Drawing.Point(650, 56)
        Me.TextBox_Gruppenreservierungsnummer.Name = "TextBox_Gruppenreservierungsnummer"
        Me.TextBox_Gruppenreservierungsnummer.Size = New System.Drawing.Size(147, 20)
        Me.TextBox_Gruppenreservierungsnummer.TabIndex = 435
        Me.TextBox_Gruppenreservierungsnummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(21, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 434
        Me.Label20.Text = "Zeitraum:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(84, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(127, 13)
        Me.Label19.TabIndex = 433
        Me.Label19.Text = "bis Montag, 25.12.2020"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(84, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(134, 13)
        Me.Label15.TabIndex = 432
        Me.Label15.Text = "von Samstag, 23.12.2020"
        '
        'Panel_RundUmGruppenVorschlag
        '
        Me.Panel_RundUmGruppenVorschlag.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmGruppenVorschlag.Controls.Add(Me.ListView_Gruppenvorschlag)
        Me.Panel_RundUmGruppenVorschlag.Controls.Add(Me.Label_KeineZimmerFuerGruppe)
        Me.Panel_RundUmGruppenVorschlag.Location = New System.Drawing.Point(24, 175)
        Me.Panel_RundUmGruppenVorschlag.Name = "Panel_RundUmGruppenVorschlag"
        Me.Panel_RundUmGruppenVorschlag.Size = New System.Drawing.Size(773, 372)
        Me.Panel_RundUmGruppenVorschlag.TabIndex = 430
        '
        'ListView_Gruppenvorschlag
        '
        Me.ListView_Gruppenvorschlag.BackColor = System.Drawing.Color.White
        Me.ListView_Gruppenvorschlag.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Gruppenvorschlag.CheckBoxes = True
        Me.ListView_Gruppenvorschlag.FullRowSelect = True
        Me.ListView_Gruppenvorschlag.GridLines = True
        Me.ListView_Gruppenvorschlag.HideSelection = False
        Me.ListView_Gruppenvorschlag.Location = New System.Drawing.Point(20, 18)
        Me.ListView_Gruppenvorschlag.Name = "ListView_Gruppenvorschlag"
        Me.ListView_Gruppenvorschlag.ShowItemToolTips = True
        Me.ListView_Gruppenvorschlag.Size = New System.Drawing.Size(336, 77)
        Me.ListView_Gruppenvorschlag.TabIndex = 36
        Me.ListView_Gruppenvorschlag.TabStop = False
        Me.ListView_Gruppenvorschlag.UseCompatibleStateImageBehavior = False
        Me.ListView_Gruppenvorschlag.View = System.Windows.Forms.View.Details
        '
        'Label_KeineZimmerFuerGruppe
        '
        Me.Label_KeineZimmerFuerGruppe.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeineZimmerFuerGruppe.ForeColor = System.Drawing.Color.Red
        Me.Label_KeineZimmerFuerGruppe.Location = New System.Drawing.Point(20, 173)
        Me.Label_KeineZimmerFuerGruppe.Name = "Label_KeineZimmerFuerGruppe"
        Me.Label_KeineZimmerFuerGruppe.Size = New System.Drawing.Size(723, 22)
        Me.Label_KeineZimmerFuerGruppe.TabIndex = 366
        Me.Label_KeineZimmerFuerGruppe.Text = "Es gibt keine weiteren freien Zimmer in der gewählten Zeit / Kategorie!"
        Me.Label_KeineZimmerFuerGruppe.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_KeineZimmerFuerGruppe.Visible = False
        '
        'Button_GruppeBuchen
        '
        Me.Button_GruppeBuchen.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_GruppeBuchen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_GruppeBuchen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_GruppeBuchen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GruppeBuchen.ForeColor = System.Drawing.Color.White
        Me.Button_GruppeBuchen.Location = New System.Drawing.Point(490, 581)
        Me.Button_GruppeBuchen.Name = "Button_GruppeBuchen"
        Me.Button_GruppeBuchen.Size = New System.Drawing.Size(307, 31)
        Me.Button_GruppeBuchen.TabIndex = 426
        Me.Button_GruppeBuchen.Text = "Gewählte Zimmer für die Gruppe reservieren"
        Me.Button_GruppeBuchen.UseVisualStyleBackColor = False
        '
        'Button_SucheFreieZimmer
        '
        Me.Button_SucheFreieZimmer.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_SucheFreieZimmer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SucheFreieZimmer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_SucheFreieZimmer.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_SucheFreieZimmer.ForeColor = System.Drawing.Color.White
        Me.Button_SucheFreieZimmer.Location = New System.Drawing.Point(554, 106)
        Me.Button_SucheFreieZimmer.Name = "Button_SucheFreieZimmer"
        Me.Button_SucheFreieZimmer.Size = New System.Drawing.Size(243, 31)
        Me.Button_SucheFreieZimmer.TabIndex = 420
        Me.Button_SucheFreieZimmer.Text = "freie Zimmer für die Gruppe finden"
        Me.Button_SucheFreieZimmer.UseVisualStyleBackColor = False
        '
        'ComboBox_ZimmerKategorieInGruppenRes
        '
        Me.ComboBox_ZimmerKategorieInGruppenRes.FormattingEnabled = True
        Me.ComboBox_ZimmerKategorieInGruppenRes.Location = New System.Drawing.Point(202, 112)
        Me.ComboBox_ZimmerKategorieInGruppenRes.Name = "ComboBox_ZimmerKategorieInGruppenRes"
        Me.ComboBox_ZimmerKategorieInGruppenRes.Size = New System.Drawing.Size(336, 21)
        Me.ComboBox_ZimmerKategorieInGruppenRes.TabIndex = 416
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(20, 115)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(163, 13)
        Me.Label17.TabIndex = 415
        Me.Label17.Text = "Gewünschte Zimmerkategorie:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(13, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 13)
        Me.Label26.TabIndex = 450
        Me.Label26.Text = "Deposit Betrag:"
        '
        'Panel_Rechnungsvorschau
        '
        Me.Panel_Rechnungsvorschau.BackColor = System.Drawing.Color.White
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.CheckBox_automatischzurmitte)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Button_NachdruckBeenden)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Panel_Deposit)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Panel_RechnungErstellen)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Panel_Rabatt)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.ComboBox_Rechnungsnachdruck)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Button_FormulaAktualisieren)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Label28)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.TextBox_IndividuellerRechnungstext)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Label27)
        Me.Panel_Rechnungsvorschau.Controls.Add(Me.Panel_RundUmVPEDokument)
        Me.Panel_Rechnungsvorschau.Location = New System.Drawing.Point(12, 92)
        Me.Panel_Rechnungsvorschau.Name = "Panel_Rechnungsvorschau"
        Me.Panel_Rechnungsvorschau.Size = New System.Drawing.Size(838, 641)
        Me.Panel_Rechnungsvorschau.TabIndex = 86
        Me.Panel_Rechnungsvorschau.Visible = False
        '
        'CheckBox_automatischzurmitte
        '
        Me.CheckBox_automatischzurmitte.AutoSize = True
        Me.CheckBox_automatischzurmitte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_automatischzurmitte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_automatischzurmitte.Location = New System.Drawing.Point(663, 15)
        Me.CheckBox_automatischzurmitte.Name = "CheckBox_automatischzurmitte"
        Me.CheckBox_automatischzurmitte.Size = New System.Drawing.Size(135, 17)
        Me.CheckBox_automatischzurmitte.TabIndex = 469
        Me.CheckBox_automatischzurmitte.Text = "Vorschau ab Positionen"
        Me.CheckBox_automatischzurmitte.UseVisualStyleBackColor = True
        '
        'Button_NachdruckBeenden
        '
        Me.Button_NachdruckBeenden.BackColor = System.Drawing.Color.White
        Me.Button_NachdruckBeenden.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_NachdruckBeenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_NachdruckBeenden.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_NachdruckBeenden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_NachdruckBeenden.Location = New System.Drawing.Point(364, 15)
        Me.Button_NachdruckBeenden.Name = "Button_NachdruckBeenden"
        Me.Button_NachdruckBeenden.Size = New System.Drawing.Size(150, 23)
        Me.Button_NachdruckBeenden.TabIndex = 468
        Me.Button_NachdruckBeenden.TabStop = False
        Me.Button_NachdruckBeenden.Text = "Nachdruck beenden"
        Me.Button_NachdruckBeenden.UseVisualStyleBackColor = False
        Me.Button_NachdruckBeenden.Visible = False
        '
        'Panel_Deposit
        '
        Me.Panel_Deposit.Controls.Add(Me.Button_DepositFreigeben)
        Me.Panel_Deposit.Controls.Add(Me.NumericUpDown_DepositBetrag)
        Me.Panel_Deposit.Controls.Add(Me.Label26)
        Me.Panel_Deposit.Location = New System.Drawing.Point(288, 545)
        Me.Panel_Deposit.Name = "Panel_Deposit"
        Me.Panel_Deposit.Size = New System.Drawing.Size(140, 78)
        Me.Panel_Deposit.TabIndex = 467
        '
        'Button_DepositFreigeben
        '
        Me.Button_DepositFreigeben.BackColor = System.Drawing.Color.White
        Me.Button_DepositFreigeben.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DepositFreigeben.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_DepositFreigeben.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_DepositFreigeben.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DepositFreigeben.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Me.Button_DepositFreigeben.Location = New System.Drawing.Point(87, 41)
        Me.Button_DepositFreigeben.Name = "Button_DepositFreigeben"
        Me.Button_DepositFreigeben.Size = New System.Drawing.Size(37, 26)
        Me.Button_DepositFreigeben.TabIndex = 453
        Me.Button_DepositFreigeben.TabStop = False
        Me.Button_DepositFreigeben.UseVisualStyleBackColor = False
        '
        'NumericUpDown_DepositBetrag
        '
        Me.NumericUpDown_DepositBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericUpDown_DepositBetrag.DecimalPlaces = 2
        Me.NumericUpDown_DepositBetrag.Location = New System.Drawing.Point(14, 43)
        Me.NumericUpDown_DepositBetrag.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_DepositBetrag.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDown_DepositBetrag.Name = "NumericUpDown_DepositBetrag"
        Me.NumericUpDown_DepositBetrag.Size = New System.Drawing.Size(67, 20)
        Me.NumericUpDown_DepositBetrag.TabIndex = 466
        Me.NumericUpDown_DepositBetrag.ThousandsSeparator = True
        '
        'Panel_RechnungErstellen
        '
        Me.Panel_RechnungErstellen.Controls.Add(Me.Button_RechnungNachdrucken)
        Me.Panel_RechnungErstellen.Controls.Add(Me.Label24)
        Me.Panel_RechnungErstellen.Controls.Add(Me.ComboBox_Ausgabe)
        Me.Panel_RechnungErstellen.Controls.Add(Me.Label2)
        Me.Panel_RechnungErstellen.Controls.Add(Me.Button_RechnungErstellen)
        Me.Panel_RechnungErstellen.Controls.Add(Me.ComboBox_Formular)
        Me.Panel_RechnungErstellen.Location = New System.Drawing.Point(450, 545)
        Me.Panel_RechnungErstellen.Name = "Panel_RechnungErstellen"
        Me.Panel_RechnungErstellen.Size = New System.Drawing.Size(348, 78)
        Me.Panel_RechnungErstellen.TabIndex = 465
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(12, 17)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 460
        Me.Label24.Text = "Formular:"
        '
        'ComboBox_Ausgabe
        '
        Me.ComboBox_Ausgabe.FormattingEnabled = True
        Me.ComboBox_Ausgabe.Items.AddRange(New Object() {"Drucker", "PDF", "Email"})
        Me.ComboBox_Ausgabe.Location = New System.Drawing.Point(78, 44)
        Me.ComboBox_Ausgabe.Name = "ComboBox_Ausgabe"
        Me.ComboBox_Ausgabe.Size = New System.Drawing.Size(107, 21)
        Me.ComboBox_Ausgabe.TabIndex = 458
        Me.ComboBox_Ausgabe.Text = "Drucker"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 457
        Me.Label2.Text = "Ausgabe:"
        '
        'Button_RechnungErstellen
        '
        Me.Button_RechnungErstellen.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_RechnungErstellen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RechnungErstellen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RechnungErstellen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RechnungErstellen.ForeColor = System.Drawing.Color.White
        Me.Button_RechnungErstellen.Location = New System.Drawing.Point(193, 14)
        Me.Button_RechnungErstellen.Name = "Button_RechnungErstellen"
        Me.Button_RechnungErstellen.Size = New System.Drawing.Size(137, 51)
        Me.Button_RechnungErstellen.TabIndex = 456
        Me.Button_RechnungErstellen.Text = "Buchungsbestätigung drucken"
        Me.Button_RechnungErstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_RechnungErstellen.UseVisualStyleBackColor = False
        '
        'ComboBox_Formular
        '
        Me.ComboBox_Formular.FormattingEnabled = True
        Me.ComboBox_Formular.Location = New System.Drawing.Point(78, 14)
        Me.ComboBox_Formular.Name = "ComboBox_Formular"
        Me.ComboBox_Formular.Size = New System.Drawing.Size(107, 21)
        Me.ComboBox_Formular.TabIndex = 398
        Me.ComboBox_Formular.Text = "Rechnung"
        '
        'Panel_Rabatt
        '
        Me.Panel_Rabatt.Controls.Add(Me.NumericUpDown_Rabatt)
        Me.Panel_Rabatt.Controls.Add(Me.RadioButton_Prozent)
        Me.Panel_Rabatt.Controls.Add(Me.RadioButton_fix)
        Me.Panel_Rabatt.Controls.Add(Me.Label31)
        Me.Panel_Rabatt.Controls.Add(Me.Button_Prozenthinzufuegen)
        Me.Panel_Rabatt.Location = New System.Drawing.Point(23, 545)
        Me.Panel_Rabatt.Name = "Panel_Rabatt"
        Me.Panel_Rabatt.Size = New System.Drawing.Size(246, 78)
        Me.Panel_Rabatt.TabIndex = 463
        '
        'NumericUpDown_Rabatt
        '
        Me.NumericUpDown_Rabatt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.NumericUpDown_Rabatt.DecimalPlaces = 2
        Me.NumericUpDown_Rabatt.Location = New System.Drawing.Point(69, 11)
        Me.NumericUpDown_Rabatt.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NumericUpDown_Rabatt.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.NumericUpDown_Rabatt.Name = "NumericUpDown_Rabatt"
        Me.NumericUpDown_Rabatt.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_Rabatt.TabIndex = 456
        Me.NumericUpDown_Rabatt.ThousandsSeparator = True
        '
        'RadioButton_Prozent
        '
        Me.RadioButton_Prozent.AutoSize = True
        Me.RadioButton_Prozent.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_Prozent.Location = New System.Drawing.Point(171, 14)
        Me.RadioButton_Prozent.Name = "RadioButton_Prozent"
        Me.RadioButton_Prozent.Size = New System.Drawing.Size(70, 17)
        Me.RadioButton_Prozent.TabIndex = 418
        Me.RadioButton_Prozent.Text = "Prozente"
        Me.RadioButton_Prozent.UseVisualStyleBackColor = True
        '
        'RadioButton_fix
        '
        Me.RadioButton_fix.AutoSize = True
        Me.RadioButton_fix.Checked = True
        Me.RadioButton_fix.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_fix.Location = New System.Drawing.Point(130, 14)
        Me.RadioButton_fix.Name = "RadioButton_fix"
        Me.RadioButton_fix.Size = New System.Drawing.Size(37, 17)
        Me.RadioButton_fix.TabIndex = 417
        Me.RadioButton_fix.TabStop = True
        Me.RadioButton_fix.Text = "fix"
        Me.RadioButton_fix.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(14, 16)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(44, 13)
        Me.Label31.TabIndex = 416
        Me.Label31.Text = "Rabatt:"
        '
        'Button_Prozenthinzufuegen
        '
        Me.Button_Prozenthinzufuegen.BackColor = System.Drawing.Color.White
        Me.Button_Prozenthinzufuegen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Prozenthinzufuegen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Prozenthinzufuegen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Prozenthinzufuegen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Prozenthinzufuegen.Location = New System.Drawing.Point(17, 41)
        Me.Button_Prozenthinzufuegen.Name = "Button_Prozenthinzufuegen"
        Me.Button_Prozenthinzufuegen.Size = New System.Drawing.Size(213, 26)
        Me.Button_Prozenthinzufuegen.TabIndex = 415
        Me.Button_Prozenthinzufuegen.Text = "Rabatt als Position hinzufügen"
        Me.Button_Prozenthinzufuegen.UseVisualStyleBackColor = False
        '
        'ComboBox_Rechnungsnachdruck
        '
        Me.ComboBox_Rechnungsnachdruck.FormattingEnabled = True
        Me.ComboBox_Rechnungsnachdruck.Items.AddRange(New Object() {"Rechnung 1376 vom 25.01.2020 (449,00)"})
        Me.ComboBox_Rechnungsnachdruck.Location = New System.Drawing.Point(164, 17)
        Me.ComboBox_Rechnungsnachdruck.Name = "ComboBox_Rechnungsnachdruck"
        Me.ComboBox_Rechnungsnachdruck.Size = New System.Drawing.Size(194, 21)
        Me.ComboBox_Rechnungsnachdruck.TabIndex = 461
        '
        'Button_FormulaAktualisieren
        '
        Me.Button_FormulaAktualisieren.BackColor = System.Drawing.Color.White
        Me.Button_FormulaAktualisieren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_FormulaAktualisieren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_FormulaAktualisieren.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_FormulaAktualisieren.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_FormulaAktualisieren.Image = My.Resources.Resources.aktualisieren1
        Me.Button_FormulaAktualisieren.Location = New System.Drawing.Point(767, 45)
        Me.Button_FormulaAktualisieren.Name = "Button_FormulaAktualisieren"
        Me.Button_FormulaAktualisieren.Size = New System.Drawing.Size(31, 21)
        Me.Button_FormulaAktualisieren.TabIndex = 401
        Me.Button_FormulaAktualisieren.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(20, 48)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(98, 13)
        Me.Label28.TabIndex = 400
        Me.Label28.Text = "Kundennachricht:"
        '
        'TextBox_IndividuellerRechnungstext
        '
        Me.TextBox_IndividuellerRechnungstext.Location = New System.Drawing.Point(164, 45)
        Me.TextBox_IndividuellerRechnungstext.Multiline = True
        Me.TextBox_IndividuellerRechnungstext.Name = "TextBox_IndividuellerRechnungstext"
        Me.TextBox_IndividuellerRechnungstext.Size = New System.Drawing.Size(597, 20)
        Me.TextBox_IndividuellerRechnungstext.TabIndex = 399
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(20, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(122, 13)
        Me.Label27.TabIndex = 397
        Me.Label27.Text = "Rechnungsnachdruck:"
        '
        'Panel_RundUmVPEDokument
        '
        Me.Panel_RundUmVPEDokument.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmVPEDokument.Controls.Add(Me.Label_KeineLeistungenVorhanden)
        Me.Panel_RundUmVPEDokument.Location = New System.Drawing.Point(0, 71)
        Me.Panel_RundUmVPEDokument.Name = "Panel_RundUmVPEDokument"
        Me.Panel_RundUmVPEDokument.Size = New System.Drawing.Size(823, 458)
        Me.Panel_RundUmVPEDokument.TabIndex = 395
        '
        'Label_KeineLeistungenVorhanden
        '
        Me.Label_KeineLeistungenVorhanden.AutoSize = True
        Me.Label_KeineLeistungenVorhanden.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeineLeistungenVorhanden.ForeColor = System.Drawing.Color.Red
        Me.Label_KeineLeistungenVorhanden.Location = New System.Drawing.Point(301, 239)
        Me.Label_KeineLeistungenVorhanden.Name = "Label_KeineLeistungenVorhanden"
        Me.Label_KeineLeistungenVorhanden.Size = New System.Drawing.Size(238, 13)
        Me.Label_KeineLeistungenVorhanden.TabIndex = 366
        Me.Label_KeineLeistungenVorhanden.Text = "Keine abrechenbaren Leistungen vorhanden!"
        Me.Label_KeineLeistungenVorhanden.Visible = False
        '
        'Button_Speichern
        '
        Me.Button_Speichern.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Speichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_Speichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Speichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Speichern.ForeColor = System.Drawing.Color.White
        Me.Button_Speichern.Location = New System.Drawing.Point(1055, 716)
        Me.Button_Speichern.Name = "Button_Speichern"
        Me.Button_Speichern.Size = New System.Drawing.Size(190, 26)
        Me.Button_Speichern.TabIndex = 367
        Me.Button_Speichern.Text = "speichern und schließen"
        Me.Button_Speichern.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(856, 97)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 13)
        Me.Label22.TabIndex = 368
        Me.Label22.Text = "Gebuchte Leistungen:"
        '
        'Button_BuchungAbbrechen
        '
        Me.Button_BuchungAbbrechen.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_BuchungAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_BuchungAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_BuchungAbbrechen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_BuchungAbbrechen.ForeColor = System.Drawing.Color.White
        Me.Button_BuchungAbbrechen.Location = New System.Drawing.Point(859, 717)
        Me.Button_BuchungAbbrechen.Name = "Button_BuchungAbbrechen"
        Me.Button_BuchungAbbrechen.Size = New System.Drawing.Size(190, 25)
        Me.Button_BuchungAbbrechen.TabIndex = 400
        Me.Button_BuchungAbbrechen.TabStop = False
        Me.Button_BuchungAbbrechen.Text = "abbrechen"
        Me.Button_BuchungAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_BuchungAbbrechen.UseVisualStyleBackColor = False
        '
        'Button_Listeaktualisieren
        '
        Me.Button_Listeaktualisieren.BackColor = System.Drawing.Color.White
        Me.Button_Listeaktualisieren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Listeaktualisieren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Listeaktualisieren.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Listeaktualisieren.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Listeaktualisieren.Image = My.Resources.Resources.aktualisieren1
        Me.Button_Listeaktualisieren.Location = New System.Drawing.Point(1214, 92)
        Me.Button_Listeaktualisieren.Name = "Button_Listeaktualisieren"
        Me.Button_Listeaktualisieren.Size = New System.Drawing.Size(31, 21)
        Me.Button_Listeaktualisieren.TabIndex = 399
        Me.Button_Listeaktualisieren.UseVisualStyleBackColor = False
        '
        'Frm_buchung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(2721, 830)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_Grunddaten)
        Me.Controls.Add(Me.Panel_Leistungen)
        Me.Controls.Add(Me.Button_BuchungAbbrechen)
        Me.Controls.Add(Me.Button_Listeaktualisieren)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Panel_Rechnungsvorschau)
        Me.Controls.Add(Me.Panel_Sonstiges)
        Me.Controls.Add(Me.Button_Speichern)
        Me.Controls.Add(Me.Panel_Zusammenfassung)
        Me.Controls.Add(Me.Panel_RundUmBuchungsPositionen)
        Me.Controls.Add(Me.Panel_EinstellungenTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_buchung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Simply Hotel 2 - Buchung bearbeiten"
        Me.Panel_EinstellungenTitel.ResumeLayout(False)
        Me.Panel_EinstellungenTitel.PerformLayout()
        Me.Panel_RundUmBuchungsPositionen.ResumeLayout(False)
        Me.Panel_Grunddaten.ResumeLayout(False)
        Me.Panel_Grunddaten.PerformLayout()
        Me.ContextMenuStrip_Marketingcodes.ResumeLayout(False)
        Me.Panel_PreisPro.ResumeLayout(False)
        Me.Panel_PreisPro.PerformLayout()
        CType(Me.NumericUpDown_Kinder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Erwachsene, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Zimmerpreisgestaltung.ResumeLayout(False)
        Me.Panel_Zusammenfassung.ResumeLayout(False)
        Me.Panel_Zusammenfassung.PerformLayout()
        CType(Me.NumericUpDown_Preis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_Menge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Leistungen.ResumeLayout(False)
        Me.Panel_Leistungen.PerformLayout()
        CType(Me.NumericUpDown1_LeistungenPreis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_LeistungenMenge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_RundumListViewLeistungen.ResumeLayout(False)
        Me.Panel_Sonstiges.ResumeLayout(False)
        Me.Panel_Sonstiges.PerformLayout()
        Me.Panel_RundUmGruppenVorschlag.ResumeLayout(False)
        Me.Panel_Rechnungsvorschau.ResumeLayout(False)
        Me.Panel_Rechnungsvorschau.PerformLayout()
        Me.Panel_Deposit.ResumeLayout(False)
        Me.Panel_Deposit.PerformLayout()
        CType(Me.NumericUpDown_DepositBetrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_RechnungErstellen.ResumeLayout(False)
        Me.Panel_RechnungErstellen.PerformLayout()
        Me.Panel_Rabatt.ResumeLayout(False)
        Me.Panel_Rabatt.PerformLayout()
        CType(Me.NumericUpDown_Rabatt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_RundUmVPEDokument.ResumeLayout(False)
        Me.Panel_RundUmVPEDokument.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
