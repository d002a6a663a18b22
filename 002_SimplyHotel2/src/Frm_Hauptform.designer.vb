Partial Class Frm_Hauptform
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Hauptform))
        Me.Panel_Buchungsflaeche = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip_EinAusChecken = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemGruppenBuchungsliste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AbbrechenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label_NeuerBalken = New System.Windows.Forms.Label()
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.Panel_ZeitleisteOben = New System.Windows.Forms.Panel()
        Me.PictureBox_Notiz = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Suche = New System.Windows.Forms.PictureBox()
        Me.Button_Berichte = New System.Windows.Forms.Button()
        Me.Label_Titel3 = New System.Windows.Forms.Label()
        Me.Button_AppSync = New System.Windows.Forms.Button()
        Me.Textbox_Suche = New System.Windows.Forms.TextBox()
        Me.Btn_einstellungen = New System.Windows.Forms.Button()
        Me.ProgressBar_LadeAlles = New System.Windows.Forms.ProgressBar()
        Me.Button_Sofortverkauf = New System.Windows.Forms.Button()
        Me.Button_Gast = New System.Windows.Forms.Button()
        Me.Label_Titel2 = New System.Windows.Forms.Label()
        Me.Label_Titel1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GästekarteiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SofortverkaufToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SammelrechnungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErweiterteBelegsucheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreisvorschauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZBerichttäglichToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DatensicherungDurchführenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrundeinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BenutzerAbUndAnmeldenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KleinerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.STRGMausradStufenlosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FarbgestaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfarbigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RahmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LegendeEinblendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PopupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberDenReservierungsbalkenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberDenZimmernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberDemKalenderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AusgeblendeteBuchungenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotizToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NullbelegErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FinanzexportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZahlbelegeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineBenutzerhandbuchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineUpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FernwartungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SysteminformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Status3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEMOVERSIONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEMOVERSIONToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Panel_NavigationUnterBuchungen = New System.Windows.Forms.Panel()
        Me.Button_Auslastung = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_Abreisen = New System.Windows.Forms.Button()
        Me.Button_Anreisen = New System.Windows.Forms.Button()
        Me.Button_Minus1Woche = New System.Windows.Forms.Button()
        Me.Button_Kalender = New System.Windows.Forms.Button()
        Me.Button_imHaus = New System.Windows.Forms.Button()
        Me.Button_Minus1Monat = New System.Windows.Forms.Button()
        Me.Button_Plus1Woche = New System.Windows.Forms.Button()
        Me.Button_Plus1Monat = New System.Windows.Forms.Button()
        Me.Button_Heute = New System.Windows.Forms.Button()
        Me.Panel_ganzunten = New System.Windows.Forms.Panel()
        Me.Label_FiscalLog = New System.Windows.Forms.Label()
        Me.PictureBox_Timer1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Timer2 = New System.Windows.Forms.PictureBox()
        Me.Label_TimmerCM = New System.Windows.Forms.Label()
        Me.Label_TimerAPP = New System.Windows.Forms.Label()
        Me.lbl_globaleProgramminfos = New System.Windows.Forms.Label()
        Me.lbl_Datenordner = New System.Windows.Forms.Label()
        Me.lbl_UserInfoUnten = New System.Windows.Forms.Label()
        Me.Panel_LinkerZimmerBereich = New System.Windows.Forms.Panel()
        Me.Panel_OverlayLinksUnten = New System.Windows.Forms.Panel()
        Me.Label_StatusLinks = New System.Windows.Forms.Label()
        Me.Panel_Fadenkreuz = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerPopup = New System.Windows.Forms.Panel()
        Me.Panel_StreifenInZimmerPopup = New System.Windows.Forms.Panel()
        Me.Label_ZimmerStatusTitel = New System.Windows.Forms.Label()
        Me.Label_ZimmerAusstattung = New System.Windows.Forms.Label()
        Me.Label_ZimmerStatusSauberkeit = New System.Windows.Forms.Label()
        Me.Panel_FadenkreuzOben = New System.Windows.Forms.Panel()
        Me.Panel_KalenderPopup = New System.Windows.Forms.Panel()
        Me.Label_KalenderPopupTitel = New System.Windows.Forms.Label()
        Me.Panel_BalkenInKalenderPopup = New System.Windows.Forms.Panel()
        Me.lbl_KalenderPopupInhalt = New System.Windows.Forms.Label()
        Me.Panel_BuchungsPopup = New System.Windows.Forms.Panel()
        Me.Panel_StreifenInBuchungsPopup = New System.Windows.Forms.Panel()
        Me.Label_PopupStatus = New System.Windows.Forms.Label()
        Me.Label_BuchungsPopup = New System.Windows.Forms.Label()
        Me.Panel_Kalender = New System.Windows.Forms.Panel()
        Me.Panel_RundumWochenansicht = New System.Windows.Forms.Panel()
        Me.TextBox_Tag7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Tag6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Tag5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Tag4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Tag3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Tag2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Tag1 = New System.Windows.Forms.TextBox()
        Me.Label_Tag7 = New System.Windows.Forms.Label()
        Me.Label_Tag6 = New System.Windows.Forms.Label()
        Me.Label_Tag5 = New System.Windows.Forms.Label()
        Me.Label_Tag4 = New System.Windows.Forms.Label()
        Me.Label_Tag3 = New System.Windows.Forms.Label()
        Me.Label_Tag2 = New System.Windows.Forms.Label()
        Me.Label_Tag1 = New System.Windows.Forms.Label()
        Me.Panel_RundumKalenderRichText = New System.Windows.Forms.Panel()
        Me.TextBox_Kalendertag = New System.Windows.Forms.TextBox()
        Me.Panel_KalenderOben = New System.Windows.Forms.Panel()
        Me.Button_KalenderZeigeWoche = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button_KalenderAktuell = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button_KalenderZeigeTag = New System.Windows.Forms.Button()
        Me.Label_KalenderTitel = New System.Windows.Forms.Label()
        Me.MonthCalendar2 = New System.Windows.Forms.MonthCalendar()
        Me.Button_Minus1Tag = New System.Windows.Forms.Button()
        Me.Button_Plus1Tag = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStripReinigung = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SauberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuReinigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndreinigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechnischesProblemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AbbrechenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer_APP = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_CM = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Nachricht = New System.Windows.Forms.Panel()
        Me.PictureBox_NotizSchliessen = New System.Windows.Forms.PictureBox()
        Me.TextBox_Notiz = New System.Windows.Forms.TextBox()
        Me.FileSystemWatcherNotiz = New System.IO.FileSystemWatcher()
        Me.Timer_Kontrolle = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBox_FiscalLog = New System.Windows.Forms.RichTextBox()
        Me.Panel_Buchungsflaeche.SuspendLayout()
        Me.ContextMenuStrip_EinAusChecken.SuspendLayout()
        Me.Panel_ZeitleisteOben.SuspendLayout()
        CType(Me.PictureBox_Notiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Suche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel_NavigationUnterBuchungen.SuspendLayout()
        Me.Panel_ganzunten.SuspendLayout()
        CType(Me.PictureBox_Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Timer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_OverlayLinksUnten.SuspendLayout()
        Me.Panel_ZimmerPopup.SuspendLayout()
        Me.Panel_KalenderPopup.SuspendLayout()
        Me.Panel_BuchungsPopup.SuspendLayout()
        Me.Panel_Kalender.SuspendLayout()
        Me.Panel_RundumWochenansicht.SuspendLayout()
        Me.Panel_RundumKalenderRichText.SuspendLayout()
        Me.Panel_KalenderOben.SuspendLayout()
        Me.ContextMenuStripReinigung.SuspendLayout()
        Me.Panel_Nachricht.SuspendLayout()
        CType(Me.PictureBox_NotizSchliessen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcherNotiz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_Buchungsflaeche
        '
        Me.Panel_Buchungsflaeche.AutoScroll = True
        Me.Panel_Buchungsflaeche.BackColor = System.Drawing.Color.White
        Me.Panel_Buchungsflaeche.ContextMenuStrip = Me.ContextMenuStrip_EinAusChecken
        Me.Panel_Buchungsflaeche.Controls.Add(Me.Label_NeuerBalken)
        Me.Panel_Buchungsflaeche.Location = New System.Drawing.Point(221, 186)
        Me.Panel_Buchungsflaeche.Name = "Panel_Buchungsflaeche"
        Me.Panel_Buchungsflaeche.Size = New System.Drawing.Size(1014, 269)
        Me.Panel_Buchungsflaeche.TabIndex = 1
        '
        'ContextMenuStrip_EinAusChecken
        '
        Me.ContextMenuStrip_EinAusChecken.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12, Me.ToolStripMenuItem8, Me.ToolStripMenuItemGruppenBuchungsliste, Me.ToolStripSeparator4, Me.AbbrechenToolStripMenuItem})
        Me.ContextMenuStrip_EinAusChecken.Name = "ContextMenuStripReinigung"
        Me.ContextMenuStrip_EinAusChecken.Size = New System.Drawing.Size(195, 164)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem9.Text = "einchecken"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem10.Text = "auschecken"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem11.Text = "Rechnung"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem12.Text = "Buchung bearbeiten"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItem8.Text = "Gästeblatt drucken"
        '
        'ToolStripMenuItemGruppenBuchungsliste
        '
        Me.ToolStripMenuItemGruppenBuchungsliste.Name = "ToolStripMenuItemGruppenBuchungsliste"
        Me.ToolStripMenuItemGruppenBuchungsliste.Size = New System.Drawing.Size(194, 22)
        Me.ToolStripMenuItemGruppenBuchungsliste.Text = "Gruppenbuchungsliste"
        Me.ToolStripMenuItemGruppenBuchungsliste.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(191, 6)
        '
        'AbbrechenToolStripMenuItem
        '
        Me.AbbrechenToolStripMenuItem.Name = "AbbrechenToolStripMenuItem"
        Me.AbbrechenToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.AbbrechenToolStripMenuItem.Text = "abbrechen"
        '
        'Label_NeuerBalken
        '
        Me.Label_NeuerBalken.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_NeuerBalken.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_NeuerBalken.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_NeuerBalken.Location = New System.Drawing.Point(290, 28)
        Me.Label_NeuerBalken.Name = "Label_NeuerBalken"
        Me.Label_NeuerBalken.Size = New System.Drawing.Size(170, 20)
        Me.Label_NeuerBalken.TabIndex = 84
        Me.Label_NeuerBalken.Text = "neue Zimmerbuchung"
        Me.Label_NeuerBalken.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_NeuerBalken.Visible = False
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendar1.Location = New System.Drawing.Point(0, 24)
        Me.MonthCalendar1.MaxSelectionCount = 1
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.ShowWeekNumbers = True
        Me.MonthCalendar1.TabIndex = 2
        Me.MonthCalendar1.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendar1.TitleForeColor = System.Drawing.Color.Black
        '
        'Panel_ZeitleisteOben
        '
        Me.Panel_ZeitleisteOben.BackColor = System.Drawing.Color.White
        Me.Panel_ZeitleisteOben.Controls.Add(Me.PictureBox_Notiz)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.PictureBox_Suche)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Button_Berichte)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Label_Titel3)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Button_AppSync)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Textbox_Suche)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Btn_einstellungen)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.ProgressBar_LadeAlles)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Button_Sofortverkauf)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Button_Gast)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Label_Titel2)
        Me.Panel_ZeitleisteOben.Controls.Add(Me.Label_Titel1)
        Me.Panel_ZeitleisteOben.Location = New System.Drawing.Point(221, 24)
        Me.Panel_ZeitleisteOben.Name = "Panel_ZeitleisteOben"
        Me.Panel_ZeitleisteOben.Size = New System.Drawing.Size(965, 162)
        Me.Panel_ZeitleisteOben.TabIndex = 3
        '
        'PictureBox_Notiz
        '
        Me.PictureBox_Notiz.Image = My.Resources.Resources._491
        Me.PictureBox_Notiz.Location = New System.Drawing.Point(417, 20)
        Me.PictureBox_Notiz.Name = "PictureBox_Notiz"
        Me.PictureBox_Notiz.Size = New System.Drawing.Size(25, 25)
        Me.PictureBox_Notiz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_Notiz.TabIndex = 435
        Me.PictureBox_Notiz.TabStop = False
        '
        'PictureBox_Suche
        '
        Me.PictureBox_Suche.Image = My.Resources.Resources.lupe
        Me.PictureBox_Suche.Location = New System.Drawing.Point(224, 24)
        Me.PictureBox_Suche.Name = "PictureBox_Suche"
        Me.PictureBox_Suche.Size = New System.Drawing.Size(12, 13)
        Me.PictureBox_Suche.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Suche.TabIndex = 434
        Me.PictureBox_Suche.TabStop = False
        '
        'Button_Berichte
        '
        Me.Button_Berichte.BackColor = System.Drawing.Color.White
        Me.Button_Berichte.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Berichte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Berichte.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Berichte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Berichte.Image = My.Resources.Resources.druckicon
        Me.Button_Berichte.Location = New System.Drawing.Point(448, 20)
        Me.Button_Berichte.Name = "Button_Berichte"
        Me.Button_Berichte.Size = New System.Drawing.Size(102, 25)
        Me.Button_Berichte.TabIndex = 76
        Me.Button_Berichte.TabStop = False
        Me.Button_Berichte.Text = "Berichte"
        Me.Button_Berichte.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Berichte.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Berichte.UseVisualStyleBackColor = False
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
        'Button_AppSync
        '
        Me.Button_AppSync.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_AppSync.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_AppSync.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_AppSync.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_AppSync.ForeColor = System.Drawing.Color.White
        Me.Button_AppSync.Image = My.Resources.Resources.emailabrufengruen
        Me.Button_AppSync.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_AppSync.Location = New System.Drawing.Point(556, 20)
        Me.Button_AppSync.Name = "Button_AppSync"
        Me.Button_AppSync.Size = New System.Drawing.Size(114, 25)
        Me.Button_AppSync.TabIndex = 75
        Me.Button_AppSync.TabStop = False
        Me.Button_AppSync.Text = " APP Sync"
        Me.Button_AppSync.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_AppSync.UseVisualStyleBackColor = False
        '
        'Textbox_Suche
        '
        Me.Textbox_Suche.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.Textbox_Suche.BackColor = System.Drawing.Color.White
        Me.Textbox_Suche.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Textbox_Suche.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Textbox_Suche.ForeColor = System.Drawing.Color.Silver
        Me.Textbox_Suche.Location = New System.Drawing.Point(250, 23)
        Me.Textbox_Suche.MaxLength = 100
        Me.Textbox_Suche.Name = "Textbox_Suche"
        Me.Textbox_Suche.Size = New System.Drawing.Size(248, 16)
        Me.Textbox_Suche.TabIndex = 0
        Me.Textbox_Suche.TabStop = False
        Me.Textbox_Suche.Text = "Volltextsuche"
        '
        'Btn_einstellungen
        '
        Me.Btn_einstellungen.BackColor = System.Drawing.Color.White
        Me.Btn_einstellungen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_einstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_einstellungen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Btn_einstellungen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_einstellungen.Image = My.Resources.Resources.zahnrad
        Me.Btn_einstellungen.Location = New System.Drawing.Point(916, 20)
        Me.Btn_einstellungen.Name = "Btn_einstellungen"
        Me.Btn_einstellungen.Size = New System.Drawing.Size(32, 25)
        Me.Btn_einstellungen.TabIndex = 0
        Me.Btn_einstellungen.TabStop = False
        Me.Btn_einstellungen.Text = " "
        Me.Btn_einstellungen.UseVisualStyleBackColor = False
        '
        'ProgressBar_LadeAlles
        '
        Me.ProgressBar_LadeAlles.ForeColor = System.Drawing.Color.Green
        Me.ProgressBar_LadeAlles.Location = New System.Drawing.Point(222, 44)
        Me.ProgressBar_LadeAlles.Name = "ProgressBar_LadeAlles"
        Me.ProgressBar_LadeAlles.Size = New System.Drawing.Size(300, 3)
        Me.ProgressBar_LadeAlles.TabIndex = 64
        Me.ProgressBar_LadeAlles.Value = 40
        Me.ProgressBar_LadeAlles.Visible = False
        '
        'Button_Sofortverkauf
        '
        Me.Button_Sofortverkauf.BackColor = System.Drawing.Color.White
        Me.Button_Sofortverkauf.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Sofortverkauf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Sofortverkauf.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Sofortverkauf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Sofortverkauf.Image = My.Resources.Resources.Button_neuefunktionen
        Me.Button_Sofortverkauf.Location = New System.Drawing.Point(676, 20)
        Me.Button_Sofortverkauf.Name = "Button_Sofortverkauf"
        Me.Button_Sofortverkauf.Size = New System.Drawing.Size(117, 25)
        Me.Button_Sofortverkauf.TabIndex = 74
        Me.Button_Sofortverkauf.TabStop = False
        Me.Button_Sofortverkauf.Text = "Sofortverkauf"
        Me.Button_Sofortverkauf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Sofortverkauf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Sofortverkauf.UseVisualStyleBackColor = False
        '
        'Button_Gast
        '
        Me.Button_Gast.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Gast.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Gast.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Gast.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Gast.ForeColor = System.Drawing.Color.White
        Me.Button_Gast.Image = My.Resources.Resources.fernwartung_icon6
        Me.Button_Gast.Location = New System.Drawing.Point(799, 20)
        Me.Button_Gast.Name = "Button_Gast"
        Me.Button_Gast.Size = New System.Drawing.Size(111, 25)
        Me.Button_Gast.TabIndex = 73
        Me.Button_Gast.TabStop = False
        Me.Button_Gast.Text = " Gästekartei"
        Me.Button_Gast.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Gast.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Gast.UseVisualStyleBackColor = False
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
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.AnsichtToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.Status1ToolStripMenuItem, Me.Status2ToolStripMenuItem, Me.Status4ToolStripMenuItem, Me.Status5ToolStripMenuItem, Me.Status7ToolStripMenuItem, Me.Status6ToolStripMenuItem, Me.Status3ToolStripMenuItem, Me.DEMOVERSIONToolStripMenuItem, Me.DEMOVERSIONToolStripMenuItem1})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(2445, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GästekarteiToolStripMenuItem, Me.SofortverkaufToolStripMenuItem, Me.SammelrechnungToolStripMenuItem, Me.ToolStripMenuItem14, Me.ErweiterteBelegsucheToolStripMenuItem, Me.ToolStripMenuItem16, Me.PreisvorschauToolStripMenuItem, Me.ZBerichttäglichToolStripMenuItem, Me.ToolStripSeparator1, Me.DatensicherungDurchführenToolStripMenuItem, Me.GrundeinstellungenToolStripMenuItem, Me.ToolStripSeparator2, Me.BenutzerAbUndAnmeldenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'GästekarteiToolStripMenuItem
        '
        Me.GästekarteiToolStripMenuItem.Name = "GästekarteiToolStripMenuItem"
        Me.GästekarteiToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.GästekarteiToolStripMenuItem.Text = "Gästekartei"
        '
        'SofortverkaufToolStripMenuItem
        '
        Me.SofortverkaufToolStripMenuItem.Name = "SofortverkaufToolStripMenuItem"
        Me.SofortverkaufToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.SofortverkaufToolStripMenuItem.Text = "Sofortverkauf"
        '
        'SammelrechnungToolStripMenuItem
        '
        Me.SammelrechnungToolStripMenuItem.Name = "SammelrechnungToolStripMenuItem"
        Me.SammelrechnungToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.SammelrechnungToolStripMenuItem.Text = "Sammelrechnung"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(287, 22)
        Me.ToolStripMenuItem14.Text = "Offene Posten"
        '
        'ErweiterteBelegsucheToolStripMenuItem
        '
        Me.ErweiterteBelegsucheToolStripMenuItem.Name = "ErweiterteBelegsucheToolStripMenuItem"
        Me.ErweiterteBelegsucheToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ErweiterteBelegsucheToolStripMenuItem.Text = "Belegsuche / Rechnungsnachdruck"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(287, 22)
        Me.ToolStripMenuItem16.Text = "Berichte"
        '
        'PreisvorschauToolStripMenuItem
        '
        Me.PreisvorschauToolStripMenuItem.Name = "PreisvorschauToolStripMenuItem"
        Me.PreisvorschauToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.PreisvorschauToolStripMenuItem.Text = "Verfügbare Kategorien und Preisvorschau"
        '
        'ZBerichttäglichToolStripMenuItem
        '
        Me.ZBerichttäglichToolStripMenuItem.Name = "ZBerichttäglichToolStripMenuItem"
        Me.ZBerichttäglichToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.ZBerichttäglichToolStripMenuItem.Text = "Z-Bericht (täglicher Kassenabschluss)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(284, 6)
        '
        'DatensicherungDurchführenToolStripMenuItem
        '
        Me.DatensicherungDurchführenToolStripMenuItem.Name = "DatensicherungDurchführenToolStripMenuItem"
        Me.DatensicherungDurchführenToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.DatensicherungDurchführenToolStripMenuItem.Text = "Datensicherung durchführen"
        '
        'GrundeinstellungenToolStripMenuItem
        '
        Me.GrundeinstellungenToolStripMenuItem.Name = "GrundeinstellungenToolStripMenuItem"
        Me.GrundeinstellungenToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.GrundeinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(284, 6)
        '
        'BenutzerAbUndAnmeldenToolStripMenuItem
        '
        Me.BenutzerAbUndAnmeldenToolStripMenuItem.Name = "BenutzerAbUndAnmeldenToolStripMenuItem"
        Me.BenutzerAbUndAnmeldenToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.BenutzerAbUndAnmeldenToolStripMenuItem.Text = "Benutzer ab- und anmelden"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(287, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'AnsichtToolStripMenuItem
        '
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomToolStripMenuItem, Me.FarbgestaltungToolStripMenuItem, Me.LegendeEinblendenToolStripMenuItem, Me.PopupsToolStripMenuItem, Me.AusgeblendeteBuchungenAnzeigenToolStripMenuItem, Me.NotizToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.AnsichtToolStripMenuItem.Text = "Ansicht"
        '
        'ZoomToolStripMenuItem
        '
        Me.ZoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.KleinerToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.STRGMausradStufenlosToolStripMenuItem})
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        Me.ZoomToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.ZoomToolStripMenuItem.Text = "Zoom"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem3.Text = "80%"
        '
        'KleinerToolStripMenuItem
        '
        Me.KleinerToolStripMenuItem.Checked = True
        Me.KleinerToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KleinerToolStripMenuItem.Name = "KleinerToolStripMenuItem"
        Me.KleinerToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.KleinerToolStripMenuItem.Text = "100% (standard)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem4.Text = "120%"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem5.Text = "140%"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem6.Text = "160%"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(222, 22)
        Me.ToolStripMenuItem7.Text = "180%"
        '
        'STRGMausradStufenlosToolStripMenuItem
        '
        Me.STRGMausradStufenlosToolStripMenuItem.Name = "STRGMausradStufenlosToolStripMenuItem"
        Me.STRGMausradStufenlosToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.STRGMausradStufenlosToolStripMenuItem.Text = "STRG + Mausrad = stufenlos"
        '
        'FarbgestaltungToolStripMenuItem
        '
        Me.FarbgestaltungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinfarbigToolStripMenuItem, Me.RahmenToolStripMenuItem})
        Me.FarbgestaltungToolStripMenuItem.Name = "FarbgestaltungToolStripMenuItem"
        Me.FarbgestaltungToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.FarbgestaltungToolStripMenuItem.Text = "Farbgestaltung"
        '
        'EinfarbigToolStripMenuItem
        '
        Me.EinfarbigToolStripMenuItem.Checked = True
        Me.EinfarbigToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EinfarbigToolStripMenuItem.Name = "EinfarbigToolStripMenuItem"
        Me.EinfarbigToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.EinfarbigToolStripMenuItem.Text = "Farbverlauf"
        '
        'RahmenToolStripMenuItem
        '
        Me.RahmenToolStripMenuItem.Checked = True
        Me.RahmenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RahmenToolStripMenuItem.Name = "RahmenToolStripMenuItem"
        Me.RahmenToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.RahmenToolStripMenuItem.Text = "Rahmen "
        '
        'LegendeEinblendenToolStripMenuItem
        '
        Me.LegendeEinblendenToolStripMenuItem.Name = "LegendeEinblendenToolStripMenuItem"
        Me.LegendeEinblendenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.LegendeEinblendenToolStripMenuItem.Text = "Legende einblenden"
        '
        'PopupsToolStripMenuItem
        '
        Me.PopupsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜberDenReservierungsbalkenToolStripMenuItem, Me.ÜberDenZimmernToolStripMenuItem, Me.ÜberDemKalenderToolStripMenuItem})
        Me.PopupsToolStripMenuItem.Name = "PopupsToolStripMenuItem"
        Me.PopupsToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.PopupsToolStripMenuItem.Text = "Popups"
        '
        'ÜberDenReservierungsbalkenToolStripMenuItem
        '
        Me.ÜberDenReservierungsbalkenToolStripMenuItem.Checked = True
        Me.ÜberDenReservierungsbalkenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ÜberDenReservierungsbalkenToolStripMenuItem.Name = "ÜberDenReservierungsbalkenToolStripMenuItem"
        Me.ÜberDenReservierungsbalkenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ÜberDenReservierungsbalkenToolStripMenuItem.Text = "Über den Reservierungsbalken"
        '
        'ÜberDenZimmernToolStripMenuItem
        '
        Me.ÜberDenZimmernToolStripMenuItem.Checked = True
        Me.ÜberDenZimmernToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ÜberDenZimmernToolStripMenuItem.Name = "ÜberDenZimmernToolStripMenuItem"
        Me.ÜberDenZimmernToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ÜberDenZimmernToolStripMenuItem.Text = "Über den Zimmern"
        '
        'ÜberDemKalenderToolStripMenuItem
        '
        Me.ÜberDemKalenderToolStripMenuItem.Checked = True
        Me.ÜberDemKalenderToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ÜberDemKalenderToolStripMenuItem.Name = "ÜberDemKalenderToolStripMenuItem"
        Me.ÜberDemKalenderToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ÜberDemKalenderToolStripMenuItem.Text = "Über dem Kalender"
        '
        'AusgeblendeteBuchungenAnzeigenToolStripMenuItem
        '
        Me.AusgeblendeteBuchungenAnzeigenToolStripMenuItem.Name = "AusgeblendeteBuchungenAnzeigenToolStripMenuItem"
        Me.AusgeblendeteBuchungenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.AusgeblendeteBuchungenAnzeigenToolStripMenuItem.Text = "Ausgeblendete Buchungen anzeigen"
        '
        'NotizToolStripMenuItem
        '
        Me.NotizToolStripMenuItem.Name = "NotizToolStripMenuItem"
        Me.NotizToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.NotizToolStripMenuItem.Text = "Notiz"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NullbelegErstellenToolStripMenuItem, Me.FinanzexportToolStripMenuItem, Me.ZahlbelegeToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(106, 20)
        Me.ToolStripMenuItem2.Text = "Fiscalfunktionen"
        '
        'NullbelegErstellenToolStripMenuItem
        '
        Me.NullbelegErstellenToolStripMenuItem.Name = "NullbelegErstellenToolStripMenuItem"
        Me.NullbelegErstellenToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.NullbelegErstellenToolStripMenuItem.Text = "Nullbeleg / Kontrollbeleg erstellen (Österreich)"
        '
        'FinanzexportToolStripMenuItem
        '
        Me.FinanzexportToolStripMenuItem.Name = "FinanzexportToolStripMenuItem"
        Me.FinanzexportToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.FinanzexportToolStripMenuItem.Text = "Finanzexport"
        '
        'ZahlbelegeToolStripMenuItem
        '
        Me.ZahlbelegeToolStripMenuItem.Name = "ZahlbelegeToolStripMenuItem"
        Me.ZahlbelegeToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ZahlbelegeToolStripMenuItem.Text = "Zahlbelege"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OnlineBenutzerhandbuchToolStripMenuItem, Me.OnlineUpdateToolStripMenuItem, Me.FernwartungToolStripMenuItem, Me.ToolStripSeparator6, Me.ToolStripMenuItem15, Me.ToolStripSeparator3, Me.SysteminformationToolStripMenuItem})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 20)
        Me.ToolStripMenuItem1.Text = "Hilfe                                                 "
        '
        'OnlineBenutzerhandbuchToolStripMenuItem
        '
        Me.OnlineBenutzerhandbuchToolStripMenuItem.Name = "OnlineBenutzerhandbuchToolStripMenuItem"
        Me.OnlineBenutzerhandbuchToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OnlineBenutzerhandbuchToolStripMenuItem.Text = "Online Benutzerhandbuch"
        '
        'OnlineUpdateToolStripMenuItem
        '
        Me.OnlineUpdateToolStripMenuItem.Name = "OnlineUpdateToolStripMenuItem"
        Me.OnlineUpdateToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OnlineUpdateToolStripMenuItem.Text = "Online Update"
        '
        'FernwartungToolStripMenuItem
        '
        Me.FernwartungToolStripMenuItem.Name = "FernwartungToolStripMenuItem"
        Me.FernwartungToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.FernwartungToolStripMenuItem.Text = "Fernwartung "
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(250, 6)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(253, 22)
        Me.ToolStripMenuItem15.Text = "Download Open Office (kostenlos)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(250, 6)
        '
        'SysteminformationToolStripMenuItem
        '
        Me.SysteminformationToolStripMenuItem.Name = "SysteminformationToolStripMenuItem"
        Me.SysteminformationToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SysteminformationToolStripMenuItem.Text = "Systeminformation"
        '
        'Status1ToolStripMenuItem
        '
        Me.Status1ToolStripMenuItem.BackColor = System.Drawing.Color.LimeGreen
        Me.Status1ToolStripMenuItem.Name = "Status1ToolStripMenuItem"
        Me.Status1ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status1ToolStripMenuItem.Text = "Status 1"
        '
        'Status2ToolStripMenuItem
        '
        Me.Status2ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Status2ToolStripMenuItem.Name = "Status2ToolStripMenuItem"
        Me.Status2ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status2ToolStripMenuItem.Text = "Status 2"
        '
        'Status4ToolStripMenuItem
        '
        Me.Status4ToolStripMenuItem.Name = "Status4ToolStripMenuItem"
        Me.Status4ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status4ToolStripMenuItem.Text = "Status 4"
        '
        'Status5ToolStripMenuItem
        '
        Me.Status5ToolStripMenuItem.Name = "Status5ToolStripMenuItem"
        Me.Status5ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status5ToolStripMenuItem.Text = "Status 5"
        '
        'Status7ToolStripMenuItem
        '
        Me.Status7ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.Status7ToolStripMenuItem.Name = "Status7ToolStripMenuItem"
        Me.Status7ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status7ToolStripMenuItem.Text = "Status 7"
        '
        'Status6ToolStripMenuItem
        '
        Me.Status6ToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status6ToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Status6ToolStripMenuItem.Name = "Status6ToolStripMenuItem"
        Me.Status6ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status6ToolStripMenuItem.Text = "Status 6"
        '
        'Status3ToolStripMenuItem
        '
        Me.Status3ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Status3ToolStripMenuItem.Name = "Status3ToolStripMenuItem"
        Me.Status3ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.Status3ToolStripMenuItem.Text = "Status 3"
        '
        'DEMOVERSIONToolStripMenuItem
        '
        Me.DEMOVERSIONToolStripMenuItem.Name = "DEMOVERSIONToolStripMenuItem"
        Me.DEMOVERSIONToolStripMenuItem.Size = New System.Drawing.Size(22, 20)
        Me.DEMOVERSIONToolStripMenuItem.Text = " "
        '
        'DEMOVERSIONToolStripMenuItem1
        '
        Me.DEMOVERSIONToolStripMenuItem1.BackColor = System.Drawing.Color.Red
        Me.DEMOVERSIONToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.DEMOVERSIONToolStripMenuItem1.Name = "DEMOVERSIONToolStripMenuItem1"
        Me.DEMOVERSIONToolStripMenuItem1.Size = New System.Drawing.Size(217, 20)
        Me.DEMOVERSIONToolStripMenuItem1.Text = "SIE VERWENDEN EINE DEMOVERSION"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.LargeChange = 1
        Me.VScrollBar1.Location = New System.Drawing.Point(1238, 186)
        Me.VScrollBar1.Maximum = 200
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 80)
        Me.VScrollBar1.TabIndex = 0
        Me.VScrollBar1.Value = 1
        '
        'Panel_NavigationUnterBuchungen
        '
        Me.Panel_NavigationUnterBuchungen.BackColor = System.Drawing.Color.White
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Auslastung)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Label1)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Abreisen)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Anreisen)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Minus1Woche)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Kalender)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_imHaus)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Minus1Monat)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Plus1Woche)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Plus1Monat)
        Me.Panel_NavigationUnterBuchungen.Controls.Add(Me.Button_Heute)
        Me.Panel_NavigationUnterBuchungen.Location = New System.Drawing.Point(221, 463)
        Me.Panel_NavigationUnterBuchungen.Name = "Panel_NavigationUnterBuchungen"
        Me.Panel_NavigationUnterBuchungen.Size = New System.Drawing.Size(1058, 31)
        Me.Panel_NavigationUnterBuchungen.TabIndex = 69
        '
        'Button_Auslastung
        '
        Me.Button_Auslastung.BackColor = System.Drawing.Color.White
        Me.Button_Auslastung.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Auslastung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Auslastung.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Auslastung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Auslastung.Location = New System.Drawing.Point(537, 4)
        Me.Button_Auslastung.Name = "Button_Auslastung"
        Me.Button_Auslastung.Size = New System.Drawing.Size(80, 23)
        Me.Button_Auslastung.TabIndex = 84
        Me.Button_Auslastung.TabStop = False
        Me.Button_Auslastung.Text = "Auslastung"
        Me.Button_Auslastung.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(633, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "heute:"
        '
        'Button_Abreisen
        '
        Me.Button_Abreisen.BackColor = System.Drawing.Color.White
        Me.Button_Abreisen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Abreisen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Abreisen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Abreisen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Abreisen.Location = New System.Drawing.Point(840, 4)
        Me.Button_Abreisen.Name = "Button_Abreisen"
        Me.Button_Abreisen.Size = New System.Drawing.Size(78, 23)
        Me.Button_Abreisen.TabIndex = 82
        Me.Button_Abreisen.TabStop = False
        Me.Button_Abreisen.Text = "Abreisen"
        Me.Button_Abreisen.UseVisualStyleBackColor = False
        '
        'Button_Anreisen
        '
        Me.Button_Anreisen.BackColor = System.Drawing.Color.White
        Me.Button_Anreisen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Anreisen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Anreisen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Anreisen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Anreisen.Location = New System.Drawing.Point(763, 4)
        Me.Button_Anreisen.Name = "Button_Anreisen"
        Me.Button_Anreisen.Size = New System.Drawing.Size(78, 23)
        Me.Button_Anreisen.TabIndex = 81
        Me.Button_Anreisen.TabStop = False
        Me.Button_Anreisen.Text = "Anreisen"
        Me.Button_Anreisen.UseVisualStyleBackColor = False
        '
        'Button_Minus1Woche
        '
        Me.Button_Minus1Woche.BackColor = System.Drawing.Color.White
        Me.Button_Minus1Woche.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Minus1Woche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Minus1Woche.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Minus1Woche.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Minus1Woche.Location = New System.Drawing.Point(88, 4)
        Me.Button_Minus1Woche.Name = "Button_Minus1Woche"
        Me.Button_Minus1Woche.Size = New System.Drawing.Size(89, 23)
        Me.Button_Minus1Woche.TabIndex = 76
        Me.Button_Minus1Woche.TabStop = False
        Me.Button_Minus1Woche.Text = "← 1 Woche"
        Me.Button_Minus1Woche.UseVisualStyleBackColor = False
        '
        'Button_Kalender
        '
        Me.Button_Kalender.BackColor = System.Drawing.Color.White
        Me.Button_Kalender.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Kalender.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Kalender.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Kalender.Location = New System.Drawing.Point(458, 4)
        Me.Button_Kalender.Name = "Button_Kalender"
        Me.Button_Kalender.Size = New System.Drawing.Size(80, 23)
        Me.Button_Kalender.TabIndex = 80
        Me.Button_Kalender.TabStop = False
        Me.Button_Kalender.Text = "Kalender"
        Me.Button_Kalender.UseVisualStyleBackColor = False
        '
        'Button_imHaus
        '
        Me.Button_imHaus.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_imHaus.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_imHaus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_imHaus.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_imHaus.ForeColor = System.Drawing.Color.White
        Me.Button_imHaus.Location = New System.Drawing.Point(675, 4)
        Me.Button_imHaus.Name = "Button_imHaus"
        Me.Button_imHaus.Size = New System.Drawing.Size(89, 23)
        Me.Button_imHaus.TabIndex = 79
        Me.Button_imHaus.TabStop = False
        Me.Button_imHaus.Text = "im Haus"
        Me.Button_imHaus.UseVisualStyleBackColor = False
        '
        'Button_Minus1Monat
        '
        Me.Button_Minus1Monat.BackColor = System.Drawing.Color.White
        Me.Button_Minus1Monat.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Minus1Monat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Minus1Monat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Minus1Monat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Minus1Monat.Location = New System.Drawing.Point(0, 4)
        Me.Button_Minus1Monat.Name = "Button_Minus1Monat"
        Me.Button_Minus1Monat.Size = New System.Drawing.Size(89, 23)
        Me.Button_Minus1Monat.TabIndex = 78
        Me.Button_Minus1Monat.TabStop = False
        Me.Button_Minus1Monat.Text = "← 1 Monat"
        Me.Button_Minus1Monat.UseVisualStyleBackColor = False
        '
        'Button_Plus1Woche
        '
        Me.Button_Plus1Woche.BackColor = System.Drawing.Color.White
        Me.Button_Plus1Woche.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Plus1Woche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Plus1Woche.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Plus1Woche.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Plus1Woche.Location = New System.Drawing.Point(264, 4)
        Me.Button_Plus1Woche.Name = "Button_Plus1Woche"
        Me.Button_Plus1Woche.Size = New System.Drawing.Size(89, 23)
        Me.Button_Plus1Woche.TabIndex = 75
        Me.Button_Plus1Woche.TabStop = False
        Me.Button_Plus1Woche.Text = "1 Woche →"
        Me.Button_Plus1Woche.UseVisualStyleBackColor = False
        '
        'Button_Plus1Monat
        '
        Me.Button_Plus1Monat.BackColor = System.Drawing.Color.White
        Me.Button_Plus1Monat.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Plus1Monat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Plus1Monat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Plus1Monat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Plus1Monat.Location = New System.Drawing.Point(352, 4)
        Me.Button_Plus1Monat.Name = "Button_Plus1Monat"
        Me.Button_Plus1Monat.Size = New System.Drawing.Size(89, 23)
        Me.Button_Plus1Monat.TabIndex = 77
        Me.Button_Plus1Monat.TabStop = False
        Me.Button_Plus1Monat.Text = "1 Monat →"
        Me.Button_Plus1Monat.UseVisualStyleBackColor = False
        '
        'Button_Heute
        '
        Me.Button_Heute.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_Heute.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Heute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Heute.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Heute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Heute.Location = New System.Drawing.Point(176, 4)
        Me.Button_Heute.Name = "Button_Heute"
        Me.Button_Heute.Size = New System.Drawing.Size(89, 23)
        Me.Button_Heute.TabIndex = 76
        Me.Button_Heute.TabStop = False
        Me.Button_Heute.Text = "Heute"
        Me.Button_Heute.UseVisualStyleBackColor = False
        '
        'Panel_ganzunten
        '
        Me.Panel_ganzunten.BackColor = System.Drawing.Color.White
        Me.Panel_ganzunten.Controls.Add(Me.Label_FiscalLog)
        Me.Panel_ganzunten.Controls.Add(Me.PictureBox_Timer1)
        Me.Panel_ganzunten.Controls.Add(Me.PictureBox_Timer2)
        Me.Panel_ganzunten.Controls.Add(Me.Label_TimmerCM)
        Me.Panel_ganzunten.Controls.Add(Me.Label_TimerAPP)
        Me.Panel_ganzunten.Controls.Add(Me.lbl_globaleProgramminfos)
        Me.Panel_ganzunten.Controls.Add(Me.lbl_Datenordner)
        Me.Panel_ganzunten.Controls.Add(Me.lbl_UserInfoUnten)
        Me.Panel_ganzunten.Location = New System.Drawing.Point(1, 510)
        Me.Panel_ganzunten.Name = "Panel_ganzunten"
        Me.Panel_ganzunten.Size = New System.Drawing.Size(1215, 22)
        Me.Panel_ganzunten.TabIndex = 70
        '
        'Label_FiscalLog
        '
        Me.Label_FiscalLog.AutoSize = True
        Me.Label_FiscalLog.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_FiscalLog.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_FiscalLog.Location = New System.Drawing.Point(1195, 4)
        Me.Label_FiscalLog.Name = "Label_FiscalLog"
        Me.Label_FiscalLog.Size = New System.Drawing.Size(18, 13)
        Me.Label_FiscalLog.TabIndex = 439
        Me.Label_FiscalLog.Text = "FL"
        '
        'PictureBox_Timer1
        '
        Me.PictureBox_Timer1.Image = My.Resources.Resources.timer
        Me.PictureBox_Timer1.Location = New System.Drawing.Point(319, 4)
        Me.PictureBox_Timer1.Name = "PictureBox_Timer1"
        Me.PictureBox_Timer1.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox_Timer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Timer1.TabIndex = 435
        Me.PictureBox_Timer1.TabStop = False
        '
        'PictureBox_Timer2
        '
        Me.PictureBox_Timer2.Image = My.Resources.Resources.timer
        Me.PictureBox_Timer2.Location = New System.Drawing.Point(382, 4)
        Me.PictureBox_Timer2.Name = "PictureBox_Timer2"
        Me.PictureBox_Timer2.Size = New System.Drawing.Size(15, 15)
        Me.PictureBox_Timer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Timer2.TabIndex = 436
        Me.PictureBox_Timer2.TabStop = False
        '
        'Label_TimmerCM
        '
        Me.Label_TimmerCM.AutoSize = True
        Me.Label_TimmerCM.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_TimmerCM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_TimmerCM.Location = New System.Drawing.Point(395, 4)
        Me.Label_TimmerCM.Name = "Label_TimmerCM"
        Me.Label_TimmerCM.Size = New System.Drawing.Size(24, 13)
        Me.Label_TimmerCM.TabIndex = 438
        Me.Label_TimmerCM.Text = "CM"
        '
        'Label_TimerAPP
        '
        Me.Label_TimerAPP.AutoSize = True
        Me.Label_TimerAPP.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_TimerAPP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_TimerAPP.Location = New System.Drawing.Point(332, 4)
        Me.Label_TimerAPP.Name = "Label_TimerAPP"
        Me.Label_TimerAPP.Size = New System.Drawing.Size(26, 13)
        Me.Label_TimerAPP.TabIndex = 437
        Me.Label_TimerAPP.Text = "APP"
        '
        'lbl_globaleProgramminfos
        '
        Me.lbl_globaleProgramminfos.AutoSize = True
        Me.lbl_globaleProgramminfos.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_globaleProgramminfos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_globaleProgramminfos.Location = New System.Drawing.Point(874, 4)
        Me.lbl_globaleProgramminfos.Name = "lbl_globaleProgramminfos"
        Me.lbl_globaleProgramminfos.Size = New System.Drawing.Size(186, 13)
        Me.lbl_globaleProgramminfos.TabIndex = 8
        Me.lbl_globaleProgramminfos.Text = "Signatur  0000ABN.SH: aktiv/online"
        '
        'lbl_Datenordner
        '
        Me.lbl_Datenordner.AutoSize = True
        Me.lbl_Datenordner.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_Datenordner.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_Datenordner.Location = New System.Drawing.Point(522, 4)
        Me.lbl_Datenordner.Name = "lbl_Datenordner"
        Me.lbl_Datenordner.Size = New System.Drawing.Size(120, 13)
        Me.lbl_Datenordner.TabIndex = 6
        Me.lbl_Datenordner.Text = "\\server\SimplyHotel2\"
        '
        'lbl_UserInfoUnten
        '
        Me.lbl_UserInfoUnten.AutoSize = True
        Me.lbl_UserInfoUnten.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_UserInfoUnten.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_UserInfoUnten.Location = New System.Drawing.Point(3, 4)
        Me.lbl_UserInfoUnten.Name = "lbl_UserInfoUnten"
        Me.lbl_UserInfoUnten.Size = New System.Drawing.Size(122, 13)
        Me.lbl_UserInfoUnten.TabIndex = 4
        Me.lbl_UserInfoUnten.Text = "62% Auslastung heute"
        '
        'Panel_LinkerZimmerBereich
        '
        Me.Panel_LinkerZimmerBereich.BackColor = System.Drawing.Color.White
        Me.Panel_LinkerZimmerBereich.Location = New System.Drawing.Point(1, 183)
        Me.Panel_LinkerZimmerBereich.Name = "Panel_LinkerZimmerBereich"
        Me.Panel_LinkerZimmerBereich.Size = New System.Drawing.Size(220, 212)
        Me.Panel_LinkerZimmerBereich.TabIndex = 72
        '
        'Panel_OverlayLinksUnten
        '
        Me.Panel_OverlayLinksUnten.Controls.Add(Me.Label_StatusLinks)
        Me.Panel_OverlayLinksUnten.Location = New System.Drawing.Point(0, 427)
        Me.Panel_OverlayLinksUnten.Name = "Panel_OverlayLinksUnten"
        Me.Panel_OverlayLinksUnten.Size = New System.Drawing.Size(221, 48)
        Me.Panel_OverlayLinksUnten.TabIndex = 73
        '
        'Label_StatusLinks
        '
        Me.Label_StatusLinks.AutoSize = True
        Me.Label_StatusLinks.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_StatusLinks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_StatusLinks.Location = New System.Drawing.Point(3, 10)
        Me.Label_StatusLinks.Name = "Label_StatusLinks"
        Me.Label_StatusLinks.Size = New System.Drawing.Size(43, 13)
        Me.Label_StatusLinks.TabIndex = 5
        Me.Label_StatusLinks.Text = "ResNr.:"
        '
        'Panel_Fadenkreuz
        '
        Me.Panel_Fadenkreuz.BackColor = System.Drawing.Color.Black
        Me.Panel_Fadenkreuz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Fadenkreuz.Location = New System.Drawing.Point(103, 401)
        Me.Panel_Fadenkreuz.Name = "Panel_Fadenkreuz"
        Me.Panel_Fadenkreuz.Size = New System.Drawing.Size(20, 20)
        Me.Panel_Fadenkreuz.TabIndex = 74
        Me.Panel_Fadenkreuz.Visible = False
        '
        'Panel_ZimmerPopup
        '
        Me.Panel_ZimmerPopup.BackColor = System.Drawing.Color.White
        Me.Panel_ZimmerPopup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ZimmerPopup.Controls.Add(Me.Panel_StreifenInZimmerPopup)
        Me.Panel_ZimmerPopup.Controls.Add(Me.Label_ZimmerStatusTitel)
        Me.Panel_ZimmerPopup.Controls.Add(Me.Label_ZimmerAusstattung)
        Me.Panel_ZimmerPopup.Controls.Add(Me.Label_ZimmerStatusSauberkeit)
        Me.Panel_ZimmerPopup.Location = New System.Drawing.Point(1331, 27)
        Me.Panel_ZimmerPopup.Name = "Panel_ZimmerPopup"
        Me.Panel_ZimmerPopup.Size = New System.Drawing.Size(402, 200)
        Me.Panel_ZimmerPopup.TabIndex = 75
        Me.Panel_ZimmerPopup.Visible = False
        '
        'Panel_StreifenInZimmerPopup
        '
        Me.Panel_StreifenInZimmerPopup.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_StreifenInZimmerPopup.Location = New System.Drawing.Point(0, 0)
        Me.Panel_StreifenInZimmerPopup.Name = "Panel_StreifenInZimmerPopup"
        Me.Panel_StreifenInZimmerPopup.Size = New System.Drawing.Size(26, 368)
        Me.Panel_StreifenInZimmerPopup.TabIndex = 21
        '
        'Label_ZimmerStatusTitel
        '
        Me.Label_ZimmerStatusTitel.AutoSize = True
        Me.Label_ZimmerStatusTitel.BackColor = System.Drawing.Color.Transparent
        Me.Label_ZimmerStatusTitel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ZimmerStatusTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_ZimmerStatusTitel.Location = New System.Drawing.Point(38, 10)
        Me.Label_ZimmerStatusTitel.Name = "Label_ZimmerStatusTitel"
        Me.Label_ZimmerStatusTitel.Size = New System.Drawing.Size(84, 15)
        Me.Label_ZimmerStatusTitel.TabIndex = 9
        Me.Label_ZimmerStatusTitel.Text = "Zimmerstatus"
        '
        'Label_ZimmerAusstattung
        '
        Me.Label_ZimmerAusstattung.AutoSize = True
        Me.Label_ZimmerAusstattung.BackColor = System.Drawing.Color.Transparent
        Me.Label_ZimmerAusstattung.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label_ZimmerAusstattung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_ZimmerAusstattung.Location = New System.Drawing.Point(38, 35)
        Me.Label_ZimmerAusstattung.MaximumSize = New System.Drawing.Size(350, 500)
        Me.Label_ZimmerAusstattung.Name = "Label_ZimmerAusstattung"
        Me.Label_ZimmerAusstattung.Size = New System.Drawing.Size(119, 60)
        Me.Label_ZimmerAusstattung.TabIndex = 20
        Me.Label_ZimmerAusstattung.Text = "Nichtraucher" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2-Betten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Telefon, Dusche, WC'" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ba" &
    "lkon mit Meerblick" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label_ZimmerStatusSauberkeit
        '
        Me.Label_ZimmerStatusSauberkeit.BackColor = System.Drawing.Color.Transparent
        Me.Label_ZimmerStatusSauberkeit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label_ZimmerStatusSauberkeit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_ZimmerStatusSauberkeit.Location = New System.Drawing.Point(217, 10)
        Me.Label_ZimmerStatusSauberkeit.Name = "Label_ZimmerStatusSauberkeit"
        Me.Label_ZimmerStatusSauberkeit.Size = New System.Drawing.Size(167, 18)
        Me.Label_ZimmerStatusSauberkeit.TabIndex = 16
        Me.Label_ZimmerStatusSauberkeit.Text = "sauber, bezugsbereit"
        Me.Label_ZimmerStatusSauberkeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel_FadenkreuzOben
        '
        Me.Panel_FadenkreuzOben.BackColor = System.Drawing.Color.Transparent
        Me.Panel_FadenkreuzOben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_FadenkreuzOben.Location = New System.Drawing.Point(129, 401)
        Me.Panel_FadenkreuzOben.Name = "Panel_FadenkreuzOben"
        Me.Panel_FadenkreuzOben.Size = New System.Drawing.Size(20, 20)
        Me.Panel_FadenkreuzOben.TabIndex = 76
        Me.Panel_FadenkreuzOben.Visible = False
        '
        'Panel_KalenderPopup
        '
        Me.Panel_KalenderPopup.BackColor = System.Drawing.Color.White
        Me.Panel_KalenderPopup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_KalenderPopup.Controls.Add(Me.Label_KalenderPopupTitel)
        Me.Panel_KalenderPopup.Controls.Add(Me.Panel_BalkenInKalenderPopup)
        Me.Panel_KalenderPopup.Controls.Add(Me.lbl_KalenderPopupInhalt)
        Me.Panel_KalenderPopup.Location = New System.Drawing.Point(1750, 24)
        Me.Panel_KalenderPopup.Name = "Panel_KalenderPopup"
        Me.Panel_KalenderPopup.Size = New System.Drawing.Size(479, 164)
        Me.Panel_KalenderPopup.TabIndex = 77
        Me.Panel_KalenderPopup.Visible = False
        '
        'Label_KalenderPopupTitel
        '
        Me.Label_KalenderPopupTitel.BackColor = System.Drawing.Color.Transparent
        Me.Label_KalenderPopupTitel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KalenderPopupTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_KalenderPopupTitel.Location = New System.Drawing.Point(38, 10)
        Me.Label_KalenderPopupTitel.Name = "Label_KalenderPopupTitel"
        Me.Label_KalenderPopupTitel.Size = New System.Drawing.Size(425, 19)
        Me.Label_KalenderPopupTitel.TabIndex = 69
        Me.Label_KalenderPopupTitel.Text = "Samstag, 19.02.2020 - Allerheiligen"
        '
        'Panel_BalkenInKalenderPopup
        '
        Me.Panel_BalkenInKalenderPopup.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_BalkenInKalenderPopup.Location = New System.Drawing.Point(0, 0)
        Me.Panel_BalkenInKalenderPopup.Name = "Panel_BalkenInKalenderPopup"
        Me.Panel_BalkenInKalenderPopup.Size = New System.Drawing.Size(26, 368)
        Me.Panel_BalkenInKalenderPopup.TabIndex = 73
        '
        'lbl_KalenderPopupInhalt
        '
        Me.lbl_KalenderPopupInhalt.AutoSize = True
        Me.lbl_KalenderPopupInhalt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_KalenderPopupInhalt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lbl_KalenderPopupInhalt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_KalenderPopupInhalt.Location = New System.Drawing.Point(38, 39)
        Me.lbl_KalenderPopupInhalt.MaximumSize = New System.Drawing.Size(350, 465)
        Me.lbl_KalenderPopupInhalt.Name = "lbl_KalenderPopupInhalt"
        Me.lbl_KalenderPopupInhalt.Size = New System.Drawing.Size(254, 90)
        Me.lbl_KalenderPopupInhalt.TabIndex = 72
        Me.lbl_KalenderPopupInhalt.Text = "11:30 Meeting Bank Austria" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "14:00 Familie Schneider vom Bahnho" &
    "f abholen " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "          (4 Personen + Gepäck)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "16:15" &
    " Installateur Zimmer 33 Abfluß erneuern"
        '
        'Panel_BuchungsPopup
        '
        Me.Panel_BuchungsPopup.BackColor = System.Drawing.Color.White
        Me.Panel_BuchungsPopup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_BuchungsPopup.Controls.Add(Me.Panel_StreifenInBuchungsPopup)
        Me.Panel_BuchungsPopup.Controls.Add(Me.Label_PopupStatus)
        Me.Panel_BuchungsPopup.Controls.Add(Me.Label_BuchungsPopup)
        Me.Panel_BuchungsPopup.Location = New System.Drawing.Point(1331, 233)
        Me.Panel_BuchungsPopup.Name = "Panel_BuchungsPopup"
        Me.Panel_BuchungsPopup.Size = New System.Drawing.Size(402, 68)
        Me.Panel_BuchungsPopup.TabIndex = 78
        Me.Panel_BuchungsPopup.Visible = False
        '
        'Panel_StreifenInBuchungsPopup
        '
        Me.Panel_StreifenInBuchungsPopup.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_StreifenInBuchungsPopup.Location = New System.Drawing.Point(0, 0)
        Me.Panel_StreifenInBuchungsPopup.Name = "Panel_StreifenInBuchungsPopup"
        Me.Panel_StreifenInBuchungsPopup.Size = New System.Drawing.Size(26, 188)
        Me.Panel_StreifenInBuchungsPopup.TabIndex = 15
        '
        'Label_PopupStatus
        '
        Me.Label_PopupStatus.AutoSize = True
        Me.Label_PopupStatus.BackColor = System.Drawing.Color.Transparent
        Me.Label_PopupStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PopupStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_PopupStatus.Location = New System.Drawing.Point(38, 10)
        Me.Label_PopupStatus.MaximumSize = New System.Drawing.Size(310, 500)
        Me.Label_PopupStatus.Name = "Label_PopupStatus"
        Me.Label_PopupStatus.Size = New System.Drawing.Size(76, 15)
        Me.Label_PopupStatus.TabIndex = 14
        Me.Label_PopupStatus.Text = "eingecheckt"
        '
        'Label_BuchungsPopup
        '
        Me.Label_BuchungsPopup.AutoSize = True
        Me.Label_BuchungsPopup.BackColor = System.Drawing.Color.Transparent
        Me.Label_BuchungsPopup.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label_BuchungsPopup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_BuchungsPopup.Location = New System.Drawing.Point(38, 32)
        Me.Label_BuchungsPopup.MaximumSize = New System.Drawing.Size(350, 500)
        Me.Label_BuchungsPopup.Name = "Label_BuchungsPopup"
        Me.Label_BuchungsPopup.Size = New System.Drawing.Size(134, 15)
        Me.Label_BuchungsPopup.TabIndex = 12
        Me.Label_BuchungsPopup.Text = "Buchungs-Langtext hier"
        '
        'Panel_Kalender
        '
        Me.Panel_Kalender.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Kalender.Controls.Add(Me.Panel_RundumWochenansicht)
        Me.Panel_Kalender.Controls.Add(Me.Panel_RundumKalenderRichText)
        Me.Panel_Kalender.Controls.Add(Me.Panel_KalenderOben)
        Me.Panel_Kalender.Location = New System.Drawing.Point(1285, 336)
        Me.Panel_Kalender.Name = "Panel_Kalender"
        Me.Panel_Kalender.Size = New System.Drawing.Size(1183, 358)
        Me.Panel_Kalender.TabIndex = 79
        Me.Panel_Kalender.Visible = False
        '
        'Panel_RundumWochenansicht
        '
        Me.Panel_RundumWochenansicht.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag7)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag6)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag5)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag4)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag3)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag2)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.TextBox_Tag1)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag7)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag6)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag5)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag4)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag3)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag2)
        Me.Panel_RundumWochenansicht.Controls.Add(Me.Label_Tag1)
        Me.Panel_RundumWochenansicht.Location = New System.Drawing.Point(215, 195)
        Me.Panel_RundumWochenansicht.Name = "Panel_RundumWochenansicht"
        Me.Panel_RundumWochenansicht.Size = New System.Drawing.Size(713, 101)
        Me.Panel_RundumWochenansicht.TabIndex = 91
        '
        'TextBox_Tag7
        '
        Me.TextBox_Tag7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag7.Location = New System.Drawing.Point(593, 54)
        Me.TextBox_Tag7.MaxLength = 32000
        Me.TextBox_Tag7.Multiline = True
        Me.TextBox_Tag7.Name = "TextBox_Tag7"
        Me.TextBox_Tag7.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag7.TabIndex = 100
        Me.TextBox_Tag7.Tag = "5"
        '
        'TextBox_Tag6
        '
        Me.TextBox_Tag6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag6.Location = New System.Drawing.Point(488, 54)
        Me.TextBox_Tag6.MaxLength = 32000
        Me.TextBox_Tag6.Multiline = True
        Me.TextBox_Tag6.Name = "TextBox_Tag6"
        Me.TextBox_Tag6.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag6.TabIndex = 99
        Me.TextBox_Tag6.Tag = "4"
        '
        'TextBox_Tag5
        '
        Me.TextBox_Tag5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag5.Location = New System.Drawing.Point(393, 54)
        Me.TextBox_Tag5.MaxLength = 32000
        Me.TextBox_Tag5.Multiline = True
        Me.TextBox_Tag5.Name = "TextBox_Tag5"
        Me.TextBox_Tag5.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag5.TabIndex = 98
        Me.TextBox_Tag5.Tag = "3"
        '
        'TextBox_Tag4
        '
        Me.TextBox_Tag4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag4.Location = New System.Drawing.Point(288, 48)
        Me.TextBox_Tag4.MaxLength = 32000
        Me.TextBox_Tag4.Multiline = True
        Me.TextBox_Tag4.Name = "TextBox_Tag4"
        Me.TextBox_Tag4.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag4.TabIndex = 97
        Me.TextBox_Tag4.Tag = "2"
        '
        'TextBox_Tag3
        '
        Me.TextBox_Tag3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag3.Location = New System.Drawing.Point(198, 43)
        Me.TextBox_Tag3.MaxLength = 32000
        Me.TextBox_Tag3.Multiline = True
        Me.TextBox_Tag3.Name = "TextBox_Tag3"
        Me.TextBox_Tag3.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag3.TabIndex = 96
        Me.TextBox_Tag3.Tag = "1"
        '
        'TextBox_Tag2
        '
        Me.TextBox_Tag2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag2.Location = New System.Drawing.Point(102, 43)
        Me.TextBox_Tag2.MaxLength = 32000
        Me.TextBox_Tag2.Multiline = True
        Me.TextBox_Tag2.Name = "TextBox_Tag2"
        Me.TextBox_Tag2.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag2.TabIndex = 95
        Me.TextBox_Tag2.Tag = "0"
        '
        'TextBox_Tag1
        '
        Me.TextBox_Tag1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Tag1.Location = New System.Drawing.Point(3, 44)
        Me.TextBox_Tag1.MaxLength = 32000
        Me.TextBox_Tag1.Multiline = True
        Me.TextBox_Tag1.Name = "TextBox_Tag1"
        Me.TextBox_Tag1.Size = New System.Drawing.Size(79, 20)
        Me.TextBox_Tag1.TabIndex = 94
        Me.TextBox_Tag1.Tag = "-1"
        '
        'Label_Tag7
        '
        Me.Label_Tag7.AutoSize = True
        Me.Label_Tag7.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag7.Location = New System.Drawing.Point(579, 23)
        Me.Label_Tag7.Name = "Label_Tag7"
        Me.Label_Tag7.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag7.TabIndex = 93
        Me.Label_Tag7.Text = "Wochentag1"
        '
        'Label_Tag6
        '
        Me.Label_Tag6.AutoSize = True
        Me.Label_Tag6.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag6.Location = New System.Drawing.Point(475, 35)
        Me.Label_Tag6.Name = "Label_Tag6"
        Me.Label_Tag6.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag6.TabIndex = 92
        Me.Label_Tag6.Text = "Wochentag1"
        '
        'Label_Tag5
        '
        Me.Label_Tag5.AutoSize = True
        Me.Label_Tag5.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag5.Location = New System.Drawing.Point(385, 35)
        Me.Label_Tag5.Name = "Label_Tag5"
        Me.Label_Tag5.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag5.TabIndex = 91
        Me.Label_Tag5.Text = "Wochentag1"
        '
        'Label_Tag4
        '
        Me.Label_Tag4.AutoSize = True
        Me.Label_Tag4.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag4.Location = New System.Drawing.Point(273, 23)
        Me.Label_Tag4.Name = "Label_Tag4"
        Me.Label_Tag4.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag4.TabIndex = 90
        Me.Label_Tag4.Text = "Wochentag1"
        '
        'Label_Tag3
        '
        Me.Label_Tag3.AutoSize = True
        Me.Label_Tag3.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag3.Location = New System.Drawing.Point(183, 10)
        Me.Label_Tag3.Name = "Label_Tag3"
        Me.Label_Tag3.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag3.TabIndex = 89
        Me.Label_Tag3.Text = "Wochentag1"
        '
        'Label_Tag2
        '
        Me.Label_Tag2.AutoSize = True
        Me.Label_Tag2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label_Tag2.Location = New System.Drawing.Point(87, 23)
        Me.Label_Tag2.Name = "Label_Tag2"
        Me.Label_Tag2.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag2.TabIndex = 88
        Me.Label_Tag2.Text = "Wochentag1"
        '
        'Label_Tag1
        '
        Me.Label_Tag1.AutoSize = True
        Me.Label_Tag1.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tag1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tag1.Location = New System.Drawing.Point(16, 10)
        Me.Label_Tag1.Name = "Label_Tag1"
        Me.Label_Tag1.Size = New System.Drawing.Size(80, 17)
        Me.Label_Tag1.TabIndex = 87
        Me.Label_Tag1.Text = "Wochentag1"
        '
        'Panel_RundumKalenderRichText
        '
        Me.Panel_RundumKalenderRichText.Controls.Add(Me.TextBox_Kalendertag)
        Me.Panel_RundumKalenderRichText.Location = New System.Drawing.Point(14, 174)
        Me.Panel_RundumKalenderRichText.Name = "Panel_RundumKalenderRichText"
        Me.Panel_RundumKalenderRichText.Size = New System.Drawing.Size(125, 160)
        Me.Panel_RundumKalenderRichText.TabIndex = 81
        '
        'TextBox_Kalendertag
        '
        Me.TextBox_Kalendertag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Kalendertag.Location = New System.Drawing.Point(17, 28)
        Me.TextBox_Kalendertag.MaxLength = 32000
        Me.TextBox_Kalendertag.Multiline = True
        Me.TextBox_Kalendertag.Name = "TextBox_Kalendertag"
        Me.TextBox_Kalendertag.Size = New System.Drawing.Size(79, 114)
        Me.TextBox_Kalendertag.TabIndex = 95
        Me.TextBox_Kalendertag.Tag = "-1"
        '
        'Panel_KalenderOben
        '
        Me.Panel_KalenderOben.BackColor = System.Drawing.Color.White
        Me.Panel_KalenderOben.Controls.Add(Me.Button_KalenderZeigeWoche)
        Me.Panel_KalenderOben.Controls.Add(Me.Label5)
        Me.Panel_KalenderOben.Controls.Add(Me.Label6)
        Me.Panel_KalenderOben.Controls.Add(Me.Button_KalenderAktuell)
        Me.Panel_KalenderOben.Controls.Add(Me.Label7)
        Me.Panel_KalenderOben.Controls.Add(Me.Button_KalenderZeigeTag)
        Me.Panel_KalenderOben.Controls.Add(Me.Label_KalenderTitel)
        Me.Panel_KalenderOben.Controls.Add(Me.MonthCalendar2)
        Me.Panel_KalenderOben.Controls.Add(Me.Button_Minus1Tag)
        Me.Panel_KalenderOben.Controls.Add(Me.Button_Plus1Tag)
        Me.Panel_KalenderOben.Location = New System.Drawing.Point(0, 0)
        Me.Panel_KalenderOben.Name = "Panel_KalenderOben"
        Me.Panel_KalenderOben.Size = New System.Drawing.Size(1280, 164)
        Me.Panel_KalenderOben.TabIndex = 93
        '
        'Button_KalenderZeigeWoche
        '
        Me.Button_KalenderZeigeWoche.BackColor = System.Drawing.Color.White
        Me.Button_KalenderZeigeWoche.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KalenderZeigeWoche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_KalenderZeigeWoche.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_KalenderZeigeWoche.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KalenderZeigeWoche.Location = New System.Drawing.Point(713, 127)
        Me.Button_KalenderZeigeWoche.Name = "Button_KalenderZeigeWoche"
        Me.Button_KalenderZeigeWoche.Size = New System.Drawing.Size(80, 25)
        Me.Button_KalenderZeigeWoche.TabIndex = 91
        Me.Button_KalenderZeigeWoche.TabStop = False
        Me.Button_KalenderZeigeWoche.Text = "Woche"
        Me.Button_KalenderZeigeWoche.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(300, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 16)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "simple and powerful"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label6.Location = New System.Drawing.Point(305, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 26)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Hotel"
        '
        'Button_KalenderAktuell
        '
        Me.Button_KalenderAktuell.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_KalenderAktuell.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KalenderAktuell.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_KalenderAktuell.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_KalenderAktuell.ForeColor = System.Drawing.Color.White
        Me.Button_KalenderAktuell.Location = New System.Drawing.Point(357, 127)
        Me.Button_KalenderAktuell.Name = "Button_KalenderAktuell"
        Me.Button_KalenderAktuell.Size = New System.Drawing.Size(117, 25)
        Me.Button_KalenderAktuell.TabIndex = 78
        Me.Button_KalenderAktuell.TabStop = False
        Me.Button_KalenderAktuell.Text = "Heute"
        Me.Button_KalenderAktuell.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_KalenderAktuell.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(234, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 26)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Simply Hotel 2"
        '
        'Button_KalenderZeigeTag
        '
        Me.Button_KalenderZeigeTag.BackColor = System.Drawing.Color.White
        Me.Button_KalenderZeigeTag.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KalenderZeigeTag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_KalenderZeigeTag.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_KalenderZeigeTag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KalenderZeigeTag.Location = New System.Drawing.Point(627, 127)
        Me.Button_KalenderZeigeTag.Name = "Button_KalenderZeigeTag"
        Me.Button_KalenderZeigeTag.Size = New System.Drawing.Size(80, 25)
        Me.Button_KalenderZeigeTag.TabIndex = 90
        Me.Button_KalenderZeigeTag.TabStop = False
        Me.Button_KalenderZeigeTag.Text = "Tag"
        Me.Button_KalenderZeigeTag.UseVisualStyleBackColor = False
        '
        'Label_KalenderTitel
        '
        Me.Label_KalenderTitel.BackColor = System.Drawing.Color.Transparent
        Me.Label_KalenderTitel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KalenderTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_KalenderTitel.Location = New System.Drawing.Point(232, 91)
        Me.Label_KalenderTitel.Name = "Label_KalenderTitel"
        Me.Label_KalenderTitel.Size = New System.Drawing.Size(916, 31)
        Me.Label_KalenderTitel.TabIndex = 69
        Me.Label_KalenderTitel.Text = "Montag, 02. November 2019"
        '
        'MonthCalendar2
        '
        Me.MonthCalendar2.Location = New System.Drawing.Point(1, 1)
        Me.MonthCalendar2.Name = "MonthCalendar2"
        Me.MonthCalendar2.ShowWeekNumbers = True
        Me.MonthCalendar2.TabIndex = 76
        '
        'Button_Minus1Tag
        '
        Me.Button_Minus1Tag.BackColor = System.Drawing.Color.White
        Me.Button_Minus1Tag.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Minus1Tag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Minus1Tag.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Minus1Tag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Minus1Tag.Location = New System.Drawing.Point(234, 127)
        Me.Button_Minus1Tag.Name = "Button_Minus1Tag"
        Me.Button_Minus1Tag.Size = New System.Drawing.Size(117, 25)
        Me.Button_Minus1Tag.TabIndex = 77
        Me.Button_Minus1Tag.TabStop = False
        Me.Button_Minus1Tag.Text = "<<<"
        Me.Button_Minus1Tag.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Minus1Tag.UseVisualStyleBackColor = False
        '
        'Button_Plus1Tag
        '
        Me.Button_Plus1Tag.BackColor = System.Drawing.Color.White
        Me.Button_Plus1Tag.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Plus1Tag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Plus1Tag.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Plus1Tag.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Plus1Tag.Location = New System.Drawing.Point(480, 127)
        Me.Button_Plus1Tag.Name = "Button_Plus1Tag"
        Me.Button_Plus1Tag.Size = New System.Drawing.Size(117, 25)
        Me.Button_Plus1Tag.TabIndex = 79
        Me.Button_Plus1Tag.TabStop = False
        Me.Button_Plus1Tag.Text = ">>>"
        Me.Button_Plus1Tag.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Plus1Tag.UseVisualStyleBackColor = False
        '
        'ContextMenuStripReinigung
        '
        Me.ContextMenuStripReinigung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SauberToolStripMenuItem, Me.ZuReinigenToolStripMenuItem, Me.EndreinigenToolStripMenuItem, Me.TechnischesProblemToolStripMenuItem, Me.ToolStripSeparator5, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripSeparator7, Me.AbbrechenToolStripMenuItem1})
        Me.ContextMenuStripReinigung.Name = "ContextMenuStripReinigung"
        Me.ContextMenuStripReinigung.Size = New System.Drawing.Size(295, 170)
        '
        'SauberToolStripMenuItem
        '
        Me.SauberToolStripMenuItem.Name = "SauberToolStripMenuItem"
        Me.SauberToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.SauberToolStripMenuItem.Text = "sauber"
        '
        'ZuReinigenToolStripMenuItem
        '
        Me.ZuReinigenToolStripMenuItem.ForeColor = System.Drawing.Color.LimeGreen
        Me.ZuReinigenToolStripMenuItem.Name = "ZuReinigenToolStripMenuItem"
        Me.ZuReinigenToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ZuReinigenToolStripMenuItem.Text = "zu reinigen"
        '
        'EndreinigenToolStripMenuItem
        '
        Me.EndreinigenToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.EndreinigenToolStripMenuItem.Name = "EndreinigenToolStripMenuItem"
        Me.EndreinigenToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.EndreinigenToolStripMenuItem.Text = "endreinigen"
        '
        'TechnischesProblemToolStripMenuItem
        '
        Me.TechnischesProblemToolStripMenuItem.ForeColor = System.Drawing.Color.Blue
        Me.TechnischesProblemToolStripMenuItem.Name = "TechnischesProblemToolStripMenuItem"
        Me.TechnischesProblemToolStripMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.TechnischesProblemToolStripMenuItem.Text = "technisches Problem"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(291, 6)
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(294, 22)
        Me.ToolStripMenuItem17.Text = "Bleiberzimmer mit 'zu reinigen' markieren"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(294, 22)
        Me.ToolStripMenuItem18.Text = "Alle Zimmer als 'sauber' markieren"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(291, 6)
        '
        'AbbrechenToolStripMenuItem1
        '
        Me.AbbrechenToolStripMenuItem1.Name = "AbbrechenToolStripMenuItem1"
        Me.AbbrechenToolStripMenuItem1.Size = New System.Drawing.Size(294, 22)
        Me.AbbrechenToolStripMenuItem1.Text = "abbrechen"
        '
        'Timer_APP
        '
        Me.Timer_APP.Interval = 10000
        '
        'Timer_CM
        '
        Me.Timer_CM.Interval = 30000
        '
        'Panel_Nachricht
        '
        Me.Panel_Nachricht.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Nachricht.Controls.Add(Me.PictureBox_NotizSchliessen)
        Me.Panel_Nachricht.Controls.Add(Me.TextBox_Notiz)
        Me.Panel_Nachricht.Cursor = System.Windows.Forms.Cursors.NoMove2D
        Me.Panel_Nachricht.Location = New System.Drawing.Point(1206, 78)
        Me.Panel_Nachricht.Name = "Panel_Nachricht"
        Me.Panel_Nachricht.Size = New System.Drawing.Size(324, 219)
        Me.Panel_Nachricht.TabIndex = 80
        Me.Panel_Nachricht.Visible = False
        '
        'PictureBox_NotizSchliessen
        '
        Me.PictureBox_NotizSchliessen.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox_NotizSchliessen.Image = My.Resources.Resources.abbruch
        Me.PictureBox_NotizSchliessen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox_NotizSchliessen.Location = New System.Drawing.Point(300, 7)
        Me.PictureBox_NotizSchliessen.Name = "PictureBox_NotizSchliessen"
        Me.PictureBox_NotizSchliessen.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox_NotizSchliessen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_NotizSchliessen.TabIndex = 485
        Me.PictureBox_NotizSchliessen.TabStop = False
        '
        'TextBox_Notiz
        '
        Me.TextBox_Notiz.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox_Notiz.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Notiz.Font = New System.Drawing.Font("Bradley Hand ITC", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Notiz.Location = New System.Drawing.Point(15, 29)
        Me.TextBox_Notiz.MaximumSize = New System.Drawing.Size(700, 600)
        Me.TextBox_Notiz.MinimumSize = New System.Drawing.Size(150, 30)
        Me.TextBox_Notiz.Multiline = True
        Me.TextBox_Notiz.Name = "TextBox_Notiz"
        Me.TextBox_Notiz.Size = New System.Drawing.Size(293, 134)
        Me.TextBox_Notiz.TabIndex = 485
        Me.TextBox_Notiz.Text = "Herzlich Willkommen bei SH2!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Diese N" &
    "otizfunktion können Sie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "jederzeit über das ""Ansicht""-Menü " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ein- oder a" &
    "usblenden. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hotline: 0043 1 2345678" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Em" &
    "ail: info@hotelsoftware.example"
        Me.TextBox_Notiz.WordWrap = False
        '
        'FileSystemWatcherNotiz
        '
        Me.FileSystemWatcherNotiz.EnableRaisingEvents = True
        Me.FileSystemWatcherNotiz.SynchronizingObject = Me
        '
        'Timer_Kontrolle
        '
        Me.Timer_Kontrolle.Enabled = True
        Me.Timer_Kontrolle.Interval = 20000
        '
        'RichTextBox_FiscalLog
        '
        Me.RichTextBox_FiscalLog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox_FiscalLog.Location = New System.Drawing.Point(984, 574)
        Me.RichTextBox_FiscalLog.Name = "RichTextBox_FiscalLog"
        Me.RichTextBox_FiscalLog.Size = New System.Drawing.Size(232, 49)
        Me.RichTextBox_FiscalLog.TabIndex = 122
        Me.RichTextBox_FiscalLog.Text = ""
        Me.RichTextBox_FiscalLog.Visible = False
        '
        'Frm_Hauptform
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(2445, 761)
        Me.Controls.Add(Me.RichTextBox_FiscalLog)
        Me.Controls.Add(Me.Panel_Nachricht)
        Me.Controls.Add(Me.Panel_Kalender)
        Me.Controls.Add(Me.Panel_BuchungsPopup)
        Me.Controls.Add(Me.Panel_KalenderPopup)
        Me.Controls.Add(Me.Panel_FadenkreuzOben)
        Me.Controls.Add(Me.Panel_ZimmerPopup)
        Me.Controls.Add(Me.MonthCalendar1)
        Me.Controls.Add(Me.Panel_ganzunten)
        Me.Controls.Add(Me.Panel_OverlayLinksUnten)
        Me.Controls.Add(Me.Panel_Fadenkreuz)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel_LinkerZimmerBereich)
        Me.Controls.Add(Me.Panel_NavigationUnterBuchungen)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Panel_ZeitleisteOben)
        Me.Controls.Add(Me.Panel_Buchungsflaeche)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1280, 800)
        Me.Name = "Frm_Hauptform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simply Hotel 2 - ©2019 hotelsoftware.example Software"
        Me.Panel_Buchungsflaeche.ResumeLayout(False)
        Me.ContextMenuStrip_EinAusChecken.ResumeLayout(False)
        Me.Panel_ZeitleisteOben.ResumeLayout(False)
        Me.Panel_ZeitleisteOben.PerformLayout()
        CType(Me.PictureBox_Notiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Suche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel_NavigationUnterBuchungen.ResumeLayout(False)
        Me.Panel_NavigationUnterBuchungen.PerformLayout()
        Me.Panel_ganzunten.ResumeLayout(False)
        Me.Panel_ganzunten.PerformLayout()
        CType(Me.PictureBox_Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Timer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_OverlayLinksUnten.ResumeLayout(False)
        Me.Panel_OverlayLinksUnten.PerformLayout()
        Me.Panel_ZimmerPopup.ResumeLayout(False)
        Me.Panel_ZimmerPopup.PerformLayout()
        Me.Panel_KalenderPopup.ResumeLayout(False)
        Me.Panel_KalenderPopup.PerformLayout()
        Me.Panel_BuchungsPopup.ResumeLayout(False)
        Me.Panel_BuchungsPopup.PerformLayout()
        Me.Panel_Kalender.ResumeLayout(False)
        Me.Panel_RundumWochenansicht.ResumeLayout(False)
        Me.Panel_RundumWochenansicht.PerformLayout()
        Me.Panel_RundumKalenderRichText.ResumeLayout(False)
        Me.Panel_RundumKalenderRichText.PerformLayout()
        Me.Panel_KalenderOben.ResumeLayout(False)
        Me.Panel_KalenderOben.PerformLayout()
        Me.ContextMenuStripReinigung.ResumeLayout(False)
        Me.Panel_Nachricht.ResumeLayout(False)
        Me.Panel_Nachricht.PerformLayout()
        CType(Me.PictureBox_NotizSchliessen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcherNotiz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
