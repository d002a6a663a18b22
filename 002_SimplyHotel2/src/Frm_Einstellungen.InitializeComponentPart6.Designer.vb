Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        '
        'Button_APPRechteSpeichern
        '
        Me.Button_APPRechteSpeichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_APPRechteSpeichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_APPRechteSpeichern.Location = New System.Drawing.Point(561, 336)
        Me.Button_APPRechteSpeichern.Name = "Button_APPRechteSpeichern"
        Me.Button_APPRechteSpeichern.Size = New System.Drawing.Size(79, 26)
        Me.Button_APPRechteSpeichern.TabIndex = 369
        Me.Button_APPRechteSpeichern.Text = "speichern"
        Me.Button_APPRechteSpeichern.UseVisualStyleBackColor = False
        '
        'Button_APPRechteLoeschen
        '
        Me.Button_APPRechteLoeschen.BackColor = System.Drawing.Color.White
        Me.Button_APPRechteLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Button_APPRechteLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_APPRechteLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_APPRechteLoeschen.ForeColor = System.Drawing.Color.OrangeRed
        Me.Button_APPRechteLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Me.Button_APPRechteLoeschen.Location = New System.Drawing.Point(645, 336)
        Me.Button_APPRechteLoeschen.Name = "Button_APPRechteLoeschen"
        Me.Button_APPRechteLoeschen.Size = New System.Drawing.Size(32, 26)
        Me.Button_APPRechteLoeschen.TabIndex = 370
        Me.Button_APPRechteLoeschen.UseVisualStyleBackColor = False
        '
        'Panel_Sonstiges
        '
        Me.Panel_Sonstiges.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Sonstiges.Controls.Add(Me.Panel_Emailvorlagen)
        Me.Panel_Sonstiges.Controls.Add(Me.Panel_Email)
        Me.Panel_Sonstiges.Location = New System.Drawing.Point(2336, 30)
        Me.Panel_Sonstiges.Name = "Panel_Sonstiges"
        Me.Panel_Sonstiges.Size = New System.Drawing.Size(114, 688)
        Me.Panel_Sonstiges.TabIndex = 263
        Me.Panel_Sonstiges.Visible = False
        '
        'Panel_Emailvorlagen
        '
        Me.Panel_Emailvorlagen.BackColor = System.Drawing.Color.White
        Me.Panel_Emailvorlagen.Controls.Add(Me.TextBox_EmailVorlageInhalt)
        Me.Panel_Emailvorlagen.Controls.Add(Me.Button_VorlageSpeichern)
        Me.Panel_Emailvorlagen.Controls.Add(Me.PictureBox21)
        Me.Panel_Emailvorlagen.Controls.Add(Me.Button_VorlageLoeschen)
        Me.Panel_Emailvorlagen.Controls.Add(Me.Label43)
        Me.Panel_Emailvorlagen.Controls.Add(Me.ComboBox_EmailVorlagen)
        Me.Panel_Emailvorlagen.Controls.Add(Me.Label86)
        Me.Panel_Emailvorlagen.Location = New System.Drawing.Point(20, 297)
        Me.Panel_Emailvorlagen.Name = "Panel_Emailvorlagen"
        Me.Panel_Emailvorlagen.Size = New System.Drawing.Size(1224, 361)
        Me.Panel_Emailvorlagen.TabIndex = 262
        '
        'TextBox_EmailVorlageInhalt
        '
        Me.TextBox_EmailVorlageInhalt.BackColor = System.Drawing.Color.White
        Me.TextBox_EmailVorlageInhalt.Location = New System.Drawing.Point(19, 99)
        Me.TextBox_EmailVorlageInhalt.Multiline = True
        Me.TextBox_EmailVorlageInhalt.Name = "TextBox_EmailVorlageInhalt"
        Me.TextBox_EmailVorlageInhalt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_EmailVorlageInhalt.Size = New System.Drawing.Size(1188, 239)
        Me.TextBox_EmailVorlageInhalt.TabIndex = 458
        '
        'Button_VorlageSpeichern
        '
        Me.Button_VorlageSpeichern.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_VorlageSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_VorlageSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_VorlageSpeichern.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_VorlageSpeichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_VorlageSpeichern.Image = My.Resources.Resources.floppyicon16_1
        Me.Button_VorlageSpeichern.Location = New System.Drawing.Point(494, 61)
        Me.Button_VorlageSpeichern.Name = "Button_VorlageSpeichern"
        Me.Button_VorlageSpeichern.Size = New System.Drawing.Size(37, 26)
        Me.Button_VorlageSpeichern.TabIndex = 455
        Me.Button_VorlageSpeichern.TabStop = False
        Me.Button_VorlageSpeichern.UseVisualStyleBackColor = False
        '
        'PictureBox21
        '
        Me.PictureBox21.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox21.Location = New System.Drawing.Point(19, 20)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox21.TabIndex = 291
        Me.PictureBox21.TabStop = False
        '
        'Button_VorlageLoeschen
        '
        Me.Button_VorlageLoeschen.BackColor = System.Drawing.Color.White
        Me.Button_VorlageLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_VorlageLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_VorlageLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_VorlageLoeschen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_VorlageLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Me.Button_VorlageLoeschen.Location = New System.Drawing.Point(534, 61)
        Me.Button_VorlageLoeschen.Name = "Button_VorlageLoeschen"
        Me.Button_VorlageLoeschen.Size = New System.Drawing.Size(37, 26)
        Me.Button_VorlageLoeschen.TabIndex = 454
        Me.Button_VorlageLoeschen.TabStop = False
        Me.Button_VorlageLoeschen.UseVisualStyleBackColor = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(41, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(195, 37)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Email Vorlagen"
        '
        'ComboBox_EmailVorlagen
        '
        Me.ComboBox_EmailVorlagen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_EmailVorlagen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_EmailVorlagen.FormattingEnabled = True
        Me.ComboBox_EmailVorlagen.Items.AddRange(New Object() {"GMAIL", "GMX", "IONOS", "World4You"})
        Me.ComboBox_EmailVorlagen.Location = New System.Drawing.Point(147, 64)
        Me.ComboBox_EmailVorlagen.Name = "ComboBox_EmailVorlagen"
        Me.ComboBox_EmailVorlagen.Size = New System.Drawing.Size(341, 21)
        Me.ComboBox_EmailVorlagen.TabIndex = 348
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label86.Location = New System.Drawing.Point(16, 67)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(88, 13)
        Me.Label86.TabIndex = 347
        Me.Label86.Text = "Email-Vorlagen:"
        '
        'Panel_Email
        '
        Me.Panel_Email.BackColor = System.Drawing.Color.White
        Me.Panel_Email.Controls.Add(Me.Label_EmailSendeStatus)
        Me.Panel_Email.Controls.Add(Me.Panel_EmailEnabledDisabled)
        Me.Panel_Email.Controls.Add(Me.CheckBox_Outlook)
        Me.Panel_Email.Controls.Add(Me.Btn_KontoSpeichern)
        Me.Panel_Email.Controls.Add(Me.PictureBox18)
        Me.Panel_Email.Controls.Add(Me.Label111)
        Me.Panel_Email.Location = New System.Drawing.Point(20, 20)
        Me.Panel_Email.Name = "Panel_Email"
        Me.Panel_Email.Size = New System.Drawing.Size(1224, 254)
        Me.Panel_Email.TabIndex = 261
        '
        'Label_EmailSendeStatus
        '
        Me.Label_EmailSendeStatus.AutoSize = True
        Me.Label_EmailSendeStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EmailSendeStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_EmailSendeStatus.Location = New System.Drawing.Point(858, 171)
        Me.Label_EmailSendeStatus.Name = "Label_EmailSendeStatus"
        Me.Label_EmailSendeStatus.Size = New System.Drawing.Size(154, 13)
        Me.Label_EmailSendeStatus.TabIndex = 461
        Me.Label_EmailSendeStatus.Text = "Statusmeldungen - Emailtest"
        '
        'Panel_EmailEnabledDisabled
        '
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailBCC)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label82)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label83)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailCC)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label84)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailSMTPPort)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label71)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label73)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.CheckBox_EmailSMTPSSLErforderlich)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailPassword)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label74)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label76)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailLogin)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label77)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailSMTPServer)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label78)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailAdresse)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label79)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label80)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.textbox_EmailName)
        Me.Panel_EmailEnabledDisabled.Controls.Add(Me.Label81)
        Me.Panel_EmailEnabledDisabled.Location = New System.Drawing.Point(8, 49)
        Me.Panel_EmailEnabledDisabled.Name = "Panel_EmailEnabledDisabled"
        Me.Panel_EmailEnabledDisabled.Size = New System.Drawing.Size(830, 181)
        Me.Panel_EmailEnabledDisabled.TabIndex = 460
        '
        'textbox_EmailBCC
        '
        Me.textbox_EmailBCC.BackColor = System.Drawing.Color.White
        Me.textbox_EmailBCC.Location = New System.Drawing.Point(573, 150)
        Me.textbox_EmailBCC.Name = "textbox_EmailBCC"
        Me.textbox_EmailBCC.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailBCC.TabIndex = 346
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Gray
        Me.Label82.Location = New System.Drawing.Point(410, 151)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(153, 13)
        Me.Label82.TabIndex = 345
        Me.Label82.Text = "BCC (oder Mailingabsender):"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label83.Location = New System.Drawing.Point(410, 104)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(162, 13)
        Me.Label83.TabIndex = 344
        Me.Label83.Text = "Email-Kopien automatisch an:"
        '
        'textbox_EmailCC
        '
        Me.textbox_EmailCC.BackColor = System.Drawing.Color.White
        Me.textbox_EmailCC.Location = New System.Drawing.Point(573, 126)
        Me.textbox_EmailCC.Name = "textbox_EmailCC"
        Me.textbox_EmailCC.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailCC.TabIndex = 343
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Gray
        Me.Label84.Location = New System.Drawing.Point(410, 127)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(24, 13)
        Me.Label84.TabIndex = 342
        Me.Label84.Text = "CC:"
        '
        'textbox_EmailSMTPPort
        '
        Me.textbox_EmailSMTPPort.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textbox_EmailSMTPPort.Location = New System.Drawing.Point(573, 57)
        Me.textbox_EmailSMTPPort.Name = "textbox_EmailSMTPPort"
        Me.textbox_EmailSMTPPort.Size = New System.Drawing.Size(57, 20)
        Me.textbox_EmailSMTPPort.TabIndex = 338
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Gray
        Me.Label71.Location = New System.Drawing.Point(410, 61)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(31, 13)
        Me.Label71.TabIndex = 337
        Me.Label71.Text = "Port:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label73.Location = New System.Drawing.Point(410, 12)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(155, 13)
        Me.Label73.TabIndex = 336
        Me.Label73.Text = "Postausgangsserver (SMTP):"
        '
        'CheckBox_EmailSMTPSSLErforderlich
        '
        Me.CheckBox_EmailSMTPSSLErforderlich.AutoSize = True
        Me.CheckBox_EmailSMTPSSLErforderlich.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_EmailSMTPSSLErforderlich.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_EmailSMTPSSLErforderlich.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_EmailSMTPSSLErforderlich.Location = New System.Drawing.Point(689, 58)
        Me.CheckBox_EmailSMTPSSLErforderlich.Name = "CheckBox_EmailSMTPSSLErforderlich"
        Me.CheckBox_EmailSMTPSSLErforderlich.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox_EmailSMTPSSLErforderlich.TabIndex = 335
        Me.CheckBox_EmailSMTPSSLErforderlich.Text = "SSL erforderlich"
        Me.CheckBox_EmailSMTPSSLErforderlich.UseVisualStyleBackColor = True
        '
        'textbox_EmailPassword
        '
        Me.textbox_EmailPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textbox_EmailPassword.Location = New System.Drawing.Point(153, 150)
        Me.textbox_EmailPassword.Name = "textbox_EmailPassword"
        Me.textbox_EmailPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.textbox_EmailPassword.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailPassword.TabIndex = 334
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.Gray
        Me.Label74.Location = New System.Drawing.Point(18, 149)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(60, 13)
        Me.Label74.TabIndex = 333
        Me.Label74.Text = "Kennwort:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label76.Location = New System.Drawing.Point(18, 104)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(170, 13)
        Me.Label76.TabIndex = 332
        Me.Label76.Text = "Anmeldeinformationen (SMTP)"
        '
        'textbox_EmailLogin
        '
        Me.textbox_EmailLogin.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textbox_EmailLogin.Location = New System.Drawing.Point(153, 126)
        Me.textbox_EmailLogin.Name = "textbox_EmailLogin"
        Me.textbox_EmailLogin.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailLogin.TabIndex = 331
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Gray
        Me.Label77.Location = New System.Drawing.Point(18, 127)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(122, 13)
        Me.Label77.TabIndex = 330
        Me.Label77.Text = "Benutzername / Login:"
        '
        'textbox_EmailSMTPServer
        '
        Me.textbox_EmailSMTPServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textbox_EmailSMTPServer.Location = New System.Drawing.Point(573, 34)
        Me.textbox_EmailSMTPServer.Name = "textbox_EmailSMTPServer"
        Me.textbox_EmailSMTPServer.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailSMTPServer.TabIndex = 329
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Gray
        Me.Label78.Location = New System.Drawing.Point(410, 38)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(80, 13)
        Me.Label78.TabIndex = 328
        Me.Label78.Text = "Serveradresse:"
        '
        'textbox_EmailAdresse
        '
        Me.textbox_EmailAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.textbox_EmailAdresse.Location = New System.Drawing.Point(153, 58)
        Me.textbox_EmailAdresse.Name = "textbox_EmailAdresse"
        Me.textbox_EmailAdresse.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailAdresse.TabIndex = 327
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Gray
        Me.Label79.Location = New System.Drawing.Point(18, 59)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(86, 13)
        Me.Label79.TabIndex = 326
        Me.Label79.Text = "E-Mail-Adresse:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label80.Location = New System.Drawing.Point(18, 12)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(128, 13)
        Me.Label80.TabIndex = 325
        Me.Label80.Text = "Benutzerinformationen"
        '
        'textbox_EmailName
        '
        Me.textbox_EmailName.BackColor = System.Drawing.Color.White
        Me.textbox_EmailName.Location = New System.Drawing.Point(153, 34)
        Me.textbox_EmailName.Name = "textbox_EmailName"
        Me.textbox_EmailName.Size = New System.Drawing.Size(214, 20)
        Me.textbox_EmailName.TabIndex = 324
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.Gray
        Me.Label81.Location = New System.Drawing.Point(18, 35)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(94, 13)
        Me.Label81.TabIndex = 323
        Me.Label81.Text = "Ihr Name / Firma:"
        '
        'CheckBox_Outlook
        '
        Me.CheckBox_Outlook.AutoSize = True
        Me.CheckBox_Outlook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox_Outlook.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_Outlook.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_Outlook.Location = New System.Drawing.Point(1067, 18)
        Me.CheckBox_Outlook.Name = "CheckBox_Outlook"
        Me.CheckBox_Outlook.Size = New System.Drawing.Size(126, 17)
        Me.CheckBox_Outlook.TabIndex = 459
        Me.CheckBox_Outlook.Text = "mit Outlook senden"
        Me.CheckBox_Outlook.UseVisualStyleBackColor = True
        '
        'Btn_KontoSpeichern
        '
        Me.Btn_KontoSpeichern.BackColor = System.Drawing.Color.LimeGreen
        Me.Btn_KontoSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Btn_KontoSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_KontoSpeichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_KontoSpeichern.ForeColor = System.Drawing.Color.White
        Me.Btn_KontoSpeichern.Image = My.Resources.Resources.icon_mail_gruenerhintergrund
        Me.Btn_KontoSpeichern.Location = New System.Drawing.Point(861, 201)
        Me.Btn_KontoSpeichern.Name = "Btn_KontoSpeichern"
        Me.Btn_KontoSpeichern.Size = New System.Drawing.Size(346, 29)
        Me.Btn_KontoSpeichern.TabIndex = 339
        Me.Btn_KontoSpeichern.Text = "Konfiguration speichern und testen"
        Me.Btn_KontoSpeichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_KontoSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn_KontoSpeichern.UseVisualStyleBackColor = False
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = My.Resources.Resources.aufzaehlungszeichen
        Me.PictureBox18.Location = New System.Drawing.Point(19, 20)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(18, 17)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox18.TabIndex = 291
        Me.PictureBox18.TabStop = False
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label111.Location = New System.Drawing.Point(41, 8)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(316, 37)
        Me.Label111.TabIndex = 0
        Me.Label111.Text = "Emailkonto konfigurieren"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label179
        '
        Me.Label179.AutoSize = True
        Me.Label179.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label179.ForeColor = System.Drawing.Color.Gray
        Me.Label179.Location = New System.Drawing.Point(1013, 12)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(82, 13)
        Me.Label179.TabIndex = 359
        Me.Label179.Text = "Adminzugang:"
        '
        'TextBox_Admin
        '
        Me.TextBox_Admin.Location = New System.Drawing.Point(1101, 9)
        Me.TextBox_Admin.MaxLength = 10
        Me.TextBox_Admin.Name = "TextBox_Admin"
        Me.TextBox_Admin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox_Admin.Size = New System.Drawing.Size(143, 20)
        Me.TextBox_Admin.TabIndex = 360
        Me.TextBox_Admin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(12, 11)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(502, 18)
        Me.Label15.TabIndex = 363
        Me.Label15.Text = "Einrichtung nur duch einen torlevia.at Software Supportmitarbeiter!"
        '
        'Panel_KassenSichV
        '
        Me.Panel_KassenSichV.BackColor = System.Drawing.Color.White
        Me.Panel_KassenSichV.Controls.Add(Me.Button_Installationsprotokoll)
        Me.Panel_KassenSichV.Controls.Add(Me.Label95)
        Me.Panel_KassenSichV.Controls.Add(Me.LinkLabel_Efsta_cfg)
        Me.Panel_KassenSichV.Controls.Add(Me.Label14)
        Me.Panel_KassenSichV.Controls.Add(Me.Button_EFSTAD_CFGInfo)
        Me.Panel_KassenSichV.Controls.Add(Me.Label_KassenIDDE)
        Me.Panel_KassenSichV.Controls.Add(Me.Label17)
        Me.Panel_KassenSichV.Controls.Add(Me.Panel_RundUMTSELog)
        Me.Panel_KassenSichV.Controls.Add(Me.Panel_Belegvorschau)
        Me.Panel_KassenSichV.Controls.Add(Me.TextBox_KassennummerTL)
        Me.Panel_KassenSichV.Controls.Add(Me.Button_EFSTAD_TSEInfos)
        Me.Panel_KassenSichV.Controls.Add(Me.PictureBox_DNTSE)
        Me.Panel_KassenSichV.Controls.Add(Me.CheckBox_EFSTAD_QR)
        Me.Panel_KassenSichV.Controls.Add(Me.Button_DSFINvK_Export)
        Me.Panel_KassenSichV.Controls.Add(Me.Button_FinanzexportD)
        Me.Panel_KassenSichV.Controls.Add(Me.Button_EFSTAD_Test)
        Me.Panel_KassenSichV.Controls.Add(Me.Button_KassenID_D_Speichern)
        Me.Panel_KassenSichV.Controls.Add(Me.Label18)
        Me.Panel_KassenSichV.Controls.Add(Me.TextBox_KassennummerTT)
        Me.Panel_KassenSichV.Controls.Add(Me.PictureBox12)
        Me.Panel_KassenSichV.Controls.Add(Me.Label6)
        Me.Panel_KassenSichV.Enabled = False
        Me.Panel_KassenSichV.Location = New System.Drawing.Point(12, 263)
        Me.Panel_KassenSichV.Name = "Panel_KassenSichV"
        Me.Panel_KassenSichV.Size = New System.Drawing.Size(1232, 392)
        Me.Panel_KassenSichV.TabIndex = 364
        '
        'Button_Installationsprotokoll
        '
        Me.Button_Installationsprotokoll.BackColor = System.Drawing.Color.White
        Me.Button_Installationsprotokoll.Enabled = False
        Me.Button_Installationsprotokoll.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Installationsprotokoll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Installationsprotokoll.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Installationsprotokoll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Installationsprotokoll.Location = New System.Drawing.Point(1043, 354)
        Me.Button_Installationsprotokoll.Name = "Button_Installationsprotokoll"
        Me.Button_Installationsprotokoll.Size = New System.Drawing.Size(171, 27)
        Me.Button_Installationsprotokoll.TabIndex = 422
        Me.Button_Installationsprotokoll.Text = "Installationsprotokoll"
        Me.Button_Installationsprotokoll.UseVisualStyleBackColor = False
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label95.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label95.Location = New System.Drawing.Point(845, 74)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(127, 13)
        Me.Label95.TabIndex = 421
        Me.Label95.Text = "Firmendaten eingeben:"
        '
        'LinkLabel_Efsta_cfg
        '
        Me.LinkLabel_Efsta_cfg.AutoSize = True
        Me.LinkLabel_Efsta_cfg.Enabled = False
        Me.LinkLabel_Efsta_cfg.Location = New System.Drawing.Point(1001, 74)
        Me.LinkLabel_Efsta_cfg.Name = "LinkLabel_Efsta_cfg"
        Me.LinkLabel_Efsta_cfg.Size = New System.Drawing.Size(161, 13)
        Me.LinkLabel_Efsta_cfg.TabIndex = 420
        Me.LinkLabel_Efsta_cfg.TabStop = True
        Me.LinkLabel_Efsta_cfg.Text = "http://127.0.0.1:5618/demo/cfg"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(177, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 13)
        Me.Label14.TabIndex = 418
        Me.Label14.Text = "Kommunikations-Log:"
        '
        'Button_EFSTAD_CFGInfo
        '
        Me.Button_EFSTAD_CFGInfo.BackColor = System.Drawing.Color.White
        Me.Button_EFSTAD_CFGInfo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTAD_CFGInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFSTAD_CFGInfo.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFSTAD_CFGInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTAD_CFGInfo.Location = New System.Drawing.Point(95, 145)
        Me.Button_EFSTAD_CFGInfo.Name = "Button_EFSTAD_CFGInfo"
        Me.Button_EFSTAD_CFGInfo.Size = New System.Drawing.Size(66, 27)
        Me.Button_EFSTAD_CFGInfo.TabIndex = 417
        Me.Button_EFSTAD_CFGInfo.Text = "CFG Info"
        Me.Button_EFSTAD_CFGInfo.UseVisualStyleBackColor = False
        '
        'Label_KassenIDDE
        '
        Me.Label_KassenIDDE.AutoSize = True
        Me.Label_KassenIDDE.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_KassenIDDE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_KassenIDDE.Location = New System.Drawing.Point(19, 65)
        Me.Label_KassenIDDE.Name = "Label_KassenIDDE"
        Me.Label_KassenIDDE.Size = New System.Drawing.Size(149, 13)
        Me.Label_KassenIDDE.TabIndex = 416
        Me.Label_KassenIDDE.Text = "Kassen-ID: SH2/DE15042020"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(845, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(136, 13)
        Me.Label17.TabIndex = 415
        Me.Label17.Text = "Transaction Terminal (TT):"
        '
        'Panel_RundUMTSELog
        '
        Me.Panel_RundUMTSELog.Controls.Add(Me.RichTextBox_EFSTAD)
        Me.Panel_RundUMTSELog.Location = New System.Drawing.Point(175, 113)
        Me.Panel_RundUMTSELog.Name = "Panel_RundUMTSELog"
        Me.Panel_RundUMTSELog.Size = New System.Drawing.Size(706, 260)
        Me.Panel_RundUMTSELog.TabIndex = 414
        '
        'RichTextBox_EFSTAD
        '
        Me.RichTextBox_EFSTAD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_EFSTAD.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.RichTextBox_EFSTAD.Location = New System.Drawing.Point(5, 5)
        Me.RichTextBox_EFSTAD.Name = "RichTextBox_EFSTAD"
        Me.RichTextBox_EFSTAD.Size = New System.Drawing.Size(696, 250)
        Me.RichTextBox_EFSTAD.TabIndex = 406
        Me.RichTextBox_EFSTAD.Text = ""
        '
        'Panel_Belegvorschau
        '
        Me.Panel_Belegvorschau.Controls.Add(Me.RichTextBox_TSEBelegvorschau)
        Me.Panel_Belegvorschau.Location = New System.Drawing.Point(885, 114)
        Me.Panel_Belegvorschau.Name = "Panel_Belegvorschau"
        Me.Panel_Belegvorschau.Size = New System.Drawing.Size(329, 232)
        Me.Panel_Belegvorschau.TabIndex = 412
        '
        'RichTextBox_TSEBelegvorschau
        '
        Me.RichTextBox_TSEBelegvorschau.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_TSEBelegvorschau.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox_TSEBelegvorschau.Location = New System.Drawing.Point(5, 5)
        Me.RichTextBox_TSEBelegvorschau.Name = "RichTextBox_TSEBelegvorschau"
        Me.RichTextBox_TSEBelegvorschau.Size = New System.Drawing.Size(319, 221)
        Me.RichTextBox_TSEBelegvorschau.TabIndex = 407
        Me.RichTextBox_TSEBelegvorschau.Text = ""
        '
        'TextBox_KassennummerTL
        '
        Me.TextBox_KassennummerTL.Enabled = False
        Me.TextBox_KassennummerTL.Location = New System.Drawing.Point(1004, 21)
        Me.TextBox_KassennummerTL.MaxLength = 20
        Me.TextBox_KassennummerTL.Name = "TextBox_KassennummerTL"
        Me.TextBox_KassennummerTL.Size = New System.Drawing.Size(91, 20)
        Me.TextBox_KassennummerTL.TabIndex = 411
        Me.TextBox_KassennummerTL.Text = "SH2"
        Me.TextBox_KassennummerTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_EFSTAD_TSEInfos
        '
        Me.Button_EFSTAD_TSEInfos.BackColor = System.Drawing.Color.White
        Me.Button_EFSTAD_TSEInfos.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTAD_TSEInfos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFSTAD_TSEInfos.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFSTAD_TSEInfos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTAD_TSEInfos.Location = New System.Drawing.Point(20, 145)
        Me.Button_EFSTAD_TSEInfos.Name = "Button_EFSTAD_TSEInfos"
        Me.Button_EFSTAD_TSEInfos.Size = New System.Drawing.Size(66, 27)
        Me.Button_EFSTAD_TSEInfos.TabIndex = 409
        Me.Button_EFSTAD_TSEInfos.Text = "TSE-Info"
        Me.Button_EFSTAD_TSEInfos.UseVisualStyleBackColor = False
        '
        'PictureBox_DNTSE
        '
        Me.PictureBox_DNTSE.Image = My.Resources.Resources.dnTSE
        Me.PictureBox_DNTSE.Location = New System.Drawing.Point(15, 187)
        Me.PictureBox_DNTSE.Name = "PictureBox_DNTSE"
        Me.PictureBox_DNTSE.Size = New System.Drawing.Size(150, 93)
        Me.PictureBox_DNTSE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox_DNTSE.TabIndex = 365
        Me.PictureBox_DNTSE.TabStop = False
        '
        'CheckBox_EFSTAD_QR
        '
        Me.CheckBox_EFSTAD_QR.AutoSize = True
        Me.CheckBox_EFSTAD_QR.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_EFSTAD_QR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_EFSTAD_QR.Location = New System.Drawing.Point(888, 354)
        Me.CheckBox_EFSTAD_QR.Name = "CheckBox_EFSTAD_QR"
        Me.CheckBox_EFSTAD_QR.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox_EFSTAD_QR.TabIndex = 371
        Me.CheckBox_EFSTAD_QR.Text = "QR-Code drucken"
        Me.CheckBox_EFSTAD_QR.UseVisualStyleBackColor = True
        '
        'Button_DSFINvK_Export
        '
        Me.Button_DSFINvK_Export.BackColor = System.Drawing.Color.White
        Me.Button_DSFINvK_Export.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DSFINvK_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_DSFINvK_Export.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSFINvK_Export.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DSFINvK_Export.Location = New System.Drawing.Point(19, 286)
        Me.Button_DSFINvK_Export.Name = "Button_DSFINvK_Export"
        Me.Button_DSFINvK_Export.Size = New System.Drawing.Size(141, 27)
        Me.Button_DSFINvK_Export.TabIndex = 408
        Me.Button_DSFINvK_Export.Text = "DSFinV-K Export"
        Me.Button_DSFINvK_Export.UseVisualStyleBackColor = False
        '
        'Button_FinanzexportD
        '
        Me.Button_FinanzexportD.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_FinanzexportD.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_FinanzexportD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FinanzexportD.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_FinanzexportD.ForeColor = System.Drawing.Color.White
        Me.Button_FinanzexportD.Location = New System.Drawing.Point(19, 321)
        Me.Button_FinanzexportD.Name = "Button_FinanzexportD"
        Me.Button_FinanzexportD.Size = New System.Drawing.Size(141, 50)
        Me.Button_FinanzexportD.TabIndex = 407
        Me.Button_FinanzexportD.Text = "kompletter Finanzexport"
        Me.Button_FinanzexportD.UseVisualStyleBackColor = False
        '
        'Button_EFSTAD_Test
        '
        Me.Button_EFSTAD_Test.BackColor = System.Drawing.Color.White
        Me.Button_EFSTAD_Test.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTAD_Test.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFSTAD_Test.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFSTAD_Test.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTAD_Test.Location = New System.Drawing.Point(20, 111)
        Me.Button_EFSTAD_Test.Name = "Button_EFSTAD_Test"
        Me.Button_EFSTAD_Test.Size = New System.Drawing.Size(141, 27)
        Me.Button_EFSTAD_Test.TabIndex = 405
        Me.Button_EFSTAD_Test.Text = "Test-Transaktion"
        Me.Button_EFSTAD_Test.UseVisualStyleBackColor = False
        '
        'Button_KassenID_D_Speichern
        '
        Me.Button_KassenID_D_Speichern.BackColor = System.Drawing.Color.White
        Me.Button_KassenID_D_Speichern.Enabled = False
        Me.Button_KassenID_D_Speichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KassenID_D_Speichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_KassenID_D_Speichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_KassenID_D_Speichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KassenID_D_Speichern.Location = New System.Drawing.Point(1101, 21)
        Me.Button_KassenID_D_Speichern.Name = "Button_KassenID_D_Speichern"
        Me.Button_KassenID_D_Speichern.Size = New System.Drawing.Size(113, 43)
        Me.Button_KassenID_D_Speichern.TabIndex = 404
        Me.Button_KassenID_D_Speichern.Text = "Kassen-ID speichern"
        Me.Button_KassenID_D_Speichern.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(845, 24)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(136, 13)
        Me.Label18.TabIndex = 402
        Me.Label18.Text = "Transaction Location (TL):"
        '
        'TextBox_KassennummerTT
        '
        Me.TextBox_KassennummerTT.Enabled = False
        Me.TextBox_KassennummerTT.Location = New System.Drawing.Point(1004, 44)
        Me.TextBox_KassennummerTT.MaxLength = 20
        Me.TextBox_KassennummerTT.Name = "TextBox_KassennummerTT"
        Me.TextBox_KassennummerTT.Size = New System.Drawing.Size(91, 20)
        Me.TextBox_KassennummerTT.TabIndex = 403
        Me.TextBox_KassennummerTT.Text = "SH20320"
        Me.TextBox_KassennummerTT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = My.Resources.Resources.zahnrad
        Me.PictureBox12.Location = New System.Drawing.Point(20, 28)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 366
        Me.PictureBox12.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(42, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(317, 37)
        Me.Label6.TabIndex = 343
        Me.Label6.Text = "Deutschland KassenSichV"
        '
        'Panel_FiscalTop
        '
        Me.Panel_FiscalTop.BackColor = System.Drawing.Color.White
        Me.Panel_FiscalTop.Controls.Add(Me.Label_Warnung)
        Me.Panel_FiscalTop.Controls.Add(Me.Button_EFSTARegisterPruefen)
        Me.Panel_FiscalTop.Controls.Add(Me.CheckBox_EFSTA_Statusfenster)
        Me.Panel_FiscalTop.Controls.Add(Me.Label19)
        Me.Panel_FiscalTop.Controls.Add(Me.Label20)
        Me.Panel_FiscalTop.Controls.Add(Me.ComboBox_Fiskalland)
        Me.Panel_FiscalTop.Controls.Add(Me.CheckBox_EFSTAverwenden)
        Me.Panel_FiscalTop.Controls.Add(Me.LinkLabel_EFSTADienst)
        Me.Panel_FiscalTop.Controls.Add(Me.TextBox_EFSTA_IP)
        Me.Panel_FiscalTop.Enabled = False
        Me.Panel_FiscalTop.Location = New System.Drawing.Point(12, 39)
        Me.Panel_FiscalTop.Name = "Panel_FiscalTop"
        Me.Panel_FiscalTop.Size = New System.Drawing.Size(1232, 79)
        Me.Panel_FiscalTop.TabIndex = 370
        '
        'Label_Warnung
        '
        Me.Label_Warnung.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_Warnung.ForeColor = System.Drawing.Color.Red
        Me.Label_Warnung.Location = New System.Drawing.Point(17, 11)
        Me.Label_Warnung.Name = "Label_Warnung"
        Me.Label_Warnung.Size = New System.Drawing.Size(502, 18)
        Me.Label_Warnung.TabIndex = 370
        Me.Label_Warnung.Text = "Achtung: Sie verwenden eine zu alte EFR-Version. "
        Me.Label_Warnung.Visible = False
        '
        'Button_EFSTARegisterPruefen
        '
        Me.Button_EFSTARegisterPruefen.BackColor = System.Drawing.Color.White
        Me.Button_EFSTARegisterPruefen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTARegisterPruefen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFSTARegisterPruefen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFSTARegisterPruefen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTARegisterPruefen.Location = New System.Drawing.Point(655, 16)
        Me.Button_EFSTARegisterPruefen.Name = "Button_EFSTARegisterPruefen"
        Me.Button_EFSTARegisterPruefen.Size = New System.Drawing.Size(142, 47)
        Me.Button_EFSTARegisterPruefen.TabIndex = 356
        Me.Button_EFSTARegisterPruefen.Text = "Register prüfen"
        Me.Button_EFSTARegisterPruefen.UseVisualStyleBackColor = False
        '
        'CheckBox_EFSTA_Statusfenster
        '
        Me.CheckBox_EFSTA_Statusfenster.AutoSize = True
        Me.CheckBox_EFSTA_Statusfenster.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.CheckBox_EFSTA_Statusfenster.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_EFSTA_Statusfenster.Location = New System.Drawing.Point(1028, 47)
        Me.CheckBox_EFSTA_Statusfenster.Name = "CheckBox_EFSTA_Statusfenster"
        Me.CheckBox_EFSTA_Statusfenster.Size = New System.Drawing.Size(127, 17)
        Me.CheckBox_EFSTA_Statusfenster.TabIndex = 367
        Me.CheckBox_EFSTA_Statusfenster.Text = "EFSTA Statusfenster"
        Me.CheckBox_EFSTA_Statusfenster.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(849, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 13)
        Me.Label19.TabIndex = 369
        Me.Label19.Text = "Fiskalland:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(16, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(170, 13)
        Me.Label20.TabIndex = 348
        Me.Label20.Text = "IP-Adresse (Standard: 127.0.0.1):"
        '
        'ComboBox_Fiskalland
        '
        Me.ComboBox_Fiskalland.FormattingEnabled = True
        Me.ComboBox_Fiskalland.Items.AddRange(New Object() {"Keines", "Österreich", "Deutschland"})
        Me.ComboBox_Fiskalland.Location = New System.Drawing.Point(1028, 18)
        Me.ComboBox_Fiskalland.Name = "ComboBox_Fiskalland"
        Me.ComboBox_Fiskalland.Size = New System.Drawing.Size(186, 21)
        Me.ComboBox_Fiskalland.TabIndex = 368
        Me.ComboBox_Fiskalland.Text = "Keines"
        '
        'CheckBox_EFSTAverwenden
        '
        Me.CheckBox_EFSTAverwenden.AutoSize = True
        Me.CheckBox_EFSTAverwenden.Enabled = False
        Me.CheckBox_EFSTAverwenden.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox_EFSTAverwenden.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CheckBox_EFSTAverwenden.Location = New System.Drawing.Point(852, 47)
        Me.CheckBox_EFSTAverwenden.Name = "CheckBox_EFSTAverwenden"
        Me.CheckBox_EFSTAverwenden.Size = New System.Drawing.Size(111, 17)
        Me.CheckBox_EFSTAverwenden.TabIndex = 344
        Me.CheckBox_EFSTAverwenden.Text = "EFSTA aktivieren"
        Me.CheckBox_EFSTAverwenden.UseVisualStyleBackColor = True
        '
        'LinkLabel_EFSTADienst
        '
        Me.LinkLabel_EFSTADienst.AutoSize = True
        Me.LinkLabel_EFSTADienst.Location = New System.Drawing.Point(418, 46)
        Me.LinkLabel_EFSTADienst.Name = "LinkLabel_EFSTADienst"
        Me.LinkLabel_EFSTADienst.Size = New System.Drawing.Size(144, 13)
        Me.LinkLabel_EFSTADienst.TabIndex = 350
        Me.LinkLabel_EFSTADienst.TabStop = True
        Me.LinkLabel_EFSTADienst.Text = "http://127.0.0.1:5618/config"
        '
        'TextBox_EFSTA_IP
        '
        Me.TextBox_EFSTA_IP.Location = New System.Drawing.Point(209, 43)
        Me.TextBox_EFSTA_IP.MaxLength = 20
        Me.TextBox_EFSTA_IP.Name = "TextBox_EFSTA_IP"
        Me.TextBox_EFSTA_IP.Size = New System.Drawing.Size(186, 20)
        Me.TextBox_EFSTA_IP.TabIndex = 349
        Me.TextBox_EFSTA_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel_Fiscal
        '
        Me.Panel_Fiscal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Fiscal.Controls.Add(Me.Panel_FiscalTop)
        Me.Panel_Fiscal.Controls.Add(Me.Panel_KassenSichV)
        Me.Panel_Fiscal.Controls.Add(Me.Label15)
        Me.Panel_Fiscal.Controls.Add(Me.Panel_RKSV)
        Me.Panel_Fiscal.Controls.Add(Me.TextBox_Admin)
        Me.Panel_Fiscal.Controls.Add(Me.Label179)
        Me.Panel_Fiscal.Location = New System.Drawing.Point(12, 103)
        Me.Panel_Fiscal.Name = "Panel_Fiscal"
        Me.Panel_Fiscal.Size = New System.Drawing.Size(135, 673)
        Me.Panel_Fiscal.TabIndex = 77
        Me.Panel_Fiscal.Visible = False
        '
        'Panel_RKSV
        '
        Me.Panel_RKSV.BackColor = System.Drawing.Color.White
        Me.Panel_RKSV.Controls.Add(Me.Button_EFSTABelegeNachdrucken)
        Me.Panel_RKSV.Controls.Add(Me.PictureBox10)
        Me.Panel_RKSV.Controls.Add(Me.PictureBox4)
        Me.Panel_RKSV.Controls.Add(Me.Button_EFSTADEPExport)
        Me.Panel_RKSV.Controls.Add(Me.Button_EFRBACKUP)
        Me.Panel_RKSV.Controls.Add(Me.Button_Finanzexport)
        Me.Panel_RKSV.Controls.Add(Me.Button_Nullbeleg)
        Me.Panel_RKSV.Controls.Add(Me.Label151)
        Me.Panel_RKSV.Controls.Add(Me.TextBox_Kassennummer)
        Me.Panel_RKSV.Controls.Add(Me.Label13)
        Me.Panel_RKSV.Enabled = False
        Me.Panel_RKSV.Location = New System.Drawing.Point(12, 135)
        Me.Panel_RKSV.Name = "Panel_RKSV"
        Me.Panel_RKSV.Size = New System.Drawing.Size(1232, 111)
        Me.Panel_RKSV.TabIndex = 0
        '
        'Button_EFSTABelegeNachdrucken
        '
        Me.Button_EFSTABelegeNachdrucken.BackColor = System.Drawing.Color.White
        Me.Button_EFSTABelegeNachdrucken.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTABelegeNachdrucken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFSTABelegeNachdrucken.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFSTABelegeNachdrucken.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTABelegeNachdrucken.Location = New System.Drawing.Point(703, 29)
        Me.Button_EFSTABelegeNachdrucken.Name = "Button_EFSTABelegeNachdrucken"
    End Sub
End Class
