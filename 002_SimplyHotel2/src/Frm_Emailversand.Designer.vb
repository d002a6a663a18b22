<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Emailversand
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
        Me.Label_An = New System.Windows.Forms.Label()
        Me.Textbox_An = New System.Windows.Forms.TextBox()
        Me.Label_cc = New System.Windows.Forms.Label()
        Me.Textbox_cc = New System.Windows.Forms.TextBox()
        Me.Label_bcc = New System.Windows.Forms.Label()
        Me.Textbox_bcc = New System.Windows.Forms.TextBox()
        Me.Label_Betreff = New System.Windows.Forms.Label()
        Me.Textbox_betreff = New System.Windows.Forms.TextBox()
        Me.CheckBox_Anlage1 = New System.Windows.Forms.CheckBox()
        Me.Textbox_Anlage1 = New System.Windows.Forms.TextBox()
        Me.CheckBox_Anlage2 = New System.Windows.Forms.CheckBox()
        Me.Textbox_Anlage2 = New System.Windows.Forms.TextBox()
        Me.Button_Senden = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_An
        '
        Me.Label_An.AutoSize = True
        Me.Label_An.Location = New System.Drawing.Point(12, 15)
        Me.Label_An.Name = "Label_An"
        Me.Label_An.Size = New System.Drawing.Size(60, 13)
        Me.Label_An.TabIndex = 0
        Me.Label_An.Text = "An:"
        '
        'Textbox_An
        '
        Me.Textbox_An.Location = New System.Drawing.Point(90, 12)
        Me.Textbox_An.Name = "Textbox_An"
        Me.Textbox_An.Size = New System.Drawing.Size(450, 20)
        Me.Textbox_An.TabIndex = 1
        '
        'Label_cc
        '
        Me.Label_cc.AutoSize = True
        Me.Label_cc.Location = New System.Drawing.Point(12, 41)
        Me.Label_cc.Name = "Label_cc"
        Me.Label_cc.Size = New System.Drawing.Size(60, 13)
        Me.Label_cc.TabIndex = 2
        Me.Label_cc.Text = "CC:"
        '
        'Textbox_cc
        '
        Me.Textbox_cc.Location = New System.Drawing.Point(90, 38)
        Me.Textbox_cc.Name = "Textbox_cc"
        Me.Textbox_cc.Size = New System.Drawing.Size(450, 20)
        Me.Textbox_cc.TabIndex = 3
        '
        'Label_bcc
        '
        Me.Label_bcc.AutoSize = True
        Me.Label_bcc.Location = New System.Drawing.Point(12, 67)
        Me.Label_bcc.Name = "Label_bcc"
        Me.Label_bcc.Size = New System.Drawing.Size(60, 13)
        Me.Label_bcc.TabIndex = 4
        Me.Label_bcc.Text = "BCC:"
        '
        'Textbox_bcc
        '
        Me.Textbox_bcc.Location = New System.Drawing.Point(90, 64)
        Me.Textbox_bcc.Name = "Textbox_bcc"
        Me.Textbox_bcc.Size = New System.Drawing.Size(450, 20)
        Me.Textbox_bcc.TabIndex = 5
        '
        'Label_Betreff
        '
        Me.Label_Betreff.AutoSize = True
        Me.Label_Betreff.Location = New System.Drawing.Point(12, 93)
        Me.Label_Betreff.Name = "Label_Betreff"
        Me.Label_Betreff.Size = New System.Drawing.Size(60, 13)
        Me.Label_Betreff.TabIndex = 6
        Me.Label_Betreff.Text = "Betreff:"
        '
        'Textbox_betreff
        '
        Me.Textbox_betreff.Location = New System.Drawing.Point(90, 90)
        Me.Textbox_betreff.Name = "Textbox_betreff"
        Me.Textbox_betreff.Size = New System.Drawing.Size(450, 20)
        Me.Textbox_betreff.TabIndex = 7
        '
        'CheckBox_Anlage1
        '
        Me.CheckBox_Anlage1.AutoSize = True
        Me.CheckBox_Anlage1.Location = New System.Drawing.Point(12, 116)
        Me.CheckBox_Anlage1.Name = "CheckBox_Anlage1"
        Me.CheckBox_Anlage1.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Anlage1.TabIndex = 8
        Me.CheckBox_Anlage1.Text = "Anlage 1:"
        Me.CheckBox_Anlage1.UseVisualStyleBackColor = True
        '
        'Textbox_Anlage1
        '
        Me.Textbox_Anlage1.Location = New System.Drawing.Point(90, 116)
        Me.Textbox_Anlage1.Name = "Textbox_Anlage1"
        Me.Textbox_Anlage1.Size = New System.Drawing.Size(450, 20)
        Me.Textbox_Anlage1.TabIndex = 9
        '
        'CheckBox_Anlage2
        '
        Me.CheckBox_Anlage2.AutoSize = True
        Me.CheckBox_Anlage2.Location = New System.Drawing.Point(12, 142)
        Me.CheckBox_Anlage2.Name = "CheckBox_Anlage2"
        Me.CheckBox_Anlage2.Size = New System.Drawing.Size(72, 17)
        Me.CheckBox_Anlage2.TabIndex = 10
        Me.CheckBox_Anlage2.Text = "Anlage 2:"
        Me.CheckBox_Anlage2.UseVisualStyleBackColor = True
        '
        'Textbox_Anlage2
        '
        Me.Textbox_Anlage2.Location = New System.Drawing.Point(90, 142)
        Me.Textbox_Anlage2.Name = "Textbox_Anlage2"
        Me.Textbox_Anlage2.Size = New System.Drawing.Size(450, 20)
        Me.Textbox_Anlage2.TabIndex = 11
        '
        'Button_Senden
        '
        Me.Button_Senden.Location = New System.Drawing.Point(440, 172)
        Me.Button_Senden.Name = "Button_Senden"
        Me.Button_Senden.Size = New System.Drawing.Size(100, 28)
        Me.Button_Senden.TabIndex = 12
        Me.Button_Senden.Text = "Senden"
        Me.Button_Senden.UseVisualStyleBackColor = True
        '
        'Frm_Emailversand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(552, 212)
        Me.Controls.Add(Me.Button_Senden)
        Me.Controls.Add(Me.Textbox_Anlage2)
        Me.Controls.Add(Me.CheckBox_Anlage2)
        Me.Controls.Add(Me.Textbox_Anlage1)
        Me.Controls.Add(Me.CheckBox_Anlage1)
        Me.Controls.Add(Me.Textbox_betreff)
        Me.Controls.Add(Me.Label_Betreff)
        Me.Controls.Add(Me.Textbox_bcc)
        Me.Controls.Add(Me.Label_bcc)
        Me.Controls.Add(Me.Textbox_cc)
        Me.Controls.Add(Me.Label_cc)
        Me.Controls.Add(Me.Textbox_An)
        Me.Controls.Add(Me.Label_An)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Emailversand"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email senden"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_An As Label
    Friend WithEvents Textbox_An As TextBox
    Friend WithEvents Label_cc As Label
    Friend WithEvents Textbox_cc As TextBox
    Friend WithEvents Label_bcc As Label
    Friend WithEvents Textbox_bcc As TextBox
    Friend WithEvents Label_Betreff As Label
    Friend WithEvents Textbox_betreff As TextBox
    Friend WithEvents CheckBox_Anlage1 As CheckBox
    Friend WithEvents Textbox_Anlage1 As TextBox
    Friend WithEvents CheckBox_Anlage2 As CheckBox
    Friend WithEvents Textbox_Anlage2 As TextBox
    Friend WithEvents Button_Senden As Button
End Class
