Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten ist mit dem Code-Editor nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Label64)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Label65)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Button_BenutzerNeu)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Button_BenutzerLoeschen)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Button_BenutzerSpeichern)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.PictureBox5)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Panel_rundumBenutzer)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Label35)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.CheckBox_AnmeldungErforderlich)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Label30)
        Me.Panel_BenutzerUndRechte.Location = New System.Drawing.Point(20, 144)
        Me.Panel_BenutzerUndRechte.Name = "Panel_BenutzerUndRechte"
        Me.Panel_BenutzerUndRechte.Size = New System.Drawing.Size(618, 264)
        Me.Panel_BenutzerUndRechte.TabIndex = 261
        '
        'TextBox_BenutzerPasswort
        '
        Me.TextBox_BenutzerPasswort.Location = New System.Drawing.Point(93, 222)
        Me.TextBox_BenutzerPasswort.Name = "TextBox_BenutzerPasswort"
        Me.TextBox_BenutzerPasswort.Size = New System.Drawing.Size(114, 20)
        Me.TextBox_BenutzerPasswort.TabIndex = 302
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(19, 225)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(56, 13)
        Me.Label66.TabIndex = 301
        Me.Label66.Text = "Passwort:"
        '
        'ComboBox_BenutzerRechte
        '
        Me.ComboBox_BenutzerRechte.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_BenutzerRechte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_BenutzerRechte.FormattingEnabled = True
        Me.ComboBox_BenutzerRechte.Items.AddRange(New Object() {"Housekeeping", "Rezeption", "Administration"})
        Me.ComboBox_BenutzerRechte.Location = New System.Drawing.Point(296, 222)
        Me.ComboBox_BenutzerRechte.Name = "ComboBox_BenutzerRechte"
        Me.ComboBox_BenutzerRechte.Size = New System.Drawing.Size(114, 21)
        Me.ComboBox_BenutzerRechte.TabIndex = 298
        Me.ComboBox_BenutzerRechte.Text = "Administrator"
        '
        'TextBox_Benutzername
        '
        Me.TextBox_Benutzername.Location = New System.Drawing.Point(93, 198)
        Me.TextBox_Benutzername.Name = "TextBox_Benutzername"
        Me.TextBox_Benutzername.Size = New System.Drawing.Size(317, 20)
        Me.TextBox_Benutzername.TabIndex = 300
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label64.Location = New System.Drawing.Point(223, 225)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(45, 13)
        Me.Label64.TabIndex = 297
        Me.Label64.Text = "Rechte:"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label65.Location = New System.Drawing.Point(20, 199)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(39, 13)
        Me.Label65.TabIndex = 299
        Me.Label65.Text = "Name:"
        '
        'Button_BenutzerNeu
        '
        Me.Button_BenutzerNeu.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_BenutzerNeu.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_BenutzerNeu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_BenutzerNeu.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_BenutzerNeu.ForeColor = System.Drawing.Color.White
        Me.Button_BenutzerNeu.Location = New System.Drawing.Point(430, 217)
        Me.Button_BenutzerNeu.Name = "Button_BenutzerNeu"
        Me.Button_BenutzerNeu.Size = New System.Drawing.Size(43, 26)
        Me.Button_BenutzerNeu.TabIndex = 296
        Me.Button_BenutzerNeu.Text = "neu"
        Me.Button_BenutzerNeu.UseVisualStyleBackColor = False
        '
        'Button_BenutzerLoeschen
        '
        Me.Button_BenutzerLoeschen.BackColor = System.Drawing.Color.White
        Me.Button_BenutzerLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_BenutzerLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_BenutzerLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_BenutzerLoeschen.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_BenutzerLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Me.Button_BenutzerLoeschen.Location = New System.Drawing.Point(563, 217)
        Me.Button_BenutzerLoeschen.Name = "Button_BenutzerLoeschen"
        Me.Button_BenutzerLoeschen.Size = New System.Drawing.Size(32, 26)
        Me.Button_BenutzerLoeschen.TabIndex = 295
        Me.Button_BenutzerLoeschen.UseVisualStyleBackColor = False
        '
        'Button_BenutzerSpeichern
        '
        Me.Button_BenutzerSpeichern.BackColor = System.Drawing.Color.White
        Me.Button_BenutzerSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_BenutzerSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_BenutzerSpeichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_BenutzerSpeichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_BenutzerSpeichern.Location = New System.Drawing.Point(479, 217)
        Me.Button_BenutzerSpeichern.Name = "Button_BenutzerSpeichern"
        Me.Button_BenutzerSpeichern.Size = New System.Drawing.Size(79, 26)
        Me.Button_BenutzerSpeichern.TabIndex = 294
        Me.Button_BenutzerSpeichern.Text = "speichern"
        Me.Button_BenutzerSpeichern.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.User_schwarz
        Me.PictureBox5.Location = New System.Drawing.Point(20, 12)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(34, 28)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 293
        Me.PictureBox5.TabStop = False
        '
        'Panel_rundumBenutzer
        '
        Me.Panel_rundumBenutzer.BackColor = System.Drawing.Color.White
        Me.Panel_rundumBenutzer.Controls.Add(Me.ListView_Benutzer)
        Me.Panel_rundumBenutzer.Location = New System.Drawing.Point(19, 71)
        Me.Panel_rundumBenutzer.Name = "Panel_rundumBenutzer"
        Me.Panel_rundumBenutzer.Size = New System.Drawing.Size(576, 113)
        Me.Panel_rundumBenutzer.TabIndex = 84
        '
        'ListView_Benutzer
        '
        Me.ListView_Benutzer.BackColor = System.Drawing.Color.White
        Me.ListView_Benutzer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Benutzer.FullRowSelect = True
        Me.ListView_Benutzer.GridLines = True
        Me.ListView_Benutzer.HideSelection = False
        Me.ListView_Benutzer.Location = New System.Drawing.Point(11, 5)
        Me.ListView_Benutzer.Name = "ListView_Benutzer"
        Me.ListView_Benutzer.ShowItemToolTips = True
        Me.ListView_Benutzer.Size = New System.Drawing.Size(244, 51)
        Me.ListView_Benutzer.TabIndex = 35
        Me.ListView_Benutzer.TabStop = False
        Me.ListView_Benutzer.UseCompatibleStateImageBehavior = False
        Me.ListView_Benutzer.View = System.Windows.Forms.View.Details
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(16, 45)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(316, 20)
        Me.Label35.TabIndex = 83
        Me.Label35.Text = "Erstellen Sie Benutzer mit unterschiedlichen Rechten"
        '
        'CheckBox_AnmeldungErforderlich
        '
        Me.CheckBox_AnmeldungErforderlich.AutoSize = True
        Me.CheckBox_AnmeldungErforderlich.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_AnmeldungErforderlich.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_AnmeldungErforderlich.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_AnmeldungErforderlich.Location = New System.Drawing.Point(352, 40)
        Me.CheckBox_AnmeldungErforderlich.Name = "CheckBox_AnmeldungErforderlich"
        Me.CheckBox_AnmeldungErforderlich.Size = New System.Drawing.Size(243, 17)
        Me.CheckBox_AnmeldungErforderlich.TabIndex = 82
        Me.CheckBox_AnmeldungErforderlich.Text = "Anmeldung bei Programmstart erforderlich"
        Me.CheckBox_AnmeldungErforderlich.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(57, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(259, 37)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Benutzer und Rechte"
        '
        'Panel_Restaurantschnittstelle
        '
        Me.Panel_Restaurantschnittstelle.BackColor = System.Drawing.Color.White
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.CheckBox_RestaurantDurchlaeufer)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.Button_RestaurantKassenPfadLoeschen)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.CheckBox_RestaurantleistungenZusatzoptionen)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.PictureBox3)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.Label1)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.Button_RestaurantKassenPfadAendern)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.TextBox_RestaurantKassenPfad)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.Label7)
        Me.Panel_Restaurantschnittstelle.Controls.Add(Me.Label8)
        Me.Panel_Restaurantschnittstelle.Location = New System.Drawing.Point(656, 17)
        Me.Panel_Restaurantschnittstelle.Name = "Panel_Restaurantschnittstelle"
        Me.Panel_Restaurantschnittstelle.Size = New System.Drawing.Size(588, 188)
        Me.Panel_Restaurantschnittstelle.TabIndex = 260
        '
        'CheckBox_RestaurantDurchlaeufer
        '
        Me.CheckBox_RestaurantDurchlaeufer.AutoSize = True
        Me.CheckBox_RestaurantDurchlaeufer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_RestaurantDurchlaeufer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_RestaurantDurchlaeufer.Location = New System.Drawing.Point(18, 146)
        Me.CheckBox_RestaurantDurchlaeufer.Name = "CheckBox_RestaurantDurchlaeufer"
        Me.CheckBox_RestaurantDurchlaeufer.Size = New System.Drawing.Size(346, 17)
        Me.CheckBox_RestaurantDurchlaeufer.TabIndex = 458
        Me.CheckBox_RestaurantDurchlaeufer.Text = "Restaurantkonsumation als Durchläufer mit 0% Steuer buchen"
        Me.CheckBox_RestaurantDurchlaeufer.UseVisualStyleBackColor = True
        '
        'Button_RestaurantKassenPfadLoeschen
        '
        Me.Button_RestaurantKassenPfadLoeschen.BackColor = System.Drawing.Color.White
        Me.Button_RestaurantKassenPfadLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_RestaurantKassenPfadLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RestaurantKassenPfadLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RestaurantKassenPfadLoeschen.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_RestaurantKassenPfadLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Me.Button_RestaurantKassenPfadLoeschen.Location = New System.Drawing.Point(532, 69)
        Me.Button_RestaurantKassenPfadLoeschen.Name = "Button_RestaurantKassenPfadLoeschen"
        Me.Button_RestaurantKassenPfadLoeschen.Size = New System.Drawing.Size(32, 26)
        Me.Button_RestaurantKassenPfadLoeschen.TabIndex = 457
        Me.Button_RestaurantKassenPfadLoeschen.UseVisualStyleBackColor = False
        '
        'CheckBox_RestaurantleistungenZusatzoptionen
        '
        Me.CheckBox_RestaurantleistungenZusatzoptionen.AutoSize = True
        Me.CheckBox_RestaurantleistungenZusatzoptionen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_RestaurantleistungenZusatzoptionen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_RestaurantleistungenZusatzoptionen.Location = New System.Drawing.Point(18, 118)
        Me.CheckBox_RestaurantleistungenZusatzoptionen.Name = "CheckBox_RestaurantleistungenZusatzoptionen"
        Me.CheckBox_RestaurantleistungenZusatzoptionen.Size = New System.Drawing.Size(425, 17)
        Me.CheckBox_RestaurantleistungenZusatzoptionen.TabIndex = 456
        Me.CheckBox_RestaurantleistungenZusatzoptionen.Text = "Zusatzinfos pro Position anführen (Restaurantrechnungsnummer und Datum)"
        Me.CheckBox_RestaurantleistungenZusatzoptionen.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.RestaurantGloche
        Me.PictureBox3.Location = New System.Drawing.Point(18, 10)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(44, 30)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 291
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(71, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Restaurantkasse"
        '
        'Button_RestaurantKassenPfadAendern
        '
        Me.Button_RestaurantKassenPfadAendern.BackColor = System.Drawing.Color.White
        Me.Button_RestaurantKassenPfadAendern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RestaurantKassenPfadAendern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RestaurantKassenPfadAendern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RestaurantKassenPfadAendern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RestaurantKassenPfadAendern.Location = New System.Drawing.Point(426, 69)
        Me.Button_RestaurantKassenPfadAendern.Name = "Button_RestaurantKassenPfadAendern"
        Me.Button_RestaurantKassenPfadAendern.Size = New System.Drawing.Size(102, 26)
        Me.Button_RestaurantKassenPfadAendern.TabIndex = 283
        Me.Button_RestaurantKassenPfadAendern.Text = "Pfad ändern"
        Me.Button_RestaurantKassenPfadAendern.UseVisualStyleBackColor = False
        '
        'TextBox_RestaurantKassenPfad
        '
        Me.TextBox_RestaurantKassenPfad.Location = New System.Drawing.Point(159, 72)
        Me.TextBox_RestaurantKassenPfad.Name = "TextBox_RestaurantKassenPfad"
        Me.TextBox_RestaurantKassenPfad.Size = New System.Drawing.Size(260, 20)
        Me.TextBox_RestaurantKassenPfad.TabIndex = 75
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(16, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(133, 13)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Synchronisationsordner:"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(16, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(470, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Geben Sie hier den Synchronisationsordner für Ihre Restaurantkasse an:"
        '
        'Panel_Lizenzierung
        '
        Me.Panel_Lizenzierung.BackColor = System.Drawing.Color.White
        Me.Panel_Lizenzierung.Controls.Add(Me.Panel_Lizenzmodul)
        Me.Panel_Lizenzierung.Controls.Add(Me.Label183)
        Me.Panel_Lizenzierung.Controls.Add(Me.Lbl_SN_Titel)
        Me.Panel_Lizenzierung.Controls.Add(Me.lbl_SNVersionsnummer)
        Me.Panel_Lizenzierung.Controls.Add(Me.btn_Lizenzverlaengern)
        Me.Panel_Lizenzierung.Controls.Add(Me.Label192)
        Me.Panel_Lizenzierung.Controls.Add(Me.lbl_SNGueltigkeitsdauer)
        Me.Panel_Lizenzierung.Controls.Add(Me.Label190)
        Me.Panel_Lizenzierung.Controls.Add(Me.lbl_SNSN)
        Me.Panel_Lizenzierung.Controls.Add(Me.Label143)
        Me.Panel_Lizenzierung.Controls.Add(Me.btn_LizenzAktivieren)
        Me.Panel_Lizenzierung.Controls.Add(Me.btn_Demoverwenden)
        Me.Panel_Lizenzierung.Controls.Add(Me.TextBox_SNTeil3)
        Me.Panel_Lizenzierung.Controls.Add(Me.TextBox_SNTeil2)
        Me.Panel_Lizenzierung.Controls.Add(Me.TextBox_SNTeil1)
        Me.Panel_Lizenzierung.Controls.Add(Me.PictureBox11)
        Me.Panel_Lizenzierung.Location = New System.Drawing.Point(20, 425)
        Me.Panel_Lizenzierung.Name = "Panel_Lizenzierung"
        Me.Panel_Lizenzierung.Size = New System.Drawing.Size(1224, 232)
        Me.Panel_Lizenzierung.TabIndex = 260
        '
        'Panel_Lizenzmodul
        '
        Me.Panel_Lizenzmodul.Controls.Add(Me.Label_LizenzModulNichtGefunden)
        Me.Panel_Lizenzmodul.Controls.Add(Me.PictureBox1)
        Me.Panel_Lizenzmodul.Controls.Add(Me.Label_ModulGesteckt)
        Me.Panel_Lizenzmodul.Controls.Add(Me.Label11)
        Me.Panel_Lizenzmodul.Controls.Add(Me.Label10)
        Me.Panel_Lizenzmodul.Controls.Add(Me.lbl_DongleNummer)
        Me.Panel_Lizenzmodul.Location = New System.Drawing.Point(968, 23)
        Me.Panel_Lizenzmodul.Name = "Panel_Lizenzmodul"
        Me.Panel_Lizenzmodul.Size = New System.Drawing.Size(232, 187)
        Me.Panel_Lizenzmodul.TabIndex = 381
        '
        'Label_LizenzModulNichtGefunden
        '
        Me.Label_LizenzModulNichtGefunden.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_LizenzModulNichtGefunden.ForeColor = System.Drawing.Color.Red
        Me.Label_LizenzModulNichtGefunden.Location = New System.Drawing.Point(11, 141)
        Me.Label_LizenzModulNichtGefunden.Name = "Label_LizenzModulNichtGefunden"
        Me.Label_LizenzModulNichtGefunden.Size = New System.Drawing.Size(218, 36)
        Me.Label_LizenzModulNichtGefunden.TabIndex = 384
        Me.Label_LizenzModulNichtGefunden.Text = "Stecken Sie das Lizenzmodul erneut an und klicken auf ""Lizenz aktivieren""."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.dongleUSBEinstecken
        Me.PictureBox1.Location = New System.Drawing.Point(14, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(108, 77)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 383
        Me.PictureBox1.TabStop = False
        '
        'Label_ModulGesteckt
        '
        Me.Label_ModulGesteckt.AutoSize = True
        Me.Label_ModulGesteckt.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_ModulGesteckt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_ModulGesteckt.Location = New System.Drawing.Point(145, 97)
        Me.Label_ModulGesteckt.Name = "Label_ModulGesteckt"
        Me.Label_ModulGesteckt.Size = New System.Drawing.Size(30, 13)
        Me.Label_ModulGesteckt.TabIndex = 382
        Me.Label_ModulGesteckt.Text = "nein"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(11, 115)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(91, 13)
        Me.Label11.TabIndex = 381
        Me.Label11.Text = "Lizenzmodul SN:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(11, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 13)
        Me.Label10.TabIndex = 380
        Me.Label10.Text = "Lizenzmodul gefunden:"
        '
        'lbl_DongleNummer
        '
        Me.lbl_DongleNummer.AutoSize = True
        Me.lbl_DongleNummer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_DongleNummer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_DongleNummer.Location = New System.Drawing.Point(145, 115)
        Me.lbl_DongleNummer.Name = "lbl_DongleNummer"
        Me.lbl_DongleNummer.Size = New System.Drawing.Size(67, 13)
        Me.lbl_DongleNummer.TabIndex = 363
        Me.lbl_DongleNummer.Text = "0000000000"
        '
        'Label183
        '
        Me.Label183.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label183.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label183.Location = New System.Drawing.Point(20, 54)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(585, 19)
        Me.Label183.TabIndex = 362
        Me.Label183.Text = "USB-Lizenzmodul anstecken und Seriennummer rechts eingeben"
        '
        'Lbl_SN_Titel
        '
        Me.Lbl_SN_Titel.AutoSize = True
        Me.Lbl_SN_Titel.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_SN_Titel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lbl_SN_Titel.Location = New System.Drawing.Point(16, 12)
        Me.Lbl_SN_Titel.Name = "Lbl_SN_Titel"
        Me.Lbl_SN_Titel.Size = New System.Drawing.Size(329, 37)
        Me.Lbl_SN_Titel.TabIndex = 378
        Me.Lbl_SN_Titel.Text = "Lizenzstatus: Demoversion"
        '
        'lbl_SNVersionsnummer
        '
        Me.lbl_SNVersionsnummer.AutoSize = True
        Me.lbl_SNVersionsnummer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_SNVersionsnummer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SNVersionsnummer.Location = New System.Drawing.Point(163, 140)
        Me.lbl_SNVersionsnummer.Name = "lbl_SNVersionsnummer"
        Me.lbl_SNVersionsnummer.Size = New System.Drawing.Size(342, 13)
        Me.lbl_SNVersionsnummer.TabIndex = 375
        Me.lbl_SNVersionsnummer.Text = "SH2 07.02.2019 (Update erforderlich bis spätestens 30. April 2019)"
        '
        'btn_Lizenzverlaengern
        '
        Me.btn_Lizenzverlaengern.BackColor = System.Drawing.Color.White
        Me.btn_Lizenzverlaengern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Lizenzverlaengern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Lizenzverlaengern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Lizenzverlaengern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Lizenzverlaengern.Location = New System.Drawing.Point(20, 185)
        Me.btn_Lizenzverlaengern.Name = "btn_Lizenzverlaengern"
        Me.btn_Lizenzverlaengern.Size = New System.Drawing.Size(180, 26)
        Me.btn_Lizenzverlaengern.TabIndex = 377
        Me.btn_Lizenzverlaengern.Text = "Lizenz verlängern"
        Me.btn_Lizenzverlaengern.UseVisualStyleBackColor = False
        '
        'Label192
        '
        Me.Label192.AutoSize = True
        Me.Label192.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label192.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label192.Location = New System.Drawing.Point(20, 140)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(95, 13)
        Me.Label192.TabIndex = 374
        Me.Label192.Text = "Versionsnummer:"
        '
        'lbl_SNGueltigkeitsdauer
        '
        Me.lbl_SNGueltigkeitsdauer.AutoSize = True
        Me.lbl_SNGueltigkeitsdauer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_SNGueltigkeitsdauer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SNGueltigkeitsdauer.Location = New System.Drawing.Point(163, 115)
        Me.lbl_SNGueltigkeitsdauer.Name = "lbl_SNGueltigkeitsdauer"
        Me.lbl_SNGueltigkeitsdauer.Size = New System.Drawing.Size(64, 13)
        Me.lbl_SNGueltigkeitsdauer.TabIndex = 373
        Me.lbl_SNGueltigkeitsdauer.Text = "unbekannt"
        '
        'Label190
        '
        Me.Label190.AutoSize = True
        Me.Label190.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label190.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label190.Location = New System.Drawing.Point(20, 115)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(130, 13)
        Me.Label190.TabIndex = 372
        Me.Label190.Text = "Lizenz Gültigkeitsdauer:"
        '
        'lbl_SNSN
        '
        Me.lbl_SNSN.AutoSize = True
        Me.lbl_SNSN.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl_SNSN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_SNSN.Location = New System.Drawing.Point(163, 88)
        Me.lbl_SNSN.Name = "lbl_SNSN"
        Me.lbl_SNSN.Size = New System.Drawing.Size(117, 13)
        Me.lbl_SNSN.TabIndex = 369
        Me.lbl_SNSN.Text = "11111-1111111111-11"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label143.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label143.Location = New System.Drawing.Point(20, 88)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(139, 13)
        Me.Label143.TabIndex = 368
        Me.Label143.Text = "Programm Seriennummer:"
        '
        'btn_LizenzAktivieren
        '
        Me.btn_LizenzAktivieren.BackColor = System.Drawing.Color.LimeGreen
        Me.btn_LizenzAktivieren.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_LizenzAktivieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LizenzAktivieren.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_LizenzAktivieren.ForeColor = System.Drawing.Color.White
        Me.btn_LizenzAktivieren.Location = New System.Drawing.Point(206, 185)
        Me.btn_LizenzAktivieren.Name = "btn_LizenzAktivieren"
        Me.btn_LizenzAktivieren.Size = New System.Drawing.Size(180, 26)
        Me.btn_LizenzAktivieren.TabIndex = 366
        Me.btn_LizenzAktivieren.Text = "Lizenz aktivieren"
        Me.btn_LizenzAktivieren.UseVisualStyleBackColor = False
        '
        'btn_Demoverwenden
        '
        Me.btn_Demoverwenden.BackColor = System.Drawing.Color.White
        Me.btn_Demoverwenden.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Demoverwenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Demoverwenden.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Demoverwenden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_Demoverwenden.Location = New System.Drawing.Point(392, 185)
        Me.btn_Demoverwenden.Name = "btn_Demoverwenden"
        Me.btn_Demoverwenden.Size = New System.Drawing.Size(203, 26)
        Me.btn_Demoverwenden.TabIndex = 364
        Me.btn_Demoverwenden.Text = "Als Demoversion verwenden"
        Me.btn_Demoverwenden.UseVisualStyleBackColor = False
        '
        'TextBox_SNTeil3
        '
        Me.TextBox_SNTeil3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_SNTeil3.Location = New System.Drawing.Point(861, 45)
        Me.TextBox_SNTeil3.MaxLength = 2
        Me.TextBox_SNTeil3.Name = "TextBox_SNTeil3"
        Me.TextBox_SNTeil3.Size = New System.Drawing.Size(29, 26)
        Me.TextBox_SNTeil3.TabIndex = 361
        Me.TextBox_SNTeil3.Text = "00"
        Me.TextBox_SNTeil3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_SNTeil2
        '
        Me.TextBox_SNTeil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_SNTeil2.Location = New System.Drawing.Point(756, 45)
        Me.TextBox_SNTeil2.MaxLength = 8
        Me.TextBox_SNTeil2.Name = "TextBox_SNTeil2"
        Me.TextBox_SNTeil2.Size = New System.Drawing.Size(96, 26)
        Me.TextBox_SNTeil2.TabIndex = 360
        Me.TextBox_SNTeil2.Text = "00000000"
        Me.TextBox_SNTeil2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_SNTeil1
        '
        Me.TextBox_SNTeil1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_SNTeil1.Location = New System.Drawing.Point(686, 45)
        Me.TextBox_SNTeil1.MaxLength = 5
        Me.TextBox_SNTeil1.Name = "TextBox_SNTeil1"
        Me.TextBox_SNTeil1.Size = New System.Drawing.Size(61, 26)
        Me.TextBox_SNTeil1.TabIndex = 359
        Me.TextBox_SNTeil1.Text = "99999"
        Me.TextBox_SNTeil1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = My.Resources.Resources.SH2Lizenzkarte
        Me.PictureBox11.Location = New System.Drawing.Point(636, 20)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(300, 191)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 379
        Me.PictureBox11.TabStop = False
        '
        'Panel_Datenpfad
        '
        Me.Panel_Datenpfad.BackColor = System.Drawing.Color.White
        Me.Panel_Datenpfad.Controls.Add(Me.PictureBox2)
        Me.Panel_Datenpfad.Controls.Add(Me.Label85)
        Me.Panel_Datenpfad.Controls.Add(Me.btn_NetzwerkpfadAendern)
        Me.Panel_Datenpfad.Controls.Add(Me.TextBox_NetzwerkPfad)
        Me.Panel_Datenpfad.Controls.Add(Me.Label49)
        Me.Panel_Datenpfad.Controls.Add(Me.Label88)
        Me.Panel_Datenpfad.Location = New System.Drawing.Point(20, 17)
        Me.Panel_Datenpfad.Name = "Panel_Datenpfad"
        Me.Panel_Datenpfad.Size = New System.Drawing.Size(618, 109)
        Me.Panel_Datenpfad.TabIndex = 259
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.floppyicon16
        Me.PictureBox2.Location = New System.Drawing.Point(19, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 292
        Me.PictureBox2.TabStop = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(41, 6)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(142, 37)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "Datenpfad"
        '
        'btn_NetzwerkpfadAendern
        '
        Me.btn_NetzwerkpfadAendern.BackColor = System.Drawing.Color.White
        Me.btn_NetzwerkpfadAendern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_NetzwerkpfadAendern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_NetzwerkpfadAendern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_NetzwerkpfadAendern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_NetzwerkpfadAendern.Location = New System.Drawing.Point(465, 68)
        Me.btn_NetzwerkpfadAendern.Name = "btn_NetzwerkpfadAendern"
        Me.btn_NetzwerkpfadAendern.Size = New System.Drawing.Size(130, 26)
        Me.btn_NetzwerkpfadAendern.TabIndex = 283
        Me.btn_NetzwerkpfadAendern.Text = "Pfad ändern"
        Me.btn_NetzwerkpfadAendern.UseVisualStyleBackColor = False
        '
        'TextBox_NetzwerkPfad
        '
        Me.TextBox_NetzwerkPfad.Location = New System.Drawing.Point(86, 72)
        Me.TextBox_NetzwerkPfad.Name = "TextBox_NetzwerkPfad"
        Me.TextBox_NetzwerkPfad.Size = New System.Drawing.Size(371, 20)
        Me.TextBox_NetzwerkPfad.TabIndex = 75
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(16, 75)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(65, 13)
        Me.Label49.TabIndex = 74
        Me.Label49.Text = "Datenpfad:"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label88.Location = New System.Drawing.Point(16, 47)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(589, 20)
        Me.Label88.TabIndex = 15
        Me.Label88.Text = "Geben Sie den Datenpfad im Netzwerkverbund hier an (Lokal immer c:/Simply Hotel 2" &
            ")"
        '
        'Panel_FunktionX
        '
        Me.Panel_FunktionX.BackColor = System.Drawing.Color.White
        Me.Panel_FunktionX.Controls.Add(Me.ComboBox_OrtsTaxeBezeichnung)
        Me.Panel_FunktionX.Controls.Add(Me.Label9)
        Me.Panel_FunktionX.Controls.Add(Me.CheckBox_KurtaxeNull)
        Me.Panel_FunktionX.Controls.Add(Me.TextBox_KurtaxePreis)
        Me.Panel_FunktionX.Controls.Add(Me.Label67)
        Me.Panel_FunktionX.Controls.Add(Me.CheckBox_Kurtaxeautomatisch)
        Me.Panel_FunktionX.Controls.Add(Me.Label22)
        Me.Panel_FunktionX.Location = New System.Drawing.Point(20, 228)
        Me.Panel_FunktionX.Name = "Panel_FunktionX"
        Me.Panel_FunktionX.Size = New System.Drawing.Size(682, 182)
        Me.Panel_FunktionX.TabIndex = 262
        '
        'ComboBox_OrtsTaxeBezeichnung
        '
        Me.ComboBox_OrtsTaxeBezeichnung.FormattingEnabled = True
        Me.ComboBox_OrtsTaxeBezeichnung.Items.AddRange(New Object() {"Tourismusabgabe", "Ortstaxe", "Kurtaxe"})
        Me.ComboBox_OrtsTaxeBezeichnung.Location = New System.Drawing.Point(106, 87)
        Me.ComboBox_OrtsTaxeBezeichnung.Name = "ComboBox_OrtsTaxeBezeichnung"
        Me.ComboBox_OrtsTaxeBezeichnung.Size = New System.Drawing.Size(178, 21)
        Me.ComboBox_OrtsTaxeBezeichnung.TabIndex = 379
        Me.ComboBox_OrtsTaxeBezeichnung.Text = "Tourismusabgabe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(16, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 306
        Me.Label9.Text = "Bezeichnung:"
        '
        'CheckBox_KurtaxeNull
        '
        Me.CheckBox_KurtaxeNull.AutoSize = True
        Me.CheckBox_KurtaxeNull.Checked = True
        Me.CheckBox_KurtaxeNull.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_KurtaxeNull.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_KurtaxeNull.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_KurtaxeNull.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_KurtaxeNull.Location = New System.Drawing.Point(19, 142)
        Me.CheckBox_KurtaxeNull.Name = "CheckBox_KurtaxeNull"
        Me.CheckBox_KurtaxeNull.Size = New System.Drawing.Size(335, 17)
        Me.CheckBox_KurtaxeNull.TabIndex = 305
        Me.CheckBox_KurtaxeNull.Text = "mit 0,00 auf Rechnung ausweisen (im Zimmerpreis enthalten)"
        Me.CheckBox_KurtaxeNull.UseVisualStyleBackColor = True
        '
        'TextBox_KurtaxePreis
        '
        Me.TextBox_KurtaxePreis.Location = New System.Drawing.Point(106, 61)
        Me.TextBox_KurtaxePreis.Name = "TextBox_KurtaxePreis"
        Me.TextBox_KurtaxePreis.Size = New System.Drawing.Size(93, 20)
        Me.TextBox_KurtaxePreis.TabIndex = 304
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label67.Location = New System.Drawing.Point(16, 61)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(37, 13)
        Me.Label67.TabIndex = 303
        Me.Label67.Text = "Preis: "
        '
        'CheckBox_Kurtaxeautomatisch
        '
        Me.CheckBox_Kurtaxeautomatisch.AutoSize = True
        Me.CheckBox_Kurtaxeautomatisch.Checked = True
        Me.CheckBox_Kurtaxeautomatisch.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Kurtaxeautomatisch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Kurtaxeautomatisch.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_Kurtaxeautomatisch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Kurtaxeautomatisch.Location = New System.Drawing.Point(19, 119)
        Me.CheckBox_Kurtaxeautomatisch.Name = "CheckBox_Kurtaxeautomatisch"
        Me.CheckBox_Kurtaxeautomatisch.Size = New System.Drawing.Size(319, 17)
        Me.CheckBox_Kurtaxeautomatisch.TabIndex = 18
        Me.CheckBox_Kurtaxeautomatisch.Text = "Tourismusabgabe bei Preisen aus Kategorien automatisch"
        Me.CheckBox_Kurtaxeautomatisch.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(12, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(462, 37)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "Tourismusabgabe / Ortstaxe / Kurtaxe"
        '
        'ComboBox_KatPreiseGeltenPro
        '
        Me.ComboBox_KatPreiseGeltenPro.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_KatPreiseGeltenPro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_KatPreiseGeltenPro.FormattingEnabled = True
        Me.ComboBox_KatPreiseGeltenPro.Items.AddRange(New Object() {"pro Zimmer", "pro Person"})
        Me.ComboBox_KatPreiseGeltenPro.Location = New System.Drawing.Point(119, 566)
        Me.ComboBox_KatPreiseGeltenPro.Name = "ComboBox_KatPreiseGeltenPro"
        Me.ComboBox_KatPreiseGeltenPro.Size = New System.Drawing.Size(86, 21)
        Me.ComboBox_KatPreiseGeltenPro.TabIndex = 86
        Me.ComboBox_KatPreiseGeltenPro.Text = "pro Zimmer"
        '
        'Textbox_Kategorienbezeichnung
        '
        Me.Textbox_Kategorienbezeichnung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Textbox_Kategorienbezeichnung.Location = New System.Drawing.Point(119, 543)
        Me.Textbox_Kategorienbezeichnung.Name = "Textbox_Kategorienbezeichnung"
        Me.Textbox_Kategorienbezeichnung.Size = New System.Drawing.Size(229, 20)
        Me.Textbox_Kategorienbezeichnung.TabIndex = 89
        '
        'Btn_Kategoriespeichern
        '
        Me.Btn_Kategoriespeichern.BackColor = System.Drawing.Color.LimeGreen
        Me.Btn_Kategoriespeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Btn_Kategoriespeichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Kategoriespeichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Kategoriespeichern.ForeColor = System.Drawing.Color.White
        Me.Btn_Kategoriespeichern.Location = New System.Drawing.Point(366, 543)
        Me.Btn_Kategoriespeichern.Name = "Btn_Kategoriespeichern"
        Me.Btn_Kategoriespeichern.Size = New System.Drawing.Size(153, 26)
        Me.Btn_Kategoriespeichern.TabIndex = 88
        Me.Btn_Kategoriespeichern.Text = "Kategorie speichern"
        Me.Btn_Kategoriespeichern.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(17, 544)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(76, 13)
        Me.Label29.TabIndex = 87
        Me.Label29.Text = "Bezeichnung:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(16, 569)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 13)
        Me.Label32.TabIndex = 85
        Me.Label32.Text = "Preise gelten:"
        '
        'Panel_Kategorien
        '
        Me.Panel_Kategorien.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Kategorien.Controls.Add(Me.Panel_KategorienPreise)
        Me.Panel_Kategorien.Controls.Add(Me.Panel_KategorienListe)
        Me.Panel_Kategorien.Location = New System.Drawing.Point(1302, 9)
        Me.Panel_Kategorien.Name = "Panel_Kategorien"
        Me.Panel_Kategorien.Size = New System.Drawing.Size(1118, 688)
        Me.Panel_Kategorien.TabIndex = 76
        Me.Panel_Kategorien.Visible = False
        '
        'Panel_KategorienPreise
        '
        Me.Panel_KategorienPreise.BackColor = System.Drawing.Color.White
        Me.Panel_KategorienPreise.Controls.Add(Me.Button_Kategorienspiegel)
        Me.Panel_KategorienPreise.Controls.Add(Me.TextBox_SaisonBezeichnung)
        Me.Panel_KategorienPreise.Controls.Add(Me.Label46)
        Me.Panel_KategorienPreise.Controls.Add(Me.TextBox_SaisonPreis)
        Me.Panel_KategorienPreise.Controls.Add(Me.Label41)
        Me.Panel_KategorienPreise.Controls.Add(Me.Button_SaisonLoeschen)
        Me.Panel_KategorienPreise.Controls.Add(Me.Label38)
        Me.Panel_KategorienPreise.Controls.Add(Me.MonthCalendarSaisonBis)
        Me.Panel_KategorienPreise.Controls.Add(Me.MonthCalendarSaisonVon)
        Me.Panel_KategorienPreise.Controls.Add(Me.Panel_RundUmKategorienPreise)
        Me.Panel_KategorienPreise.Controls.Add(Me.Button_NeueSaison)
        Me.Panel_KategorienPreise.Controls.Add(Me.PictureBox8)
        Me.Panel_KategorienPreise.Controls.Add(Me.Label_SaisonPreistitel)
        Me.Panel_KategorienPreise.Controls.Add(Me.Label_SaisonPreiseSubtitel)
        Me.Panel_KategorienPreise.Controls.Add(Me.Label40)
        Me.Panel_KategorienPreise.Controls.Add(Me.Button_Saisonspeichern)
        Me.Panel_KategorienPreise.Location = New System.Drawing.Point(567, 20)
        Me.Panel_KategorienPreise.Name = "Panel_KategorienPreise"
        Me.Panel_KategorienPreise.Size = New System.Drawing.Size(677, 631)
        Me.Panel_KategorienPreise.TabIndex = 262
        '
        'Button_Kategorienspiegel
        '
        Me.Button_Kategorienspiegel.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Kategorienspiegel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Kategorienspiegel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Kategorienspiegel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Kategorienspiegel.ForeColor = System.Drawing.Color.White
        Me.Button_Kategorienspiegel.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.Button_Kategorienspiegel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Kategorienspiegel.Location = New System.Drawing.Point(523, 17)
        Me.Button_Kategorienspiegel.Name = "Button_Kategorienspiegel"
        Me.Button_Kategorienspiegel.Size = New System.Drawing.Size(135, 26)
        Me.Button_Kategorienspiegel.TabIndex = 302
        Me.Button_Kategorienspiegel.Text = "Kategorienspiegel"
        Me.Button_Kategorienspiegel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Kategorienspiegel.UseVisualStyleBackColor = False
        '
        'TextBox_SaisonBezeichnung
        '
        Me.TextBox_SaisonBezeichnung.Location = New System.Drawing.Point(192, 370)
        Me.TextBox_SaisonBezeichnung.Name = "TextBox_SaisonBezeichnung"
        Me.TextBox_SaisonBezeichnung.Size = New System.Drawing.Size(466, 20)
        Me.TextBox_SaisonBezeichnung.TabIndex = 301
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(16, 373)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(140, 13)
        Me.Label46.TabIndex = 300
        Me.Label46.Text = "Bezeichnung (z.B. Ostern):"
        '
        'TextBox_SaisonPreis
        '
        Me.TextBox_SaisonPreis.Location = New System.Drawing.Point(192, 396)
        Me.TextBox_SaisonPreis.Name = "TextBox_SaisonPreis"
        Me.TextBox_SaisonPreis.Size = New System.Drawing.Size(67, 20)
        Me.TextBox_SaisonPreis.TabIndex = 298
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(16, 399)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(99, 13)
        Me.Label41.TabIndex = 297
        Me.Label41.Text = "Saisonpreis (bto.):"
        '
        'Button_SaisonLoeschen
        '
        Me.Button_SaisonLoeschen.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_SaisonLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SaisonLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SaisonLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_SaisonLoeschen.ForeColor = System.Drawing.Color.White
        Me.Button_SaisonLoeschen.Location = New System.Drawing.Point(493, 319)
        Me.Button_SaisonLoeschen.Name = "Button_SaisonLoeschen"
        Me.Button_SaisonLoeschen.Size = New System.Drawing.Size(165, 25)
        Me.Button_SaisonLoeschen.TabIndex = 296
        Me.Button_SaisonLoeschen.TabStop = False
        Me.Button_SaisonLoeschen.Text = "Saisonpreis löschen"
        Me.Button_SaisonLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_SaisonLoeschen.UseVisualStyleBackColor = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(355, 448)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 65)
        Me.Label38.TabIndex = 295
        Me.Label38.Text = "Saisonpreis gilt bis:"
        '
        'MonthCalendarSaisonBis
        '
        Me.MonthCalendarSaisonBis.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendarSaisonBis.Location = New System.Drawing.Point(437, 446)
        Me.MonthCalendarSaisonBis.MaxSelectionCount = 1
        Me.MonthCalendarSaisonBis.Name = "MonthCalendarSaisonBis"
        Me.MonthCalendarSaisonBis.ShowWeekNumbers = True
        Me.MonthCalendarSaisonBis.TabIndex = 294
        Me.MonthCalendarSaisonBis.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendarSaisonBis.TitleForeColor = System.Drawing.Color.Black
        '
        'MonthCalendarSaisonVon
        '
        Me.MonthCalendarSaisonVon.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.MonthCalendarSaisonVon.Location = New System.Drawing.Point(93, 446)
        Me.MonthCalendarSaisonVon.MaxSelectionCount = 1
        Me.MonthCalendarSaisonVon.Name = "MonthCalendarSaisonVon"
        Me.MonthCalendarSaisonVon.ShowWeekNumbers = True
        Me.MonthCalendarSaisonVon.TabIndex = 293
        Me.MonthCalendarSaisonVon.TitleBackColor = System.Drawing.Color.White
        Me.MonthCalendarSaisonVon.TitleForeColor = System.Drawing.Color.Black
        '
        'Panel_RundUmKategorienPreise
        '
        Me.Panel_RundUmKategorienPreise.BackColor = System.Drawing.Color.White
        Me.Panel_RundUmKategorienPreise.Controls.Add(Me.ListView_Saisonpreise)
        Me.Panel_RundUmKategorienPreise.Location = New System.Drawing.Point(19, 80)
        Me.Panel_RundUmKategorienPreise.Name = "Panel_RundUmKategorienPreise"
        Me.Panel_RundUmKategorienPreise.Size = New System.Drawing.Size(639, 229)
        Me.Panel_RundUmKategorienPreise.TabIndex = 292
        '
        'ListView_Saisonpreise
        '
        Me.ListView_Saisonpreise.BackColor = System.Drawing.Color.White
        Me.ListView_Saisonpreise.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView_Saisonpreise.FullRowSelect = True
        Me.ListView_Saisonpreise.GridLines = True
        Me.ListView_Saisonpreise.HideSelection = False
        Me.ListView_Saisonpreise.Location = New System.Drawing.Point(11, 12)
        Me.ListView_Saisonpreise.Name = "ListView_Saisonpreise"
        Me.ListView_Saisonpreise.ShowItemToolTips = True
        Me.ListView_Saisonpreise.Size = New System.Drawing.Size(425, 153)
        Me.ListView_Saisonpreise.TabIndex = 35
        Me.ListView_Saisonpreise.TabStop = False
        Me.ListView_Saisonpreise.UseCompatibleStateImageBehavior = False
        Me.ListView_Saisonpreise.View = System.Windows.Forms.View.Details
        Me.ListView_Saisonpreise.Visible = False
        '
        'Button_NeueSaison
        '
        Me.Button_NeueSaison.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_NeueSaison.Enabled = False
        Me.Button_NeueSaison.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button_NeueSaison.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_NeueSaison.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_NeueSaison.ForeColor = System.Drawing.Color.White
        Me.Button_NeueSaison.Location = New System.Drawing.Point(19, 319)
        Me.Button_NeueSaison.Name = "Button_NeueSaison"
        Me.Button_NeueSaison.Size = New System.Drawing.Size(468, 25)
        Me.Button_NeueSaison.TabIndex = 93
        Me.Button_NeueSaison.Text = "Neuer Saisonpreis"
        Me.Button_NeueSaison.UseVisualStyleBackColor = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.kalendersymbol
        Me.PictureBox8.Location = New System.Drawing.Point(18, 17)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(23, 21)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 291
        Me.PictureBox8.TabStop = False
        '
        'Label_SaisonPreistitel
        '
        Me.Label_SaisonPreistitel.AutoSize = True
        Me.Label_SaisonPreistitel.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SaisonPreistitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_SaisonPreistitel.Location = New System.Drawing.Point(41, 8)
        Me.Label_SaisonPreistitel.Name = "Label_SaisonPreistitel"
        Me.Label_SaisonPreistitel.Size = New System.Drawing.Size(341, 37)
        Me.Label_SaisonPreistitel.TabIndex = 0
        Me.Label_SaisonPreistitel.Text = "Saisonpreise für Kategorien"
        '
        'Label_SaisonPreiseSubtitel
        '
        Me.Label_SaisonPreiseSubtitel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SaisonPreiseSubtitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_SaisonPreiseSubtitel.Location = New System.Drawing.Point(16, 51)
        Me.Label_SaisonPreiseSubtitel.Name = "Label_SaisonPreiseSubtitel"
        Me.Label_SaisonPreiseSubtitel.Size = New System.Drawing.Size(642, 20)
        Me.Label_SaisonPreiseSubtitel.TabIndex = 15
        Me.Label_SaisonPreiseSubtitel.Text = "Saisonpreise die vom Grundpreis abweichen, können Sie hier definieren."
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(16, 447)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(65, 55)
        Me.Label40.TabIndex = 87
        Me.Label40.Text = "Saisonpreis gilt von:"
        '
        'Button_Saisonspeichern
        '
        Me.Button_Saisonspeichern.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Saisonspeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Saisonspeichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Saisonspeichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Saisonspeichern.ForeColor = System.Drawing.Color.White
        Me.Button_Saisonspeichern.Location = New System.Drawing.Point(493, 395)
        Me.Button_Saisonspeichern.Name = "Button_Saisonspeichern"
        Me.Button_Saisonspeichern.Size = New System.Drawing.Size(165, 26)
        Me.Button_Saisonspeichern.TabIndex = 88
        Me.Button_Saisonspeichern.Text = "Saisonpreis speichern"
        Me.Button_Saisonspeichern.UseVisualStyleBackColor = False
        '
        'Panel_KategorienListe
        '
        Me.Panel_KategorienListe.BackColor = System.Drawing.Color.White
        Me.Panel_KategorienListe.Controls.Add(Me.Textbox_KategoriePropertyID)
        Me.Panel_KategorienListe.Controls.Add(Me.Label_IVCode)
        Me.Panel_KategorienListe.Controls.Add(Me.Button_Kategorieloeschen)
        Me.Panel_KategorienListe.Controls.Add(Me.Textbox_KategorieGrundpreis)
        Me.Panel_KategorienListe.Controls.Add(Me.Label44)
        Me.Panel_KategorienListe.Controls.Add(Me.Panel_RundUmKategorienListeListbox)
        Me.Panel_KategorienListe.Controls.Add(Me.PictureBox6)
        Me.Panel_KategorienListe.Controls.Add(Me.ComboBox_KatPreiseGeltenPro)
        Me.Panel_KategorienListe.Controls.Add(Me.Label33)
        Me.Panel_KategorienListe.Controls.Add(Me.Label39)
        Me.Panel_KategorienListe.Controls.Add(Me.Textbox_Kategorienbezeichnung)
        Me.Panel_KategorienListe.Controls.Add(Me.Label32)
        Me.Panel_KategorienListe.Controls.Add(Me.Label29)
        Me.Panel_KategorienListe.Controls.Add(Me.Btn_Kategoriespeichern)
        Me.Panel_KategorienListe.Location = New System.Drawing.Point(20, 20)
        Me.Panel_KategorienListe.Name = "Panel_KategorienListe"
        Me.Panel_KategorienListe.Size = New System.Drawing.Size(532, 631)
        Me.Panel_KategorienListe.TabIndex = 261
        '
        'Textbox_KategoriePropertyID
        '
        Me.Textbox_KategoriePropertyID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Textbox_KategoriePropertyID.Location = New System.Drawing.Point(302, 591)
        Me.Textbox_KategoriePropertyID.Name = "Textbox_KategoriePropertyID"
        Me.Textbox_KategoriePropertyID.Size = New System.Drawing.Size(46, 20)
        Me.Textbox_KategoriePropertyID.TabIndex = 303
        '
        'Label_IVCode
        '
        Me.Label_IVCode.AutoSize = True
        Me.Label_IVCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_IVCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_IVCode.Location = New System.Drawing.Point(211, 594)
        Me.Label_IVCode.Name = "Label_IVCode"
        Me.Label_IVCode.Size = New System.Drawing.Size(85, 13)
        Me.Label_IVCode.TabIndex = 302
        Me.Label_IVCode.Text = "InventoryCode:"
        '
        'Button_Kategorieloeschen
        '
        Me.Button_Kategorieloeschen.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_Kategorieloeschen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Kategorieloeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Kategorieloeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Kategorieloeschen.ForeColor = System.Drawing.Color.White
        Me.Button_Kategorieloeschen.Location = New System.Drawing.Point(366, 575)
        Me.Button_Kategorieloeschen.Name = "Button_Kategorieloeschen"
    End Sub

End Class
