<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_update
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_update))
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lbl_KundenVerwaltungTitel = New System.Windows.Forms.Label()
        Me.Label_Titel3 = New System.Windows.Forms.Label()
        Me.Label_Titel2 = New System.Windows.Forms.Label()
        Me.Label_Titel1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(15, 82)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(509, 26)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "Bitte warten Sie bis die Updatedaten heruntergeladen wurden. Die Installation star" & _
    "tet danach automatisch. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Falls Windows Sicherheitsmeldungen erscheinen - di" & _
    "ese bitte positiv bestätigen. "
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Green
        Me.ProgressBar1.Location = New System.Drawing.Point(18, 54)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(547, 11)
        Me.ProgressBar1.TabIndex = 70
        '
        'lbl_KundenVerwaltungTitel
        '
        Me.lbl_KundenVerwaltungTitel.AutoSize = True
        Me.lbl_KundenVerwaltungTitel.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KundenVerwaltungTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lbl_KundenVerwaltungTitel.Location = New System.Drawing.Point(12, 9)
        Me.lbl_KundenVerwaltungTitel.Name = "lbl_KundenVerwaltungTitel"
        Me.lbl_KundenVerwaltungTitel.Size = New System.Drawing.Size(363, 31)
        Me.lbl_KundenVerwaltungTitel.TabIndex = 69
        Me.lbl_KundenVerwaltungTitel.Text = "Update wird heruntergeladen"
        '
        'Label_Titel3
        '
        Me.Label_Titel3.AutoSize = True
        Me.Label_Titel3.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel3.Location = New System.Drawing.Point(457, 30)
        Me.Label_Titel3.Name = "Label_Titel3"
        Me.Label_Titel3.Size = New System.Drawing.Size(115, 16)
        Me.Label_Titel3.TabIndex = 74
        Me.Label_Titel3.Text = "simple and powerful"
        '
        'Label_Titel2
        '
        Me.Label_Titel2.AutoSize = True
        Me.Label_Titel2.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel2.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label_Titel2.Location = New System.Drawing.Point(462, 9)
        Me.Label_Titel2.Name = "Label_Titel2"
        Me.Label_Titel2.Size = New System.Drawing.Size(65, 26)
        Me.Label_Titel2.TabIndex = 75
        Me.Label_Titel2.Text = "Hotel"
        '
        'Label_Titel1
        '
        Me.Label_Titel1.AutoSize = True
        Me.Label_Titel1.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel1.Location = New System.Drawing.Point(391, 9)
        Me.Label_Titel1.Name = "Label_Titel1"
        Me.Label_Titel1.Size = New System.Drawing.Size(155, 26)
        Me.Label_Titel1.TabIndex = 73
        Me.Label_Titel1.Text = "Simply Hotel 2"
        '
        'frm_update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(588, 122)
        Me.Controls.Add(Me.Label_Titel3)
        Me.Controls.Add(Me.Label_Titel2)
        Me.Controls.Add(Me.Label_Titel1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lbl_KundenVerwaltungTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_update"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Automatisches Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label8 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lbl_KundenVerwaltungTitel As Label
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents Label_Titel1 As Label
End Class
