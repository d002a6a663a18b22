Partial Class Frm_Berichte
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Berichte))
        Me.Panel_BerichteTitel = New System.Windows.Forms.Panel()
        Me.Button_ZBerichtArchiv = New System.Windows.Forms.Button()
        Me.Button_Statistiken = New System.Windows.Forms.Button()
        Me.Button_Housekeeping = New System.Windows.Forms.Button()
        Me.Button_Tourismusstatistik = New System.Windows.Forms.Button()
        Me.Button_Berichte = New System.Windows.Forms.Button()
        Me.Label_BerichtsTitel = New System.Windows.Forms.Label()
        Me.Label_Titel3 = New System.Windows.Forms.Label()
        Me.Label_Titel2 = New System.Windows.Forms.Label()
        Me.Label_Titel1 = New System.Windows.Forms.Label()
        Me.Label_BerichtsUnterTitel = New System.Windows.Forms.Label()
        Me.Panel_Berichtsvorschau = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ComboBox_Ausgabe = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_BerichtAusgeben = New System.Windows.Forms.Button()
        Me.Panel_RundUmBericht = New System.Windows.Forms.Panel()
        Me.Label_Hinweis = New System.Windows.Forms.Label()
        Me.Panel_Berichte = New System.Windows.Forms.Panel()
        Me.CheckBox_B_Marketingcodes = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Fiskaldaten = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Artikeldetails = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Rechnungsdetails = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Zahlungseingaenge = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Mitarbeiterumsaetze = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Stornouebersicht = New System.Windows.Forms.CheckBox()
        Me.CheckBox_B_Umsatzbericht = New System.Windows.Forms.CheckBox()
        Me.RadioButton_B3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_B2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_B1 = New System.Windows.Forms.RadioButton()
        Me.Button_TMJBerichtErstellen = New System.Windows.Forms.Button()
        Me.Label_Berichtszeitraum = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.MonthCalendar_Bericht = New System.Windows.Forms.MonthCalendar()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Panel_Tourismus = New System.Windows.Forms.Panel()
        Me.Label_Statistik = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox_TS_Adresse = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_TS_Erstellen = New System.Windows.Forms.Button()
        Me.Label_TS_Land = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox_TS_Art = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox_TSGemeinde = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label_TS_Monat = New System.Windows.Forms.Label()
        Me.Button_TS_vorigerMonat = New System.Windows.Forms.Button()
        Me.Button_TS_aktuellerMonat = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DateTimePicker_TS = New System.Windows.Forms.DateTimePicker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel_Housekeeping = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CheckBox_Personenanzahl = New System.Windows.Forms.CheckBox()
        Me.Button_HC_Bericht = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CheckBox_HC_Reinigungsstatus = New System.Windows.Forms.CheckBox()
        Me.CheckBox_HC_BleiberHeute = New System.Windows.Forms.CheckBox()
        Me.CheckBox_HC_AbreisenHeute = New System.Windows.Forms.CheckBox()
        Me.CheckBox_HC_AnreisenHeute = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MonthCalendar_Housekeeping = New System.Windows.Forms.MonthCalendar()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel_Statistiken = New System.Windows.Forms.Panel()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.BTN_ChartsAktualisieren = New System.Windows.Forms.Button()
        Me.lbl_UmsatzstatistikUnterTitel = New System.Windows.Forms.Label()
        Me.lbl_jahre = New System.Windows.Forms.Label()
        Me.ComboBox_FUE_AnzahlJahre = New System.Windows.Forms.ComboBox()
        Me.lbl_bisjahr = New System.Windows.Forms.Label()
        Me.ComboBox_FUE_Jahr = New System.Windows.Forms.ComboBox()
        Me.Panel_UmUmsatzstatistiklistview = New System.Windows.Forms.Panel()
        Me.ListView_Hotelauslastung = New System.Windows.Forms.ListView()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel_ZBerichtArchiv = New System.Windows.Forms.Panel()
        Me.Button_XBericht = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel_RundUmZBericht = New System.Windows.Forms.Panel()
        Me.ListView_ZBerichte = New System.Windows.Forms.ListView()
        Me.Button_ZBericht = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox_Geburtstagsliste = New System.Windows.Forms.CheckBox()
        Me.Panel_BerichteTitel.SuspendLayout()
        Me.Panel_Berichtsvorschau.SuspendLayout()
        Me.Panel_RundUmBericht.SuspendLayout()
        Me.Panel_Berichte.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Tourismus.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Housekeeping.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Statistiken.SuspendLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_UmUmsatzstatistiklistview.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_ZBerichtArchiv.SuspendLayout()
        Me.Panel_RundUmZBericht.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_BerichteTitel
        '
        Me.Panel_BerichteTitel.BackColor = System.Drawing.Color.White
        Me.Panel_BerichteTitel.Controls.Add(Me.Button_ZBerichtArchiv)
        Me.Panel_BerichteTitel.Controls.Add(Me.Button_Statistiken)
        Me.Panel_BerichteTitel.Controls.Add(Me.Button_Housekeeping)
        Me.Panel_BerichteTitel.Controls.Add(Me.Button_Tourismusstatistik)
        Me.Panel_BerichteTitel.Controls.Add(Me.Button_Berichte)
        Me.Panel_BerichteTitel.Controls.Add(Me.Label_BerichtsTitel)
        Me.Panel_BerichteTitel.Controls.Add(Me.Label_Titel3)
        Me.Panel_BerichteTitel.Controls.Add(Me.Label_Titel2)
        Me.Panel_BerichteTitel.Controls.Add(Me.Label_Titel1)
        Me.Panel_BerichteTitel.Controls.Add(Me.Label_BerichtsUnterTitel)
        Me.Panel_BerichteTitel.Location = New System.Drawing.Point(-1, -1)
        Me.Panel_BerichteTitel.Name = "Panel_BerichteTitel"
        Me.Panel_BerichteTitel.Size = New System.Drawing.Size(1266, 84)
        Me.Panel_BerichteTitel.TabIndex = 75
        '
        'Button_ZBerichtArchiv
        '
        Me.Button_ZBerichtArchiv.BackColor = System.Drawing.Color.White
        Me.Button_ZBerichtArchiv.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_ZBerichtArchiv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ZBerichtArchiv.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_ZBerichtArchiv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_ZBerichtArchiv.Location = New System.Drawing.Point(235, 61)
        Me.Button_ZBerichtArchiv.Name = "Button_ZBerichtArchiv"
        Me.Button_ZBerichtArchiv.Size = New System.Drawing.Size(130, 23)
        Me.Button_ZBerichtArchiv.TabIndex = 97
        Me.Button_ZBerichtArchiv.TabStop = False
        Me.Button_ZBerichtArchiv.Text = "X/Z-Berichte"
        Me.Button_ZBerichtArchiv.UseVisualStyleBackColor = False
        '
        'Button_Statistiken
        '
        Me.Button_Statistiken.BackColor = System.Drawing.Color.White
        Me.Button_Statistiken.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Statistiken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Statistiken.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Statistiken.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Statistiken.Location = New System.Drawing.Point(667, 61)
        Me.Button_Statistiken.Name = "Button_Statistiken"
        Me.Button_Statistiken.Size = New System.Drawing.Size(130, 23)
        Me.Button_Statistiken.TabIndex = 96
        Me.Button_Statistiken.TabStop = False
        Me.Button_Statistiken.Text = "Hotelauslastung"
        Me.Button_Statistiken.UseVisualStyleBackColor = False
        '
        'Button_Housekeeping
        '
        Me.Button_Housekeeping.BackColor = System.Drawing.Color.White
        Me.Button_Housekeeping.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Housekeeping.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Housekeeping.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Housekeeping.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Housekeeping.Location = New System.Drawing.Point(364, 61)
        Me.Button_Housekeeping.Name = "Button_Housekeeping"
        Me.Button_Housekeeping.Size = New System.Drawing.Size(175, 23)
        Me.Button_Housekeeping.TabIndex = 85
        Me.Button_Housekeeping.TabStop = False
        Me.Button_Housekeeping.Text = "Housekeeping / Restaurant"
        Me.Button_Housekeeping.UseVisualStyleBackColor = False
        '
        'Button_Tourismusstatistik
        '
        Me.Button_Tourismusstatistik.BackColor = System.Drawing.Color.White
        Me.Button_Tourismusstatistik.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Tourismusstatistik.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Tourismusstatistik.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Tourismusstatistik.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Tourismusstatistik.Location = New System.Drawing.Point(538, 61)
        Me.Button_Tourismusstatistik.Name = "Button_Tourismusstatistik"
        Me.Button_Tourismusstatistik.Size = New System.Drawing.Size(130, 23)
        Me.Button_Tourismusstatistik.TabIndex = 84
        Me.Button_Tourismusstatistik.TabStop = False
        Me.Button_Tourismusstatistik.Text = "Tourismusstatistik"
        Me.Button_Tourismusstatistik.UseVisualStyleBackColor = False
        '
        'Button_Berichte
        '
        Me.Button_Berichte.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Berichte.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Berichte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Berichte.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Berichte.ForeColor = System.Drawing.Color.White
        Me.Button_Berichte.Location = New System.Drawing.Point(1, 61)
        Me.Button_Berichte.Name = "Button_Berichte"
        Me.Button_Berichte.Size = New System.Drawing.Size(235, 23)
        Me.Button_Berichte.TabIndex = 83
        Me.Button_Berichte.TabStop = False
        Me.Button_Berichte.Text = "Tages- Monats- oder Jahresbericht"
        Me.Button_Berichte.UseVisualStyleBackColor = False
        '
        'Label_BerichtsTitel
        '
        Me.Label_BerichtsTitel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_BerichtsTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_BerichtsTitel.Location = New System.Drawing.Point(721, 9)
        Me.Label_BerichtsTitel.Name = "Label_BerichtsTitel"
        Me.Label_BerichtsTitel.Size = New System.Drawing.Size(524, 30)
        Me.Label_BerichtsTitel.TabIndex = 73
        Me.Label_BerichtsTitel.Text = "Tages- Monats oder Jahresbericht"
        Me.Label_BerichtsTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Label_BerichtsUnterTitel
        '
        Me.Label_BerichtsUnterTitel.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_BerichtsUnterTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_BerichtsUnterTitel.Location = New System.Drawing.Point(514, 35)
        Me.Label_BerichtsUnterTitel.Name = "Label_BerichtsUnterTitel"
        Me.Label_BerichtsUnterTitel.Size = New System.Drawing.Size(731, 18)
        Me.Label_BerichtsUnterTitel.TabIndex = 95
        Me.Label_BerichtsUnterTitel.Text = "In der Demoversion sind nicht alle Funktionen freigeschalten"
        Me.Label_BerichtsUnterTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Berichtsvorschau
        '
        Me.Panel_Berichtsvorschau.BackColor = System.Drawing.Color.White
        Me.Panel_Berichtsvorschau.Controls.Add(Me.ProgressBar1)
        Me.Panel_Berichtsvorschau.Controls.Add(Me.ComboBox_Ausgabe)
        Me.Panel_Berichtsvorschau.Controls.Add(Me.Label2)
        Me.Panel_Berichtsvorschau.Controls.Add(Me.Button_BerichtAusgeben)
        Me.Panel_Berichtsvorschau.Controls.Add(Me.Panel_RundUmBericht)
        Me.Panel_Berichtsvorschau.Location = New System.Drawing.Point(418, 100)
        Me.Panel_Berichtsvorschau.Name = "Panel_Berichtsvorschau"
        Me.Panel_Berichtsvorschau.Size = New System.Drawing.Size(828, 642)
        Me.Panel_Berichtsvorschau.TabIndex = 470
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 583)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(821, 10)
        Me.ProgressBar1.TabIndex = 459
        Me.ProgressBar1.Visible = False
        '
        'ComboBox_Ausgabe
        '
        Me.ComboBox_Ausgabe.FormattingEnabled = True
        Me.ComboBox_Ausgabe.Items.AddRange(New Object() {"Drucker", "PDF", "Email"})
        Me.ComboBox_Ausgabe.Location = New System.Drawing.Point(92, 602)
        Me.ComboBox_Ausgabe.Name = "ComboBox_Ausgabe"
        Me.ComboBox_Ausgabe.Size = New System.Drawing.Size(144, 21)
        Me.ComboBox_Ausgabe.TabIndex = 458
        Me.ComboBox_Ausgabe.Text = "Drucker"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(14, 605)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 457
        Me.Label2.Text = "Ausgabe:"
        '
        'Button_BerichtAusgeben
        '
        Me.Button_BerichtAusgeben.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_BerichtAusgeben.Enabled = False
        Me.Button_BerichtAusgeben.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_BerichtAusgeben.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_BerichtAusgeben.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_BerichtAusgeben.ForeColor = System.Drawing.Color.White
        Me.Button_BerichtAusgeben.Location = New System.Drawing.Point(251, 602)
        Me.Button_BerichtAusgeben.Name = "Button_BerichtAusgeben"
        Me.Button_BerichtAusgeben.Size = New System.Drawing.Size(229, 25)
        Me.Button_BerichtAusgeben.TabIndex = 456
        Me.Button_BerichtAusgeben.Text = "Bericht ausgeben"
        Me.Button_BerichtAusgeben.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_BerichtAusgeben.UseVisualStyleBackColor = False
        '
        'Panel_RundUmBericht
        '
        Me.Panel_RundUmBericht.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmBericht.Controls.Add(Me.Label_Hinweis)
        Me.Panel_RundUmBericht.Location = New System.Drawing.Point(0, 0)
        Me.Panel_RundUmBericht.Name = "Panel_RundUmBericht"
        Me.Panel_RundUmBericht.Size = New System.Drawing.Size(828, 577)
        Me.Panel_RundUmBericht.TabIndex = 395
        '
        'Label_Hinweis
        '
        Me.Label_Hinweis.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Hinweis.ForeColor = System.Drawing.Color.Red
        Me.Label_Hinweis.Location = New System.Drawing.Point(39, 268)
        Me.Label_Hinweis.Name = "Label_Hinweis"
        Me.Label_Hinweis.Size = New System.Drawing.Size(745, 17)
        Me.Label_Hinweis.TabIndex = 367
        Me.Label_Hinweis.Text = "Keine Zahlungen seit dem letzten Z-Bericht vorhanden!"
        Me.Label_Hinweis.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label_Hinweis.Visible = False
        '
        'Panel_Berichte
        '
        Me.Panel_Berichte.BackColor = System.Drawing.Color.White
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Marketingcodes)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Fiskaldaten)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Artikeldetails)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Rechnungsdetails)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Zahlungseingaenge)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Mitarbeiterumsaetze)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Stornouebersicht)
        Me.Panel_Berichte.Controls.Add(Me.CheckBox_B_Umsatzbericht)
        Me.Panel_Berichte.Controls.Add(Me.RadioButton_B3)
        Me.Panel_Berichte.Controls.Add(Me.RadioButton_B2)
        Me.Panel_Berichte.Controls.Add(Me.RadioButton_B1)
        Me.Panel_Berichte.Controls.Add(Me.Button_TMJBerichtErstellen)
        Me.Panel_Berichte.Controls.Add(Me.Label_Berichtszeitraum)
        Me.Panel_Berichte.Controls.Add(Me.Label27)
        Me.Panel_Berichte.Controls.Add(Me.MonthCalendar_Bericht)
        Me.Panel_Berichte.Controls.Add(Me.PictureBox17)
        Me.Panel_Berichte.Controls.Add(Me.Label109)
        Me.Panel_Berichte.Location = New System.Drawing.Point(1951, 9)
        Me.Panel_Berichte.Name = "Panel_Berichte"
        Me.Panel_Berichte.Size = New System.Drawing.Size(385, 641)
        Me.Panel_Berichte.TabIndex = 471
        Me.Panel_Berichte.Visible = False
        '
        'CheckBox_B_Marketingcodes
        '
        Me.CheckBox_B_Marketingcodes.AutoSize = True
        Me.CheckBox_B_Marketingcodes.Checked = True
        Me.CheckBox_B_Marketingcodes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Marketingcodes.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Marketingcodes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Marketingcodes.Location = New System.Drawing.Point(18, 538)
        Me.CheckBox_B_Marketingcodes.Name = "CheckBox_B_Marketingcodes"
        Me.CheckBox_B_Marketingcodes.Size = New System.Drawing.Size(307, 30)
        Me.CheckBox_B_Marketingcodes.TabIndex = 414
        Me.CheckBox_B_Marketingcodes.Text = "Marketingcodes " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Checkin-Datum zählt - ggf. ganzen " &
    "Monat auswählen)"
        Me.CheckBox_B_Marketingcodes.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Fiskaldaten
        '
        Me.CheckBox_B_Fiskaldaten.AutoSize = True
        Me.CheckBox_B_Fiskaldaten.Checked = True
        Me.CheckBox_B_Fiskaldaten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Fiskaldaten.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Fiskaldaten.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Fiskaldaten.Location = New System.Drawing.Point(18, 297)
        Me.CheckBox_B_Fiskaldaten.Name = "CheckBox_B_Fiskaldaten"
        Me.CheckBox_B_Fiskaldaten.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox_B_Fiskaldaten.TabIndex = 413
        Me.CheckBox_B_Fiskaldaten.Text = "Fiskaldaten"
        Me.CheckBox_B_Fiskaldaten.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Artikeldetails
        '
        Me.CheckBox_B_Artikeldetails.AutoSize = True
        Me.CheckBox_B_Artikeldetails.Checked = True
        Me.CheckBox_B_Artikeldetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Artikeldetails.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Artikeldetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Artikeldetails.Location = New System.Drawing.Point(18, 450)
        Me.CheckBox_B_Artikeldetails.Name = "CheckBox_B_Artikeldetails"
        Me.CheckBox_B_Artikeldetails.Size = New System.Drawing.Size(203, 17)
        Me.CheckBox_B_Artikeldetails.TabIndex = 412
        Me.CheckBox_B_Artikeldetails.Text = "Artikel/Leistungen Verkaufsbericht"
        Me.CheckBox_B_Artikeldetails.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Rechnungsdetails
        '
        Me.CheckBox_B_Rechnungsdetails.AutoSize = True
        Me.CheckBox_B_Rechnungsdetails.Checked = True
        Me.CheckBox_B_Rechnungsdetails.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Rechnungsdetails.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Rechnungsdetails.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Rechnungsdetails.Location = New System.Drawing.Point(47, 359)
        Me.CheckBox_B_Rechnungsdetails.Name = "CheckBox_B_Rechnungsdetails"
        Me.CheckBox_B_Rechnungsdetails.Size = New System.Drawing.Size(118, 17)
        Me.CheckBox_B_Rechnungsdetails.TabIndex = 411
        Me.CheckBox_B_Rechnungsdetails.Text = "Rechnungsdetails"
        Me.CheckBox_B_Rechnungsdetails.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Zahlungseingaenge
        '
        Me.CheckBox_B_Zahlungseingaenge.AutoSize = True
        Me.CheckBox_B_Zahlungseingaenge.Checked = True
        Me.CheckBox_B_Zahlungseingaenge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Zahlungseingaenge.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Zahlungseingaenge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Zahlungseingaenge.Location = New System.Drawing.Point(18, 495)
        Me.CheckBox_B_Zahlungseingaenge.Name = "CheckBox_B_Zahlungseingaenge"
        Me.CheckBox_B_Zahlungseingaenge.Size = New System.Drawing.Size(123, 17)
        Me.CheckBox_B_Zahlungseingaenge.TabIndex = 408
        Me.CheckBox_B_Zahlungseingaenge.Text = "Zahlungseingänge"
        Me.CheckBox_B_Zahlungseingaenge.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Mitarbeiterumsaetze
        '
        Me.CheckBox_B_Mitarbeiterumsaetze.AutoSize = True
        Me.CheckBox_B_Mitarbeiterumsaetze.Checked = True
        Me.CheckBox_B_Mitarbeiterumsaetze.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Mitarbeiterumsaetze.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Mitarbeiterumsaetze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Mitarbeiterumsaetze.Location = New System.Drawing.Point(47, 382)
        Me.CheckBox_B_Mitarbeiterumsaetze.Name = "CheckBox_B_Mitarbeiterumsaetze"
        Me.CheckBox_B_Mitarbeiterumsaetze.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox_B_Mitarbeiterumsaetze.TabIndex = 407
        Me.CheckBox_B_Mitarbeiterumsaetze.Text = "Mitarbeiterumsätze"
        Me.CheckBox_B_Mitarbeiterumsaetze.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Stornouebersicht
        '
        Me.CheckBox_B_Stornouebersicht.AutoSize = True
        Me.CheckBox_B_Stornouebersicht.Checked = True
        Me.CheckBox_B_Stornouebersicht.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Stornouebersicht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Stornouebersicht.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Stornouebersicht.Location = New System.Drawing.Point(18, 427)
        Me.CheckBox_B_Stornouebersicht.Name = "CheckBox_B_Stornouebersicht"
        Me.CheckBox_B_Stornouebersicht.Size = New System.Drawing.Size(185, 17)
        Me.CheckBox_B_Stornouebersicht.TabIndex = 406
        Me.CheckBox_B_Stornouebersicht.Text = "Stornoübersicht (Rücknahmen)"
        Me.CheckBox_B_Stornouebersicht.UseVisualStyleBackColor = True
        '
        'CheckBox_B_Umsatzbericht
        '
        Me.CheckBox_B_Umsatzbericht.AutoSize = True
        Me.CheckBox_B_Umsatzbericht.Checked = True
        Me.CheckBox_B_Umsatzbericht.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_B_Umsatzbericht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_B_Umsatzbericht.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_B_Umsatzbericht.Location = New System.Drawing.Point(18, 338)
        Me.CheckBox_B_Umsatzbericht.Name = "CheckBox_B_Umsatzbericht"
        Me.CheckBox_B_Umsatzbericht.Size = New System.Drawing.Size(99, 17)
        Me.CheckBox_B_Umsatzbericht.TabIndex = 404
        Me.CheckBox_B_Umsatzbericht.Text = "Umsatzbericht"
        Me.CheckBox_B_Umsatzbericht.UseVisualStyleBackColor = True
        '
        'RadioButton_B3
        '
        Me.RadioButton_B3.AutoSize = True
        Me.RadioButton_B3.Location = New System.Drawing.Point(266, 119)
        Me.RadioButton_B3.Name = "RadioButton_B3"
        Me.RadioButton_B3.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton_B3.TabIndex = 403
        Me.RadioButton_B3.TabStop = True
        Me.RadioButton_B3.Text = "1 Jahr"
        Me.RadioButton_B3.UseVisualStyleBackColor = True
        '
        'RadioButton_B2
        '
        Me.RadioButton_B2.AutoSize = True
        Me.RadioButton_B2.Location = New System.Drawing.Point(266, 96)
        Me.RadioButton_B2.Name = "RadioButton_B2"
        Me.RadioButton_B2.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton_B2.TabIndex = 402
        Me.RadioButton_B2.TabStop = True
        Me.RadioButton_B2.Text = "mehrere Tage"
        Me.RadioButton_B2.UseVisualStyleBackColor = True
        '
        'RadioButton_B1
        '
        Me.RadioButton_B1.AutoSize = True
        Me.RadioButton_B1.Location = New System.Drawing.Point(266, 73)
        Me.RadioButton_B1.Name = "RadioButton_B1"
        Me.RadioButton_B1.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton_B1.TabIndex = 401
        Me.RadioButton_B1.TabStop = True
        Me.RadioButton_B1.Text = "1 Tag"
        Me.RadioButton_B1.UseVisualStyleBackColor = True
        '
        'Button_TMJBerichtErstellen
        '
        Me.Button_TMJBerichtErstellen.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_TMJBerichtErstellen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_TMJBerichtErstellen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TMJBerichtErstellen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_TMJBerichtErstellen.ForeColor = System.Drawing.Color.White
        Me.Button_TMJBerichtErstellen.Location = New System.Drawing.Point(18, 595)
        Me.Button_TMJBerichtErstellen.Name = "Button_TMJBerichtErstellen"
        Me.Button_TMJBerichtErstellen.Size = New System.Drawing.Size(345, 28)
        Me.Button_TMJBerichtErstellen.TabIndex = 400
        Me.Button_TMJBerichtErstellen.TabStop = False
        Me.Button_TMJBerichtErstellen.Text = "Bericht erstellen und anzeigen"
        Me.Button_TMJBerichtErstellen.UseVisualStyleBackColor = False
        '
        'Label_Berichtszeitraum
        '
        Me.Label_Berichtszeitraum.AutoSize = True
        Me.Label_Berichtszeitraum.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Berichtszeitraum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Berichtszeitraum.Location = New System.Drawing.Point(15, 262)
        Me.Label_Berichtszeitraum.Name = "Label_Berichtszeitraum"
        Me.Label_Berichtszeitraum.Size = New System.Drawing.Size(86, 13)
        Me.Label_Berichtszeitraum.TabIndex = 399
        Me.Label_Berichtszeitraum.Text = "Dezember 2020"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(15, 241)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(94, 13)
        Me.Label27.TabIndex = 398
        Me.Label27.Text = "Berichtszeitraum:"
        '
        'MonthCalendar_Bericht
        '
        Me.MonthCalendar_Bericht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendar_Bericht.Location = New System.Drawing.Point(18, 70)
        Me.MonthCalendar_Bericht.MaxSelectionCount = 10000
        Me.MonthCalendar_Bericht.Name = "MonthCalendar_Bericht"
        Me.MonthCalendar_Bericht.ShowWeekNumbers = True
        Me.MonthCalendar_Bericht.TabIndex = 294
        Me.MonthCalendar_Bericht.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendar_Bericht.TitleForeColor = System.Drawing.Color.Black
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox17.Location = New System.Drawing.Point(18, 27)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 293
        Me.PictureBox17.TabStop = False
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label109.Location = New System.Drawing.Point(40, 15)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(328, 37)
        Me.Label109.TabIndex = 292
        Me.Label109.Text = "Berichte (Tag, Monat, Jahr)"
        '
        'Panel_Tourismus
        '
        Me.Panel_Tourismus.BackColor = System.Drawing.Color.White
        Me.Panel_Tourismus.Controls.Add(Me.Label_Statistik)
        Me.Panel_Tourismus.Controls.Add(Me.Label13)
        Me.Panel_Tourismus.Controls.Add(Me.TextBox_TS_Adresse)
        Me.Panel_Tourismus.Controls.Add(Me.Label11)
        Me.Panel_Tourismus.Controls.Add(Me.Button_TS_Erstellen)
        Me.Panel_Tourismus.Controls.Add(Me.Label_TS_Land)
        Me.Panel_Tourismus.Controls.Add(Me.Label12)
        Me.Panel_Tourismus.Controls.Add(Me.TextBox_TS_Art)
        Me.Panel_Tourismus.Controls.Add(Me.Label10)
        Me.Panel_Tourismus.Controls.Add(Me.TextBox_TSGemeinde)
        Me.Panel_Tourismus.Controls.Add(Me.Label67)
        Me.Panel_Tourismus.Controls.Add(Me.Label_TS_Monat)
        Me.Panel_Tourismus.Controls.Add(Me.Button_TS_vorigerMonat)
        Me.Panel_Tourismus.Controls.Add(Me.Button_TS_aktuellerMonat)
        Me.Panel_Tourismus.Controls.Add(Me.Label9)
        Me.Panel_Tourismus.Controls.Add(Me.DateTimePicker_TS)
        Me.Panel_Tourismus.Controls.Add(Me.PictureBox1)
        Me.Panel_Tourismus.Controls.Add(Me.Label1)
        Me.Panel_Tourismus.Location = New System.Drawing.Point(12, 100)
        Me.Panel_Tourismus.Name = "Panel_Tourismus"
        Me.Panel_Tourismus.Size = New System.Drawing.Size(387, 641)
        Me.Panel_Tourismus.TabIndex = 472
        Me.Panel_Tourismus.Visible = False
        '
        'Label_Statistik
        '
        Me.Label_Statistik.AutoSize = True
        Me.Label_Statistik.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Statistik.ForeColor = System.Drawing.Color.Silver
        Me.Label_Statistik.Location = New System.Drawing.Point(17, 463)
        Me.Label_Statistik.Name = "Label_Statistik"
        Me.Label_Statistik.Size = New System.Drawing.Size(328, 13)
        Me.Label_Statistik.TabIndex = 430
        Me.Label_Statistik.Text = "Anzahl der berücksichtigten Buchungen (nicht Nächtigungen):"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(17, 268)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 13)
        Me.Label13.TabIndex = 429
        Me.Label13.Text = "Optionale Angaben:"
        '
        'TextBox_TS_Adresse
        '
        Me.TextBox_TS_Adresse.Location = New System.Drawing.Point(18, 413)
        Me.TextBox_TS_Adresse.Name = "TextBox_TS_Adresse"
        Me.TextBox_TS_Adresse.Size = New System.Drawing.Size(340, 20)
        Me.TextBox_TS_Adresse.TabIndex = 428
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(17, 396)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 13)
        Me.Label11.TabIndex = 427
        Me.Label11.Text = "Betriebsstandort:"
        '
        'Button_TS_Erstellen
        '
        Me.Button_TS_Erstellen.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_TS_Erstellen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_TS_Erstellen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TS_Erstellen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_TS_Erstellen.ForeColor = System.Drawing.Color.White
        Me.Button_TS_Erstellen.Location = New System.Drawing.Point(20, 599)
        Me.Button_TS_Erstellen.Name = "Button_TS_Erstellen"
        Me.Button_TS_Erstellen.Size = New System.Drawing.Size(345, 28)
        Me.Button_TS_Erstellen.TabIndex = 426
        Me.Button_TS_Erstellen.TabStop = False
        Me.Button_TS_Erstellen.Text = "Bericht erstellen und anzeigen"
        Me.Button_TS_Erstellen.UseVisualStyleBackColor = False
        '
        'Label_TS_Land
        '
        Me.Label_TS_Land.AutoSize = True
        Me.Label_TS_Land.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TS_Land.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_TS_Land.Location = New System.Drawing.Point(219, 195)
        Me.Label_TS_Land.Name = "Label_TS_Land"
        Me.Label_TS_Land.Size = New System.Drawing.Size(57, 13)
        Me.Label_TS_Land.TabIndex = 425
        Me.Label_TS_Land.Text = "Tschibutti"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(17, 195)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 13)
        Me.Label12.TabIndex = 424
        Me.Label12.Text = "Tourismusstatistik für das Land:"
        '
        'TextBox_TS_Art
        '
        Me.TextBox_TS_Art.Location = New System.Drawing.Point(18, 360)
        Me.TextBox_TS_Art.Name = "TextBox_TS_Art"
        Me.TextBox_TS_Art.Size = New System.Drawing.Size(340, 20)
        Me.TextBox_TS_Art.TabIndex = 423
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(17, 343)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(176, 13)
        Me.Label10.TabIndex = 422
        Me.Label10.Text = "Art des Beherbergungsbetriebes:"
        '
        'TextBox_TSGemeinde
        '
        Me.TextBox_TSGemeinde.Location = New System.Drawing.Point(18, 312)
        Me.TextBox_TSGemeinde.Name = "TextBox_TSGemeinde"
        Me.TextBox_TSGemeinde.Size = New System.Drawing.Size(340, 20)
        Me.TextBox_TSGemeinde.TabIndex = 421
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(17, 295)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(296, 13)
        Me.Label67.TabIndex = 420
        Me.Label67.Text = "Gemeinde+Ggemeindekennnummer oder Identnummer:"
        '
        'Label_TS_Monat
        '
        Me.Label_TS_Monat.AutoSize = True
        Me.Label_TS_Monat.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TS_Monat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_TS_Monat.Location = New System.Drawing.Point(219, 171)
        Me.Label_TS_Monat.Name = "Label_TS_Monat"
        Me.Label_TS_Monat.Size = New System.Drawing.Size(56, 13)
        Me.Label_TS_Monat.TabIndex = 419
        Me.Label_TS_Monat.Text = "Juni 2020"
        '
        'Button_TS_vorigerMonat
        '
        Me.Button_TS_vorigerMonat.BackColor = System.Drawing.Color.White
        Me.Button_TS_vorigerMonat.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_TS_vorigerMonat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TS_vorigerMonat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_TS_vorigerMonat.ForeColor = System.Drawing.Color.Black
        Me.Button_TS_vorigerMonat.Location = New System.Drawing.Point(132, 108)
        Me.Button_TS_vorigerMonat.Name = "Button_TS_vorigerMonat"
        Me.Button_TS_vorigerMonat.Size = New System.Drawing.Size(106, 32)
        Me.Button_TS_vorigerMonat.TabIndex = 402
        Me.Button_TS_vorigerMonat.TabStop = False
        Me.Button_TS_vorigerMonat.Text = "letzter Monat"
        Me.Button_TS_vorigerMonat.UseVisualStyleBackColor = False
        '
        'Button_TS_aktuellerMonat
        '
        Me.Button_TS_aktuellerMonat.BackColor = System.Drawing.Color.White
        Me.Button_TS_aktuellerMonat.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_TS_aktuellerMonat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TS_aktuellerMonat.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_TS_aktuellerMonat.ForeColor = System.Drawing.Color.Black
        Me.Button_TS_aktuellerMonat.Location = New System.Drawing.Point(20, 108)
        Me.Button_TS_aktuellerMonat.Name = "Button_TS_aktuellerMonat"
        Me.Button_TS_aktuellerMonat.Size = New System.Drawing.Size(106, 32)
        Me.Button_TS_aktuellerMonat.TabIndex = 401
        Me.Button_TS_aktuellerMonat.TabStop = False
        Me.Button_TS_aktuellerMonat.Text = "aktueller Monat"
        Me.Button_TS_aktuellerMonat.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(17, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(192, 13)
        Me.Label9.TabIndex = 400
        Me.Label9.Text = "Tourismusstatistik für dieses Monat:"
        '
        'DateTimePicker_TS
        '
        Me.DateTimePicker_TS.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker_TS.Location = New System.Drawing.Point(20, 82)
        Me.DateTimePicker_TS.Name = "DateTimePicker_TS"
        Me.DateTimePicker_TS.ShowUpDown = True
        Me.DateTimePicker_TS.Size = New System.Drawing.Size(218, 20)
        Me.DateTimePicker_TS.TabIndex = 295
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox1.Location = New System.Drawing.Point(18, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 293
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(40, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(225, 37)
        Me.Label1.TabIndex = 292
        Me.Label1.Text = "Tourismusstatistik"
        '
        'Panel_Housekeeping
        '
        Me.Panel_Housekeeping.BackColor = System.Drawing.Color.White
        Me.Panel_Housekeeping.Controls.Add(Me.Label14)
        Me.Panel_Housekeeping.Controls.Add(Me.CheckBox_Geburtstagsliste)
        Me.Panel_Housekeeping.Controls.Add(Me.Panel2)
        Me.Panel_Housekeeping.Controls.Add(Me.Panel1)
        Me.Panel_Housekeeping.Controls.Add(Me.CheckBox_Personenanzahl)
        Me.Panel_Housekeeping.Controls.Add(Me.Button_HC_Bericht)
        Me.Panel_Housekeeping.Controls.Add(Me.Label8)
        Me.Panel_Housekeeping.Controls.Add(Me.Label7)
        Me.Panel_Housekeeping.Controls.Add(Me.CheckBox_HC_Reinigungsstatus)
        Me.Panel_Housekeeping.Controls.Add(Me.CheckBox_HC_BleiberHeute)
        Me.Panel_Housekeeping.Controls.Add(Me.CheckBox_HC_AbreisenHeute)
        Me.Panel_Housekeeping.Controls.Add(Me.CheckBox_HC_AnreisenHeute)
        Me.Panel_Housekeeping.Controls.Add(Me.Label4)
        Me.Panel_Housekeeping.Controls.Add(Me.MonthCalendar_Housekeeping)
        Me.Panel_Housekeeping.Controls.Add(Me.PictureBox2)
        Me.Panel_Housekeeping.Controls.Add(Me.Label3)
        Me.Panel_Housekeeping.Location = New System.Drawing.Point(1445, 24)
        Me.Panel_Housekeeping.Name = "Panel_Housekeeping"
        Me.Panel_Housekeeping.Size = New System.Drawing.Size(381, 641)
        Me.Panel_Housekeeping.TabIndex = 473
        Me.Panel_Housekeeping.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(172, 359)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(42, 1)
        Me.Panel2.TabIndex = 423
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(166, 323)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 62)
        Me.Panel1.TabIndex = 422
        '
        'CheckBox_Personenanzahl
        '
        Me.CheckBox_Personenanzahl.AutoSize = True
        Me.CheckBox_Personenanzahl.Checked = True
        Me.CheckBox_Personenanzahl.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Personenanzahl.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_Personenanzahl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Personenanzahl.Location = New System.Drawing.Point(225, 351)
        Me.CheckBox_Personenanzahl.Name = "CheckBox_Personenanzahl"
        Me.CheckBox_Personenanzahl.Size = New System.Drawing.Size(108, 17)
        Me.CheckBox_Personenanzahl.TabIndex = 421
        Me.CheckBox_Personenanzahl.Text = "Personenanzahl"
        Me.CheckBox_Personenanzahl.UseVisualStyleBackColor = True
        '
        'Button_HC_Bericht
        '
        Me.Button_HC_Bericht.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_HC_Bericht.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_HC_Bericht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_HC_Bericht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_HC_Bericht.ForeColor = System.Drawing.Color.White
        Me.Button_HC_Bericht.Location = New System.Drawing.Point(18, 597)
        Me.Button_HC_Bericht.Name = "Button_HC_Bericht"
        Me.Button_HC_Bericht.Size = New System.Drawing.Size(345, 28)
        Me.Button_HC_Bericht.TabIndex = 420
        Me.Button_HC_Bericht.TabStop = False
        Me.Button_HC_Bericht.Text = "Bericht erstellen und anzeigen"
        Me.Button_HC_Bericht.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(15, 422)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 13)
        Me.Label8.TabIndex = 419
        Me.Label8.Text = "Housekeeping"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(15, 295)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(221, 13)
        Me.Label7.TabIndex = 418
        Me.Label7.Text = "Restaurantserviceliste und Housekeeping"
        '
        'CheckBox_HC_Reinigungsstatus
        '
        Me.CheckBox_HC_Reinigungsstatus.AutoSize = True
        Me.CheckBox_HC_Reinigungsstatus.Checked = True
        Me.CheckBox_HC_Reinigungsstatus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_HC_Reinigungsstatus.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_HC_Reinigungsstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_HC_Reinigungsstatus.Location = New System.Drawing.Point(18, 448)
        Me.CheckBox_HC_Reinigungsstatus.Name = "CheckBox_HC_Reinigungsstatus"
        Me.CheckBox_HC_Reinigungsstatus.Size = New System.Drawing.Size(293, 17)
        Me.CheckBox_HC_Reinigungsstatus.TabIndex = 417
        Me.CheckBox_HC_Reinigungsstatus.Text = "Zimmer Reinigungsstatus (alle mit extra Markierung)"
        Me.CheckBox_HC_Reinigungsstatus.UseVisualStyleBackColor = True
        '
        'CheckBox_HC_BleiberHeute
        '
        Me.CheckBox_HC_BleiberHeute.AutoSize = True
        Me.CheckBox_HC_BleiberHeute.Checked = True
        Me.CheckBox_HC_BleiberHeute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_HC_BleiberHeute.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_HC_BleiberHeute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_HC_BleiberHeute.Location = New System.Drawing.Point(18, 368)
        Me.CheckBox_HC_BleiberHeute.Name = "CheckBox_HC_BleiberHeute"
        Me.CheckBox_HC_BleiberHeute.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox_HC_BleiberHeute.TabIndex = 416
        Me.CheckBox_HC_BleiberHeute.Text = "Bleiber heute"
        Me.CheckBox_HC_BleiberHeute.UseVisualStyleBackColor = True
        '
        'CheckBox_HC_AbreisenHeute
        '
        Me.CheckBox_HC_AbreisenHeute.AutoSize = True
        Me.CheckBox_HC_AbreisenHeute.Checked = True
        Me.CheckBox_HC_AbreisenHeute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_HC_AbreisenHeute.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_HC_AbreisenHeute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_HC_AbreisenHeute.Location = New System.Drawing.Point(18, 345)
        Me.CheckBox_HC_AbreisenHeute.Name = "CheckBox_HC_AbreisenHeute"
        Me.CheckBox_HC_AbreisenHeute.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox_HC_AbreisenHeute.TabIndex = 415
        Me.CheckBox_HC_AbreisenHeute.Text = "Abreisen heute"
        Me.CheckBox_HC_AbreisenHeute.UseVisualStyleBackColor = True
        '
        'CheckBox_HC_AnreisenHeute
        '
        Me.CheckBox_HC_AnreisenHeute.AutoSize = True
        Me.CheckBox_HC_AnreisenHeute.Checked = True
        Me.CheckBox_HC_AnreisenHeute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_HC_AnreisenHeute.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_HC_AnreisenHeute.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_HC_AnreisenHeute.Location = New System.Drawing.Point(18, 322)
        Me.CheckBox_HC_AnreisenHeute.Name = "CheckBox_HC_AnreisenHeute"
        Me.CheckBox_HC_AnreisenHeute.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox_HC_AnreisenHeute.TabIndex = 414
        Me.CheckBox_HC_AnreisenHeute.Text = "Anreisen heute"
        Me.CheckBox_HC_AnreisenHeute.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(15, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(217, 13)
        Me.Label4.TabIndex = 399
        Me.Label4.Text = "Housekeepingbericht für folgenden Tag:"
        '
        'MonthCalendar_Housekeeping
        '
        Me.MonthCalendar_Housekeeping.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendar_Housekeeping.Location = New System.Drawing.Point(18, 94)
        Me.MonthCalendar_Housekeeping.MaxSelectionCount = 10000
        Me.MonthCalendar_Housekeeping.Name = "MonthCalendar_Housekeeping"
        Me.MonthCalendar_Housekeeping.ShowWeekNumbers = True
        Me.MonthCalendar_Housekeeping.TabIndex = 295
        Me.MonthCalendar_Housekeeping.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendar_Housekeeping.TitleForeColor = System.Drawing.Color.Black
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox2.Location = New System.Drawing.Point(18, 27)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 293
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(40, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(337, 37)
        Me.Label3.TabIndex = 292
        Me.Label3.Text = "Housekeeping / Restaurant"
        '
        'Panel_Statistiken
        '
        Me.Panel_Statistiken.BackColor = System.Drawing.Color.White
        Me.Panel_Statistiken.Controls.Add(Me.Chart1)
        Me.Panel_Statistiken.Controls.Add(Me.BTN_ChartsAktualisieren)
        Me.Panel_Statistiken.Controls.Add(Me.lbl_UmsatzstatistikUnterTitel)
        Me.Panel_Statistiken.Controls.Add(Me.lbl_jahre)
        Me.Panel_Statistiken.Controls.Add(Me.ComboBox_FUE_AnzahlJahre)
        Me.Panel_Statistiken.Controls.Add(Me.lbl_bisjahr)
        Me.Panel_Statistiken.Controls.Add(Me.ComboBox_FUE_Jahr)
        Me.Panel_Statistiken.Controls.Add(Me.Panel_UmUmsatzstatistiklistview)
        Me.Panel_Statistiken.Controls.Add(Me.PictureBox4)
        Me.Panel_Statistiken.Controls.Add(Me.Label5)
        Me.Panel_Statistiken.Location = New System.Drawing.Point(1252, 108)
        Me.Panel_Statistiken.Name = "Panel_Statistiken"
        Me.Panel_Statistiken.Size = New System.Drawing.Size(387, 641)
        Me.Panel_Statistiken.TabIndex = 475
        Me.Panel_Statistiken.Visible = False
        '
        'Chart1
        '
        Me.Chart1.BorderSkin.BorderColor = System.Drawing.Color.DarkRed
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(4, 66)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.LimeGreen, System.Drawing.Color.Tomato, System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer)), System.Drawing.Color.Goldenrod, System.Drawing.Color.Gray}
        Series1.ChartArea = "ChartArea1"
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(380, 377)
        Me.Chart1.TabIndex = 307
        Me.Chart1.Text = "Umsatzübersicht"
        '
        'BTN_ChartsAktualisieren
        '
        Me.BTN_ChartsAktualisieren.BackColor = System.Drawing.Color.White
        Me.BTN_ChartsAktualisieren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BTN_ChartsAktualisieren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BTN_ChartsAktualisieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTN_ChartsAktualisieren.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BTN_ChartsAktualisieren.Image = My.Resources.Resources.aktualisieren1
        Me.BTN_ChartsAktualisieren.Location = New System.Drawing.Point(334, 18)
        Me.BTN_ChartsAktualisieren.Name = "BTN_ChartsAktualisieren"
        Me.BTN_ChartsAktualisieren.Size = New System.Drawing.Size(34, 45)
        Me.BTN_ChartsAktualisieren.TabIndex = 299
        Me.BTN_ChartsAktualisieren.TabStop = False
        Me.BTN_ChartsAktualisieren.UseVisualStyleBackColor = False
        '
        'lbl_UmsatzstatistikUnterTitel
        '
        Me.lbl_UmsatzstatistikUnterTitel.AutoSize = True
        Me.lbl_UmsatzstatistikUnterTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_UmsatzstatistikUnterTitel.ForeColor = System.Drawing.Color.Gray
        Me.lbl_UmsatzstatistikUnterTitel.Location = New System.Drawing.Point(16, 454)
        Me.lbl_UmsatzstatistikUnterTitel.Name = "lbl_UmsatzstatistikUnterTitel"
        Me.lbl_UmsatzstatistikUnterTitel.Size = New System.Drawing.Size(86, 13)
        Me.lbl_UmsatzstatistikUnterTitel.TabIndex = 301
        Me.lbl_UmsatzstatistikUnterTitel.Text = "Werte in Zahlen:"
        '
        'lbl_jahre
        '
        Me.lbl_jahre.AutoSize = True
        Me.lbl_jahre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_jahre.ForeColor = System.Drawing.Color.Gray
        Me.lbl_jahre.Location = New System.Drawing.Point(203, 45)
        Me.lbl_jahre.Name = "lbl_jahre"
        Me.lbl_jahre.Size = New System.Drawing.Size(82, 13)
        Me.lbl_jahre.TabIndex = 297
        Me.lbl_jahre.Text = "Vergleichsjahre:"
        '
        'ComboBox_FUE_AnzahlJahre
        '
        Me.ComboBox_FUE_AnzahlJahre.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_FUE_AnzahlJahre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_FUE_AnzahlJahre.FormattingEnabled = True
        Me.ComboBox_FUE_AnzahlJahre.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBox_FUE_AnzahlJahre.Location = New System.Drawing.Point(291, 42)
        Me.ComboBox_FUE_AnzahlJahre.Name = "ComboBox_FUE_AnzahlJahre"
        Me.ComboBox_FUE_AnzahlJahre.Size = New System.Drawing.Size(36, 21)
        Me.ComboBox_FUE_AnzahlJahre.TabIndex = 298
        Me.ComboBox_FUE_AnzahlJahre.TabStop = False
        Me.ComboBox_FUE_AnzahlJahre.Text = "2"
        '
        'lbl_bisjahr
        '
        Me.lbl_bisjahr.AutoSize = True
        Me.lbl_bisjahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_bisjahr.ForeColor = System.Drawing.Color.Gray
        Me.lbl_bisjahr.Location = New System.Drawing.Point(203, 21)
        Me.lbl_bisjahr.Name = "lbl_bisjahr"
        Me.lbl_bisjahr.Size = New System.Drawing.Size(30, 13)
        Me.lbl_bisjahr.TabIndex = 295
        Me.lbl_bisjahr.Text = "Jahr:"
        '
        'ComboBox_FUE_Jahr
        '
        Me.ComboBox_FUE_Jahr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_FUE_Jahr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_FUE_Jahr.FormattingEnabled = True
        Me.ComboBox_FUE_Jahr.Items.AddRange(New Object() {"2021", "2020", "2019", "2018", "2017", "2016"})
        Me.ComboBox_FUE_Jahr.Location = New System.Drawing.Point(272, 18)
        Me.ComboBox_FUE_Jahr.Name = "ComboBox_FUE_Jahr"
        Me.ComboBox_FUE_Jahr.Size = New System.Drawing.Size(55, 21)
        Me.ComboBox_FUE_Jahr.TabIndex = 296
        Me.ComboBox_FUE_Jahr.TabStop = False
        Me.ComboBox_FUE_Jahr.Text = "2020"
        '
        'Panel_UmUmsatzstatistiklistview
        '
        Me.Panel_UmUmsatzstatistiklistview.BackColor = System.Drawing.Color.White
        Me.Panel_UmUmsatzstatistiklistview.Controls.Add(Me.ListView_Hotelauslastung)
        Me.Panel_UmUmsatzstatistiklistview.Location = New System.Drawing.Point(17, 473)
        Me.Panel_UmUmsatzstatistiklistview.Name = "Panel_UmUmsatzstatistiklistview"
        Me.Panel_UmUmsatzstatistiklistview.Size = New System.Drawing.Size(351, 149)
        Me.Panel_UmUmsatzstatistiklistview.TabIndex = 302
        '
        'ListView_Hotelauslastung
        '
        Me.ListView_Hotelauslastung.BackColor = System.Drawing.Color.White
        Me.ListView_Hotelauslastung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Hotelauslastung.FullRowSelect = True
        Me.ListView_Hotelauslastung.GridLines = True
        Me.ListView_Hotelauslastung.HideSelection = False
        Me.ListView_Hotelauslastung.Location = New System.Drawing.Point(3, 3)
        Me.ListView_Hotelauslastung.Name = "ListView_Hotelauslastung"
        Me.ListView_Hotelauslastung.ShowItemToolTips = True
        Me.ListView_Hotelauslastung.Size = New System.Drawing.Size(345, 143)
        Me.ListView_Hotelauslastung.TabIndex = 38
        Me.ListView_Hotelauslastung.TabStop = False
        Me.ListView_Hotelauslastung.UseCompatibleStateImageBehavior = False
        Me.ListView_Hotelauslastung.View = System.Windows.Forms.View.Details
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox4.Location = New System.Drawing.Point(18, 27)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 293
        Me.PictureBox4.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(40, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 37)
        Me.Label5.TabIndex = 292
        Me.Label5.Text = "Auslastung"
        '
        'Panel_ZBerichtArchiv
        '
        Me.Panel_ZBerichtArchiv.BackColor = System.Drawing.Color.White
        Me.Panel_ZBerichtArchiv.Controls.Add(Me.Button_XBericht)
        Me.Panel_ZBerichtArchiv.Controls.Add(Me.Label22)
        Me.Panel_ZBerichtArchiv.Controls.Add(Me.Panel_RundUmZBericht)
        Me.Panel_ZBerichtArchiv.Controls.Add(Me.Button_ZBericht)
        Me.Panel_ZBerichtArchiv.Controls.Add(Me.PictureBox5)
        Me.Panel_ZBerichtArchiv.Controls.Add(Me.Label6)
        Me.Panel_ZBerichtArchiv.Location = New System.Drawing.Point(1848, 77)
        Me.Panel_ZBerichtArchiv.Name = "Panel_ZBerichtArchiv"
        Me.Panel_ZBerichtArchiv.Size = New System.Drawing.Size(385, 641)
        Me.Panel_ZBerichtArchiv.TabIndex = 476
        Me.Panel_ZBerichtArchiv.Visible = False
        '
        'Button_XBericht
        '
        Me.Button_XBericht.BackColor = System.Drawing.Color.White
        Me.Button_XBericht.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_XBericht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_XBericht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_XBericht.ForeColor = System.Drawing.Color.Black
        Me.Button_XBericht.Location = New System.Drawing.Point(18, 70)
        Me.Button_XBericht.Name = "Button_XBericht"
        Me.Button_XBericht.Size = New System.Drawing.Size(345, 28)
        Me.Button_XBericht.TabIndex = 371
        Me.Button_XBericht.TabStop = False
        Me.Button_XBericht.Text = "X-Bericht (Zwischenbericht)"
        Me.Button_XBericht.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(15, 163)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 13)
        Me.Label22.TabIndex = 370
        Me.Label22.Text = "Z-Berichte (Archiv):"
        '
        'Panel_RundUmZBericht
        '
        Me.Panel_RundUmZBericht.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmZBericht.Controls.Add(Me.ListView_ZBerichte)
        Me.Panel_RundUmZBericht.Location = New System.Drawing.Point(18, 187)
        Me.Panel_RundUmZBericht.Name = "Panel_RundUmZBericht"
        Me.Panel_RundUmZBericht.Size = New System.Drawing.Size(345, 427)
        Me.Panel_RundUmZBericht.TabIndex = 369
        '
        'ListView_ZBerichte
        '
        Me.ListView_ZBerichte.BackColor = System.Drawing.Color.White
        Me.ListView_ZBerichte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_ZBerichte.FullRowSelect = True
        Me.ListView_ZBerichte.GridLines = True
        Me.ListView_ZBerichte.HideSelection = False
        Me.ListView_ZBerichte.Location = New System.Drawing.Point(19, 3)
        Me.ListView_ZBerichte.Name = "ListView_ZBerichte"
        Me.ListView_ZBerichte.ShowItemToolTips = True
        Me.ListView_ZBerichte.Size = New System.Drawing.Size(192, 173)
        Me.ListView_ZBerichte.TabIndex = 35
        Me.ListView_ZBerichte.TabStop = False
        Me.ListView_ZBerichte.UseCompatibleStateImageBehavior = False
        Me.ListView_ZBerichte.View = System.Windows.Forms.View.Details
        '
        'Button_ZBericht
        '
        Me.Button_ZBericht.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_ZBericht.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_ZBericht.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ZBericht.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_ZBericht.ForeColor = System.Drawing.Color.White
        Me.Button_ZBericht.Location = New System.Drawing.Point(18, 104)
        Me.Button_ZBericht.Name = "Button_ZBericht"
        Me.Button_ZBericht.Size = New System.Drawing.Size(345, 28)
        Me.Button_ZBericht.TabIndex = 294
        Me.Button_ZBericht.TabStop = False
        Me.Button_ZBericht.Text = "Z-Bericht durchführen (täglicher Kassenabschluss)"
        Me.Button_ZBericht.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox5.Location = New System.Drawing.Point(18, 27)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 293
        Me.PictureBox5.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(40, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 37)
        Me.Label6.TabIndex = 292
        Me.Label6.Text = "X/Z-Berichte"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(15, 496)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 425
        Me.Label14.Text = "Sonstiges"
        '
        'CheckBox_Geburtstagsliste
        '
        Me.CheckBox_Geburtstagsliste.AutoSize = True
        Me.CheckBox_Geburtstagsliste.Checked = True
        Me.CheckBox_Geburtstagsliste.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Geburtstagsliste.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_Geburtstagsliste.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Geburtstagsliste.Location = New System.Drawing.Point(18, 522)
        Me.CheckBox_Geburtstagsliste.Name = "CheckBox_Geburtstagsliste"
        Me.CheckBox_Geburtstagsliste.Size = New System.Drawing.Size(253, 17)
        Me.CheckBox_Geburtstagsliste.TabIndex = 424
        Me.CheckBox_Geburtstagsliste.Text = "Geburtstagsliste aller eingecheckten Zimmer"
        Me.CheckBox_Geburtstagsliste.UseVisualStyleBackColor = True
        '
        'Frm_Berichte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(2416, 761)
        Me.Controls.Add(Me.Panel_ZBerichtArchiv)
        Me.Controls.Add(Me.Panel_Berichte)
        Me.Controls.Add(Me.Panel_Housekeeping)
        Me.Controls.Add(Me.Panel_Statistiken)
        Me.Controls.Add(Me.Panel_Tourismus)
        Me.Controls.Add(Me.Panel_Berichtsvorschau)
        Me.Controls.Add(Me.Panel_BerichteTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Berichte"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Simply Hotel 2 - Berichtswesen"
        Me.Panel_BerichteTitel.ResumeLayout(False)
        Me.Panel_BerichteTitel.PerformLayout()
        Me.Panel_Berichtsvorschau.ResumeLayout(False)
        Me.Panel_Berichtsvorschau.PerformLayout()
        Me.Panel_RundUmBericht.ResumeLayout(False)
        Me.Panel_Berichte.ResumeLayout(False)
        Me.Panel_Berichte.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Tourismus.ResumeLayout(False)
        Me.Panel_Tourismus.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Housekeeping.ResumeLayout(False)
        Me.Panel_Housekeeping.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Statistiken.ResumeLayout(False)
        Me.Panel_Statistiken.PerformLayout()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_UmUmsatzstatistiklistview.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_ZBerichtArchiv.ResumeLayout(False)
        Me.Panel_ZBerichtArchiv.PerformLayout()
        Me.Panel_RundUmZBericht.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
