<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Zahlung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Zahlung))
        Panel_Zahlungen = New Panel()
        Label_EingangAusgang = New Label()
        TextBox_Zahlungsgrund = New TextBox()
        Panel_rundumgeleisteteZahlungen = New Panel()
        ListView_GeleisteteZahlungen = New ListView()
        Button_ZahlungBank = New Button()
        Label_Teilrechnungssumme = New Label()
        NumericUpDown_Zahlbetrag = New NumericUpDown()
        Button_Speichern = New Button()
        Label24 = New Label()
        Button_ZahlbelegNachdrucken = New Button()
        Label23 = New Label()
        TextBox_SonstigeZahlartBezeichnung = New TextBox()
        Label22 = New Label()
        TextBox_NochOffen = New TextBox()
        Button_ZahlungSonstige = New Button()
        Button_ZahlungAufRechnung = New Button()
        Button_ZahlungPlattform = New Button()
        Button_ZahlungEC = New Button()
        Button_ZahlungKreditkarte = New Button()
        Button_ZahlungBar = New Button()
        Panel_EinstellungenTitel = New Panel()
        Label_BuchungTitel = New Label()
        Label_Titel3 = New Label()
        Label_Titel2 = New Label()
        Label_Titel1 = New Label()
        Label_BuchungUnterTitel = New Label()
        Panel_Zahlungen.SuspendLayout()
        Panel_rundumgeleisteteZahlungen.SuspendLayout()
        CType(NumericUpDown_Zahlbetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel_EinstellungenTitel.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel_Zahlungen
        ' 
        Panel_Zahlungen.BackColor = Color.White
        Panel_Zahlungen.Controls.Add(Label_EingangAusgang)
        Panel_Zahlungen.Controls.Add(TextBox_Zahlungsgrund)
        Panel_Zahlungen.Controls.Add(Panel_rundumgeleisteteZahlungen)
        Panel_Zahlungen.Controls.Add(Button_ZahlungBank)
        Panel_Zahlungen.Controls.Add(Label_Teilrechnungssumme)
        Panel_Zahlungen.Controls.Add(NumericUpDown_Zahlbetrag)
        Panel_Zahlungen.Controls.Add(Button_Speichern)
        Panel_Zahlungen.Controls.Add(Label24)
        Panel_Zahlungen.Controls.Add(Button_ZahlbelegNachdrucken)
        Panel_Zahlungen.Controls.Add(Label23)
        Panel_Zahlungen.Controls.Add(TextBox_SonstigeZahlartBezeichnung)
        Panel_Zahlungen.Controls.Add(Label22)
        Panel_Zahlungen.Controls.Add(TextBox_NochOffen)
        Panel_Zahlungen.Controls.Add(Button_ZahlungSonstige)
        Panel_Zahlungen.Controls.Add(Button_ZahlungAufRechnung)
        Panel_Zahlungen.Controls.Add(Button_ZahlungPlattform)
        Panel_Zahlungen.Controls.Add(Button_ZahlungEC)
        Panel_Zahlungen.Controls.Add(Button_ZahlungKreditkarte)
        Panel_Zahlungen.Controls.Add(Button_ZahlungBar)
        Panel_Zahlungen.Location = New Point(16, 102)
        Panel_Zahlungen.Name = "Panel_Zahlungen"
        Panel_Zahlungen.Size = New Size(827, 481)
        Panel_Zahlungen.TabIndex = 86
        ' 
        ' Label_EingangAusgang
        ' 
        Label_EingangAusgang.AutoSize = True
        Label_EingangAusgang.Font = New Font("Segoe UI", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label_EingangAusgang.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label_EingangAusgang.Location = New Point(320, 16)
        Label_EingangAusgang.Name = "Label_EingangAusgang"
        Label_EingangAusgang.Size = New Size(99, 25)
        Label_EingangAusgang.TabIndex = 454
        Label_EingangAusgang.Text = "EINGANG"
        Label_EingangAusgang.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' TextBox_Zahlungsgrund
        ' 
        TextBox_Zahlungsgrund.Location = New Point(492, 22)
        TextBox_Zahlungsgrund.Multiline = True
        TextBox_Zahlungsgrund.Name = "TextBox_Zahlungsgrund"
        TextBox_Zahlungsgrund.Size = New Size(310, 45)
        TextBox_Zahlungsgrund.TabIndex = 453
        TextBox_Zahlungsgrund.Visible = False
        ' 
        ' Panel_rundumgeleisteteZahlungen
        ' 
        Panel_rundumgeleisteteZahlungen.BackColor = Color.White
        Panel_rundumgeleisteteZahlungen.Controls.Add(ListView_GeleisteteZahlungen)
        Panel_rundumgeleisteteZahlungen.Location = New Point(27, 227)
        Panel_rundumgeleisteteZahlungen.Name = "Panel_rundumgeleisteteZahlungen"
        Panel_rundumgeleisteteZahlungen.Size = New Size(775, 199)
        Panel_rundumgeleisteteZahlungen.TabIndex = 445
        ' 
        ' ListView_GeleisteteZahlungen
        ' 
        ListView_GeleisteteZahlungen.BackColor = Color.White
        ListView_GeleisteteZahlungen.BorderStyle = BorderStyle.None
        ListView_GeleisteteZahlungen.FullRowSelect = True
        ListView_GeleisteteZahlungen.GridLines = True
        ListView_GeleisteteZahlungen.HideSelection = False
        ListView_GeleisteteZahlungen.Location = New Point(20, 18)
        ListView_GeleisteteZahlungen.Name = "ListView_GeleisteteZahlungen"
        ListView_GeleisteteZahlungen.ShowItemToolTips = True
        ListView_GeleisteteZahlungen.Size = New Size(336, 77)
        ListView_GeleisteteZahlungen.TabIndex = 36
        ListView_GeleisteteZahlungen.TabStop = False
        ListView_GeleisteteZahlungen.UseCompatibleStateImageBehavior = False
        ListView_GeleisteteZahlungen.View = View.Details
        ' 
        ' Button_ZahlungBank
        ' 
        Button_ZahlungBank.BackColor = Color.White
        Button_ZahlungBank.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungBank.FlatStyle = FlatStyle.Popup
        Button_ZahlungBank.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungBank.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungBank.Location = New Point(417, 83)
        Button_ZahlungBank.Name = "Button_ZahlungBank"
        Button_ZahlungBank.Size = New Size(125, 70)
        Button_ZahlungBank.TabIndex = 452
        Button_ZahlungBank.Tag = "2"
        Button_ZahlungBank.Text = "Bank- überweisung"
        Button_ZahlungBank.UseVisualStyleBackColor = False
        ' 
        ' Label_Teilrechnungssumme
        ' 
        Label_Teilrechnungssumme.AutoSize = True
        Label_Teilrechnungssumme.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label_Teilrechnungssumme.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label_Teilrechnungssumme.Location = New Point(322, 50)
        Label_Teilrechnungssumme.Name = "Label_Teilrechnungssumme"
        Label_Teilrechnungssumme.Size = New Size(164, 13)
        Label_Teilrechnungssumme.TabIndex = 451
        Label_Teilrechnungssumme.Text = "Summe aktuelle Teilrechnung: "
        ' 
        ' NumericUpDown_Zahlbetrag
        ' 
        NumericUpDown_Zahlbetrag.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(192))
        NumericUpDown_Zahlbetrag.DecimalPlaces = 2
        NumericUpDown_Zahlbetrag.Location = New Point(163, 48)
        NumericUpDown_Zahlbetrag.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        NumericUpDown_Zahlbetrag.Minimum = New Decimal(New Integer() {1000000, 0, 0, Integer.MinValue})
        NumericUpDown_Zahlbetrag.Name = "NumericUpDown_Zahlbetrag"
        NumericUpDown_Zahlbetrag.Size = New Size(114, 20)
        NumericUpDown_Zahlbetrag.TabIndex = 450
        NumericUpDown_Zahlbetrag.ThousandsSeparator = True
        NumericUpDown_Zahlbetrag.Value = New Decimal(New Integer() {33, 0, 0, 0})
        ' 
        ' Button_Speichern
        ' 
        Button_Speichern.BackColor = Color.LimeGreen
        Button_Speichern.FlatAppearance.BorderColor = Color.FromArgb(CByte(224), CByte(224), CByte(224))
        Button_Speichern.FlatStyle = FlatStyle.Popup
        Button_Speichern.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_Speichern.ForeColor = Color.White
        Button_Speichern.Location = New Point(634, 432)
        Button_Speichern.Name = "Button_Speichern"
        Button_Speichern.Size = New Size(168, 26)
        Button_Speichern.TabIndex = 449
        Button_Speichern.Text = "&Schließen"
        Button_Speichern.UseVisualStyleBackColor = False
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Segoe UI", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label24.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label24.Location = New Point(24, 211)
        Label24.Name = "Label24"
        Label24.Size = New Size(158, 13)
        Label24.TabIndex = 448
        Label24.Text = "Bereits geleistete Zahlungen:"
        ' 
        ' Button_ZahlbelegNachdrucken
        ' 
        Button_ZahlbelegNachdrucken.BackColor = Color.White
        Button_ZahlbelegNachdrucken.Enabled = False
        Button_ZahlbelegNachdrucken.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlbelegNachdrucken.FlatStyle = FlatStyle.Popup
        Button_ZahlbelegNachdrucken.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlbelegNachdrucken.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlbelegNachdrucken.Location = New Point(27, 432)
        Button_ZahlbelegNachdrucken.Name = "Button_ZahlbelegNachdrucken"
        Button_ZahlbelegNachdrucken.Size = New Size(190, 26)
        Button_ZahlbelegNachdrucken.TabIndex = 446
        Button_ZahlbelegNachdrucken.Text = "Zahlbeleg nachdrucken"
        Button_ZahlbelegNachdrucken.UseVisualStyleBackColor = False
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label23.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label23.Location = New Point(27, 50)
        Label23.Name = "Label23"
        Label23.Size = New Size(66, 13)
        Label23.TabIndex = 443
        Label23.Text = "Zahlbetrag:"
        ' 
        ' TextBox_SonstigeZahlartBezeichnung
        ' 
        TextBox_SonstigeZahlartBezeichnung.Location = New Point(27, 173)
        TextBox_SonstigeZahlartBezeichnung.Name = "TextBox_SonstigeZahlartBezeichnung"
        TextBox_SonstigeZahlartBezeichnung.Size = New Size(255, 20)
        TextBox_SonstigeZahlartBezeichnung.TabIndex = 442
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Font = New Font("Segoe UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label22.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label22.Location = New Point(27, 25)
        Label22.Name = "Label22"
        Label22.Size = New Size(114, 13)
        Label22.TabIndex = 441
        Label22.Text = "Noch offener Betrag:"
        ' 
        ' TextBox_NochOffen
        ' 
        TextBox_NochOffen.Enabled = False
        TextBox_NochOffen.Location = New Point(163, 22)
        TextBox_NochOffen.Name = "TextBox_NochOffen"
        TextBox_NochOffen.Size = New Size(114, 20)
        TextBox_NochOffen.TabIndex = 440
        ' 
        ' Button_ZahlungSonstige
        ' 
        Button_ZahlungSonstige.BackColor = Color.White
        Button_ZahlungSonstige.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungSonstige.FlatStyle = FlatStyle.Popup
        Button_ZahlungSonstige.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungSonstige.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungSonstige.Location = New Point(287, 159)
        Button_ZahlungSonstige.Name = "Button_ZahlungSonstige"
        Button_ZahlungSonstige.Size = New Size(515, 34)
        Button_ZahlungSonstige.TabIndex = 433
        Button_ZahlungSonstige.Tag = "2"
        Button_ZahlungSonstige.Text = "Sonstige Zahlart (Zahlart links eingeben)"
        Button_ZahlungSonstige.UseVisualStyleBackColor = False
        ' 
        ' Button_ZahlungAufRechnung
        ' 
        Button_ZahlungAufRechnung.BackColor = Color.White
        Button_ZahlungAufRechnung.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungAufRechnung.FlatStyle = FlatStyle.Popup
        Button_ZahlungAufRechnung.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungAufRechnung.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungAufRechnung.Location = New Point(547, 83)
        Button_ZahlungAufRechnung.Name = "Button_ZahlungAufRechnung"
        Button_ZahlungAufRechnung.Size = New Size(125, 70)
        Button_ZahlungAufRechnung.TabIndex = 432
        Button_ZahlungAufRechnung.Tag = "8"
        Button_ZahlungAufRechnung.Text = "Auf Rechnung " & vbCrLf & "(o.P. Liste)"
        Button_ZahlungAufRechnung.UseVisualStyleBackColor = False
        ' 
        ' Button_ZahlungPlattform
        ' 
        Button_ZahlungPlattform.BackColor = Color.White
        Button_ZahlungPlattform.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungPlattform.FlatStyle = FlatStyle.Popup
        Button_ZahlungPlattform.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungPlattform.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungPlattform.Location = New Point(677, 83)
        Button_ZahlungPlattform.Name = "Button_ZahlungPlattform"
        Button_ZahlungPlattform.Size = New Size(125, 70)
        Button_ZahlungPlattform.TabIndex = 431
        Button_ZahlungPlattform.Tag = "2"
        Button_ZahlungPlattform.Text = "Buchungs- plattform"
        Button_ZahlungPlattform.UseVisualStyleBackColor = False
        ' 
        ' Button_ZahlungEC
        ' 
        Button_ZahlungEC.BackColor = Color.White
        Button_ZahlungEC.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungEC.FlatStyle = FlatStyle.Popup
        Button_ZahlungEC.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungEC.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungEC.Image = My.Resources.Resources.Kreditkarten
        Button_ZahlungEC.ImageAlign = ContentAlignment.BottomCenter
        Button_ZahlungEC.Location = New Point(287, 83)
        Button_ZahlungEC.Name = "Button_ZahlungEC"
        Button_ZahlungEC.Size = New Size(125, 70)
        Button_ZahlungEC.TabIndex = 430
        Button_ZahlungEC.Tag = "3"
        Button_ZahlungEC.Text = "EC-Karte"
        Button_ZahlungEC.TextImageRelation = TextImageRelation.ImageAboveText
        Button_ZahlungEC.UseVisualStyleBackColor = False
        ' 
        ' Button_ZahlungKreditkarte
        ' 
        Button_ZahlungKreditkarte.BackColor = Color.White
        Button_ZahlungKreditkarte.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungKreditkarte.FlatStyle = FlatStyle.Popup
        Button_ZahlungKreditkarte.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungKreditkarte.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungKreditkarte.Image = My.Resources.Resources.Kreditkarten
        Button_ZahlungKreditkarte.ImageAlign = ContentAlignment.BottomCenter
        Button_ZahlungKreditkarte.Location = New Point(157, 83)
        Button_ZahlungKreditkarte.Name = "Button_ZahlungKreditkarte"
        Button_ZahlungKreditkarte.Size = New Size(125, 70)
        Button_ZahlungKreditkarte.TabIndex = 429
        Button_ZahlungKreditkarte.Tag = "4"
        Button_ZahlungKreditkarte.Text = "Kreditkarte"
        Button_ZahlungKreditkarte.TextImageRelation = TextImageRelation.ImageAboveText
        Button_ZahlungKreditkarte.UseVisualStyleBackColor = False
        ' 
        ' Button_ZahlungBar
        ' 
        Button_ZahlungBar.BackColor = Color.White
        Button_ZahlungBar.FlatAppearance.BorderColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungBar.FlatStyle = FlatStyle.Popup
        Button_ZahlungBar.Font = New Font("Segoe UI", 12F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Button_ZahlungBar.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Button_ZahlungBar.Image = My.Resources.Resources.bezahlung_icon
        Button_ZahlungBar.Location = New Point(27, 83)
        Button_ZahlungBar.Name = "Button_ZahlungBar"
        Button_ZahlungBar.Size = New Size(125, 70)
        Button_ZahlungBar.TabIndex = 428
        Button_ZahlungBar.Tag = "0"
        Button_ZahlungBar.Text = "Barzahlung"
        Button_ZahlungBar.TextImageRelation = TextImageRelation.ImageAboveText
        Button_ZahlungBar.UseVisualStyleBackColor = False
        ' 
        ' Panel_EinstellungenTitel
        ' 
        Panel_EinstellungenTitel.BackColor = Color.White
        Panel_EinstellungenTitel.Controls.Add(Label_BuchungTitel)
        Panel_EinstellungenTitel.Controls.Add(Label_Titel3)
        Panel_EinstellungenTitel.Controls.Add(Label_Titel2)
        Panel_EinstellungenTitel.Controls.Add(Label_Titel1)
        Panel_EinstellungenTitel.Controls.Add(Label_BuchungUnterTitel)
        Panel_EinstellungenTitel.Location = New Point(-1, -1)
        Panel_EinstellungenTitel.Name = "Panel_EinstellungenTitel"
        Panel_EinstellungenTitel.Size = New Size(911, 84)
        Panel_EinstellungenTitel.TabIndex = 87
        ' 
        ' Label_BuchungTitel
        ' 
        Label_BuchungTitel.Font = New Font("Segoe UI", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label_BuchungTitel.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label_BuchungTitel.Location = New Point(320, 21)
        Label_BuchungTitel.Name = "Label_BuchungTitel"
        Label_BuchungTitel.Size = New Size(524, 30)
        Label_BuchungTitel.TabIndex = 73
        Label_BuchungTitel.Text = "Zahlung für Buchung 125697458"
        Label_BuchungTitel.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label_Titel3
        ' 
        Label_Titel3.AutoSize = True
        Label_Titel3.Font = New Font("Microsoft YaHei", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label_Titel3.Location = New Point(85, 43)
        Label_Titel3.Name = "Label_Titel3"
        Label_Titel3.Size = New Size(115, 16)
        Label_Titel3.TabIndex = 68
        Label_Titel3.Text = "simple and powerful"
        ' 
        ' Label_Titel2
        ' 
        Label_Titel2.AutoSize = True
        Label_Titel2.Font = New Font("Microsoft YaHei", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label_Titel2.ForeColor = Color.LimeGreen
        Label_Titel2.Location = New Point(90, 22)
        Label_Titel2.Name = "Label_Titel2"
        Label_Titel2.Size = New Size(65, 26)
        Label_Titel2.TabIndex = 72
        Label_Titel2.Text = "Hotel"
        ' 
        ' Label_Titel1
        ' 
        Label_Titel1.AutoSize = True
        Label_Titel1.Font = New Font("Microsoft YaHei", 14.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label_Titel1.Location = New Point(19, 22)
        Label_Titel1.Name = "Label_Titel1"
        Label_Titel1.Size = New Size(155, 26)
        Label_Titel1.TabIndex = 67
        Label_Titel1.Text = "Simply Hotel 2"
        ' 
        ' Label_BuchungUnterTitel
        ' 
        Label_BuchungUnterTitel.BackColor = Color.White
        Label_BuchungUnterTitel.Font = New Font("Segoe UI", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label_BuchungUnterTitel.ForeColor = Color.FromArgb(CByte(64), CByte(64), CByte(64))
        Label_BuchungUnterTitel.Location = New Point(324, 51)
        Label_BuchungUnterTitel.Name = "Label_BuchungUnterTitel"
        Label_BuchungUnterTitel.Size = New Size(517, 16)
        Label_BuchungUnterTitel.TabIndex = 95
        Label_BuchungUnterTitel.Text = "gesamt: 00,00 | bezahlt: 00,00 | noch offen: € 00,00"
        Label_BuchungUnterTitel.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Frm_Zahlung
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(862, 600)
        Controls.Add(Panel_EinstellungenTitel)
        Controls.Add(Panel_Zahlungen)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Frm_Zahlung"
        StartPosition = FormStartPosition.CenterParent
        Text = "Simply Hotel 2 - Zahlbelege erstellen"
        Panel_Zahlungen.ResumeLayout(False)
        Panel_Zahlungen.PerformLayout()
        Panel_rundumgeleisteteZahlungen.ResumeLayout(False)
        CType(NumericUpDown_Zahlbetrag, System.ComponentModel.ISupportInitialize).EndInit()
        Panel_EinstellungenTitel.ResumeLayout(False)
        Panel_EinstellungenTitel.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents Panel_Zahlungen As Panel
    Friend WithEvents Label24 As Label
    Friend WithEvents Button_ZahlbelegNachdrucken As Button
    Friend WithEvents Panel_rundumgeleisteteZahlungen As Panel
    Friend WithEvents ListView_GeleisteteZahlungen As ListView
    Friend WithEvents Label23 As Label
    Friend WithEvents TextBox_SonstigeZahlartBezeichnung As TextBox
    Friend WithEvents TextBox_NochOffen As TextBox
    Friend WithEvents Button_ZahlungSonstige As Button
    Friend WithEvents Button_ZahlungAufRechnung As Button
    Friend WithEvents Button_ZahlungPlattform As Button
    Friend WithEvents Button_ZahlungEC As Button
    Friend WithEvents Button_ZahlungKreditkarte As Button
    Friend WithEvents Button_ZahlungBar As Button
    Friend WithEvents Panel_EinstellungenTitel As Panel
    Friend WithEvents Label_BuchungTitel As Label
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents Label_Titel1 As Label
    Friend WithEvents Label_BuchungUnterTitel As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Button_Speichern As Button
    Friend WithEvents NumericUpDown_Zahlbetrag As NumericUpDown
    Friend WithEvents Label_Teilrechnungssumme As Label
    Friend WithEvents Button_ZahlungBank As Button
    Friend WithEvents TextBox_Zahlungsgrund As TextBox
    Friend WithEvents Label_EingangAusgang As Label
End Class
