Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.Panel_RundumListViewLeistungen.Location = New System.Drawing.Point(19, 117)
        Me.Panel_RundumListViewLeistungen.Name = "Panel_RundumListViewLeistungen"
        Me.Panel_RundumListViewLeistungen.Size = New System.Drawing.Size(626, 392)
        Me.Panel_RundumListViewLeistungen.TabIndex = 293
        '
        'ListView_Leistungen
        '
        Me.ListView_Leistungen.BackColor = System.Drawing.Color.White
        Me.ListView_Leistungen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Leistungen.FullRowSelect = True
        Me.ListView_Leistungen.GridLines = True
        Me.ListView_Leistungen.HideSelection = False
        Me.ListView_Leistungen.Location = New System.Drawing.Point(41, 30)
        Me.ListView_Leistungen.MultiSelect = False
        Me.ListView_Leistungen.Name = "ListView_Leistungen"
        Me.ListView_Leistungen.ShowItemToolTips = True
        Me.ListView_Leistungen.Size = New System.Drawing.Size(463, 154)
        Me.ListView_Leistungen.TabIndex = 35
        Me.ListView_Leistungen.TabStop = False
        Me.ListView_Leistungen.UseCompatibleStateImageBehavior = False
        Me.ListView_Leistungen.View = System.Windows.Forms.View.Details
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = My.Resources.Resources.Button_neuefunktionen
        Me.PictureBox13.Location = New System.Drawing.Point(19, 20)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 291
        Me.PictureBox13.TabStop = False
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label105.Location = New System.Drawing.Point(41, 8)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(447, 37)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "Leistungen / Posten / Verkaufsartikel"
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label106.Location = New System.Drawing.Point(16, 51)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(503, 20)
        Me.Label106.TabIndex = 15
        Me.Label106.Text = "Erstellen Sie hier alle Leistungen wie Verpflegung, Leistungen oder Zusatzartikel"
        '
        'Panel_ChannelManager
        '
        Me.Panel_ChannelManager.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_ChannelManager.Controls.Add(Me.Panel_Channelmanager1)
        Me.Panel_ChannelManager.Controls.Add(Me.Button_CM_Preishochladen)
        Me.Panel_ChannelManager.Controls.Add(Me.Button_CM_VerfuegbarkeitenHochladen)
        Me.Panel_ChannelManager.Controls.Add(Me.Button_Preisvorschau)
        Me.Panel_ChannelManager.Controls.Add(Me.Button_OTA_HotelSearchRQ)
        Me.Panel_ChannelManager.Controls.Add(Me.Button_OTA_HotelAvailRQ)
        Me.Panel_ChannelManager.Controls.Add(Me.Button_OTA_CancelRQ)
        Me.Panel_ChannelManager.Location = New System.Drawing.Point(341, 102)
        Me.Panel_ChannelManager.Name = "Panel_ChannelManager"
        Me.Panel_ChannelManager.Size = New System.Drawing.Size(135, 677)
        Me.Panel_ChannelManager.TabIndex = 92
        Me.Panel_ChannelManager.Visible = False
        '
        'Panel_Channelmanager1
        '
        Me.Panel_Channelmanager1.BackColor = System.Drawing.Color.White
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_Mindestaufenthalt)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label16)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label93)
        Me.Panel_Channelmanager1.Controls.Add(Me.CheckBox_CMLogging)
        Me.Panel_Channelmanager1.Controls.Add(Me.Button_CM_AlleBuchungenAbrufen)
        Me.Panel_Channelmanager1.Controls.Add(Me.ComboBox_AbrufIntervall)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label94)
        Me.Panel_Channelmanager1.Controls.Add(Me.Button_CM_NeueBuchungenAbrufen)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label102)
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_CM_Y2)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label103)
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_CM_X2)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label104)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label101)
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_CM_Y1)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label99)
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_CM_X1)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label98)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label100)
        Me.Panel_Channelmanager1.Controls.Add(Me.LinkLabel_CM)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label97)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label60)
        Me.Panel_Channelmanager1.Controls.Add(Me.Panel_RundUmHotelInfos)
        Me.Panel_Channelmanager1.Controls.Add(Me.Button_CM_Hotelinfos)
        Me.Panel_Channelmanager1.Controls.Add(Me.PictureBox27)
        Me.Panel_Channelmanager1.Controls.Add(Me.Panel1)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label24)
        Me.Panel_Channelmanager1.Controls.Add(Me.PictureBox26)
        Me.Panel_Channelmanager1.Controls.Add(Me.Panel_RundUmCMKat)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label91)
        Me.Panel_Channelmanager1.Controls.Add(Me.RadioButton_CM_SH2)
        Me.Panel_Channelmanager1.Controls.Add(Me.RadioButton_CM_CM)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label90)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label89)
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_ReduktionAbsolut)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label87)
        Me.Panel_Channelmanager1.Controls.Add(Me.NumericUpDown_ReduktionProzent)
        Me.Panel_Channelmanager1.Controls.Add(Me.TextBox_CM_Modulaktivierung)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label75)
        Me.Panel_Channelmanager1.Controls.Add(Me.TextBox_CM_PropertyID)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label53)
        Me.Panel_Channelmanager1.Controls.Add(Me.PictureBox16)
        Me.Panel_Channelmanager1.Controls.Add(Me.Label107)
        Me.Panel_Channelmanager1.Location = New System.Drawing.Point(20, 20)
        Me.Panel_Channelmanager1.Name = "Panel_Channelmanager1"
        Me.Panel_Channelmanager1.Size = New System.Drawing.Size(1224, 558)
        Me.Panel_Channelmanager1.TabIndex = 261
        '
        'NumericUpDown_Mindestaufenthalt
        '
        Me.NumericUpDown_Mindestaufenthalt.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_Mindestaufenthalt.Location = New System.Drawing.Point(227, 212)
        Me.NumericUpDown_Mindestaufenthalt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_Mindestaufenthalt.Name = "NumericUpDown_Mindestaufenthalt"
        Me.NumericUpDown_Mindestaufenthalt.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_Mindestaufenthalt.TabIndex = 520
        Me.NumericUpDown_Mindestaufenthalt.ThousandsSeparator = True
        Me.NumericUpDown_Mindestaufenthalt.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(14, 214)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(186, 13)
        Me.Label16.TabIndex = 519
        Me.Label16.Text = "Mindestaufenthalt alle Kategorien:"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label93.Location = New System.Drawing.Point(19, 436)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(237, 13)
        Me.Label93.TabIndex = 517
        Me.Label93.Text = "Datenquellen und Aktualisierungsverhalten:"
        '
        'CheckBox_CMLogging
        '
        Me.CheckBox_CMLogging.AutoSize = True
        Me.CheckBox_CMLogging.Checked = True
        Me.CheckBox_CMLogging.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CMLogging.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_CMLogging.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_CMLogging.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_CMLogging.Location = New System.Drawing.Point(989, 467)
        Me.CheckBox_CMLogging.Name = "CheckBox_CMLogging"
        Me.CheckBox_CMLogging.Size = New System.Drawing.Size(119, 17)
        Me.CheckBox_CMLogging.TabIndex = 516
        Me.CheckBox_CMLogging.Text = "Logging aktivieren"
        Me.CheckBox_CMLogging.UseVisualStyleBackColor = True
        '
        'Button_CM_AlleBuchungenAbrufen
        '
        Me.Button_CM_AlleBuchungenAbrufen.BackColor = System.Drawing.Color.White
        Me.Button_CM_AlleBuchungenAbrufen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_AlleBuchungenAbrufen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CM_AlleBuchungenAbrufen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_CM_AlleBuchungenAbrufen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_AlleBuchungenAbrufen.Location = New System.Drawing.Point(989, 435)
        Me.Button_CM_AlleBuchungenAbrufen.Name = "Button_CM_AlleBuchungenAbrufen"
        Me.Button_CM_AlleBuchungenAbrufen.Size = New System.Drawing.Size(200, 23)
        Me.Button_CM_AlleBuchungenAbrufen.TabIndex = 495
        Me.Button_CM_AlleBuchungenAbrufen.TabStop = False
        Me.Button_CM_AlleBuchungenAbrufen.Text = "Alle Buchungen abrufen"
        Me.Button_CM_AlleBuchungenAbrufen.UseVisualStyleBackColor = False
        Me.Button_CM_AlleBuchungenAbrufen.Visible = False
        '
        'ComboBox_AbrufIntervall
        '
        Me.ComboBox_AbrufIntervall.BackColor = System.Drawing.Color.White
        Me.ComboBox_AbrufIntervall.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_AbrufIntervall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_AbrufIntervall.FormattingEnabled = True
        Me.ComboBox_AbrufIntervall.Items.AddRange(New Object() {"2", "10", "20", "40", "60", "120"})
        Me.ComboBox_AbrufIntervall.Location = New System.Drawing.Point(240, 459)
        Me.ComboBox_AbrufIntervall.Name = "ComboBox_AbrufIntervall"
        Me.ComboBox_AbrufIntervall.Size = New System.Drawing.Size(42, 21)
        Me.ComboBox_AbrufIntervall.TabIndex = 513
        Me.ComboBox_AbrufIntervall.Text = "2"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(19, 462)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(206, 13)
        Me.Label94.TabIndex = 514
        Me.Label94.Text = "Synchronisierungsintervall in Minuten:"
        '
        'Button_CM_NeueBuchungenAbrufen
        '
        Me.Button_CM_NeueBuchungenAbrufen.BackColor = System.Drawing.Color.White
        Me.Button_CM_NeueBuchungenAbrufen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_NeueBuchungenAbrufen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CM_NeueBuchungenAbrufen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_CM_NeueBuchungenAbrufen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_NeueBuchungenAbrufen.Location = New System.Drawing.Point(989, 407)
        Me.Button_CM_NeueBuchungenAbrufen.Name = "Button_CM_NeueBuchungenAbrufen"
        Me.Button_CM_NeueBuchungenAbrufen.Size = New System.Drawing.Size(200, 23)
        Me.Button_CM_NeueBuchungenAbrufen.TabIndex = 490
        Me.Button_CM_NeueBuchungenAbrufen.TabStop = False
        Me.Button_CM_NeueBuchungenAbrufen.Text = "Neue Buchungen abrufen"
        Me.Button_CM_NeueBuchungenAbrufen.UseVisualStyleBackColor = False
        Me.Button_CM_NeueBuchungenAbrufen.Visible = False
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(718, 368)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(110, 13)
        Me.Label102.TabIndex = 511
        Me.Label102.Text = "% erhöhen (runden)"
        '
        'NumericUpDown_CM_Y2
        '
        Me.NumericUpDown_CM_Y2.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_CM_Y2.Location = New System.Drawing.Point(653, 365)
        Me.NumericUpDown_CM_Y2.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown_CM_Y2.Name = "NumericUpDown_CM_Y2"
        Me.NumericUpDown_CM_Y2.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_CM_Y2.TabIndex = 510
        Me.NumericUpDown_CM_Y2.ThousandsSeparator = True
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(522, 367)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(125, 13)
        Me.Label103.TabIndex = 509
        Me.Label103.Text = "% die Zimmerpreise um"
        '
        'NumericUpDown_CM_X2
        '
        Me.NumericUpDown_CM_X2.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_CM_X2.Location = New System.Drawing.Point(461, 365)
        Me.NumericUpDown_CM_X2.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown_CM_X2.Name = "NumericUpDown_CM_X2"
        Me.NumericUpDown_CM_X2.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_CM_X2.TabIndex = 508
        Me.NumericUpDown_CM_X2.ThousandsSeparator = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label104.Location = New System.Drawing.Point(312, 368)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(139, 13)
        Me.Label104.TabIndex = 507
        Me.Label104.Text = "Bei einer Auslastung über"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label101.Location = New System.Drawing.Point(718, 344)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(121, 13)
        Me.Label101.TabIndex = 506
        Me.Label101.Text = "% reduzieren (runden)"
        '
        'NumericUpDown_CM_Y1
        '
        Me.NumericUpDown_CM_Y1.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_CM_Y1.Location = New System.Drawing.Point(653, 341)
        Me.NumericUpDown_CM_Y1.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown_CM_Y1.Name = "NumericUpDown_CM_Y1"
        Me.NumericUpDown_CM_Y1.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_CM_Y1.TabIndex = 505
        Me.NumericUpDown_CM_Y1.ThousandsSeparator = True
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(522, 343)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(125, 13)
        Me.Label99.TabIndex = 504
        Me.Label99.Text = "% die Zimmerpreise um"
        '
        'NumericUpDown_CM_X1
        '
        Me.NumericUpDown_CM_X1.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_CM_X1.Location = New System.Drawing.Point(461, 341)
        Me.NumericUpDown_CM_X1.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown_CM_X1.Name = "NumericUpDown_CM_X1"
        Me.NumericUpDown_CM_X1.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_CM_X1.TabIndex = 503
        Me.NumericUpDown_CM_X1.ThousandsSeparator = True
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(312, 319)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(251, 13)
        Me.Label98.TabIndex = 502
        Me.Label98.Text = "Preise abhängig von der Auslastung anpassen:"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(312, 344)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(143, 13)
        Me.Label100.TabIndex = 500
        Me.Label100.Text = "Bei einer Auslastung unter"
        '
        'LinkLabel_CM
        '
        Me.LinkLabel_CM.AutoSize = True
        Me.LinkLabel_CM.Location = New System.Drawing.Point(790, 85)
        Me.LinkLabel_CM.Name = "LinkLabel_CM"
        Me.LinkLabel_CM.Size = New System.Drawing.Size(166, 13)
        Me.LinkLabel_CM.TabIndex = 499
        Me.LinkLabel_CM.TabStop = True
        Me.LinkLabel_CM.Text = "https://cultswitch.com/de/login-2"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label97.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label97.Location = New System.Drawing.Point(575, 85)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(205, 13)
        Me.Label97.TabIndex = 498
        Me.Label97.Text = "Hotelkonfiguration Channel Manager:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(312, 85)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(161, 13)
        Me.Label60.TabIndex = 497
        Me.Label60.Text = "Kategorienkonfiguration SH2:"
        '
        'Panel_RundUmHotelInfos
        '
        Me.Panel_RundUmHotelInfos.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmHotelInfos.Controls.Add(Me.ListView_CM_Hotelinfos)
        Me.Panel_RundUmHotelInfos.Location = New System.Drawing.Point(577, 107)
        Me.Panel_RundUmHotelInfos.Name = "Panel_RundUmHotelInfos"
        Me.Panel_RundUmHotelInfos.Size = New System.Drawing.Size(376, 172)
        Me.Panel_RundUmHotelInfos.TabIndex = 496
        '
        'ListView_CM_Hotelinfos
        '
        Me.ListView_CM_Hotelinfos.BackColor = System.Drawing.Color.White
        Me.ListView_CM_Hotelinfos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_CM_Hotelinfos.FullRowSelect = True
        Me.ListView_CM_Hotelinfos.GridLines = True
        Me.ListView_CM_Hotelinfos.HideSelection = False
        Me.ListView_CM_Hotelinfos.Location = New System.Drawing.Point(11, 5)
        Me.ListView_CM_Hotelinfos.Name = "ListView_CM_Hotelinfos"
        Me.ListView_CM_Hotelinfos.ShowItemToolTips = True
        Me.ListView_CM_Hotelinfos.Size = New System.Drawing.Size(148, 51)
        Me.ListView_CM_Hotelinfos.TabIndex = 35
        Me.ListView_CM_Hotelinfos.TabStop = False
        Me.ListView_CM_Hotelinfos.UseCompatibleStateImageBehavior = False
        Me.ListView_CM_Hotelinfos.View = System.Windows.Forms.View.Details
        '
        'Button_CM_Hotelinfos
        '
        Me.Button_CM_Hotelinfos.BackColor = System.Drawing.Color.White
        Me.Button_CM_Hotelinfos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_Hotelinfos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CM_Hotelinfos.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_CM_Hotelinfos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_Hotelinfos.Location = New System.Drawing.Point(165, 157)
        Me.Button_CM_Hotelinfos.Name = "Button_CM_Hotelinfos"
        Me.Button_CM_Hotelinfos.Size = New System.Drawing.Size(117, 23)
        Me.Button_CM_Hotelinfos.TabIndex = 495
        Me.Button_CM_Hotelinfos.TabStop = False
        Me.Button_CM_Hotelinfos.Text = "Hotelinfos abrufen"
        Me.Button_CM_Hotelinfos.UseVisualStyleBackColor = False
        '
        'PictureBox27
        '
        Me.PictureBox27.Image = My.Resources.Resources.CultSwitchLogo300
        Me.PictureBox27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox27.Location = New System.Drawing.Point(989, 107)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(200, 57)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox27.TabIndex = 480
        Me.PictureBox27.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton_CM_IntervallManuell)
        Me.Panel1.Controls.Add(Me.RadioButton_CM_IntervallBuchung)
        Me.Panel1.Location = New System.Drawing.Point(625, 454)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(296, 27)
        Me.Panel1.TabIndex = 470
        '
        'RadioButton_CM_IntervallManuell
        '
        Me.RadioButton_CM_IntervallManuell.AutoSize = True
        Me.RadioButton_CM_IntervallManuell.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_CM_IntervallManuell.Location = New System.Drawing.Point(160, 6)
        Me.RadioButton_CM_IntervallManuell.Name = "RadioButton_CM_IntervallManuell"
        Me.RadioButton_CM_IntervallManuell.Size = New System.Drawing.Size(66, 17)
        Me.RadioButton_CM_IntervallManuell.TabIndex = 469
        Me.RadioButton_CM_IntervallManuell.Text = "manuell"
        Me.RadioButton_CM_IntervallManuell.UseVisualStyleBackColor = True
        '
        'RadioButton_CM_IntervallBuchung
        '
        Me.RadioButton_CM_IntervallBuchung.AutoSize = True
        Me.RadioButton_CM_IntervallBuchung.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_CM_IntervallBuchung.Location = New System.Drawing.Point(10, 6)
        Me.RadioButton_CM_IntervallBuchung.Name = "RadioButton_CM_IntervallBuchung"
        Me.RadioButton_CM_IntervallBuchung.Size = New System.Drawing.Size(118, 17)
        Me.RadioButton_CM_IntervallBuchung.TabIndex = 467
        Me.RadioButton_CM_IntervallBuchung.Text = "nach Änderungen"
        Me.RadioButton_CM_IntervallBuchung.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(631, 436)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(134, 13)
        Me.Label24.TabIndex = 468
        Me.Label24.Text = "Upload Verfügbarkeiten:"
        '
        'PictureBox26
        '
        Me.PictureBox26.Image = My.Resources.Resources.MappingMasterLogo300
        Me.PictureBox26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox26.Location = New System.Drawing.Point(989, 193)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(200, 160)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox26.TabIndex = 478
        Me.PictureBox26.TabStop = False
        '
        'Panel_RundUmCMKat
        '
        Me.Panel_RundUmCMKat.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmCMKat.Controls.Add(Me.ListView_CMKat)
        Me.Panel_RundUmCMKat.Location = New System.Drawing.Point(315, 107)
        Me.Panel_RundUmCMKat.Name = "Panel_RundUmCMKat"
        Me.Panel_RundUmCMKat.Size = New System.Drawing.Size(245, 169)
        Me.Panel_RundUmCMKat.TabIndex = 465
        '
        'ListView_CMKat
        '
        Me.ListView_CMKat.BackColor = System.Drawing.Color.White
        Me.ListView_CMKat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_CMKat.FullRowSelect = True
        Me.ListView_CMKat.GridLines = True
        Me.ListView_CMKat.HideSelection = False
        Me.ListView_CMKat.Location = New System.Drawing.Point(11, 5)
        Me.ListView_CMKat.Name = "ListView_CMKat"
        Me.ListView_CMKat.ShowItemToolTips = True
        Me.ListView_CMKat.Size = New System.Drawing.Size(148, 51)
        Me.ListView_CMKat.TabIndex = 35
        Me.ListView_CMKat.TabStop = False
        Me.ListView_CMKat.UseCompatibleStateImageBehavior = False
        Me.ListView_CMKat.View = System.Windows.Forms.View.Details
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label91.Location = New System.Drawing.Point(312, 436)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(129, 13)
        Me.Label91.TabIndex = 464
        Me.Label91.Text = "Preise bereitstellen aus:"
        '
        'RadioButton_CM_SH2
        '
        Me.RadioButton_CM_SH2.AutoSize = True
        Me.RadioButton_CM_SH2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_CM_SH2.Location = New System.Drawing.Point(465, 460)
        Me.RadioButton_CM_SH2.Name = "RadioButton_CM_SH2"
        Me.RadioButton_CM_SH2.Size = New System.Drawing.Size(98, 17)
        Me.RadioButton_CM_SH2.TabIndex = 463
        Me.RadioButton_CM_SH2.Text = "Simply Hotel 2"
        Me.RadioButton_CM_SH2.UseVisualStyleBackColor = True
        '
        'RadioButton_CM_CM
        '
        Me.RadioButton_CM_CM.AutoSize = True
        Me.RadioButton_CM_CM.Checked = True
        Me.RadioButton_CM_CM.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_CM_CM.Location = New System.Drawing.Point(315, 460)
        Me.RadioButton_CM_CM.Name = "RadioButton_CM_CM"
        Me.RadioButton_CM_CM.Size = New System.Drawing.Size(117, 17)
        Me.RadioButton_CM_CM.TabIndex = 462
        Me.RadioButton_CM_CM.TabStop = True
        Me.RadioButton_CM_CM.Text = "Channel Manager"
        Me.RadioButton_CM_CM.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label90.Location = New System.Drawing.Point(19, 319)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(270, 13)
        Me.Label90.TabIndex = 461
        Me.Label90.Text = "Anzahl der online verfügbaren Zimmer reduzieren:"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label89.Location = New System.Drawing.Point(19, 369)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(106, 13)
        Me.Label89.TabIndex = 460
        Me.Label89.Text = "Reduktion absolut:"
        '
        'NumericUpDown_ReduktionAbsolut
        '
        Me.NumericUpDown_ReduktionAbsolut.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_ReduktionAbsolut.Location = New System.Drawing.Point(227, 367)
        Me.NumericUpDown_ReduktionAbsolut.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.NumericUpDown_ReduktionAbsolut.Name = "NumericUpDown_ReduktionAbsolut"
        Me.NumericUpDown_ReduktionAbsolut.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_ReduktionAbsolut.TabIndex = 459
        Me.NumericUpDown_ReduktionAbsolut.ThousandsSeparator = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label87.Location = New System.Drawing.Point(19, 344)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(119, 13)
        Me.Label87.TabIndex = 458
        Me.Label87.Text = "Reduktion in Prozent:"
        '
        'NumericUpDown_ReduktionProzent
        '
        Me.NumericUpDown_ReduktionProzent.BackColor = System.Drawing.Color.White
        Me.NumericUpDown_ReduktionProzent.DecimalPlaces = 2
        Me.NumericUpDown_ReduktionProzent.Location = New System.Drawing.Point(227, 342)
        Me.NumericUpDown_ReduktionProzent.Name = "NumericUpDown_ReduktionProzent"
        Me.NumericUpDown_ReduktionProzent.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown_ReduktionProzent.TabIndex = 457
        Me.NumericUpDown_ReduktionProzent.ThousandsSeparator = True
        '
        'TextBox_CM_Modulaktivierung
        '
        Me.TextBox_CM_Modulaktivierung.Location = New System.Drawing.Point(165, 106)
        Me.TextBox_CM_Modulaktivierung.MaxLength = 10
        Me.TextBox_CM_Modulaktivierung.Name = "TextBox_CM_Modulaktivierung"
        Me.TextBox_CM_Modulaktivierung.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_CM_Modulaktivierung.Size = New System.Drawing.Size(117, 20)
        Me.TextBox_CM_Modulaktivierung.TabIndex = 392
        Me.TextBox_CM_Modulaktivierung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label75.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label75.Location = New System.Drawing.Point(19, 109)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(102, 13)
        Me.Label75.TabIndex = 391
        Me.Label75.Text = "Modulaktivierung:"
        '
        'TextBox_CM_PropertyID
        '
        Me.TextBox_CM_PropertyID.Location = New System.Drawing.Point(165, 131)
        Me.TextBox_CM_PropertyID.Name = "TextBox_CM_PropertyID"
        Me.TextBox_CM_PropertyID.Size = New System.Drawing.Size(117, 20)
        Me.TextBox_CM_PropertyID.TabIndex = 306
        Me.TextBox_CM_PropertyID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(19, 134)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(68, 13)
        Me.Label53.TabIndex = 305
        Me.Label53.Text = "Property-ID:"
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox16.Location = New System.Drawing.Point(17, 22)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 291
        Me.PictureBox16.TabStop = False
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label107.Location = New System.Drawing.Point(41, 11)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(227, 37)
        Me.Label107.TabIndex = 0
        Me.Label107.Text = "Channel Manager"
        '
        'Button_CM_Preishochladen
        '
        Me.Button_CM_Preishochladen.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_CM_Preishochladen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CM_Preishochladen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CM_Preishochladen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_CM_Preishochladen.ForeColor = System.Drawing.Color.White
        Me.Button_CM_Preishochladen.Location = New System.Drawing.Point(869, 627)
        Me.Button_CM_Preishochladen.Name = "Button_CM_Preishochladen"
        Me.Button_CM_Preishochladen.Size = New System.Drawing.Size(375, 27)
        Me.Button_CM_Preishochladen.TabIndex = 512
        Me.Button_CM_Preishochladen.TabStop = False
        Me.Button_CM_Preishochladen.Text = "Preise manuell hochladen"
        Me.Button_CM_Preishochladen.UseVisualStyleBackColor = False
        '
        'Button_CM_VerfuegbarkeitenHochladen
        '
        Me.Button_CM_VerfuegbarkeitenHochladen.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_CM_VerfuegbarkeitenHochladen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_CM_VerfuegbarkeitenHochladen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CM_VerfuegbarkeitenHochladen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_CM_VerfuegbarkeitenHochladen.ForeColor = System.Drawing.Color.White
        Me.Button_CM_VerfuegbarkeitenHochladen.Location = New System.Drawing.Point(869, 594)
        Me.Button_CM_VerfuegbarkeitenHochladen.Name = "Button_CM_VerfuegbarkeitenHochladen"
        Me.Button_CM_VerfuegbarkeitenHochladen.Size = New System.Drawing.Size(375, 27)
        Me.Button_CM_VerfuegbarkeitenHochladen.TabIndex = 376
        Me.Button_CM_VerfuegbarkeitenHochladen.Text = "Verfügbarkeiten manuell hochladen"
        Me.Button_CM_VerfuegbarkeitenHochladen.UseVisualStyleBackColor = False
        '
        'Button_Preisvorschau
        '
        Me.Button_Preisvorschau.BackColor = System.Drawing.Color.White
        Me.Button_Preisvorschau.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Preisvorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Preisvorschau.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Preisvorschau.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Preisvorschau.Image = My.Resources.Resources.kalendersymbol
        Me.Button_Preisvorschau.Location = New System.Drawing.Point(20, 595)
        Me.Button_Preisvorschau.Name = "Button_Preisvorschau"
        Me.Button_Preisvorschau.Size = New System.Drawing.Size(375, 59)
        Me.Button_Preisvorschau.TabIndex = 515
        Me.Button_Preisvorschau.TabStop = False
        Me.Button_Preisvorschau.Text = "  Vorschau von online Freimeldungen und Preisen"
        Me.Button_Preisvorschau.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Preisvorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Preisvorschau.UseVisualStyleBackColor = False
        '
        'Button_OTA_HotelSearchRQ
        '
        Me.Button_OTA_HotelSearchRQ.BackColor = System.Drawing.Color.White
        Me.Button_OTA_HotelSearchRQ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OTA_HotelSearchRQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_OTA_HotelSearchRQ.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_OTA_HotelSearchRQ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OTA_HotelSearchRQ.Location = New System.Drawing.Point(528, 642)
        Me.Button_OTA_HotelSearchRQ.Name = "Button_OTA_HotelSearchRQ"
        Me.Button_OTA_HotelSearchRQ.Size = New System.Drawing.Size(200, 23)
        Me.Button_OTA_HotelSearchRQ.TabIndex = 488
        Me.Button_OTA_HotelSearchRQ.TabStop = False
        Me.Button_OTA_HotelSearchRQ.Text = "OTA_HotelSearchRQ"
        Me.Button_OTA_HotelSearchRQ.UseVisualStyleBackColor = False
        Me.Button_OTA_HotelSearchRQ.Visible = False
        '
        'Button_OTA_HotelAvailRQ
        '
        Me.Button_OTA_HotelAvailRQ.BackColor = System.Drawing.Color.White
        Me.Button_OTA_HotelAvailRQ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OTA_HotelAvailRQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_OTA_HotelAvailRQ.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_OTA_HotelAvailRQ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OTA_HotelAvailRQ.Location = New System.Drawing.Point(528, 617)
        Me.Button_OTA_HotelAvailRQ.Name = "Button_OTA_HotelAvailRQ"
        Me.Button_OTA_HotelAvailRQ.Size = New System.Drawing.Size(200, 23)
        Me.Button_OTA_HotelAvailRQ.TabIndex = 487
        Me.Button_OTA_HotelAvailRQ.TabStop = False
        Me.Button_OTA_HotelAvailRQ.Text = "OTA_HotelAvailRQ"
        Me.Button_OTA_HotelAvailRQ.UseVisualStyleBackColor = False
        Me.Button_OTA_HotelAvailRQ.Visible = False
        '
        'Button_OTA_CancelRQ
        '
        Me.Button_OTA_CancelRQ.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_OTA_CancelRQ.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OTA_CancelRQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_OTA_CancelRQ.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_OTA_CancelRQ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OTA_CancelRQ.Location = New System.Drawing.Point(528, 591)
        Me.Button_OTA_CancelRQ.Name = "Button_OTA_CancelRQ"
        Me.Button_OTA_CancelRQ.Size = New System.Drawing.Size(200, 23)
        Me.Button_OTA_CancelRQ.TabIndex = 491
        Me.Button_OTA_CancelRQ.TabStop = False
        Me.Button_OTA_CancelRQ.Text = "5 OTA_CancelRQ"
        Me.Button_OTA_CancelRQ.UseVisualStyleBackColor = False
        Me.Button_OTA_CancelRQ.Visible = False
        '
        'Panel_Webbuchung
        '
        Me.Panel_Webbuchung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Webbuchung.Controls.Add(Me.Button_CMBrowseraktualisieren)
        Me.Panel_Webbuchung.Controls.Add(Me.Panel_CMBrowser)
        Me.Panel_Webbuchung.Controls.Add(Me.Panel_HousekeepingApp)
        Me.Panel_Webbuchung.Location = New System.Drawing.Point(189, 103)
        Me.Panel_Webbuchung.Name = "Panel_Webbuchung"
        Me.Panel_Webbuchung.Size = New System.Drawing.Size(120, 694)
        Me.Panel_Webbuchung.TabIndex = 262
        Me.Panel_Webbuchung.Visible = False
        '
        'Button_CMBrowseraktualisieren
        '
        Me.Button_CMBrowseraktualisieren.BackColor = System.Drawing.Color.White
        Me.Button_CMBrowseraktualisieren.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_CMBrowseraktualisieren.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CMBrowseraktualisieren.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_CMBrowseraktualisieren.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_CMBrowseraktualisieren.Image = My.Resources.Resources.aktualisieren1
        Me.Button_CMBrowseraktualisieren.Location = New System.Drawing.Point(1199, 25)
        Me.Button_CMBrowseraktualisieren.Name = "Button_CMBrowseraktualisieren"
        Me.Button_CMBrowseraktualisieren.Size = New System.Drawing.Size(32, 26)
        Me.Button_CMBrowseraktualisieren.TabIndex = 398
        Me.Button_CMBrowseraktualisieren.UseVisualStyleBackColor = False
        '
        'Panel_CMBrowser
        '
        Me.Panel_CMBrowser.BackColor = System.Drawing.Color.White
        Me.Panel_CMBrowser.Controls.Add(Me.WebBrowser1)
        Me.Panel_CMBrowser.Location = New System.Drawing.Point(746, 26)
        Me.Panel_CMBrowser.Name = "Panel_CMBrowser"
        Me.Panel_CMBrowser.Size = New System.Drawing.Size(447, 638)
        Me.Panel_CMBrowser.TabIndex = 397
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(14, 11)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(339, 611)
        Me.WebBrowser1.TabIndex = 396
        '
        'Panel_HousekeepingApp
        '
        Me.Panel_HousekeepingApp.BackColor = System.Drawing.Color.White
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label_APPLizenzdauer)
        Me.Panel_HousekeepingApp.Controls.Add(Me.RadioButton_APP_IntervallManuell)
        Me.Panel_HousekeepingApp.Controls.Add(Me.PictureBox20)
        Me.Panel_HousekeepingApp.Controls.Add(Me.RadioButton_APP_IntervallEreignis)
        Me.Panel_HousekeepingApp.Controls.Add(Me.CheckBox_AppsVerwenden)
        Me.Panel_HousekeepingApp.Controls.Add(Me.RadioButton_APP_Intervall30)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label21)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label42)
        Me.Panel_HousekeepingApp.Controls.Add(Me.TextBox_AppsModulaktivierung)
        Me.Panel_HousekeepingApp.Controls.Add(Me.TextBox_AppsHotelbezeichnung)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label52)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Panel_APPZugang)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label31)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Panel_RundUmAPPRechte)
        Me.Panel_HousekeepingApp.Controls.Add(Me.TextBox_AppRechtePasswort)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label25)
        Me.Panel_HousekeepingApp.Controls.Add(Me.ComboBox_APPUser)
        Me.Panel_HousekeepingApp.Controls.Add(Me.TextBox_AppRechteName)
        Me.Panel_HousekeepingApp.Controls.Add(Me.PictureBox25)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label26)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label12)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Label28)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Button_APPRechteNeu)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Button_APPRechteSpeichern)
        Me.Panel_HousekeepingApp.Controls.Add(Me.Button_APPRechteLoeschen)
        Me.Panel_HousekeepingApp.Location = New System.Drawing.Point(20, 26)
        Me.Panel_HousekeepingApp.Name = "Panel_HousekeepingApp"
        Me.Panel_HousekeepingApp.Size = New System.Drawing.Size(702, 638)
        Me.Panel_HousekeepingApp.TabIndex = 262
        '
        'Label_APPLizenzdauer
        '
        Me.Label_APPLizenzdauer.AutoSize = True
        Me.Label_APPLizenzdauer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_APPLizenzdauer.ForeColor = System.Drawing.Color.Silver
        Me.Label_APPLizenzdauer.Location = New System.Drawing.Point(265, 81)
        Me.Label_APPLizenzdauer.Name = "Label_APPLizenzdauer"
        Me.Label_APPLizenzdauer.Size = New System.Drawing.Size(16, 13)
        Me.Label_APPLizenzdauer.TabIndex = 396
        Me.Label_APPLizenzdauer.Text = "..."
        '
        'RadioButton_APP_IntervallManuell
        '
        Me.RadioButton_APP_IntervallManuell.AutoSize = True
        Me.RadioButton_APP_IntervallManuell.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_APP_IntervallManuell.Location = New System.Drawing.Point(159, 491)
        Me.RadioButton_APP_IntervallManuell.Name = "RadioButton_APP_IntervallManuell"
        Me.RadioButton_APP_IntervallManuell.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton_APP_IntervallManuell.TabIndex = 395
        Me.RadioButton_APP_IntervallManuell.TabStop = True
        Me.RadioButton_APP_IntervallManuell.Text = "nur manuell"
        Me.RadioButton_APP_IntervallManuell.UseVisualStyleBackColor = True
        '
        'PictureBox20
        '
        Me.PictureBox20.Image = My.Resources.Resources.hcapp
        Me.PictureBox20.Location = New System.Drawing.Point(527, 20)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(150, 129)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox20.TabIndex = 368
        Me.PictureBox20.TabStop = False
        '
        'RadioButton_APP_IntervallEreignis
        '
        Me.RadioButton_APP_IntervallEreignis.AutoSize = True
        Me.RadioButton_APP_IntervallEreignis.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_APP_IntervallEreignis.Location = New System.Drawing.Point(159, 470)
        Me.RadioButton_APP_IntervallEreignis.Name = "RadioButton_APP_IntervallEreignis"
        Me.RadioButton_APP_IntervallEreignis.Size = New System.Drawing.Size(171, 17)
        Me.RadioButton_APP_IntervallEreignis.TabIndex = 394
        Me.RadioButton_APP_IntervallEreignis.TabStop = True
        Me.RadioButton_APP_IntervallEreignis.Text = "ereignisbezogen alle 60 Sek."
        Me.RadioButton_APP_IntervallEreignis.UseVisualStyleBackColor = True
        '
        'CheckBox_AppsVerwenden
        '
        Me.CheckBox_AppsVerwenden.AutoSize = True
        Me.CheckBox_AppsVerwenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_AppsVerwenden.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_AppsVerwenden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_AppsVerwenden.Location = New System.Drawing.Point(132, 104)
        Me.CheckBox_AppsVerwenden.Name = "CheckBox_AppsVerwenden"
        Me.CheckBox_AppsVerwenden.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox_AppsVerwenden.TabIndex = 392
        Me.CheckBox_AppsVerwenden.Text = "APPs verwenden"
        Me.CheckBox_AppsVerwenden.UseVisualStyleBackColor = True
        '
        'RadioButton_APP_Intervall30
        '
        Me.RadioButton_APP_Intervall30.AutoSize = True
        Me.RadioButton_APP_Intervall30.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadioButton_APP_Intervall30.Location = New System.Drawing.Point(159, 449)
        Me.RadioButton_APP_Intervall30.Name = "RadioButton_APP_Intervall30"
        Me.RadioButton_APP_Intervall30.Size = New System.Drawing.Size(105, 17)
        Me.RadioButton_APP_Intervall30.TabIndex = 393
        Me.RadioButton_APP_Intervall30.TabStop = True
        Me.RadioButton_APP_Intervall30.Text = "alle 30 Minuten"
        Me.RadioButton_APP_Intervall30.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(14, 81)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 13)
        Me.Label21.TabIndex = 369
        Me.Label21.Text = "Modulaktivierung:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(18, 451)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(131, 13)
        Me.Label42.TabIndex = 391
        Me.Label42.Text = "Aktualisierungsintervall:"
        '
        'TextBox_AppsModulaktivierung
        '
        Me.TextBox_AppsModulaktivierung.Location = New System.Drawing.Point(132, 78)
        Me.TextBox_AppsModulaktivierung.MaxLength = 14
        Me.TextBox_AppsModulaktivierung.Name = "TextBox_AppsModulaktivierung"
        Me.TextBox_AppsModulaktivierung.Size = New System.Drawing.Size(107, 20)
        Me.TextBox_AppsModulaktivierung.TabIndex = 390
        '
        'TextBox_AppsHotelbezeichnung
        '
        Me.TextBox_AppsHotelbezeichnung.Location = New System.Drawing.Point(159, 418)
        Me.TextBox_AppsHotelbezeichnung.MaxLength = 50
        Me.TextBox_AppsHotelbezeichnung.Name = "TextBox_AppsHotelbezeichnung"
        Me.TextBox_AppsHotelbezeichnung.Size = New System.Drawing.Size(518, 20)
        Me.TextBox_AppsHotelbezeichnung.TabIndex = 389
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(18, 421)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(105, 13)
        Me.Label52.TabIndex = 388
        Me.Label52.Text = "Hotelbezeichnung:"
        '
        'Panel_APPZugang
        '
        Me.Panel_APPZugang.Controls.Add(Me.Button_APPUpload)
        Me.Panel_APPZugang.Controls.Add(Me.Label_AppPasswort)
        Me.Panel_APPZugang.Controls.Add(Me.LinkLabel_AppPortal)
        Me.Panel_APPZugang.Controls.Add(Me.Label_AppLogin)
        Me.Panel_APPZugang.Controls.Add(Me.Label37)
        Me.Panel_APPZugang.Controls.Add(Me.Label36)
        Me.Panel_APPZugang.Controls.Add(Me.Label34)
        Me.Panel_APPZugang.Location = New System.Drawing.Point(21, 522)
        Me.Panel_APPZugang.Name = "Panel_APPZugang"
        Me.Panel_APPZugang.Size = New System.Drawing.Size(656, 90)
        Me.Panel_APPZugang.TabIndex = 387
        '
        'Button_APPUpload
        '
        Me.Button_APPUpload.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_APPUpload.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_APPUpload.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_APPUpload.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_APPUpload.ForeColor = System.Drawing.Color.White
        Me.Button_APPUpload.Location = New System.Drawing.Point(384, 18)
        Me.Button_APPUpload.Name = "Button_APPUpload"
        Me.Button_APPUpload.Size = New System.Drawing.Size(253, 53)
        Me.Button_APPUpload.TabIndex = 386
        Me.Button_APPUpload.Text = "neue App-Daten bereitstellen"
        Me.Button_APPUpload.UseVisualStyleBackColor = False
        '
        'Label_AppPasswort
        '
        Me.Label_AppPasswort.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_AppPasswort.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_AppPasswort.Location = New System.Drawing.Point(124, 33)
        Me.Label_AppPasswort.Name = "Label_AppPasswort"
        Me.Label_AppPasswort.Size = New System.Drawing.Size(244, 20)
        Me.Label_AppPasswort.TabIndex = 384
        Me.Label_AppPasswort.Text = "Passwörter bei den Benutzern vergeben"
        '
        'LinkLabel_AppPortal
        '
        Me.LinkLabel_AppPortal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_AppPortal.Location = New System.Drawing.Point(124, 58)
        Me.LinkLabel_AppPortal.Name = "LinkLabel_AppPortal"
        Me.LinkLabel_AppPortal.Size = New System.Drawing.Size(199, 21)
        Me.LinkLabel_AppPortal.TabIndex = 371
        Me.LinkLabel_AppPortal.TabStop = True
        Me.LinkLabel_AppPortal.Text = "https://www.app-portal.example/login"
        '
        'Label_AppLogin
        '
        Me.Label_AppLogin.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_AppLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_AppLogin.Location = New System.Drawing.Point(124, 12)
        Me.Label_AppLogin.Name = "Label_AppLogin"
        Me.Label_AppLogin.Size = New System.Drawing.Size(97, 20)
        Me.Label_AppLogin.TabIndex = 383
        Me.Label_AppLogin.Text = "111111"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(17, 35)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(97, 20)
        Me.Label37.TabIndex = 382
        Me.Label37.Text = "APP Passwort:"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(17, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(97, 20)
        Me.Label36.TabIndex = 381
        Me.Label36.Text = "APP Login:"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(17, 59)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(97, 20)
        Me.Label34.TabIndex = 380
        Me.Label34.Text = "APP Startseite:"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(16, 150)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(351, 20)
        Me.Label31.TabIndex = 379
        Me.Label31.Text = "Erstellen Sie Benutzer mit unterschiedlichen Rechten"
        '
        'Panel_RundUmAPPRechte
        '
        Me.Panel_RundUmAPPRechte.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmAPPRechte.Controls.Add(Me.ListView_AppRechte)
        Me.Panel_RundUmAPPRechte.Location = New System.Drawing.Point(19, 173)
        Me.Panel_RundUmAPPRechte.Name = "Panel_RundUmAPPRechte"
        Me.Panel_RundUmAPPRechte.Size = New System.Drawing.Size(658, 136)
        Me.Panel_RundUmAPPRechte.TabIndex = 378
        '
        'ListView_AppRechte
        '
        Me.ListView_AppRechte.BackColor = System.Drawing.Color.White
        Me.ListView_AppRechte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_AppRechte.FullRowSelect = True
        Me.ListView_AppRechte.GridLines = True
        Me.ListView_AppRechte.HideSelection = False
        Me.ListView_AppRechte.Location = New System.Drawing.Point(11, 5)
        Me.ListView_AppRechte.Name = "ListView_AppRechte"
        Me.ListView_AppRechte.ShowItemToolTips = True
        Me.ListView_AppRechte.Size = New System.Drawing.Size(244, 51)
        Me.ListView_AppRechte.TabIndex = 35
        Me.ListView_AppRechte.TabStop = False
        Me.ListView_AppRechte.UseCompatibleStateImageBehavior = False
        Me.ListView_AppRechte.View = System.Windows.Forms.View.Details
        '
        'TextBox_AppRechtePasswort
        '
        Me.TextBox_AppRechtePasswort.Location = New System.Drawing.Point(82, 342)
        Me.TextBox_AppRechtePasswort.Name = "TextBox_AppRechtePasswort"
        Me.TextBox_AppRechtePasswort.Size = New System.Drawing.Size(107, 20)
        Me.TextBox_AppRechtePasswort.TabIndex = 377
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(17, 345)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 13)
        Me.Label25.TabIndex = 376
        Me.Label25.Text = "Passwort:"
        '
        'ComboBox_APPUser
        '
        Me.ComboBox_APPUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_APPUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_APPUser.FormattingEnabled = True
        Me.ComboBox_APPUser.Items.AddRange(New Object() {"Housekeeping", "Manager"})
        Me.ComboBox_APPUser.Location = New System.Drawing.Point(284, 341)
        Me.ComboBox_APPUser.Name = "ComboBox_APPUser"
        Me.ComboBox_APPUser.Size = New System.Drawing.Size(103, 21)
        Me.ComboBox_APPUser.TabIndex = 373
        Me.ComboBox_APPUser.Text = "Manager"
        '
        'TextBox_AppRechteName
        '
        Me.TextBox_AppRechteName.Location = New System.Drawing.Point(82, 318)
        Me.TextBox_AppRechteName.Name = "TextBox_AppRechteName"
        Me.TextBox_AppRechteName.Size = New System.Drawing.Size(305, 20)
        Me.TextBox_AppRechteName.TabIndex = 375
        '
        'PictureBox25
        '
        Me.PictureBox25.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox25.Location = New System.Drawing.Point(19, 20)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox25.TabIndex = 291
        Me.PictureBox25.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(222, 343)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(45, 13)
        Me.Label26.TabIndex = 372
        Me.Label26.Text = "Rechte:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(41, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(430, 37)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Housekeeping App / Manager App"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(18, 319)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(39, 13)
        Me.Label28.TabIndex = 374
        Me.Label28.Text = "Name:"
        '
        'Button_APPRechteNeu
        '
        Me.Button_APPRechteNeu.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_APPRechteNeu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_APPRechteNeu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_APPRechteNeu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_APPRechteNeu.ForeColor = System.Drawing.Color.White
        Me.Button_APPRechteNeu.Location = New System.Drawing.Point(512, 336)
        Me.Button_APPRechteNeu.Name = "Button_APPRechteNeu"
        Me.Button_APPRechteNeu.Size = New System.Drawing.Size(43, 26)
        Me.Button_APPRechteNeu.TabIndex = 371
        Me.Button_APPRechteNeu.Text = "neu"
        Me.Button_APPRechteNeu.UseVisualStyleBackColor = False
        '
        'Button_APPRechteSpeichern
        '
        Me.Button_APPRechteSpeichern.BackColor = System.Drawing.Color.White
        Me.Button_APPRechteSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_APPRechteSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    End Sub

End Class
