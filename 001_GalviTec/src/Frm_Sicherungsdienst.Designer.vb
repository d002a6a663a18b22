<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Sicherungsdienst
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Sicherungsdienst))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SicherungenPlanenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JetztDatenSichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TextBox_Inaktivitaet = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.TextBox_Datenordner = New System.Windows.Forms.TextBox()
        Me.Btn_schließen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Textbox_Quellpfad2 = New System.Windows.Forms.TextBox()
        Me.CheckBox_ausschließen = New System.Windows.Forms.CheckBox()
        Me.lbl_counter = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Textbox_Quellpfad = New System.Windows.Forms.TextBox()
        Me.Btn_quellpfad = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Btn_quellpfad2 = New System.Windows.Forms.Button()
        Me.Btn_sicherung = New System.Windows.Forms.Button()
        Me.pic_xXunten1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Btn_Pfadaendern = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.pic_xXunten1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipTitle = "TorleVia Sicherungsdienst"
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "TorleVia Sicherungsdienst"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SicherungenPlanenToolStripMenuItem, Me.JetztDatenSichernToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(180, 70)
        Me.ContextMenuStrip1.Text = "Menue"
        '
        'SicherungenPlanenToolStripMenuItem
        '
        Me.SicherungenPlanenToolStripMenuItem.Name = "SicherungenPlanenToolStripMenuItem"
        Me.SicherungenPlanenToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SicherungenPlanenToolStripMenuItem.Text = "Sicherungen planen"
        '
        'JetztDatenSichernToolStripMenuItem
        '
        Me.JetztDatenSichernToolStripMenuItem.Name = "JetztDatenSichernToolStripMenuItem"
        Me.JetztDatenSichernToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.JetztDatenSichernToolStripMenuItem.Text = "Jetzt Daten sichern"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'TextBox_Inaktivitaet
        '
        Me.TextBox_Inaktivitaet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Inaktivitaet.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Inaktivitaet.Location = New System.Drawing.Point(159, 117)
        Me.TextBox_Inaktivitaet.MaxLength = 4
        Me.TextBox_Inaktivitaet.Name = "TextBox_Inaktivitaet"
        Me.TextBox_Inaktivitaet.Size = New System.Drawing.Size(46, 24)
        Me.TextBox_Inaktivitaet.TabIndex = 42
        Me.TextBox_Inaktivitaet.Text = "60"
        Me.TextBox_Inaktivitaet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label2.Location = New System.Drawing.Point(211, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 19)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Minuten (10 - 1440 möglich)"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "HH:mm"
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(405, 65)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(73, 24)
        Me.DateTimePicker1.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(9, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(524, 44)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Legen Sie Zeitpunkt und Speicherort für die Datensicherung fest.  Sie können auch" &
    " mehrere Sicherungsoptionen gleichzeitig und bis zu zwei Quellordner wählen."
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.CheckBox3.Location = New System.Drawing.Point(12, 117)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(153, 23)
        Me.CheckBox3.TabIndex = 38
        Me.CheckBox3.Tag = "4"
        Me.CheckBox3.Text = "Datensicherung alle "
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.CheckBox2.Location = New System.Drawing.Point(12, 91)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(305, 23)
        Me.CheckBox2.TabIndex = 37
        Me.CheckBox2.Tag = "2"
        Me.CheckBox2.Text = "Datensicherung beim Starten dieses Dienstes"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.CheckBox1.Location = New System.Drawing.Point(12, 65)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(387, 23)
        Me.CheckBox1.TabIndex = 36
        Me.CheckBox1.Tag = "1"
        Me.CheckBox1.Text = "Datensicherung täglich zu folgender Uhrzeit durchführen: "
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'TextBox_Datenordner
        '
        Me.TextBox_Datenordner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_Datenordner.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.TextBox_Datenordner.Location = New System.Drawing.Point(257, 215)
        Me.TextBox_Datenordner.MaxLength = 32000
        Me.TextBox_Datenordner.Name = "TextBox_Datenordner"
        Me.TextBox_Datenordner.Size = New System.Drawing.Size(292, 24)
        Me.TextBox_Datenordner.TabIndex = 35
        '
        'Btn_schließen
        '
        Me.Btn_schließen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_schließen.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Btn_schließen.Location = New System.Drawing.Point(504, 317)
        Me.Btn_schließen.Name = "Btn_schließen"
        Me.Btn_schließen.Size = New System.Drawing.Size(189, 34)
        Me.Btn_schließen.TabIndex = 28
        Me.Btn_schließen.Text = "speichern && minimieren"
        Me.Btn_schließen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(9, 218)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(236, 19)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Zielpfad für automatische Sicherung:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(9, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 19)
        Me.Label5.TabIndex = 50
        Me.Label5.Text = "2. Quellpfad (z.B: TSE-Daten):"
        '
        'Textbox_Quellpfad2
        '
        Me.Textbox_Quellpfad2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textbox_Quellpfad2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Textbox_Quellpfad2.Location = New System.Drawing.Point(257, 186)
        Me.Textbox_Quellpfad2.MaxLength = 32000
        Me.Textbox_Quellpfad2.Name = "Textbox_Quellpfad2"
        Me.Textbox_Quellpfad2.Size = New System.Drawing.Size(292, 24)
        Me.Textbox_Quellpfad2.TabIndex = 49
        '
        'CheckBox_ausschließen
        '
        Me.CheckBox_ausschließen.AutoSize = True
        Me.CheckBox_ausschließen.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox_ausschließen.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.CheckBox_ausschließen.Location = New System.Drawing.Point(12, 255)
        Me.CheckBox_ausschließen.Name = "CheckBox_ausschließen"
        Me.CheckBox_ausschließen.Size = New System.Drawing.Size(649, 23)
        Me.CheckBox_ausschließen.TabIndex = 47
        Me.CheckBox_ausschließen.Tag = "4"
        Me.CheckBox_ausschließen.Text = "Nicht relevante Dateien von Sicherung ausschließen: .exe / .pdf / .dll / .ico / D" &
    "ownload / Handbücher"
        Me.CheckBox_ausschließen.UseVisualStyleBackColor = False
        '
        'lbl_counter
        '
        Me.lbl_counter.BackColor = System.Drawing.Color.Transparent
        Me.lbl_counter.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.lbl_counter.ForeColor = System.Drawing.Color.Red
        Me.lbl_counter.Location = New System.Drawing.Point(460, 117)
        Me.lbl_counter.Name = "lbl_counter"
        Me.lbl_counter.Size = New System.Drawing.Size(233, 19)
        Me.lbl_counter.TabIndex = 46
        Me.lbl_counter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(9, 159)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(211, 19)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "1. Quellpfad (z.B: C:/TorleViaFlexX):"
        '
        'Textbox_Quellpfad
        '
        Me.Textbox_Quellpfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textbox_Quellpfad.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Textbox_Quellpfad.Location = New System.Drawing.Point(257, 156)
        Me.Textbox_Quellpfad.MaxLength = 32000
        Me.Textbox_Quellpfad.Name = "Textbox_Quellpfad"
        Me.Textbox_Quellpfad.Size = New System.Drawing.Size(292, 24)
        Me.Textbox_Quellpfad.TabIndex = 44
        '
        'Btn_quellpfad
        '
        Me.Btn_quellpfad.BackColor = System.Drawing.Color.White
        Me.Btn_quellpfad.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_quellpfad.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Btn_quellpfad.Image = My.Resources.Resources.foldericonleer
        Me.Btn_quellpfad.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_quellpfad.Location = New System.Drawing.Point(554, 150)
        Me.Btn_quellpfad.Name = "Btn_quellpfad"
        Me.Btn_quellpfad.Size = New System.Drawing.Size(139, 30)
        Me.Btn_quellpfad.TabIndex = 43
        Me.Btn_quellpfad.Text = " 1. Quellpfad"
        Me.Btn_quellpfad.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn_quellpfad.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Btn_quellpfad2
        '
        Me.Btn_quellpfad2.BackColor = System.Drawing.Color.White
        Me.Btn_quellpfad2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_quellpfad2.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Btn_quellpfad2.Image = My.Resources.Resources.foldericon
        Me.Btn_quellpfad2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_quellpfad2.Location = New System.Drawing.Point(554, 181)
        Me.Btn_quellpfad2.Name = "Btn_quellpfad2"
        Me.Btn_quellpfad2.Size = New System.Drawing.Size(139, 30)
        Me.Btn_quellpfad2.TabIndex = 48
        Me.Btn_quellpfad2.Text = " 2. Quellpfad"
        Me.Btn_quellpfad2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn_quellpfad2.UseVisualStyleBackColor = False
        '
        'Btn_sicherung
        '
        Me.Btn_sicherung.BackColor = System.Drawing.Color.GreenYellow
        Me.Btn_sicherung.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_sicherung.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Btn_sicherung.Image = My.Resources.Resources.floppyicon16
        Me.Btn_sicherung.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_sicherung.Location = New System.Drawing.Point(337, 317)
        Me.Btn_sicherung.Name = "Btn_sicherung"
        Me.Btn_sicherung.Size = New System.Drawing.Size(161, 34)
        Me.Btn_sicherung.TabIndex = 29
        Me.Btn_sicherung.Text = " Jetzt sichern"
        Me.Btn_sicherung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn_sicherung.UseVisualStyleBackColor = False
        '
        'pic_xXunten1
        '
        Me.pic_xXunten1.Image = My.Resources.Resources.bonitlogo
        Me.pic_xXunten1.Location = New System.Drawing.Point(12, 290)
        Me.pic_xXunten1.Name = "pic_xXunten1"
        Me.pic_xXunten1.Size = New System.Drawing.Size(292, 71)
        Me.pic_xXunten1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_xXunten1.TabIndex = 3
        Me.pic_xXunten1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.usbdd
        Me.PictureBox1.Location = New System.Drawing.Point(539, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(153, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'Btn_Pfadaendern
        '
        Me.Btn_Pfadaendern.BackColor = System.Drawing.Color.White
        Me.Btn_Pfadaendern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Pfadaendern.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.75!)
        Me.Btn_Pfadaendern.Image = My.Resources.Resources.floppyicon16
        Me.Btn_Pfadaendern.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_Pfadaendern.Location = New System.Drawing.Point(554, 212)
        Me.Btn_Pfadaendern.Name = "Btn_Pfadaendern"
        Me.Btn_Pfadaendern.Size = New System.Drawing.Size(139, 30)
        Me.Btn_Pfadaendern.TabIndex = 34
        Me.Btn_Pfadaendern.Text = " Zielpfad"
        Me.Btn_Pfadaendern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn_Pfadaendern.UseVisualStyleBackColor = False
        '
        'Frm_Sicherungsdienst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(704, 369)
        Me.Controls.Add(Me.Btn_sicherung)
        Me.Controls.Add(Me.Btn_schließen)
        Me.Controls.Add(Me.pic_xXunten1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Textbox_Quellpfad2)
        Me.Controls.Add(Me.Btn_quellpfad2)
        Me.Controls.Add(Me.CheckBox_ausschließen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_counter)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Textbox_Quellpfad)
        Me.Controls.Add(Me.Btn_Pfadaendern)
        Me.Controls.Add(Me.Btn_quellpfad)
        Me.Controls.Add(Me.TextBox_Datenordner)
        Me.Controls.Add(Me.TextBox_Inaktivitaet)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.CheckBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Sicherungsdienst"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "torlevia.at Software - automatischen Sicherungsdienst konfigurieren - Version 2025"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.pic_xXunten1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SicherungenPlanenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JetztDatenSichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TextBox_Inaktivitaet As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_Datenordner As System.Windows.Forms.TextBox
    Friend WithEvents Btn_sicherung As System.Windows.Forms.Button
    Friend WithEvents Btn_schließen As System.Windows.Forms.Button
    Friend WithEvents Btn_Pfadaendern As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_xXunten1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Textbox_Quellpfad As System.Windows.Forms.TextBox
    Friend WithEvents Btn_quellpfad As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_counter As System.Windows.Forms.Label
    Friend WithEvents CheckBox_ausschließen As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Textbox_Quellpfad2 As System.Windows.Forms.TextBox
    Friend WithEvents Btn_quellpfad2 As System.Windows.Forms.Button

End Class
