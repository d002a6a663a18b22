<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Systemanforderungen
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
        Me.Label_Anforderungen = New System.Windows.Forms.Label()
        Me.Button_TrotzdemStarten = New System.Windows.Forms.Button()
        Me.Button_Beenden = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Anforderungen
        '
        Me.Label_Anforderungen.Location = New System.Drawing.Point(12, 12)
        Me.Label_Anforderungen.Name = "Label_Anforderungen"
        Me.Label_Anforderungen.Size = New System.Drawing.Size(496, 150)
        Me.Label_Anforderungen.TabIndex = 0
        '
        'Button_TrotzdemStarten
        '
        Me.Button_TrotzdemStarten.Location = New System.Drawing.Point(248, 172)
        Me.Button_TrotzdemStarten.Name = "Button_TrotzdemStarten"
        Me.Button_TrotzdemStarten.Size = New System.Drawing.Size(130, 28)
        Me.Button_TrotzdemStarten.TabIndex = 1
        Me.Button_TrotzdemStarten.Text = "trotzdem starten"
        Me.Button_TrotzdemStarten.UseVisualStyleBackColor = True
        '
        'Button_Beenden
        '
        Me.Button_Beenden.Location = New System.Drawing.Point(384, 172)
        Me.Button_Beenden.Name = "Button_Beenden"
        Me.Button_Beenden.Size = New System.Drawing.Size(124, 28)
        Me.Button_Beenden.TabIndex = 2
        Me.Button_Beenden.Text = "Beenden"
        Me.Button_Beenden.UseVisualStyleBackColor = True
        '
        'Frm_Systemanforderungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(520, 212)
        Me.Controls.Add(Me.Button_Beenden)
        Me.Controls.Add(Me.Button_TrotzdemStarten)
        Me.Controls.Add(Me.Label_Anforderungen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Systemanforderungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Systemanforderungen nicht erfüllt"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label_Anforderungen As Label
    Friend WithEvents Button_TrotzdemStarten As Button
    Friend WithEvents Button_Beenden As Button
End Class
