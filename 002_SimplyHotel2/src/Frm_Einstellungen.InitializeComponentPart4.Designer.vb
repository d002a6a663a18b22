Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Panel_Zweitwaehrung.Controls.Add(Label5)
        Panel_Zweitwaehrung.Controls.Add(CheckBox_fuenfrappenrundung)
        Panel_Zweitwaehrung.Controls.Add(TextBox_Umrechnungsfaktor)
        Panel_Zweitwaehrung.Controls.Add(Label_Umrechnungsfaktor)
        Panel_Zweitwaehrung.Controls.Add(TextBox_ZweitWaehrungskuerzel)
        Panel_Zweitwaehrung.Controls.Add(Label_WaehrungsKuerzelZweitwaehrung)
        Panel_Zweitwaehrung.Controls.Add(Label145)
        Panel_Zweitwaehrung.Controls.Add(ComboBox_Waehrung)
        Panel_Zweitwaehrung.Location = New Point(432, 428)
        Panel_Zweitwaehrung.Name = "Panel_Zweitwaehrung"
        Panel_Zweitwaehrung.Size = New Size(270, 229)
        Panel_Zweitwaehrung.TabIndex = 363
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Font = New Font("Segoe UI", 20.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label5.Location = New Point(15, 9)
        Label5.Name = "Label5"
        Label5.Size = New Size(186, 37)
        Label5.TabIndex = 361
        Label5.Text = "Zweitwährung"
        '
        'CheckBox_fuenfrappenrundung
        '
        CheckBox_fuenfrappenrundung.AutoSize = True
        CheckBox_fuenfrappenrundung.Font = New Font("Segoe UI", 8.25!)
        CheckBox_fuenfrappenrundung.Location = New Point(22, 93)
        CheckBox_fuenfrappenrundung.Name = "CheckBox_fuenfrappenrundung"
        CheckBox_fuenfrappenrundung.Size = New Size(165, 17)
        CheckBox_fuenfrappenrundung.TabIndex = 360
        CheckBox_fuenfrappenrundung.Text = "5-Rappen/Cents-Rundung "
        CheckBox_fuenfrappenrundung.UseVisualStyleBackColor = True
        '
        'TextBox_Umrechnungsfaktor
        '
        TextBox_Umrechnungsfaktor.Location = New Point(195, 184)
        TextBox_Umrechnungsfaktor.MaxLength = 32000
        TextBox_Umrechnungsfaktor.Name = "TextBox_Umrechnungsfaktor"
        TextBox_Umrechnungsfaktor.Size = New Size(59, 20)
        TextBox_Umrechnungsfaktor.TabIndex = 359
        TextBox_Umrechnungsfaktor.TextAlign = HorizontalAlignment.Center
        '
        'Label_Umrechnungsfaktor
        '
        Label_Umrechnungsfaktor.AutoSize = True
        Label_Umrechnungsfaktor.Location = New Point(19, 187)
        Label_Umrechnungsfaktor.Name = "Label_Umrechnungsfaktor"
        Label_Umrechnungsfaktor.Size = New Size(103, 13)
        Label_Umrechnungsfaktor.TabIndex = 358
        Label_Umrechnungsfaktor.Text = "Umrechnungsfaktor:"
        '
        'TextBox_ZweitWaehrungskuerzel
        '
        TextBox_ZweitWaehrungskuerzel.Location = New Point(195, 160)
        TextBox_ZweitWaehrungskuerzel.MaxLength = 32000
        TextBox_ZweitWaehrungskuerzel.Name = "TextBox_ZweitWaehrungskuerzel"
        TextBox_ZweitWaehrungskuerzel.Size = New Size(59, 20)
        TextBox_ZweitWaehrungskuerzel.TabIndex = 357
        TextBox_ZweitWaehrungskuerzel.TextAlign = HorizontalAlignment.Center
        '
        'Label_WaehrungsKuerzelZweitwaehrung
        '
        Label_WaehrungsKuerzelZweitwaehrung.AutoSize = True
        Label_WaehrungsKuerzelZweitwaehrung.Location = New Point(19, 163)
        Label_WaehrungsKuerzelZweitwaehrung.Name = "Label_WaehrungsKuerzelZweitwaehrung"
        Label_WaehrungsKuerzelZweitwaehrung.Size = New Size(157, 13)
        Label_WaehrungsKuerzelZweitwaehrung.TabIndex = 356
        Label_WaehrungsKuerzelZweitwaehrung.Text = "Währungskürzel Zweitwährung:"
        '
        'Label145
        '
        Label145.AutoSize = True
        Label145.Location = New Point(19, 138)
        Label145.Name = "Label145"
        Label145.Size = New Size(160, 13)
        Label145.TabIndex = 354
        Label145.Text = "Währungskürzel Hauptwährung:"
        '
        'ComboBox_Waehrung
        '
        ComboBox_Waehrung.FormattingEnabled = True
        ComboBox_Waehrung.Items.AddRange(New Object() {"EUR", "CHF"})
        ComboBox_Waehrung.Location = New Point(195, 134)
        ComboBox_Waehrung.Name = "ComboBox_Waehrung"
        ComboBox_Waehrung.Size = New Size(59, 21)
        ComboBox_Waehrung.TabIndex = 353
        ComboBox_Waehrung.Text = "EUR"
        '
        'Panel_Einsatzland
        '
        Panel_Einsatzland.BackColor = Color.White
        Panel_Einsatzland.Controls.Add(Label4)
        Panel_Einsatzland.Controls.Add(TextBox_SteuersatzBeherbergung)
        Panel_Einsatzland.Controls.Add(Label62)
        Panel_Einsatzland.Controls.Add(TextBox_Steuersatz3)
        Panel_Einsatzland.Controls.Add(Label63)
        Panel_Einsatzland.Controls.Add(TextBox_Steuersatz4)
        Panel_Einsatzland.Controls.Add(Label72)
        Panel_Einsatzland.Controls.Add(TextBox_Steuersatz1)
        Panel_Einsatzland.Controls.Add(Label148)
        Panel_Einsatzland.Controls.Add(TextBox_Steuersatz2)
        Panel_Einsatzland.Controls.Add(Label171)
        Panel_Einsatzland.Controls.Add(ButtonLandSchweiz)
        Panel_Einsatzland.Controls.Add(Button_LandDeutschland)
        Panel_Einsatzland.Controls.Add(Button_LandOesterreich)
        Panel_Einsatzland.Controls.Add(Label69)
        Panel_Einsatzland.Location = New Point(20, 428)
        Panel_Einsatzland.Name = "Panel_Einsatzland"
        Panel_Einsatzland.Size = New Size(394, 230)
        Panel_Einsatzland.TabIndex = 265
        '
        'Label4
        '
        Label4.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label4.Location = New Point(16, 50)
        Label4.Name = "Label4"
        Label4.Size = New Size(360, 20)
        Label4.TabIndex = 363
        Label4.Text = "Nach Aktivierung der TSE nicht mehr änderbar"
        '
        'TextBox_SteuersatzBeherbergung
        '
        TextBox_SteuersatzBeherbergung.Location = New Point(306, 182)
        TextBox_SteuersatzBeherbergung.MaxLength = 32000
        TextBox_SteuersatzBeherbergung.Name = "TextBox_SteuersatzBeherbergung"
        TextBox_SteuersatzBeherbergung.Size = New Size(68, 20)
        TextBox_SteuersatzBeherbergung.TabIndex = 362
        TextBox_SteuersatzBeherbergung.Text = "0"
        TextBox_SteuersatzBeherbergung.TextAlign = HorizontalAlignment.Center
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.Location = New Point(153, 184)
        Label62.Name = "Label62"
        Label62.Size = New Size(130, 13)
        Label62.TabIndex = 361
        Label62.Text = "Steuersatz Beherbergung:"
        '
        'TextBox_Steuersatz3
        '
        TextBox_Steuersatz3.Location = New Point(306, 135)
        TextBox_Steuersatz3.MaxLength = 32000
        TextBox_Steuersatz3.Name = "TextBox_Steuersatz3"
        TextBox_Steuersatz3.Size = New Size(68, 20)
        TextBox_Steuersatz3.TabIndex = 297
        TextBox_Steuersatz3.TextAlign = HorizontalAlignment.Center
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New Point(153, 138)
        Label63.Name = "Label63"
        Label63.Size = New Size(108, 13)
        Label63.TabIndex = 296
        Label63.Text = "Sondersteuersatz (C):"
        '
        'TextBox_Steuersatz4
        '
        TextBox_Steuersatz4.Location = New Point(306, 159)
        TextBox_Steuersatz4.MaxLength = 32000
        TextBox_Steuersatz4.Name = "TextBox_Steuersatz4"
        TextBox_Steuersatz4.Size = New Size(68, 20)
        TextBox_Steuersatz4.TabIndex = 294
        TextBox_Steuersatz4.Text = "0"
        TextBox_Steuersatz4.TextAlign = HorizontalAlignment.Center
        '
        'Label72
        '
        Label72.AutoSize = True
        Label72.Location = New Point(153, 162)
        Label72.Name = "Label72"
        Label72.Size = New Size(122, 13)
        Label72.TabIndex = 293
        Label72.Text = "Steuerfreie Umsätze (D):"
        '
        'TextBox_Steuersatz1
        '
        TextBox_Steuersatz1.Location = New Point(306, 88)
        TextBox_Steuersatz1.MaxLength = 32000
        TextBox_Steuersatz1.Name = "TextBox_Steuersatz1"
        TextBox_Steuersatz1.Size = New Size(68, 20)
        TextBox_Steuersatz1.TabIndex = 291
        TextBox_Steuersatz1.TextAlign = HorizontalAlignment.Center
        '
        'Label148
        '
        Label148.AutoSize = True
        Label148.Location = New Point(153, 91)
        Label148.Name = "Label148"
        Label148.Size = New Size(107, 13)
        Label148.TabIndex = 290
        Label148.Text = "Normalsteuersatz (A):"
        '
        'TextBox_Steuersatz2
        '
        TextBox_Steuersatz2.Location = New Point(306, 111)
        TextBox_Steuersatz2.MaxLength = 32000
        TextBox_Steuersatz2.Name = "TextBox_Steuersatz2"
        TextBox_Steuersatz2.Size = New Size(68, 20)
        TextBox_Steuersatz2.TabIndex = 288
        TextBox_Steuersatz2.TextAlign = HorizontalAlignment.Center
        '
        'Label171
        '
        Label171.AutoSize = True
        Label171.Location = New Point(153, 114)
        Label171.Name = "Label171"
        Label171.Size = New Size(129, 13)
        Label171.TabIndex = 287
        Label171.Text = "Ermäßigter Steuersatz (B):"
        '
        'ButtonLandSchweiz
        '
        ButtonLandSchweiz.BackColor = Color.White
        ButtonLandSchweiz.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ButtonLandSchweiz.FlatStyle = FlatStyle.Popup
        ButtonLandSchweiz.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        ButtonLandSchweiz.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ButtonLandSchweiz.Location = New Point(19, 162)
        ButtonLandSchweiz.Name = "ButtonLandSchweiz"
        ButtonLandSchweiz.Size = New Size(121, 35)
        ButtonLandSchweiz.TabIndex = 286
        ButtonLandSchweiz.Text = "Schweiz"
        ButtonLandSchweiz.UseVisualStyleBackColor = False
        '
        'Button_LandDeutschland
        '
        Button_LandDeutschland.BackColor = Color.White
        Button_LandDeutschland.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_LandDeutschland.FlatStyle = FlatStyle.Popup
        Button_LandDeutschland.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_LandDeutschland.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_LandDeutschland.Location = New Point(19, 125)
        Button_LandDeutschland.Name = "Button_LandDeutschland"
        Button_LandDeutschland.Size = New Size(121, 35)
        Button_LandDeutschland.TabIndex = 285
        Button_LandDeutschland.Text = "Deutschland"
        Button_LandDeutschland.UseVisualStyleBackColor = False
        '
        'Button_LandOesterreich
        '
        Button_LandOesterreich.BackColor = Color.White
        Button_LandOesterreich.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_LandOesterreich.FlatStyle = FlatStyle.Popup
        Button_LandOesterreich.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_LandOesterreich.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_LandOesterreich.Location = New Point(19, 88)
        Button_LandOesterreich.Name = "Button_LandOesterreich"
        Button_LandOesterreich.Size = New Size(121, 35)
        Button_LandOesterreich.TabIndex = 283
        Button_LandOesterreich.Text = "Österreich"
        Button_LandOesterreich.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Font = New Font("Segoe UI", 20.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label69.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label69.Location = New Point(12, 8)
        Label69.Name = "Label69"
        Label69.Size = New Size(345, 37)
        Label69.TabIndex = 0
        Label69.Text = "Einsatzland und Steuersätze"
        '
        'Panel_Systemreset
        '
        Panel_Systemreset.BackColor = Color.White
        Panel_Systemreset.Controls.Add(Label142)
        Panel_Systemreset.Controls.Add(Button_AllesLoeschen)
        Panel_Systemreset.Controls.Add(ComboBox8)
        Panel_Systemreset.Controls.Add(Button_Systemreset)
        Panel_Systemreset.Controls.Add(PictureBox23)
        Panel_Systemreset.Controls.Add(Button_Archivieren)
        Panel_Systemreset.Controls.Add(Label133)
        Panel_Systemreset.Location = New Point(719, 473)
        Panel_Systemreset.Name = "Panel_Systemreset"
        Panel_Systemreset.Size = New Size(525, 185)
        Panel_Systemreset.TabIndex = 264
        '
        'Label142
        '
        Label142.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label142.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label142.Location = New Point(16, 51)
        Label142.Name = "Label142"
        Label142.Size = New Size(458, 20)
        Label142.TabIndex = 15
        Label142.Text = "Systemreset zum Scharfschalten, komplettem Löschen oder zur Datenarchivierung"
        '
        'Button_AllesLoeschen
        '
        Button_AllesLoeschen.BackColor = Color.OrangeRed
        Button_AllesLoeschen.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_AllesLoeschen.FlatStyle = FlatStyle.Flat
        Button_AllesLoeschen.Font = New Font("Segoe UI", 8.25!)
        Button_AllesLoeschen.ForeColor = Color.White
        Button_AllesLoeschen.Location = New Point(19, 139)
        Button_AllesLoeschen.Name = "Button_AllesLoeschen"
        Button_AllesLoeschen.Size = New Size(479, 25)
        Button_AllesLoeschen.TabIndex = 356
        Button_AllesLoeschen.TabStop = False
        Button_AllesLoeschen.Text = "Totalreset (Buchungen, Rechnungen, Einstellungen und Grunddaten)"
        Button_AllesLoeschen.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_AllesLoeschen.UseVisualStyleBackColor = False
        '
        'ComboBox8
        '
        ComboBox8.FlatStyle = FlatStyle.System
        ComboBox8.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ComboBox8.FormattingEnabled = True
        ComboBox8.Items.AddRange(New Object() {"2019", "2020", "2021"})
        ComboBox8.Location = New Point(441, 80)
        ComboBox8.Name = "ComboBox8"
        ComboBox8.Size = New Size(52, 21)
        ComboBox8.TabIndex = 354
        ComboBox8.Text = "2019"
        ComboBox8.Visible = False
        '
        'Button_Systemreset
        '
        Button_Systemreset.BackColor = Color.FromArgb(CByte(255), CByte(128), CByte(128))
        Button_Systemreset.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_Systemreset.FlatStyle = FlatStyle.Flat
        Button_Systemreset.Font = New Font("Segoe UI", 8.25!)
        Button_Systemreset.ForeColor = Color.White
        Button_Systemreset.Location = New Point(19, 108)
        Button_Systemreset.Name = "Button_Systemreset"
        Button_Systemreset.Size = New Size(479, 25)
        Button_Systemreset.TabIndex = 353
        Button_Systemreset.TabStop = False
        Button_Systemreset.Text = "System scharf schalten (nur Buchungen und Rechnungen löschen)"
        Button_Systemreset.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_Systemreset.UseVisualStyleBackColor = False
        '
        'PictureBox23
        '
        PictureBox23.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        PictureBox23.Location = New Point(19, 20)
        PictureBox23.Name = "PictureBox23"
        PictureBox23.Size = New Size(16, 16)
        PictureBox23.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox23.TabIndex = 291
        PictureBox23.TabStop = False
        '
        'Button_Archivieren
        '
        Button_Archivieren.BackColor = Color.LimeGreen
        Button_Archivieren.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_Archivieren.FlatStyle = FlatStyle.Flat
        Button_Archivieren.Font = New Font("Segoe UI", 8.25!)
        Button_Archivieren.ForeColor = Color.White
        Button_Archivieren.Location = New Point(19, 77)
        Button_Archivieren.Name = "Button_Archivieren"
        Button_Archivieren.Size = New Size(287, 25)
        Button_Archivieren.TabIndex = 352
        Button_Archivieren.TabStop = False
        Button_Archivieren.Text = "Alte Buchungen archivieren"
        Button_Archivieren.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_Archivieren.UseVisualStyleBackColor = False
        Button_Archivieren.Visible = False
        '
        'Label133
        '
        Label133.AutoSize = True
        Label133.Font = New Font("Segoe UI", 20.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label133.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label133.Location = New Point(41, 8)
        Label133.Name = "Label133"
        Label133.Size = New Size(157, 37)
        Label133.TabIndex = 0
        Label133.Text = "Systemreset"
        '
        'Panel_Datenbankwartung
        '
        Panel_Datenbankwartung.BackColor = Color.White
        Panel_Datenbankwartung.Controls.Add(TextBox_Datenbanken1)
        Panel_Datenbankwartung.Controls.Add(TextBox_Datenbanken)
        Panel_Datenbankwartung.Controls.Add(Label130)
        Panel_Datenbankwartung.Controls.Add(Button_DatenbankOptimieren)
        Panel_Datenbankwartung.Controls.Add(PictureBox22)
        Panel_Datenbankwartung.Controls.Add(Label112)
        Panel_Datenbankwartung.Location = New Point(719, 20)
        Panel_Datenbankwartung.Name = "Panel_Datenbankwartung"
        Panel_Datenbankwartung.Size = New Size(525, 436)
        Panel_Datenbankwartung.TabIndex = 263
        '
        'TextBox_Datenbanken1
        '
        TextBox_Datenbanken1.BorderStyle = BorderStyle.None
        TextBox_Datenbanken1.Font = New Font("Segoe UI", 8.25!)
        TextBox_Datenbanken1.Location = New Point(231, 107)
        TextBox_Datenbanken1.Multiline = True
        TextBox_Datenbanken1.Name = "TextBox_Datenbanken1"
        TextBox_Datenbanken1.Size = New Size(267, 320)
        TextBox_Datenbanken1.TabIndex = 356
        '
        'TextBox_Datenbanken
        '
        TextBox_Datenbanken.BorderStyle = BorderStyle.None
        TextBox_Datenbanken.Font = New Font("Segoe UI", 8.25!)
        TextBox_Datenbanken.Location = New Point(19, 107)
        TextBox_Datenbanken.Multiline = True
        TextBox_Datenbanken.Name = "TextBox_Datenbanken"
        TextBox_Datenbanken.Size = New Size(206, 320)
        TextBox_Datenbanken.TabIndex = 355
        '
        'Label130
        '
        Label130.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label130.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label130.Location = New Point(16, 51)
        Label130.Name = "Label130"
        Label130.Size = New Size(436, 20)
        Label130.TabIndex = 15
        Label130.Text = "Geschwindigkeit und Größe der Datenbanken optimieren"
        '
        'Button_DatenbankOptimieren
        '
        Button_DatenbankOptimieren.BackColor = Color.White
        Button_DatenbankOptimieren.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_DatenbankOptimieren.FlatStyle = FlatStyle.Flat
        Button_DatenbankOptimieren.Font = New Font("Segoe UI", 8.25!)
        Button_DatenbankOptimieren.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_DatenbankOptimieren.Location = New Point(19, 78)
        Button_DatenbankOptimieren.Name = "Button_DatenbankOptimieren"
        Button_DatenbankOptimieren.Size = New Size(176, 25)
        Button_DatenbankOptimieren.TabIndex = 354
        Button_DatenbankOptimieren.TabStop = False
        Button_DatenbankOptimieren.Text = "Datenbanken optimieren"
        Button_DatenbankOptimieren.UseVisualStyleBackColor = False
        '
        'PictureBox22
        '
        PictureBox22.Image = My.Resources.Resources.zahnrad
        PictureBox22.Location = New Point(19, 20)
        PictureBox22.Name = "PictureBox22"
        PictureBox22.Size = New Size(16, 16)
        PictureBox22.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox22.TabIndex = 291
        PictureBox22.TabStop = False
        '
        'Label112
        '
        Label112.AutoSize = True
        Label112.Font = New Font("Segoe UI", 20.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label112.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label112.Location = New Point(41, 8)
        Label112.Name = "Label112"
        Label112.Size = New Size(244, 37)
        Label112.TabIndex = 0
        Label112.Text = "Datenbankwartung"
        '
        'Panel_System1
        '
        Panel_System1.BackColor = Color.White
        Panel_System1.Controls.Add(CheckBox_StandardZimmerPreisGestaltung)
        Panel_System1.Controls.Add(Panel_Systemkapazitaet)
        Panel_System1.Controls.Add(Label114)
        Panel_System1.Controls.Add(CheckBox_NeueBuchungNachfragen)
        Panel_System1.Controls.Add(PictureBox15)
        Panel_System1.Controls.Add(Label113)
        Panel_System1.Location = New Point(20, 20)
        Panel_System1.Name = "Panel_System1"
        Panel_System1.Size = New Size(682, 189)
        Panel_System1.TabIndex = 261
        '
        'CheckBox_StandardZimmerPreisGestaltung
        '
        CheckBox_StandardZimmerPreisGestaltung.AutoSize = True
        CheckBox_StandardZimmerPreisGestaltung.Font = New Font("Segoe UI", 8.25!)
        CheckBox_StandardZimmerPreisGestaltung.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        CheckBox_StandardZimmerPreisGestaltung.Location = New Point(19, 110)
        CheckBox_StandardZimmerPreisGestaltung.Name = "CheckBox_StandardZimmerPreisGestaltung"
        CheckBox_StandardZimmerPreisGestaltung.Size = New Size(249, 17)
        CheckBox_StandardZimmerPreisGestaltung.TabIndex = 358
        CheckBox_StandardZimmerPreisGestaltung.Text = "Standard Zimmerpreisgestaltung = manuell"
        CheckBox_StandardZimmerPreisGestaltung.UseVisualStyleBackColor = True
        '
        'Panel_Systemkapazitaet
        '
        Panel_Systemkapazitaet.Controls.Add(Label_Systemkapazitaeten)
        Panel_Systemkapazitaet.Controls.Add(Label170)
        Panel_Systemkapazitaet.Controls.Add(Label68)
        Panel_Systemkapazitaet.Location = New Point(478, 51)
        Panel_Systemkapazitaet.Name = "Panel_Systemkapazitaet"
        Panel_Systemkapazitaet.Size = New Size(188, 123)
        Panel_Systemkapazitaet.TabIndex = 357
        '
        'Label_Systemkapazitaeten
        '
        Label_Systemkapazitaeten.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label_Systemkapazitaeten.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label_Systemkapazitaeten.Location = New Point(105, 30)
        Label_Systemkapazitaeten.Name = "Label_Systemkapazitaeten"
        Label_Systemkapazitaeten.Size = New Size(67, 88)
        Label_Systemkapazitaeten.TabIndex = 354
        Label_Systemkapazitaeten.Text = "500" & vbCrLf & "40" & vbCrLf & "400" & vbCrLf & "1000" & vbCrLf & "200" & vbCrLf & "100"
        Label_Systemkapazitaeten.TextAlign = ContentAlignment.TopRight
        '
        'Label170
        '
        Label170.AutoSize = True
        Label170.Font = New Font("Segoe UI", 8.25!, FontStyle.Bold)
        Label170.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label170.Location = New Point(12, 8)
        Label170.Name = "Label170"
        Label170.Size = New Size(167, 13)
        Label170.TabIndex = 353
        Label170.Text = "Eingestellte Systemkapazitäten"
        '
        'Label68
        '
        Label68.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label68.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label68.Location = New Point(12, 30)
        Label68.Name = "Label68"
        Label68.Size = New Size(85, 90)
        Label68.TabIndex = 352
        Label68.Text = "Zimmer: " & vbCrLf & "Kategorien: " & vbCrLf & "Saisonpreise: " & vbCrLf & "Leistungen: " & vbCrLf & "Arrangements:" & vbCrLf & "Benutzer:"
        '
        'Label114
        '
        Label114.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label114.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label114.Location = New Point(16, 51)
        Label114.Name = "Label114"
        Label114.Size = New Size(436, 20)
        Label114.TabIndex = 15
        Label114.Text = "Verschiedene Parameter für das Verhalten der Software"
        '
        'CheckBox_NeueBuchungNachfragen
        '
        CheckBox_NeueBuchungNachfragen.AutoSize = True
        CheckBox_NeueBuchungNachfragen.Font = New Font("Segoe UI", 8.25!)
        CheckBox_NeueBuchungNachfragen.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        CheckBox_NeueBuchungNachfragen.Location = New Point(19, 85)
        CheckBox_NeueBuchungNachfragen.Name = "CheckBox_NeueBuchungNachfragen"
        CheckBox_NeueBuchungNachfragen.Size = New Size(376, 17)
        CheckBox_NeueBuchungNachfragen.TabIndex = 356
        CheckBox_NeueBuchungNachfragen.Text = "Das Erstellen einer neuen Buchung per Dialogfeld bestätigen lassen"
        CheckBox_NeueBuchungNachfragen.UseVisualStyleBackColor = True
        '
        'PictureBox15
        '
        PictureBox15.Image = My.Resources.Resources.aufzaehlungszeichen
        PictureBox15.Location = New Point(19, 20)
        PictureBox15.Name = "PictureBox15"
        PictureBox15.Size = New Size(18, 17)
        PictureBox15.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox15.TabIndex = 291
        PictureBox15.TabStop = False
        '
        'Label113
        '
        Label113.AutoSize = True
        Label113.Font = New Font("Segoe UI", 20.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label113.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label113.Location = New Point(41, 8)
        Label113.Name = "Label113"
        Label113.Size = New Size(353, 37)
        Label113.TabIndex = 0
        Label113.Text = "Diverse Systemeinstellungen"
        '
        'Panel_Leistungen
        '
        Panel_Leistungen.BackColor = Color.WhiteSmoke
        Panel_Leistungen.Controls.Add(Panel_Arrangement)
        Panel_Leistungen.Controls.Add(Panel_Leistungen1)
        Panel_Leistungen.Location = New Point(1475, 19)
        Panel_Leistungen.Name = "Panel_Leistungen"
        Panel_Leistungen.Size = New Size(94, 693)
        Panel_Leistungen.TabIndex = 91
        Panel_Leistungen.Visible = False
        '
        'Panel_Arrangement
        '
        Panel_Arrangement.BackColor = Color.White
        Panel_Arrangement.Controls.Add(CheckBox_ArrangementsIstOrtstaxe)
        Panel_Arrangement.Controls.Add(Button_ArrangementWeniger)
        Panel_Arrangement.Controls.Add(Button_ArrangementMehr)
        Panel_Arrangement.Controls.Add(Button_ArrangementPosLoeschen)
        Panel_Arrangement.Controls.Add(CheckBox_ArrangementImPaketpreisEnthalten)
        Panel_Arrangement.Controls.Add(Label27)
        Panel_Arrangement.Controls.Add(Label_ArrangementsHinweis)
        Panel_Arrangement.Controls.Add(Label119)
        Panel_Arrangement.Controls.Add(ComboBox_ArrangementsSteuer)
        Panel_Arrangement.Controls.Add(Label124)
        Panel_Arrangement.Controls.Add(TextBox_ArrangementsPreis)
        Panel_Arrangement.Controls.Add(Button_ArrangementsNeu)
        Panel_Arrangement.Controls.Add(TextBox_ArrangementsBezeichnung)
        Panel_Arrangement.Controls.Add(Label125)
        Panel_Arrangement.Controls.Add(Label126)
        Panel_Arrangement.Controls.Add(Button_ArrangementsSpeichern)
        Panel_Arrangement.Controls.Add(Panel_RundUmListviewArrangements)
        Panel_Arrangement.Controls.Add(PictureBox19)
        Panel_Arrangement.Controls.Add(Label115)
        Panel_Arrangement.Controls.Add(Label116)
        Panel_Arrangement.Location = New Point(704, 20)
        Panel_Arrangement.Name = "Panel_Arrangement"
        Panel_Arrangement.Size = New Size(540, 641)
        Panel_Arrangement.TabIndex = 262
        '
        'CheckBox_ArrangementsIstOrtstaxe
        '
        CheckBox_ArrangementsIstOrtstaxe.AutoSize = True
        CheckBox_ArrangementsIstOrtstaxe.Enabled = False
        CheckBox_ArrangementsIstOrtstaxe.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        CheckBox_ArrangementsIstOrtstaxe.Location = New Point(19, 479)
        CheckBox_ArrangementsIstOrtstaxe.Name = "CheckBox_ArrangementsIstOrtstaxe"
        CheckBox_ArrangementsIstOrtstaxe.Size = New Size(188, 17)
        CheckBox_ArrangementsIstOrtstaxe.TabIndex = 375
        CheckBox_ArrangementsIstOrtstaxe.Text = "Position ist eine Ortstaxe / Kurtaxe"
        CheckBox_ArrangementsIstOrtstaxe.UseVisualStyleBackColor = True
        '
        'Button_ArrangementWeniger
        '
        Button_ArrangementWeniger.BackColor = Color.White
        Button_ArrangementWeniger.Enabled = False
        Button_ArrangementWeniger.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementWeniger.FlatStyle = FlatStyle.Flat
        Button_ArrangementWeniger.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ArrangementWeniger.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementWeniger.Location = New Point(364, 459)
        Button_ArrangementWeniger.Name = "Button_ArrangementWeniger"
        Button_ArrangementWeniger.Size = New Size(81, 25)
        Button_ArrangementWeniger.TabIndex = 374
        Button_ArrangementWeniger.Text = "Menge ▼"
        Button_ArrangementWeniger.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_ArrangementWeniger.UseVisualStyleBackColor = False
        '
        'Button_ArrangementMehr
        '
        Button_ArrangementMehr.BackColor = Color.White
        Button_ArrangementMehr.Enabled = False
        Button_ArrangementMehr.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementMehr.FlatStyle = FlatStyle.Flat
        Button_ArrangementMehr.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ArrangementMehr.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementMehr.Location = New Point(277, 459)
        Button_ArrangementMehr.Name = "Button_ArrangementMehr"
        Button_ArrangementMehr.Size = New Size(81, 25)
        Button_ArrangementMehr.TabIndex = 373
        Button_ArrangementMehr.Text = "Menge ▲"
        Button_ArrangementMehr.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_ArrangementMehr.UseVisualStyleBackColor = False
        '
        'Button_ArrangementPosLoeschen
        '
        Button_ArrangementPosLoeschen.BackColor = Color.White
        Button_ArrangementPosLoeschen.Enabled = False
        Button_ArrangementPosLoeschen.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementPosLoeschen.FlatStyle = FlatStyle.Flat
        Button_ArrangementPosLoeschen.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ArrangementPosLoeschen.ForeColor = Color.Red
        Button_ArrangementPosLoeschen.Location = New Point(451, 459)
        Button_ArrangementPosLoeschen.Name = "Button_ArrangementPosLoeschen"
        Button_ArrangementPosLoeschen.Size = New Size(68, 25)
        Button_ArrangementPosLoeschen.TabIndex = 372
        Button_ArrangementPosLoeschen.Text = "löschen"
        Button_ArrangementPosLoeschen.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_ArrangementPosLoeschen.UseVisualStyleBackColor = False
        '
        'CheckBox_ArrangementImPaketpreisEnthalten
        '
        CheckBox_ArrangementImPaketpreisEnthalten.AutoSize = True
        CheckBox_ArrangementImPaketpreisEnthalten.Enabled = False
        CheckBox_ArrangementImPaketpreisEnthalten.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        CheckBox_ArrangementImPaketpreisEnthalten.Location = New Point(19, 459)
        CheckBox_ArrangementImPaketpreisEnthalten.Name = "CheckBox_ArrangementImPaketpreisEnthalten"
        CheckBox_ArrangementImPaketpreisEnthalten.Size = New Size(137, 17)
        CheckBox_ArrangementImPaketpreisEnthalten.TabIndex = 367
        CheckBox_ArrangementImPaketpreisEnthalten.Text = "Im Paketpreis enthalten"
        CheckBox_ArrangementImPaketpreisEnthalten.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Font = New Font("Segoe UI", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label27.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label27.Location = New Point(16, 526)
        Label27.Name = "Label27"
        Label27.Size = New Size(113, 13)
        Label27.TabIndex = 365
        Label27.Text = "Paket/Arrangement:"
        '
        'Label_ArrangementsHinweis
        '
        Label_ArrangementsHinweis.AutoSize = True
        Label_ArrangementsHinweis.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label_ArrangementsHinweis.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label_ArrangementsHinweis.Location = New Point(132, 97)
        Label_ArrangementsHinweis.Name = "Label_ArrangementsHinweis"
        Label_ArrangementsHinweis.Size = New Size(331, 13)
        Label_ArrangementsHinweis.TabIndex = 364
        Label_ArrangementsHinweis.Text = "Leistung durch ziehen auf ein ausgewähltes Paket hinzufügen."
        '
        'Label119
        '
        Label119.AutoSize = True
        Label119.Font = New Font("Segoe UI", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label119.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label119.Location = New Point(16, 96)
        Label119.Name = "Label119"
        Label119.Size = New Size(55, 13)
        Label119.TabIndex = 354
        Label119.Text = "Packages"
        '
        'ComboBox_ArrangementsSteuer
        '
        ComboBox_ArrangementsSteuer.Enabled = False
        ComboBox_ArrangementsSteuer.FlatStyle = FlatStyle.System
        ComboBox_ArrangementsSteuer.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ComboBox_ArrangementsSteuer.FormattingEnabled = True
        ComboBox_ArrangementsSteuer.Items.AddRange(New Object() {"0", "10", "20", "13"})
        ComboBox_ArrangementsSteuer.Location = New Point(136, 594)
        ComboBox_ArrangementsSteuer.Name = "ComboBox_ArrangementsSteuer"
        ComboBox_ArrangementsSteuer.Size = New Size(73, 21)
        ComboBox_ArrangementsSteuer.TabIndex = 363
        ComboBox_ArrangementsSteuer.Text = "20"
        '
        'Label124
        '
        Label124.AutoSize = True
        Label124.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label124.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label124.Location = New Point(16, 597)
        Label124.Name = "Label124"
        Label124.Size = New Size(63, 13)
        Label124.TabIndex = 362
        Label124.Text = "Steuersatz:"
        '
        'TextBox_ArrangementsPreis
        '
        TextBox_ArrangementsPreis.Enabled = False
        TextBox_ArrangementsPreis.Location = New Point(136, 571)
        TextBox_ArrangementsPreis.Name = "TextBox_ArrangementsPreis"
        TextBox_ArrangementsPreis.Size = New Size(73, 20)
        TextBox_ArrangementsPreis.TabIndex = 361
        '
        'Button_ArrangementsNeu
        '
        Button_ArrangementsNeu.BackColor = Color.LimeGreen
        Button_ArrangementsNeu.FlatAppearance.BorderColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Button_ArrangementsNeu.FlatStyle = FlatStyle.Popup
        Button_ArrangementsNeu.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ArrangementsNeu.ForeColor = Color.White
        Button_ArrangementsNeu.Location = New Point(230, 589)
        Button_ArrangementsNeu.Name = "Button_ArrangementsNeu"
        Button_ArrangementsNeu.Size = New Size(97, 26)
        Button_ArrangementsNeu.TabIndex = 360
        Button_ArrangementsNeu.Text = "neues Paket"
        Button_ArrangementsNeu.UseVisualStyleBackColor = False
        '
        'TextBox_ArrangementsBezeichnung
        '
        TextBox_ArrangementsBezeichnung.Enabled = False
        TextBox_ArrangementsBezeichnung.Location = New Point(136, 547)
        TextBox_ArrangementsBezeichnung.Name = "TextBox_ArrangementsBezeichnung"
        TextBox_ArrangementsBezeichnung.Size = New Size(383, 20)
        TextBox_ArrangementsBezeichnung.TabIndex = 358
        '
        'Label125
        '
        Label125.AutoSize = True
        Label125.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label125.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label125.Location = New Point(16, 573)
        Label125.Name = "Label125"
        Label125.Size = New Size(63, 13)
        Label125.TabIndex = 355
        Label125.Text = "Paketpreis:"
        '
        'Label126
        '
        Label126.AutoSize = True
        Label126.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label126.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label126.Location = New Point(16, 548)
        Label126.Name = "Label126"
        Label126.Size = New Size(105, 13)
        Label126.TabIndex = 356
        Label126.Text = "Paketbezeichnung:"
        '
        'Button_ArrangementsSpeichern
        '
        Button_ArrangementsSpeichern.BackColor = Color.White
        Button_ArrangementsSpeichern.Enabled = False
        Button_ArrangementsSpeichern.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementsSpeichern.FlatStyle = FlatStyle.Popup
        Button_ArrangementsSpeichern.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ArrangementsSpeichern.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ArrangementsSpeichern.Location = New Point(333, 589)
        Button_ArrangementsSpeichern.Name = "Button_ArrangementsSpeichern"
        Button_ArrangementsSpeichern.Size = New Size(186, 26)
        Button_ArrangementsSpeichern.TabIndex = 357
        Button_ArrangementsSpeichern.Text = "Änderung speichern"
        Button_ArrangementsSpeichern.UseVisualStyleBackColor = False
        '
        'Panel_RundUmListviewArrangements
        '
        Panel_RundUmListviewArrangements.BackColor = Color.White
        Panel_RundUmListviewArrangements.Controls.Add(ListView_Arrangements)
        Panel_RundUmListviewArrangements.Location = New Point(19, 117)
        Panel_RundUmListviewArrangements.Name = "Panel_RundUmListviewArrangements"
        Panel_RundUmListviewArrangements.Size = New Size(501, 332)
        Panel_RundUmListviewArrangements.TabIndex = 353
        '
        'ListView_Arrangements
        '
        ListView_Arrangements.Activation = ItemActivation.OneClick
        ListView_Arrangements.AllowDrop = True
        ListView_Arrangements.BackColor = Color.White
        ListView_Arrangements.BorderStyle = BorderStyle.None
        ListView_Arrangements.FullRowSelect = True
        ListView_Arrangements.GridLines = True
        ListView_Arrangements.HideSelection = False
        ListView_Arrangements.Location = New Point(41, 30)
        ListView_Arrangements.MultiSelect = False
        ListView_Arrangements.Name = "ListView_Arrangements"
        ListView_Arrangements.ShowItemToolTips = True
        ListView_Arrangements.Size = New Size(378, 177)
        ListView_Arrangements.TabIndex = 35
        ListView_Arrangements.TabStop = False
        ListView_Arrangements.UseCompatibleStateImageBehavior = False
        ListView_Arrangements.View = View.Details
        '
        'PictureBox19
        '
        PictureBox19.Image = My.Resources.Resources.Button_neuefunktionen
        PictureBox19.Location = New Point(19, 20)
        PictureBox19.Name = "PictureBox19"
        PictureBox19.Size = New Size(16, 16)
        PictureBox19.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox19.TabIndex = 291
        PictureBox19.TabStop = False
        '
        'Label115
        '
        Label115.AutoSize = True
        Label115.Font = New Font("Segoe UI", 20.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label115.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label115.Location = New Point(41, 8)
        Label115.Name = "Label115"
        Label115.Size = New Size(286, 37)
        Label115.TabIndex = 0
        Label115.Text = "Pakete / Arrangements"
        '
        'Label116
        '
        Label116.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label116.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label116.Location = New Point(16, 51)
        Label116.Name = "Label116"
        Label116.Size = New Size(503, 20)
        Label116.TabIndex = 15
        Label116.Text = "Fassen Sie hier Leistungen zu einem Paket/Arrangement zusammen"
        '
        'Panel_Leistungen1
        '
        Panel_Leistungen1.BackColor = Color.White
        Panel_Leistungen1.Controls.Add(CheckBox_LeistungenistOrtstaxe)
        Panel_Leistungen1.Controls.Add(ComboBox_LeistungenGruppe)
        Panel_Leistungen1.Controls.Add(Label2)
        Panel_Leistungen1.Controls.Add(Button_LeistungenSucheReset)
        Panel_Leistungen1.Controls.Add(CheckBox_LeistungenIstHauptleistung)
        Panel_Leistungen1.Controls.Add(ComboBox_LeistungenSteuer)
        Panel_Leistungen1.Controls.Add(Label123)
        Panel_Leistungen1.Controls.Add(TextBox_LeistungenPreis)
        Panel_Leistungen1.Controls.Add(Button_LeistungenNeu)
        Panel_Leistungen1.Controls.Add(Button_LeistungenLoeschen)
        Panel_Leistungen1.Controls.Add(TextBox_LeistungenBezeichnung)
        Panel_Leistungen1.Controls.Add(Label121)
        Panel_Leistungen1.Controls.Add(Label122)
        Panel_Leistungen1.Controls.Add(Button_LeistungenSpeichern)
        Panel_Leistungen1.Controls.Add(Label118)
        Panel_Leistungen1.Controls.Add(TextBox_LeistungenSuche)
        Panel_Leistungen1.Controls.Add(Label117)
        Panel_Leistungen1.Controls.Add(Panel_RundumListViewLeistungen)
        Panel_Leistungen1.Controls.Add(PictureBox13)
        Panel_Leistungen1.Controls.Add(Label105)
        Panel_Leistungen1.Controls.Add(Label106)
        Panel_Leistungen1.Location = New Point(20, 20)
        Panel_Leistungen1.Name = "Panel_Leistungen1"
        Panel_Leistungen1.Size = New Size(664, 641)
        Panel_Leistungen1.TabIndex = 261
        '
        'CheckBox_LeistungenistOrtstaxe
        '
        CheckBox_LeistungenistOrtstaxe.AutoSize = True
        CheckBox_LeistungenistOrtstaxe.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        CheckBox_LeistungenistOrtstaxe.Location = New Point(366, 596)
        CheckBox_LeistungenistOrtstaxe.Name = "CheckBox_LeistungenistOrtstaxe"
        CheckBox_LeistungenistOrtstaxe.Size = New Size(188, 17)
        CheckBox_LeistungenistOrtstaxe.TabIndex = 376
        CheckBox_LeistungenistOrtstaxe.Text = "Position ist eine Ortstaxe / Kurtaxe"
        CheckBox_LeistungenistOrtstaxe.UseVisualStyleBackColor = True
        '
        'ComboBox_LeistungenGruppe
        '
        ComboBox_LeistungenGruppe.FlatStyle = FlatStyle.System
        ComboBox_LeistungenGruppe.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ComboBox_LeistungenGruppe.FormattingEnabled = True
        ComboBox_LeistungenGruppe.Items.AddRange(New Object() {"Logis", "Verpflegung", "Fremdleistungen", "Minibar", "Spa & Wellness", "Hotelleistungen", "Sonstige Artikel", "Gebühren"})
        ComboBox_LeistungenGruppe.Location = New Point(122, 594)
        ComboBox_LeistungenGruppe.Name = "ComboBox_LeistungenGruppe"
        ComboBox_LeistungenGruppe.Size = New Size(218, 21)
        ComboBox_LeistungenGruppe.TabIndex = 355
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label2.Location = New Point(20, 598)
        Label2.Name = "Label2"
        Label2.Size = New Size(49, 13)
        Label2.TabIndex = 354
        Label2.Text = "Gruppe:"
        '
        'Button_LeistungenSucheReset
        '
        Button_LeistungenSucheReset.BackColor = Color.White
        Button_LeistungenSucheReset.FlatAppearance.BorderColor = Color.OrangeRed
        Button_LeistungenSucheReset.FlatStyle = FlatStyle.Popup
        Button_LeistungenSucheReset.Font = New Font("Segoe UI", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button_LeistungenSucheReset.ForeColor = Color.OrangeRed
        Button_LeistungenSucheReset.Image = My.Resources.Resources.abbruch_12
        Button_LeistungenSucheReset.Location = New Point(619, 94)
        Button_LeistungenSucheReset.Name = "Button_LeistungenSucheReset"
        Button_LeistungenSucheReset.Size = New Size(26, 20)
        Button_LeistungenSucheReset.TabIndex = 353
        Button_LeistungenSucheReset.UseVisualStyleBackColor = False
        '
        'CheckBox_LeistungenIstHauptleistung
        '
        CheckBox_LeistungenIstHauptleistung.AutoSize = True
        CheckBox_LeistungenIstHauptleistung.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        CheckBox_LeistungenIstHauptleistung.Location = New Point(366, 574)
        CheckBox_LeistungenIstHauptleistung.Name = "CheckBox_LeistungenIstHauptleistung"
        CheckBox_LeistungenIstHauptleistung.Size = New Size(234, 17)
        CheckBox_LeistungenIstHauptleistung.TabIndex = 352
        CheckBox_LeistungenIstHauptleistung.Text = "ist Hauptleistung (Steuersatz nicht änderbar)"
        CheckBox_LeistungenIstHauptleistung.UseVisualStyleBackColor = True
        '
        'ComboBox_LeistungenSteuer
        '
        ComboBox_LeistungenSteuer.FlatStyle = FlatStyle.System
        ComboBox_LeistungenSteuer.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        ComboBox_LeistungenSteuer.FormattingEnabled = True
        ComboBox_LeistungenSteuer.Items.AddRange(New Object() {"0", "10", "20", "13"})
        ComboBox_LeistungenSteuer.Location = New Point(122, 569)
        ComboBox_LeistungenSteuer.Name = "ComboBox_LeistungenSteuer"
        ComboBox_LeistungenSteuer.Size = New Size(73, 21)
        ComboBox_LeistungenSteuer.TabIndex = 320
        ComboBox_LeistungenSteuer.Text = "20"
        '
        'Label123
        '
        Label123.AutoSize = True
        Label123.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label123.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label123.Location = New Point(19, 572)
        Label123.Name = "Label123"
        Label123.Size = New Size(63, 13)
        Label123.TabIndex = 318
        Label123.Text = "Steuersatz:"
        '
        'TextBox_LeistungenPreis
        '
        TextBox_LeistungenPreis.Location = New Point(122, 546)
        TextBox_LeistungenPreis.Name = "TextBox_LeistungenPreis"
        TextBox_LeistungenPreis.Size = New Size(73, 20)
        TextBox_LeistungenPreis.TabIndex = 317
        '
        'Button_LeistungenNeu
        '
        Button_LeistungenNeu.BackColor = Color.LimeGreen
        Button_LeistungenNeu.FlatAppearance.BorderColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Button_LeistungenNeu.FlatStyle = FlatStyle.Popup
        Button_LeistungenNeu.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_LeistungenNeu.ForeColor = Color.White
        Button_LeistungenNeu.Location = New Point(480, 522)
        Button_LeistungenNeu.Name = "Button_LeistungenNeu"
        Button_LeistungenNeu.Size = New Size(43, 26)
        Button_LeistungenNeu.TabIndex = 314
        Button_LeistungenNeu.Text = "neu"
        Button_LeistungenNeu.UseVisualStyleBackColor = False
        '
        'Button_LeistungenLoeschen
        '
        Button_LeistungenLoeschen.BackColor = Color.White
        Button_LeistungenLoeschen.Enabled = False
        Button_LeistungenLoeschen.FlatAppearance.BorderColor = Color.OrangeRed
        Button_LeistungenLoeschen.FlatStyle = FlatStyle.Popup
        Button_LeistungenLoeschen.Font = New Font("Segoe UI", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button_LeistungenLoeschen.ForeColor = Color.OrangeRed
        Button_LeistungenLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Button_LeistungenLoeschen.Location = New Point(613, 522)
        Button_LeistungenLoeschen.Name = "Button_LeistungenLoeschen"
        Button_LeistungenLoeschen.Size = New Size(32, 26)
        Button_LeistungenLoeschen.TabIndex = 313
        Button_LeistungenLoeschen.UseVisualStyleBackColor = False
        '
        'TextBox_LeistungenBezeichnung
        '
        TextBox_LeistungenBezeichnung.Location = New Point(122, 522)
        TextBox_LeistungenBezeichnung.Name = "TextBox_LeistungenBezeichnung"
        TextBox_LeistungenBezeichnung.Size = New Size(352, 20)
        TextBox_LeistungenBezeichnung.TabIndex = 312
        '
        'Label121
        '
        Label121.AutoSize = True
        Label121.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label121.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label121.Location = New Point(19, 548)
        Label121.Name = "Label121"
        Label121.Size = New Size(68, 13)
        Label121.TabIndex = 308
        Label121.Text = "Artikelpreis:"
        '
        'Label122
        '
        Label122.AutoSize = True
        Label122.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label122.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label122.Location = New Point(20, 523)
        Label122.Name = "Label122"
        Label122.Size = New Size(76, 13)
        Label122.TabIndex = 310
        Label122.Text = "Bezeichnung:"
        '
        'Button_LeistungenSpeichern
        '
        Button_LeistungenSpeichern.BackColor = Color.White
        Button_LeistungenSpeichern.Enabled = False
        Button_LeistungenSpeichern.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_LeistungenSpeichern.FlatStyle = FlatStyle.Popup
        Button_LeistungenSpeichern.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_LeistungenSpeichern.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_LeistungenSpeichern.Location = New Point(529, 522)
        Button_LeistungenSpeichern.Name = "Button_LeistungenSpeichern"
        Button_LeistungenSpeichern.Size = New Size(79, 26)
        Button_LeistungenSpeichern.TabIndex = 311
        Button_LeistungenSpeichern.Text = "speichern"
        Button_LeistungenSpeichern.UseVisualStyleBackColor = False
        '
        'Label118
        '
        Label118.AutoSize = True
        Label118.Font = New Font("Segoe UI", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label118.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label118.Location = New Point(16, 96)
        Label118.Name = "Label118"
        Label118.Size = New Size(62, 13)
        Label118.TabIndex = 307
        Label118.Text = "Artikelliste"
        '
        'TextBox_LeistungenSuche
        '
        TextBox_LeistungenSuche.Location = New Point(447, 94)
        TextBox_LeistungenSuche.Name = "TextBox_LeistungenSuche"
        TextBox_LeistungenSuche.Size = New Size(169, 20)
        TextBox_LeistungenSuche.TabIndex = 306
        '
        'Label117
        '
        Label117.AutoSize = True
        Label117.Font = New Font("Segoe UI", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label117.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label117.Location = New Point(400, 97)
        Label117.Name = "Label117"
        Label117.Size = New Size(41, 13)
        Label117.TabIndex = 305
        Label117.Text = "Suche:"
        '
        'Panel_RundumListViewLeistungen
        '
        Panel_RundumListViewLeistungen.BackColor = Color.White
        Panel_RundumListViewLeistungen.Controls.Add(ListView_Leistungen)
    End Sub

End Class
