<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_about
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
        Me.Label_StatusAusgabe = New System.Windows.Forms.Label()
        Me.Label_Einzelstatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'Label_StatusAusgabe
        '
        Me.Label_StatusAusgabe.Location = New System.Drawing.Point(12, 12)
        Me.Label_StatusAusgabe.Name = "Label_StatusAusgabe"
        Me.Label_StatusAusgabe.Size = New System.Drawing.Size(436, 208)
        Me.Label_StatusAusgabe.TabIndex = 0
        '
        'Label_Einzelstatus
        '
        Me.Label_Einzelstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Einzelstatus.Location = New System.Drawing.Point(12, 226)
        Me.Label_Einzelstatus.Name = "Label_Einzelstatus"
        Me.Label_Einzelstatus.Size = New System.Drawing.Size(436, 18)
        Me.Label_Einzelstatus.TabIndex = 1
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 248)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(436, 11)
        Me.ProgressBar1.TabIndex = 2
        Me.ProgressBar1.Visible = False
        '
        'Frm_about
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 271)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label_Einzelstatus)
        Me.Controls.Add(Me.Label_StatusAusgabe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Frm_about"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simply Hotel 2 - Datenbanken werden eingerichtet"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_StatusAusgabe As Label
    Friend WithEvents Label_Einzelstatus As Label
    Friend WithEvents ProgressBar1 As ProgressBar
End Class
