<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Benutzeranmeldung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Benutzeranmeldung))
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Btn_ArtikelLoeschen = New System.Windows.Forms.Button()
        Me.btn_SpeichereUserName = New System.Windows.Forms.Button()
        Me.ComboBox_Benutzer = New System.Windows.Forms.ComboBox()
        Me.Textbox_Passwort = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label_Titel3 = New System.Windows.Forms.Label()
        Me.Label_Titel2 = New System.Windows.Forms.Label()
        Me.Label_Titel1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(224, 43)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(193, 20)
        Me.Label14.TabIndex = 100
        Me.Label14.Text = "Demo Benutzerlogin ist '100'"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Location = New System.Drawing.Point(25, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(389, 1)
        Me.Panel1.TabIndex = 99
        '
        'Btn_ArtikelLoeschen
        '
        Me.Btn_ArtikelLoeschen.BackColor = System.Drawing.Color.White
        Me.Btn_ArtikelLoeschen.FlatAppearance.BorderColor = System.Drawing.Color.OrangeRed
        Me.Btn_ArtikelLoeschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btn_ArtikelLoeschen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_ArtikelLoeschen.ForeColor = System.Drawing.Color.OrangeRed
        Me.Btn_ArtikelLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Btn_ArtikelLoeschen.Location = New System.Drawing.Point(25, 148)
        Me.Btn_ArtikelLoeschen.Name = "Btn_ArtikelLoeschen"
        Me.Btn_ArtikelLoeschen.Size = New System.Drawing.Size(196, 26)
        Me.Btn_ArtikelLoeschen.TabIndex = 97
        Me.Btn_ArtikelLoeschen.Text = "abbrechen"
        Me.Btn_ArtikelLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btn_ArtikelLoeschen.UseVisualStyleBackColor = False
        '
        'btn_SpeichereUserName
        '
        Me.btn_SpeichereUserName.BackColor = System.Drawing.Color.White
        Me.btn_SpeichereUserName.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SpeichereUserName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SpeichereUserName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SpeichereUserName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btn_SpeichereUserName.Location = New System.Drawing.Point(227, 148)
        Me.btn_SpeichereUserName.Name = "btn_SpeichereUserName"
        Me.btn_SpeichereUserName.Size = New System.Drawing.Size(187, 26)
        Me.btn_SpeichereUserName.TabIndex = 96
        Me.btn_SpeichereUserName.Text = "anmelden"
        Me.btn_SpeichereUserName.UseVisualStyleBackColor = False
        '
        'ComboBox_Benutzer
        '
        Me.ComboBox_Benutzer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox_Benutzer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_Benutzer.FormattingEnabled = True
        Me.ComboBox_Benutzer.Location = New System.Drawing.Point(152, 86)
        Me.ComboBox_Benutzer.Name = "ComboBox_Benutzer"
        Me.ComboBox_Benutzer.Size = New System.Drawing.Size(262, 21)
        Me.ComboBox_Benutzer.TabIndex = 95
        '
        'Textbox_Passwort
        '
        Me.Textbox_Passwort.Location = New System.Drawing.Point(152, 113)
        Me.Textbox_Passwort.Name = "Textbox_Passwort"
        Me.Textbox_Passwort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Textbox_Passwort.Size = New System.Drawing.Size(262, 20)
        Me.Textbox_Passwort.TabIndex = 94
        Me.Textbox_Passwort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(63, 115)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(75, 13)
        Me.Label30.TabIndex = 93
        Me.Label30.Text = "Anmeldecode:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(86, 89)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 92
        Me.Label26.Text = "Benutzer:"
        '
        'Label_Titel3
        '
        Me.Label_Titel3.AutoSize = True
        Me.Label_Titel3.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel3.Location = New System.Drawing.Point(93, 43)
        Me.Label_Titel3.Name = "Label_Titel3"
        Me.Label_Titel3.Size = New System.Drawing.Size(115, 16)
        Me.Label_Titel3.TabIndex = 103
        Me.Label_Titel3.Text = "simple and powerful"
        '
        'Label_Titel2
        '
        Me.Label_Titel2.AutoSize = True
        Me.Label_Titel2.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel2.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label_Titel2.Location = New System.Drawing.Point(98, 22)
        Me.Label_Titel2.Name = "Label_Titel2"
        Me.Label_Titel2.Size = New System.Drawing.Size(65, 26)
        Me.Label_Titel2.TabIndex = 104
        Me.Label_Titel2.Text = "Hotel"
        '
        'Label_Titel1
        '
        Me.Label_Titel1.AutoSize = True
        Me.Label_Titel1.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel1.Location = New System.Drawing.Point(27, 22)
        Me.Label_Titel1.Name = "Label_Titel1"
        Me.Label_Titel1.Size = New System.Drawing.Size(155, 26)
        Me.Label_Titel1.TabIndex = 102
        Me.Label_Titel1.Text = "Simply Hotel 2"
        '
        'Frm_Benutzeranmeldung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(443, 192)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label_Titel3)
        Me.Controls.Add(Me.Label_Titel2)
        Me.Controls.Add(Me.Label_Titel1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Btn_ArtikelLoeschen)
        Me.Controls.Add(Me.btn_SpeichereUserName)
        Me.Controls.Add(Me.ComboBox_Benutzer)
        Me.Controls.Add(Me.Textbox_Passwort)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label26)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Benutzeranmeldung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Simply Hotel 2 - Benutzeranmeldung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label14 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Btn_ArtikelLoeschen As Button
    Friend WithEvents btn_SpeichereUserName As Button
    Friend WithEvents ComboBox_Benutzer As ComboBox
    Friend WithEvents Textbox_Passwort As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents Label_Titel1 As Label
End Class
