Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'Button_Kategorieloeschen
        '
        Button_Kategorieloeschen.Size = New Size(153, 25)
        Button_Kategorieloeschen.TabIndex = 301
        Button_Kategorieloeschen.TabStop = False
        Button_Kategorieloeschen.Text = "Kategorie löschen"
        Button_Kategorieloeschen.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_Kategorieloeschen.UseVisualStyleBackColor = False
        '
        'Textbox_KategorieGrundpreis
        '
        Textbox_KategorieGrundpreis.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Textbox_KategorieGrundpreis.Location = New Point(119, 591)
        Textbox_KategorieGrundpreis.Name = "Textbox_KategorieGrundpreis"
        Textbox_KategorieGrundpreis.Size = New Size(86, 20)
        Textbox_KategorieGrundpreis.TabIndex = 300
        '
        'Label44
        '
        Label44.AutoSize = True
        Label44.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label44.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label44.Location = New Point(17, 594)
        Label44.Name = "Label44"
        Label44.Size = New Size(98, 13)
        Label44.TabIndex = 299
        Label44.Text = "Grundpreis (bto.):"
        '
        'Panel_RundUmKategorienListeListbox
        '
        Panel_RundUmKategorienListeListbox.BackColor = Color.White
        Panel_RundUmKategorienListeListbox.Controls.Add(ListView_Kategorienliste)
        Panel_RundUmKategorienListeListbox.Location = New Point(19, 77)
        Panel_RundUmKategorienListeListbox.Name = "Panel_RundUmKategorienListeListbox"
        Panel_RundUmKategorienListeListbox.Size = New Size(500, 459)
        Panel_RundUmKategorienListeListbox.TabIndex = 292
        '
        'ListView_Kategorienliste
        '
        ListView_Kategorienliste.BackColor = Color.White
        ListView_Kategorienliste.BorderStyle = BorderStyle.None
        ListView_Kategorienliste.FullRowSelect = True
        ListView_Kategorienliste.GridLines = True
        ListView_Kategorienliste.HideSelection = False
        ListView_Kategorienliste.Location = New Point(11, 12)
        ListView_Kategorienliste.Name = "ListView_Kategorienliste"
        ListView_Kategorienliste.ShowItemToolTips = True
        ListView_Kategorienliste.Size = New Size(244, 51)
        ListView_Kategorienliste.TabIndex = 35
        ListView_Kategorienliste.TabStop = False
        ListView_Kategorienliste.UseCompatibleStateImageBehavior = False
        ListView_Kategorienliste.View = View.Details
        '
        'PictureBox6
        '
        PictureBox6.Image = My.Resources.Resources.aufzaehlungszeichen
        PictureBox6.Location = New Point(19, 20)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New Size(18, 17)
        PictureBox6.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox6.TabIndex = 291
        PictureBox6.TabStop = False
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label33.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label33.Location = New Point(41, 8)
        Label33.Name = "Label33"
        Label33.Size = New Size(147, 37)
        Label33.TabIndex = 0
        Label33.Text = "Kategorien"
        '
        'Label39
        '
        Label39.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label39.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label39.Location = New Point(16, 51)
        Label39.Name = "Label39"
        Label39.Size = New Size(503, 20)
        Label39.TabIndex = 15
        Label39.Text = "Legen Sie hier Ihre unterschiedlichen Kategorien an (EZ, DZ, Suite ...)"
        '
        'Panel_Zimmer
        '
        Panel_Zimmer.Controls.Add(Panel_ZimmerUnterPanel)
        Panel_Zimmer.Location = New Point(1597, 19)
        Panel_Zimmer.Name = "Panel_Zimmer"
        Panel_Zimmer.Size = New Size(115, 667)
        Panel_Zimmer.TabIndex = 79
        '
        'Panel_ZimmerUnterPanel
        '
        Panel_ZimmerUnterPanel.BackColor = Color.White
        Panel_ZimmerUnterPanel.Controls.Add(TextBox_ZimmerRechnungstext)
        Panel_ZimmerUnterPanel.Controls.Add(Label59)
        Panel_ZimmerUnterPanel.Controls.Add(TextBox_Zimmeranzahl)
        Panel_ZimmerUnterPanel.Controls.Add(Label45)
        Panel_ZimmerUnterPanel.Controls.Add(Button_AnzahlZimmerAendern)
        Panel_ZimmerUnterPanel.Controls.Add(Label_ZimmerInformationTitel)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbe6)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbe5)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbe4)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbe3)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbe2)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbe1)
        Panel_ZimmerUnterPanel.Controls.Add(CheckBox_ZimmerIstBlindzimmer)
        Panel_ZimmerUnterPanel.Controls.Add(CheckBox_ZimmerOnlineFreigeben)
        Panel_ZimmerUnterPanel.Controls.Add(CheckBox_ZimmerIstLabel)
        Panel_ZimmerUnterPanel.Controls.Add(Label_ZimmernummerEintrag)
        Panel_ZimmerUnterPanel.Controls.Add(Label57)
        Panel_ZimmerUnterPanel.Controls.Add(TextBox_ZimmerBetten)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_ZimmerFarbmarkierung)
        Panel_ZimmerUnterPanel.Controls.Add(Label61)
        Panel_ZimmerUnterPanel.Controls.Add(Label58)
        Panel_ZimmerUnterPanel.Controls.Add(TextBox_Zimmer_Grundpreis)
        Panel_ZimmerUnterPanel.Controls.Add(Button_ZimmerLoeschen)
        Panel_ZimmerUnterPanel.Controls.Add(ComboBox_ZimmerKategorie)
        Panel_ZimmerUnterPanel.Controls.Add(Label55)
        Panel_ZimmerUnterPanel.Controls.Add(TextBox_AusstattungLokal)
        Panel_ZimmerUnterPanel.Controls.Add(Label47)
        Panel_ZimmerUnterPanel.Controls.Add(Panel_RundUmZimmer)
        Panel_ZimmerUnterPanel.Controls.Add(PictureBox9)
        Panel_ZimmerUnterPanel.Controls.Add(ComboBox_ZimmerPreiseGeltenPro)
        Panel_ZimmerUnterPanel.Controls.Add(Label48)
        Panel_ZimmerUnterPanel.Controls.Add(Label50)
        Panel_ZimmerUnterPanel.Controls.Add(TextBox_ZimmerBezeichnung)
        Panel_ZimmerUnterPanel.Controls.Add(Label51)
        Panel_ZimmerUnterPanel.Controls.Add(Label54)
        Panel_ZimmerUnterPanel.Controls.Add(Button_ZimmerSpeichern)
        Panel_ZimmerUnterPanel.Location = New Point(20, 20)
        Panel_ZimmerUnterPanel.Name = "Panel_ZimmerUnterPanel"
        Panel_ZimmerUnterPanel.Size = New Size(1228, 629)
        Panel_ZimmerUnterPanel.TabIndex = 262
        '
        'TextBox_ZimmerRechnungstext
        '
        TextBox_ZimmerRechnungstext.Location = New Point(908, 137)
        TextBox_ZimmerRechnungstext.Name = "TextBox_ZimmerRechnungstext"
        TextBox_ZimmerRechnungstext.Size = New Size(299, 20)
        TextBox_ZimmerRechnungstext.TabIndex = 366
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label59.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label59.Location = New Point(806, 139)
        Label59.Name = "Label59"
        Label59.Size = New Size(87, 13)
        Label59.TabIndex = 365
        Label59.Text = "Rechnungstext:"
        '
        'TextBox_Zimmeranzahl
        '
        TextBox_Zimmeranzahl.Location = New Point(658, 43)
        TextBox_Zimmeranzahl.Name = "TextBox_Zimmeranzahl"
        TextBox_Zimmeranzahl.Size = New Size(40, 20)
        TextBox_Zimmeranzahl.TabIndex = 364
        TextBox_Zimmeranzahl.TextAlign = HorizontalAlignment.Center
        '
        'Label45
        '
        Label45.AutoSize = True
        Label45.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label45.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label45.Location = New Point(493, 46)
        Label45.Name = "Label45"
        Label45.Size = New Size(145, 13)
        Label45.TabIndex = 363
        Label45.Text = "Einträge einschränken auf:"
        '
        'Button_AnzahlZimmerAendern
        '
        Button_AnzahlZimmerAendern.BackColor = Color.White
        Button_AnzahlZimmerAendern.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button_AnzahlZimmerAendern.FlatStyle = FlatStyle.Popup
        Button_AnzahlZimmerAendern.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_AnzahlZimmerAendern.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button_AnzahlZimmerAendern.Location = New Point(704, 43)
        Button_AnzahlZimmerAendern.Name = "Button_AnzahlZimmerAendern"
        Button_AnzahlZimmerAendern.Size = New Size(83, 20)
        Button_AnzahlZimmerAendern.TabIndex = 362
        Button_AnzahlZimmerAendern.Text = "ändern"
        Button_AnzahlZimmerAendern.UseVisualStyleBackColor = False
        '
        'Label_ZimmerInformationTitel
        '
        Label_ZimmerInformationTitel.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label_ZimmerInformationTitel.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label_ZimmerInformationTitel.Location = New Point(528, 20)
        Label_ZimmerInformationTitel.Name = "Label_ZimmerInformationTitel"
        Label_ZimmerInformationTitel.Size = New Size(679, 16)
        Label_ZimmerInformationTitel.TabIndex = 357
        Label_ZimmerInformationTitel.Text = "Zimmer: 80 Einträge, 60 aktive Zimmer,  30 online freigegeben"
        Label_ZimmerInformationTitel.TextAlign = ContentAlignment.TopRight
        '
        'Panel_ZimmerFarbe6
        '
        Panel_ZimmerFarbe6.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Panel_ZimmerFarbe6.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbe6.Location = New Point(1170, 320)
        Panel_ZimmerFarbe6.Name = "Panel_ZimmerFarbe6"
        Panel_ZimmerFarbe6.Size = New Size(21, 20)
        Panel_ZimmerFarbe6.TabIndex = 356
        '
        'Panel_ZimmerFarbe5
        '
        Panel_ZimmerFarbe5.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Panel_ZimmerFarbe5.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbe5.Location = New Point(1143, 320)
        Panel_ZimmerFarbe5.Name = "Panel_ZimmerFarbe5"
        Panel_ZimmerFarbe5.Size = New Size(21, 20)
        Panel_ZimmerFarbe5.TabIndex = 353
        '
        'Panel_ZimmerFarbe4
        '
        Panel_ZimmerFarbe4.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Panel_ZimmerFarbe4.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbe4.Location = New Point(1116, 320)
        Panel_ZimmerFarbe4.Name = "Panel_ZimmerFarbe4"
        Panel_ZimmerFarbe4.Size = New Size(21, 20)
        Panel_ZimmerFarbe4.TabIndex = 355
        '
        'Panel_ZimmerFarbe3
        '
        Panel_ZimmerFarbe3.BackColor = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Panel_ZimmerFarbe3.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbe3.Location = New Point(1089, 320)
        Panel_ZimmerFarbe3.Name = "Panel_ZimmerFarbe3"
        Panel_ZimmerFarbe3.Size = New Size(21, 20)
        Panel_ZimmerFarbe3.TabIndex = 354
        '
        'Panel_ZimmerFarbe2
        '
        Panel_ZimmerFarbe2.BackColor = Color.GreenYellow
        Panel_ZimmerFarbe2.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbe2.Location = New Point(1062, 320)
        Panel_ZimmerFarbe2.Name = "Panel_ZimmerFarbe2"
        Panel_ZimmerFarbe2.Size = New Size(21, 20)
        Panel_ZimmerFarbe2.TabIndex = 353
        '
        'Panel_ZimmerFarbe1
        '
        Panel_ZimmerFarbe1.BackColor = Color.LimeGreen
        Panel_ZimmerFarbe1.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbe1.Location = New Point(1035, 320)
        Panel_ZimmerFarbe1.Name = "Panel_ZimmerFarbe1"
        Panel_ZimmerFarbe1.Size = New Size(21, 20)
        Panel_ZimmerFarbe1.TabIndex = 352
        '
        'CheckBox_ZimmerIstBlindzimmer
        '
        CheckBox_ZimmerIstBlindzimmer.AutoSize = True
        CheckBox_ZimmerIstBlindzimmer.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_ZimmerIstBlindzimmer.Location = New Point(908, 256)
        CheckBox_ZimmerIstBlindzimmer.Name = "CheckBox_ZimmerIstBlindzimmer"
        CheckBox_ZimmerIstBlindzimmer.Size = New Size(279, 17)
        CheckBox_ZimmerIstBlindzimmer.TabIndex = 351
        CheckBox_ZimmerIstBlindzimmer.Text = "zählt als Zimmer in der Auslastungsberechnung (aktiv)"
        CheckBox_ZimmerIstBlindzimmer.UseVisualStyleBackColor = True
        '
        'CheckBox_ZimmerOnlineFreigeben
        '
        CheckBox_ZimmerOnlineFreigeben.AutoSize = True
        CheckBox_ZimmerOnlineFreigeben.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_ZimmerOnlineFreigeben.Location = New Point(908, 236)
        CheckBox_ZimmerOnlineFreigeben.Name = "CheckBox_ZimmerOnlineFreigeben"
        CheckBox_ZimmerOnlineFreigeben.Size = New Size(139, 17)
        CheckBox_ZimmerOnlineFreigeben.TabIndex = 350
        CheckBox_ZimmerOnlineFreigeben.Text = "Zimmer online verfügbar"
        CheckBox_ZimmerOnlineFreigeben.UseVisualStyleBackColor = True
        '
        'CheckBox_ZimmerIstLabel
        '
        CheckBox_ZimmerIstLabel.AutoSize = True
        CheckBox_ZimmerIstLabel.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_ZimmerIstLabel.Location = New Point(908, 277)
        CheckBox_ZimmerIstLabel.Name = "CheckBox_ZimmerIstLabel"
        CheckBox_ZimmerIstLabel.Size = New Size(65, 17)
        CheckBox_ZimmerIstLabel.TabIndex = 348
        CheckBox_ZimmerIstLabel.Text = "ist Label"
        CheckBox_ZimmerIstLabel.UseVisualStyleBackColor = True
        '
        'Label_ZimmernummerEintrag
        '
        Label_ZimmernummerEintrag.AutoSize = True
        Label_ZimmernummerEintrag.Font = New Font("Segoe UI", 8.25F, FontStyle.Bold)
        Label_ZimmernummerEintrag.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label_ZimmernummerEintrag.Location = New Point(905, 91)
        Label_ZimmernummerEintrag.Name = "Label_ZimmernummerEintrag"
        Label_ZimmernummerEintrag.Size = New Size(114, 13)
        Label_ZimmernummerEintrag.TabIndex = 316
        Label_ZimmernummerEintrag.Text = "Zimmereintrag Nr. 1:"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label57.Location = New Point(806, 323)
        Label57.Name = "Label57"
        Label57.Size = New Size(83, 13)
        Label57.TabIndex = 306
        Label57.Text = "Farbmarkierung:"
        '
        'TextBox_ZimmerBetten
        '
        TextBox_ZimmerBetten.Location = New Point(908, 185)
        TextBox_ZimmerBetten.Name = "TextBox_ZimmerBetten"
        TextBox_ZimmerBetten.Size = New Size(92, 20)
        TextBox_ZimmerBetten.TabIndex = 315
        '
        'Panel_ZimmerFarbmarkierung
        '
        Panel_ZimmerFarbmarkierung.BackColor = Color.LimeGreen
        Panel_ZimmerFarbmarkierung.BorderStyle = BorderStyle.FixedSingle
        Panel_ZimmerFarbmarkierung.Location = New Point(908, 320)
        Panel_ZimmerFarbmarkierung.Name = "Panel_ZimmerFarbmarkierung"
        Panel_ZimmerFarbmarkierung.Size = New Size(92, 20)
        Panel_ZimmerFarbmarkierung.TabIndex = 307
        Panel_ZimmerFarbmarkierung.Tag = ""
        '
        'Label61
        '
        Label61.AutoSize = True
        Label61.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label61.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label61.Location = New Point(806, 187)
        Label61.Name = "Label61"
        Label61.Size = New Size(81, 13)
        Label61.TabIndex = 314
        Label61.Text = "Anzahl Betten:"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label58.ForeColor = Color.Gray
        Label58.Location = New Point(1033, 214)
        Label58.Name = "Label58"
        Label58.Size = New Size(68, 13)
        Label58.TabIndex = 309
        Label58.Text = "Grundpreis:"
        '
        'TextBox_Zimmer_Grundpreis
        '
        TextBox_Zimmer_Grundpreis.Enabled = False
        TextBox_Zimmer_Grundpreis.Location = New Point(1110, 210)
        TextBox_Zimmer_Grundpreis.Name = "TextBox_Zimmer_Grundpreis"
        TextBox_Zimmer_Grundpreis.Size = New Size(97, 20)
        TextBox_Zimmer_Grundpreis.TabIndex = 308
        '
        'Button_ZimmerLoeschen
        '
        Button_ZimmerLoeschen.BackColor = Color.OrangeRed
        Button_ZimmerLoeschen.Enabled = False
        Button_ZimmerLoeschen.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button_ZimmerLoeschen.FlatStyle = FlatStyle.Flat
        Button_ZimmerLoeschen.Font = New Font("Segoe UI", 8.25F)
        Button_ZimmerLoeschen.ForeColor = Color.White
        Button_ZimmerLoeschen.Image = My.Resources.Resources.icon_delete_rot_weisserhintergrund
        Button_ZimmerLoeschen.Location = New Point(658, 574)
        Button_ZimmerLoeschen.Name = "Button_ZimmerLoeschen"
        Button_ZimmerLoeschen.Size = New Size(129, 26)
        Button_ZimmerLoeschen.TabIndex = 303
        Button_ZimmerLoeschen.TabStop = False
        Button_ZimmerLoeschen.Text = " Eintrag löschen"
        Button_ZimmerLoeschen.TextImageRelation = TextImageRelation.ImageBeforeText
        Button_ZimmerLoeschen.UseVisualStyleBackColor = False
        '
        'ComboBox_ZimmerKategorie
        '
        ComboBox_ZimmerKategorie.FlatStyle = FlatStyle.System
        ComboBox_ZimmerKategorie.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ComboBox_ZimmerKategorie.FormattingEnabled = True
        ComboBox_ZimmerKategorie.Items.AddRange(New Object() {"pro Zimmer", "pro Person"})
        ComboBox_ZimmerKategorie.Location = New Point(908, 160)
        ComboBox_ZimmerKategorie.Name = "ComboBox_ZimmerKategorie"
        ComboBox_ZimmerKategorie.Size = New Size(299, 21)
        ComboBox_ZimmerKategorie.TabIndex = 302
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label55.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label55.Location = New Point(806, 163)
        Label55.Name = "Label55"
        Label55.Size = New Size(59, 13)
        Label55.TabIndex = 301
        Label55.Text = "Kategorie:"
        '
        'TextBox_AusstattungLokal
        '
        TextBox_AusstattungLokal.Location = New Point(809, 382)
        TextBox_AusstattungLokal.Multiline = True
        TextBox_AusstattungLokal.Name = "TextBox_AusstattungLokal"
        TextBox_AusstattungLokal.Size = New Size(398, 184)
        TextBox_AusstattungLokal.TabIndex = 300
        '
        'Label47
        '
        Label47.AutoSize = True
        Label47.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label47.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label47.Location = New Point(806, 363)
        Label47.Name = "Label47"
        Label47.Size = New Size(109, 13)
        Label47.TabIndex = 299
        Label47.Text = "Zimmerausstattung:"
        '
        'Panel_RundUmZimmer
        '
        Panel_RundUmZimmer.BackColor = Color.White
        Panel_RundUmZimmer.Controls.Add(ListView_Zimmerliste)
        Panel_RundUmZimmer.Location = New Point(19, 73)
        Panel_RundUmZimmer.Name = "Panel_RundUmZimmer"
        Panel_RundUmZimmer.Size = New Size(768, 494)
        Panel_RundUmZimmer.TabIndex = 292
        '
        'ListView_Zimmerliste
        '
        ListView_Zimmerliste.BackColor = Color.White
        ListView_Zimmerliste.BorderStyle = BorderStyle.None
        ListView_Zimmerliste.FullRowSelect = True
        ListView_Zimmerliste.GridLines = True
        ListView_Zimmerliste.HideSelection = False
        ListView_Zimmerliste.Location = New Point(11, 12)
        ListView_Zimmerliste.Name = "ListView_Zimmerliste"
        ListView_Zimmerliste.ShowItemToolTips = True
        ListView_Zimmerliste.Size = New Size(594, 198)
        ListView_Zimmerliste.TabIndex = 35
        ListView_Zimmerliste.TabStop = False
        ListView_Zimmerliste.UseCompatibleStateImageBehavior = False
        ListView_Zimmerliste.View = View.Details
        '
        'PictureBox9
        '
        PictureBox9.Image = My.Resources.Resources.bett
        PictureBox9.Location = New Point(19, 20)
        PictureBox9.Name = "PictureBox9"
        PictureBox9.Size = New Size(32, 18)
        PictureBox9.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox9.TabIndex = 291
        PictureBox9.TabStop = False
        '
        'ComboBox_ZimmerPreiseGeltenPro
        '
        ComboBox_ZimmerPreiseGeltenPro.Enabled = False
        ComboBox_ZimmerPreiseGeltenPro.FlatStyle = FlatStyle.System
        ComboBox_ZimmerPreiseGeltenPro.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ComboBox_ZimmerPreiseGeltenPro.FormattingEnabled = True
        ComboBox_ZimmerPreiseGeltenPro.Items.AddRange(New Object() {"pro Zimmer", "pro Person"})
        ComboBox_ZimmerPreiseGeltenPro.Location = New Point(1110, 185)
        ComboBox_ZimmerPreiseGeltenPro.Name = "ComboBox_ZimmerPreiseGeltenPro"
        ComboBox_ZimmerPreiseGeltenPro.Size = New Size(97, 21)
        ComboBox_ZimmerPreiseGeltenPro.TabIndex = 86
        ComboBox_ZimmerPreiseGeltenPro.Text = "pro Zimmer"
        '
        'Label48
        '
        Label48.AutoSize = True
        Label48.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label48.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label48.Location = New Point(58, 8)
        Label48.Name = "Label48"
        Label48.Size = New Size(268, 37)
        Label48.TabIndex = 0
        Label48.Text = "Zimmerkonfiguration"
        '
        'Label50
        '
        Label50.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label50.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label50.Location = New Point(16, 51)
        Label50.Name = "Label50"
        Label50.Size = New Size(503, 20)
        Label50.TabIndex = 15
        Label50.Text = "Hier können Sie alle Ihre Zimmer konfigurieren."
        '
        'TextBox_ZimmerBezeichnung
        '
        TextBox_ZimmerBezeichnung.Location = New Point(908, 113)
        TextBox_ZimmerBezeichnung.Name = "TextBox_ZimmerBezeichnung"
        TextBox_ZimmerBezeichnung.Size = New Size(299, 20)
        TextBox_ZimmerBezeichnung.TabIndex = 89
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label51.ForeColor = Color.Gray
        Label51.Location = New Point(1033, 190)
        Label51.Name = "Label51"
        Label51.Size = New Size(76, 13)
        Label51.TabIndex = 85
        Label51.Text = "Preise gelten:"
        '
        'Label54
        '
        Label54.AutoSize = True
        Label54.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label54.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label54.Location = New Point(806, 115)
        Label54.Name = "Label54"
        Label54.Size = New Size(99, 13)
        Label54.TabIndex = 87
        Label54.Text = "Kurzbezeichnung:"
        '
        'Button_ZimmerSpeichern
        '
        Button_ZimmerSpeichern.BackColor = Color.LimeGreen
        Button_ZimmerSpeichern.Enabled = False
        Button_ZimmerSpeichern.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button_ZimmerSpeichern.FlatStyle = FlatStyle.Popup
        Button_ZimmerSpeichern.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZimmerSpeichern.ForeColor = Color.White
        Button_ZimmerSpeichern.Location = New Point(809, 574)
        Button_ZimmerSpeichern.Name = "Button_ZimmerSpeichern"
        Button_ZimmerSpeichern.Size = New Size(398, 26)
        Button_ZimmerSpeichern.TabIndex = 88
        Button_ZimmerSpeichern.Text = "Zimmerkonfiguration speichern"
        Button_ZimmerSpeichern.UseVisualStyleBackColor = False
        '
        'Panel_Formular
        '
        Panel_Formular.BackColor = Color.WhiteSmoke
        Panel_Formular.Controls.Add(Panel_Formular4)
        Panel_Formular.Controls.Add(Panel_Formular5)
        Panel_Formular.Controls.Add(Panel_Formular1)
        Panel_Formular.Controls.Add(Panel_Formular2)
        Panel_Formular.Controls.Add(Panel_Formular3)
        Panel_Formular.Controls.Add(Btn_RL_PDFVorschau)
        Panel_Formular.Location = New Point(1743, 92)
        Panel_Formular.Name = "Panel_Formular"
        Panel_Formular.Size = New Size(105, 674)
        Panel_Formular.TabIndex = 89
        Panel_Formular.Visible = False
        '
        'Panel_Formular4
        '
        Panel_Formular4.BackColor = Color.White
        Panel_Formular4.Controls.Add(TextBox_AuftragbezogenUnten)
        Panel_Formular4.Controls.Add(TextBox_AuftragbezogenOben)
        Panel_Formular4.Controls.Add(Label127)
        Panel_Formular4.Controls.Add(Label56)
        Panel_Formular4.Controls.Add(CheckBox_BelegtypAktiv)
        Panel_Formular4.Controls.Add(ComboBox_BelegTypen)
        Panel_Formular4.Controls.Add(Label70)
        Panel_Formular4.Location = New Point(288, 311)
        Panel_Formular4.Name = "Panel_Formular4"
        Panel_Formular4.Size = New Size(951, 157)
        Panel_Formular4.TabIndex = 320
        '
        'TextBox_AuftragbezogenUnten
        '
        TextBox_AuftragbezogenUnten.Location = New Point(483, 66)
        TextBox_AuftragbezogenUnten.Multiline = True
        TextBox_AuftragbezogenUnten.Name = "TextBox_AuftragbezogenUnten"
        TextBox_AuftragbezogenUnten.Size = New Size(450, 79)
        TextBox_AuftragbezogenUnten.TabIndex = 331
        '
        'TextBox_AuftragbezogenOben
        '
        TextBox_AuftragbezogenOben.Location = New Point(18, 66)
        TextBox_AuftragbezogenOben.Multiline = True
        TextBox_AuftragbezogenOben.Name = "TextBox_AuftragbezogenOben"
        TextBox_AuftragbezogenOben.Size = New Size(450, 79)
        TextBox_AuftragbezogenOben.TabIndex = 309
        '
        'Label127
        '
        Label127.AutoSize = True
        Label127.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label127.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label127.Location = New Point(480, 48)
        Label127.Name = "Label127"
        Label127.Size = New Size(141, 13)
        Label127.TabIndex = 333
        Label127.Text = "Unterhalb der Endsumme:"
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label56.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label56.Location = New Point(15, 48)
        Label56.Name = "Label56"
        Label56.Size = New Size(137, 13)
        Label56.TabIndex = 332
        Label56.Text = "Oberhalb der Positionen:"
        '
        'CheckBox_BelegtypAktiv
        '
        CheckBox_BelegtypAktiv.AutoSize = True
        CheckBox_BelegtypAktiv.FlatStyle = FlatStyle.Flat
        CheckBox_BelegtypAktiv.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_BelegtypAktiv.Location = New Point(803, 38)
        CheckBox_BelegtypAktiv.Name = "CheckBox_BelegtypAktiv"
        CheckBox_BelegtypAktiv.Size = New Size(90, 17)
        CheckBox_BelegtypAktiv.TabIndex = 330
        CheckBox_BelegtypAktiv.Text = "Belegtyp aktiv"
        CheckBox_BelegtypAktiv.UseVisualStyleBackColor = True
        '
        'ComboBox_BelegTypen
        '
        ComboBox_BelegTypen.FlatStyle = FlatStyle.System
        ComboBox_BelegTypen.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ComboBox_BelegTypen.FormattingEnabled = True
        ComboBox_BelegTypen.Location = New Point(803, 14)
        ComboBox_BelegTypen.Name = "ComboBox_BelegTypen"
        ComboBox_BelegTypen.Size = New Size(130, 21)
        ComboBox_BelegTypen.TabIndex = 310
        ComboBox_BelegTypen.Text = "Rechnung"
        '
        'Label70
        '
        Label70.AutoSize = True
        Label70.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label70.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label70.Location = New Point(8, 8)
        Label70.Name = "Label70"
        Label70.Size = New Size(378, 37)
        Label70.TabIndex = 308
        Label70.Text = "Belegabhängige Textbausteine"
        '
        'Panel_Formular5
        '
        Panel_Formular5.BackColor = Color.White
        Panel_Formular5.Controls.Add(textbox_RL_Fusszeile1)
        Panel_Formular5.Controls.Add(Label165)
        Panel_Formular5.Controls.Add(Label163)
        Panel_Formular5.Controls.Add(textbox_RL_Fusszeile3)
        Panel_Formular5.Controls.Add(textbox_RL_Fusszeile2)
        Panel_Formular5.Controls.Add(CheckBox_RL_NureinElementInFusszeile)
        Panel_Formular5.Location = New Point(20, 489)
        Panel_Formular5.Name = "Panel_Formular5"
        Panel_Formular5.Size = New Size(966, 159)
        Panel_Formular5.TabIndex = 313
        '
        'textbox_RL_Fusszeile1
        '
        textbox_RL_Fusszeile1.Location = New Point(14, 49)
        textbox_RL_Fusszeile1.Multiline = True
        textbox_RL_Fusszeile1.Name = "textbox_RL_Fusszeile1"
        textbox_RL_Fusszeile1.Size = New Size(300, 88)
        textbox_RL_Fusszeile1.TabIndex = 305
        '
        'Label165
        '
        Label165.AutoSize = True
        Label165.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label165.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label165.Location = New Point(134, 25)
        Label165.Name = "Label165"
        Label165.Size = New Size(150, 13)
        Label165.TabIndex = 310
        Label165.Text = "maximal 5 Zeilen pro Spalte!"
        '
        'Label163
        '
        Label163.AutoSize = True
        Label163.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label163.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label163.Location = New Point(11, 8)
        Label163.Name = "Label163"
        Label163.Size = New Size(114, 37)
        Label163.TabIndex = 309
        Label163.Text = "Fußzeile"
        '
        'textbox_RL_Fusszeile3
        '
        textbox_RL_Fusszeile3.Location = New Point(647, 49)
        textbox_RL_Fusszeile3.Multiline = True
        textbox_RL_Fusszeile3.Name = "textbox_RL_Fusszeile3"
        textbox_RL_Fusszeile3.Size = New Size(300, 88)
        textbox_RL_Fusszeile3.TabIndex = 307
        '
        'textbox_RL_Fusszeile2
        '
        textbox_RL_Fusszeile2.Location = New Point(332, 49)
        textbox_RL_Fusszeile2.Multiline = True
        textbox_RL_Fusszeile2.Name = "textbox_RL_Fusszeile2"
        textbox_RL_Fusszeile2.Size = New Size(300, 88)
        textbox_RL_Fusszeile2.TabIndex = 306
        '
        'CheckBox_RL_NureinElementInFusszeile
        '
        CheckBox_RL_NureinElementInFusszeile.AutoSize = True
        CheckBox_RL_NureinElementInFusszeile.FlatStyle = FlatStyle.Flat
        CheckBox_RL_NureinElementInFusszeile.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_NureinElementInFusszeile.Location = New Point(647, 21)
        CheckBox_RL_NureinElementInFusszeile.Name = "CheckBox_RL_NureinElementInFusszeile"
        CheckBox_RL_NureinElementInFusszeile.Size = New Size(248, 17)
        CheckBox_RL_NureinElementInFusszeile.TabIndex = 64
        CheckBox_RL_NureinElementInFusszeile.Text = "nur ein großes Element in der Fußzeile anzeigen"
        CheckBox_RL_NureinElementInFusszeile.UseVisualStyleBackColor = True
        '
        'Panel_Formular1
        '
        Panel_Formular1.BackColor = Color.White
        Panel_Formular1.Controls.Add(PictureBox_LoescheOberesLogo)
        Panel_Formular1.Controls.Add(PictureBox14)
        Panel_Formular1.Controls.Add(Checkbox_RLLogoOberhalb)
        Panel_Formular1.Controls.Add(Textbox_RLEigeneBreite)
        Panel_Formular1.Controls.Add(Checkbox_RLEigeneBreite)
        Panel_Formular1.Controls.Add(Label161)
        Panel_Formular1.Controls.Add(textbox_RL_Zeile3)
        Panel_Formular1.Controls.Add(Label160)
        Panel_Formular1.Controls.Add(textbox_RL_Zeile2)
        Panel_Formular1.Controls.Add(Label159)
        Panel_Formular1.Controls.Add(textbox_RL_Zeile1)
        Panel_Formular1.Controls.Add(Label158)
        Panel_Formular1.Controls.Add(textbox_RL_Absender)
        Panel_Formular1.Controls.Add(Label157)
        Panel_Formular1.Controls.Add(Btn_RL_Logooben)
        Panel_Formular1.Controls.Add(PictureBox_RL_Logooben)
        Panel_Formular1.Controls.Add(textbox_RL_Logooben)
        Panel_Formular1.Controls.Add(Label156)
        Panel_Formular1.Controls.Add(Checkbox_RLBriefkopfzentrieren)
        Panel_Formular1.Location = New Point(20, 20)
        Panel_Formular1.Name = "Panel_Formular1"
        Panel_Formular1.Size = New Size(777, 269)
        Panel_Formular1.TabIndex = 312
        '
        'PictureBox_LoescheOberesLogo
        '
        PictureBox_LoescheOberesLogo.Image = My.Resources.Resources.abbruch
        PictureBox_LoescheOberesLogo.Location = New Point(734, 141)
        PictureBox_LoescheOberesLogo.Name = "PictureBox_LoescheOberesLogo"
        PictureBox_LoescheOberesLogo.Size = New Size(16, 16)
        PictureBox_LoescheOberesLogo.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox_LoescheOberesLogo.TabIndex = 313
        PictureBox_LoescheOberesLogo.TabStop = False
        '
        'PictureBox14
        '
        PictureBox14.Image = My.Resources.Resources.aufzaehlungszeichen
        PictureBox14.Location = New Point(14, 20)
        PictureBox14.Name = "PictureBox14"
        PictureBox14.Size = New Size(18, 17)
        PictureBox14.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox14.TabIndex = 291
        PictureBox14.TabStop = False
        '
        'Checkbox_RLLogoOberhalb
        '
        Checkbox_RLLogoOberhalb.AutoSize = True
        Checkbox_RLLogoOberhalb.FlatStyle = FlatStyle.Flat
        Checkbox_RLLogoOberhalb.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Checkbox_RLLogoOberhalb.Location = New Point(96, 163)
        Checkbox_RLLogoOberhalb.Name = "Checkbox_RLLogoOberhalb"
        Checkbox_RLLogoOberhalb.Size = New Size(226, 17)
        Checkbox_RLLogoOberhalb.TabIndex = 311
        Checkbox_RLLogoOberhalb.Text = "Logo oberhalb des Kopftextes positionieren"
        Checkbox_RLLogoOberhalb.UseVisualStyleBackColor = True
        '
        'Textbox_RLEigeneBreite
        '
        Textbox_RLEigeneBreite.Location = New Point(250, 182)
        Textbox_RLEigeneBreite.Name = "Textbox_RLEigeneBreite"
        Textbox_RLEigeneBreite.Size = New Size(72, 20)
        Textbox_RLEigeneBreite.TabIndex = 310
        Textbox_RLEigeneBreite.TextAlign = HorizontalAlignment.Center
        '
        'Checkbox_RLEigeneBreite
        '
        Checkbox_RLEigeneBreite.AutoSize = True
        Checkbox_RLEigeneBreite.FlatStyle = FlatStyle.Flat
        Checkbox_RLEigeneBreite.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Checkbox_RLEigeneBreite.Location = New Point(96, 182)
        Checkbox_RLEigeneBreite.Name = "Checkbox_RLEigeneBreite"
        Checkbox_RLEigeneBreite.Size = New Size(140, 17)
        Checkbox_RLEigeneBreite.TabIndex = 308
        Checkbox_RLEigeneBreite.Text = "Eigene Logobreite in cm:"
        Checkbox_RLEigeneBreite.UseVisualStyleBackColor = True
        '
        'Label161
        '
        Label161.AutoSize = True
        Label161.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label161.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label161.Location = New Point(35, 8)
        Label161.Name = "Label161"
        Label161.Size = New Size(239, 37)
        Label161.TabIndex = 307
        Label161.Text = "Kopfzeile Formular"
        '
        'textbox_RL_Zeile3
        '
        textbox_RL_Zeile3.Location = New Point(95, 112)
        textbox_RL_Zeile3.Name = "textbox_RL_Zeile3"
        textbox_RL_Zeile3.Size = New Size(659, 20)
        textbox_RL_Zeile3.TabIndex = 306
        '
        'Label160
        '
        Label160.AutoSize = True
        Label160.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label160.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label160.Location = New Point(11, 115)
        Label160.Name = "Label160"
        Label160.Size = New Size(43, 13)
        Label160.TabIndex = 305
        Label160.Text = "Zeile 3:"
        '
        'textbox_RL_Zeile2
        '
        textbox_RL_Zeile2.Location = New Point(95, 87)
        textbox_RL_Zeile2.Name = "textbox_RL_Zeile2"
        textbox_RL_Zeile2.Size = New Size(659, 20)
        textbox_RL_Zeile2.TabIndex = 304
        '
        'Label159
        '
        Label159.AutoSize = True
        Label159.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label159.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label159.Location = New Point(11, 90)
        Label159.Name = "Label159"
        Label159.Size = New Size(43, 13)
        Label159.TabIndex = 303
        Label159.Text = "Zeile 2:"
        '
        'textbox_RL_Zeile1
        '
        textbox_RL_Zeile1.Location = New Point(95, 61)
        textbox_RL_Zeile1.Name = "textbox_RL_Zeile1"
        textbox_RL_Zeile1.Size = New Size(659, 20)
        textbox_RL_Zeile1.TabIndex = 302
        '
        'Label158
        '
        Label158.AutoSize = True
        Label158.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label158.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label158.Location = New Point(11, 64)
        Label158.Name = "Label158"
        Label158.Size = New Size(53, 17)
        Label158.TabIndex = 301
        Label158.Text = "Zeile 1:"
        '
        'textbox_RL_Absender
        '
        textbox_RL_Absender.Location = New Point(137, 230)
        textbox_RL_Absender.Name = "textbox_RL_Absender"
        textbox_RL_Absender.Size = New Size(617, 20)
        textbox_RL_Absender.TabIndex = 300
        '
        'Label157
        '
        Label157.AutoSize = True
        Label157.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label157.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label157.Location = New Point(11, 232)
        Label157.Name = "Label157"
        Label157.Size = New Size(123, 13)
        Label157.TabIndex = 299
        Label157.Text = "Sichtfenster Absender:"
        '
        'Btn_RL_Logooben
        '
        Btn_RL_Logooben.BackColor = Color.White
        Btn_RL_Logooben.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Btn_RL_Logooben.FlatStyle = FlatStyle.Flat
        Btn_RL_Logooben.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Btn_RL_Logooben.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Btn_RL_Logooben.Location = New Point(351, 137)
        Btn_RL_Logooben.Name = "Btn_RL_Logooben"
        Btn_RL_Logooben.Size = New Size(30, 20)
        Btn_RL_Logooben.TabIndex = 298
        Btn_RL_Logooben.Text = "..."
        Btn_RL_Logooben.UseVisualStyleBackColor = False
        '
        'PictureBox_RL_Logooben
        '
        PictureBox_RL_Logooben.BorderStyle = BorderStyle.FixedSingle
        PictureBox_RL_Logooben.Location = New Point(387, 138)
        PictureBox_RL_Logooben.Name = "PictureBox_RL_Logooben"
        PictureBox_RL_Logooben.Size = New Size(367, 85)
        PictureBox_RL_Logooben.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox_RL_Logooben.TabIndex = 78
        PictureBox_RL_Logooben.TabStop = False
        '
        'textbox_RL_Logooben
        '
        textbox_RL_Logooben.Location = New Point(95, 137)
        textbox_RL_Logooben.Name = "textbox_RL_Logooben"
        textbox_RL_Logooben.Size = New Size(257, 20)
        textbox_RL_Logooben.TabIndex = 77
        '
        'Label156
        '
        Label156.AutoSize = True
        Label156.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label156.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label156.Location = New Point(11, 140)
        Label156.Name = "Label156"
        Label156.Size = New Size(66, 13)
        Label156.TabIndex = 76
        Label156.Text = "Logo oben:"
        '
        'Checkbox_RLBriefkopfzentrieren
        '
        Checkbox_RLBriefkopfzentrieren.AutoSize = True
        Checkbox_RLBriefkopfzentrieren.FlatStyle = FlatStyle.Flat
        Checkbox_RLBriefkopfzentrieren.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Checkbox_RLBriefkopfzentrieren.Location = New Point(96, 202)
        Checkbox_RLBriefkopfzentrieren.Name = "Checkbox_RLBriefkopfzentrieren"
        Checkbox_RLBriefkopfzentrieren.Size = New Size(114, 17)
        Checkbox_RLBriefkopfzentrieren.TabIndex = 63
        Checkbox_RLBriefkopfzentrieren.Text = "Briefkopf zentrieren"
        Checkbox_RLBriefkopfzentrieren.UseVisualStyleBackColor = True
        '
        'Panel_Formular2
        '
        Panel_Formular2.BackColor = Color.White
        Panel_Formular2.Controls.Add(PictureBox_LoescheRechtesLogo)
        Panel_Formular2.Controls.Add(Label92)
        Panel_Formular2.Controls.Add(CheckBox_RL_Kundennummer)
        Panel_Formular2.Controls.Add(CheckBox_RL_Bearbeiter)
        Panel_Formular2.Controls.Add(Label162)
        Panel_Formular2.Controls.Add(Btn_RL_Logorechts)
        Panel_Formular2.Controls.Add(CheckBox_RL_Reservierungsnummer)
        Panel_Formular2.Controls.Add(PictureBox_RL_Logorechts)
        Panel_Formular2.Controls.Add(textbox_RL_Logorechts)
        Panel_Formular2.Controls.Add(Label153)
        Panel_Formular2.Controls.Add(CheckBox_RL_UID)
        Panel_Formular2.Controls.Add(CheckBox_RL_Email)
        Panel_Formular2.Controls.Add(CheckBox_RL_Telefon)
        Panel_Formular2.Location = New Point(818, 20)
        Panel_Formular2.Name = "Panel_Formular2"
        Panel_Formular2.Size = New Size(421, 269)
        Panel_Formular2.TabIndex = 68
        '
        'PictureBox_LoescheRechtesLogo
        '
        PictureBox_LoescheRechtesLogo.Image = My.Resources.Resources.abbruch
        PictureBox_LoescheRechtesLogo.Location = New Point(380, 87)
        PictureBox_LoescheRechtesLogo.Name = "PictureBox_LoescheRechtesLogo"
        PictureBox_LoescheRechtesLogo.Size = New Size(16, 16)
        PictureBox_LoescheRechtesLogo.SizeMode = PictureBoxSizeMode.AutoSize
        PictureBox_LoescheRechtesLogo.TabIndex = 331
        PictureBox_LoescheRechtesLogo.TabStop = False
        '
        'Label92
        '
        Label92.AutoSize = True
        Label92.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label92.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label92.Location = New Point(10, 192)
        Label92.Name = "Label92"
        Label92.Size = New Size(93, 13)
        Label92.TabIndex = 330
        Label92.Text = "Infoblock rechts:"
        '
        'CheckBox_RL_Kundennummer
        '
        CheckBox_RL_Kundennummer.AutoSize = True
        CheckBox_RL_Kundennummer.FlatStyle = FlatStyle.Flat
        CheckBox_RL_Kundennummer.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_Kundennummer.Location = New Point(253, 238)
        CheckBox_RL_Kundennummer.Name = "CheckBox_RL_Kundennummer"
        CheckBox_RL_Kundennummer.Size = New Size(97, 17)
        CheckBox_RL_Kundennummer.TabIndex = 329
        CheckBox_RL_Kundennummer.Text = "Kundennummer"
        CheckBox_RL_Kundennummer.UseVisualStyleBackColor = True
        '
        'CheckBox_RL_Bearbeiter
        '
        CheckBox_RL_Bearbeiter.AutoSize = True
        CheckBox_RL_Bearbeiter.FlatStyle = FlatStyle.Flat
        CheckBox_RL_Bearbeiter.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_Bearbeiter.Location = New Point(253, 215)
        CheckBox_RL_Bearbeiter.Name = "CheckBox_RL_Bearbeiter"
        CheckBox_RL_Bearbeiter.Size = New Size(63, 17)
        CheckBox_RL_Bearbeiter.TabIndex = 328
        CheckBox_RL_Bearbeiter.Text = "Betreuer"
        CheckBox_RL_Bearbeiter.UseVisualStyleBackColor = True
        '
        'Label162
        '
        Label162.AutoSize = True
        Label162.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label162.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label162.Location = New Point(8, 8)
        Label162.Name = "Label162"
        Label162.Size = New Size(245, 37)
        Label162.TabIndex = 308
        Label162.Text = "Rechter Infobereich"
        '
        'Btn_RL_Logorechts
        '
        Btn_RL_Logorechts.BackColor = Color.White
        Btn_RL_Logorechts.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Btn_RL_Logorechts.FlatStyle = FlatStyle.Flat
        Btn_RL_Logorechts.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Btn_RL_Logorechts.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Btn_RL_Logorechts.Location = New Point(373, 55)
        Btn_RL_Logorechts.Name = "Btn_RL_Logorechts"
        Btn_RL_Logorechts.Size = New Size(30, 20)
        Btn_RL_Logorechts.TabIndex = 298
        Btn_RL_Logorechts.Text = "..."
        Btn_RL_Logorechts.UseVisualStyleBackColor = False
        '
        'CheckBox_RL_Reservierungsnummer
        '
        CheckBox_RL_Reservierungsnummer.AutoSize = True
        CheckBox_RL_Reservierungsnummer.FlatStyle = FlatStyle.Flat
        CheckBox_RL_Reservierungsnummer.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_Reservierungsnummer.Location = New Point(253, 192)
        CheckBox_RL_Reservierungsnummer.Name = "CheckBox_RL_Reservierungsnummer"
        CheckBox_RL_Reservierungsnummer.Size = New Size(108, 17)
        CheckBox_RL_Reservierungsnummer.TabIndex = 79
        CheckBox_RL_Reservierungsnummer.Text = "Buchungsnummer"
        CheckBox_RL_Reservierungsnummer.UseVisualStyleBackColor = True
        '
        'PictureBox_RL_Logorechts
        '
        PictureBox_RL_Logorechts.BorderStyle = BorderStyle.FixedSingle
        PictureBox_RL_Logorechts.Location = New Point(120, 81)
        PictureBox_RL_Logorechts.Name = "PictureBox_RL_Logorechts"
        PictureBox_RL_Logorechts.Size = New Size(283, 102)
        PictureBox_RL_Logorechts.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox_RL_Logorechts.TabIndex = 78
        PictureBox_RL_Logorechts.TabStop = False
        '
        'textbox_RL_Logorechts
        '
        textbox_RL_Logorechts.Location = New Point(120, 55)
        textbox_RL_Logorechts.Name = "textbox_RL_Logorechts"
        textbox_RL_Logorechts.Size = New Size(254, 20)
        textbox_RL_Logorechts.TabIndex = 77
        '
        'Label153
        '
        Label153.AutoSize = True
        Label153.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label153.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label153.Location = New Point(10, 60)
        Label153.Name = "Label153"
        Label153.Size = New Size(70, 13)
        Label153.TabIndex = 76
        Label153.Text = "Logo rechts:"
        '
        'CheckBox_RL_UID
        '
        CheckBox_RL_UID.AutoSize = True
        CheckBox_RL_UID.FlatStyle = FlatStyle.Flat
        CheckBox_RL_UID.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_UID.Location = New Point(120, 192)
        CheckBox_RL_UID.Name = "CheckBox_RL_UID"
        CheckBox_RL_UID.Size = New Size(42, 17)
        CheckBox_RL_UID.TabIndex = 63
        CheckBox_RL_UID.Text = "UID"
        CheckBox_RL_UID.UseVisualStyleBackColor = True
        '
        'CheckBox_RL_Email
        '
        CheckBox_RL_Email.AutoSize = True
        CheckBox_RL_Email.FlatStyle = FlatStyle.Flat
        CheckBox_RL_Email.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_Email.Location = New Point(120, 238)
        CheckBox_RL_Email.Name = "CheckBox_RL_Email"
        CheckBox_RL_Email.Size = New Size(48, 17)
        CheckBox_RL_Email.TabIndex = 67
        CheckBox_RL_Email.Text = "Email"
        CheckBox_RL_Email.UseVisualStyleBackColor = True
        '
        'CheckBox_RL_Telefon
        '
        CheckBox_RL_Telefon.AutoSize = True
        CheckBox_RL_Telefon.FlatStyle = FlatStyle.Flat
        CheckBox_RL_Telefon.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_Telefon.Location = New Point(120, 215)
        CheckBox_RL_Telefon.Name = "CheckBox_RL_Telefon"
        CheckBox_RL_Telefon.Size = New Size(59, 17)
        CheckBox_RL_Telefon.TabIndex = 66
        CheckBox_RL_Telefon.Text = "Telefon"
        CheckBox_RL_Telefon.UseVisualStyleBackColor = True
        '
        'Panel_Formular3
        '
        Panel_Formular3.BackColor = Color.White
        Panel_Formular3.Controls.Add(CheckBox_RL_EinzelpreiseZeigen)
        Panel_Formular3.Controls.Add(Label164)
        Panel_Formular3.Location = New Point(20, 311)
        Panel_Formular3.Name = "Panel_Formular3"
        Panel_Formular3.Size = New Size(248, 156)
        Panel_Formular3.TabIndex = 62
        '
        'CheckBox_RL_EinzelpreiseZeigen
        '
        CheckBox_RL_EinzelpreiseZeigen.AutoSize = True
        CheckBox_RL_EinzelpreiseZeigen.FlatStyle = FlatStyle.Flat
        CheckBox_RL_EinzelpreiseZeigen.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CheckBox_RL_EinzelpreiseZeigen.Location = New Point(14, 58)
        CheckBox_RL_EinzelpreiseZeigen.Name = "CheckBox_RL_EinzelpreiseZeigen"
        CheckBox_RL_EinzelpreiseZeigen.Size = New Size(125, 17)
        CheckBox_RL_EinzelpreiseZeigen.TabIndex = 332
        CheckBox_RL_EinzelpreiseZeigen.Text = "Einzelpreise anzeigen"
        CheckBox_RL_EinzelpreiseZeigen.UseVisualStyleBackColor = True
        '
        'Label164
        '
        Label164.AutoSize = True
        Label164.Font = New Font("Segoe UI", 20.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label164.ForeColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label164.Location = New Point(8, 8)
        Label164.Name = "Label164"
        Label164.Size = New Size(201, 37)
        Label164.TabIndex = 308
        Label164.Text = "Positionsdetails"
        '
        'Btn_RL_PDFVorschau
        '
        Btn_RL_PDFVorschau.BackColor = Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Btn_RL_PDFVorschau.FlatAppearance.BorderColor = Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Btn_RL_PDFVorschau.FlatStyle = FlatStyle.Popup
        Btn_RL_PDFVorschau.Font = New Font("Segoe UI", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Btn_RL_PDFVorschau.ForeColor = Color.White
        Btn_RL_PDFVorschau.Location = New Point(1006, 622)
        Btn_RL_PDFVorschau.Name = "Btn_RL_PDFVorschau"
        Btn_RL_PDFVorschau.Size = New Size(233, 26)
        Btn_RL_PDFVorschau.TabIndex = 314
        Btn_RL_PDFVorschau.Text = "PDF Vorschau"
        Btn_RL_PDFVorschau.UseVisualStyleBackColor = False
        '
        'Panel_System
        '
        Panel_System.BackColor = Color.WhiteSmoke
        Panel_System.Controls.Add(Panel_Zweitwaehrung)
        Panel_System.Controls.Add(Panel_Einsatzland)
        Panel_System.Controls.Add(Panel_FunktionX)
        Panel_System.Controls.Add(Panel_Systemreset)
        Panel_System.Controls.Add(Panel_Datenbankwartung)
        Panel_System.Controls.Add(Panel_System1)
        Panel_System.Location = New Point(1334, 24)
        Panel_System.Name = "Panel_System"
        Panel_System.Size = New Size(761, 676)
        Panel_System.TabIndex = 90
        Panel_System.Visible = False
        '
        'Panel_Zweitwaehrung
        '
        Panel_Zweitwaehrung.BackColor = Color.White
    End Sub


End Class
