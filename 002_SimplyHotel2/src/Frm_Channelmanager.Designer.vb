<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Channelmanager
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
        Me.Label_Titel = New System.Windows.Forms.Label()
        Me.Label_Von = New System.Windows.Forms.Label()
        Me.DateTimePicker_Von = New System.Windows.Forms.DateTimePicker()
        Me.Label_Tage = New System.Windows.Forms.Label()
        Me.NumericUpDown_Tage = New System.Windows.Forms.NumericUpDown()
        Me.ListView_Vorschau = New System.Windows.Forms.ListView()
        Me.Button_Schliessen = New System.Windows.Forms.Button()
        CType(Me.NumericUpDown_Tage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Titel
        '
        Me.Label_Titel.AutoSize = True
        Me.Label_Titel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.Label_Titel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Titel.Location = New System.Drawing.Point(12, 9)
        Me.Label_Titel.Name = "Label_Titel"
        Me.Label_Titel.Size = New System.Drawing.Size(300, 21)
        Me.Label_Titel.TabIndex = 0
        Me.Label_Titel.Text = "Verfügbare Kategorien und Preisvorschau"
        '
        'Label_Von
        '
        Me.Label_Von.AutoSize = True
        Me.Label_Von.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_Von.Location = New System.Drawing.Point(13, 46)
        Me.Label_Von.Name = "Label_Von"
        Me.Label_Von.Size = New System.Drawing.Size(22, 13)
        Me.Label_Von.TabIndex = 1
        Me.Label_Von.Text = "ab:"
        '
        'DateTimePicker_Von
        '
        Me.DateTimePicker_Von.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.DateTimePicker_Von.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker_Von.Location = New System.Drawing.Point(45, 42)
        Me.DateTimePicker_Von.Name = "DateTimePicker_Von"
        Me.DateTimePicker_Von.Size = New System.Drawing.Size(110, 22)
        Me.DateTimePicker_Von.TabIndex = 2
        '
        'Label_Tage
        '
        Me.Label_Tage.AutoSize = True
        Me.Label_Tage.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_Tage.Location = New System.Drawing.Point(175, 46)
        Me.Label_Tage.Name = "Label_Tage"
        Me.Label_Tage.Size = New System.Drawing.Size(33, 13)
        Me.Label_Tage.TabIndex = 3
        Me.Label_Tage.Text = "Tage:"
        '
        'NumericUpDown_Tage
        '
        Me.NumericUpDown_Tage.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.NumericUpDown_Tage.Location = New System.Drawing.Point(214, 42)
        Me.NumericUpDown_Tage.Maximum = New Decimal(New Integer() {732, 0, 0, 0})
        Me.NumericUpDown_Tage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown_Tage.Name = "NumericUpDown_Tage"
        Me.NumericUpDown_Tage.Size = New System.Drawing.Size(60, 22)
        Me.NumericUpDown_Tage.TabIndex = 4
        Me.NumericUpDown_Tage.Value = New Decimal(New Integer() {31, 0, 0, 0})
        '
        'ListView_Vorschau
        '
        Me.ListView_Vorschau.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Vorschau.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.ListView_Vorschau.FullRowSelect = True
        Me.ListView_Vorschau.GridLines = True
        Me.ListView_Vorschau.HideSelection = False
        Me.ListView_Vorschau.Location = New System.Drawing.Point(12, 74)
        Me.ListView_Vorschau.Name = "ListView_Vorschau"
        Me.ListView_Vorschau.Size = New System.Drawing.Size(760, 440)
        Me.ListView_Vorschau.TabIndex = 5
        Me.ListView_Vorschau.UseCompatibleStateImageBehavior = False
        Me.ListView_Vorschau.View = System.Windows.Forms.View.Details
        '
        'Button_Schliessen
        '
        Me.Button_Schliessen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Schliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Schliessen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Schliessen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_Schliessen.Location = New System.Drawing.Point(672, 524)
        Me.Button_Schliessen.Name = "Button_Schliessen"
        Me.Button_Schliessen.Size = New System.Drawing.Size(100, 25)
        Me.Button_Schliessen.TabIndex = 6
        Me.Button_Schliessen.Text = "schließen"
        Me.Button_Schliessen.UseVisualStyleBackColor = True
        '
        'Frm_Channelmanager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button_Schliessen
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.Label_Titel)
        Me.Controls.Add(Me.Label_Von)
        Me.Controls.Add(Me.DateTimePicker_Von)
        Me.Controls.Add(Me.Label_Tage)
        Me.Controls.Add(Me.NumericUpDown_Tage)
        Me.Controls.Add(Me.ListView_Vorschau)
        Me.Controls.Add(Me.Button_Schliessen)
        Me.MinimizeBox = False
        Me.Name = "Frm_Channelmanager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Channel Manager"
        CType(Me.NumericUpDown_Tage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Titel As Label
    Friend WithEvents Label_Von As Label
    Friend WithEvents DateTimePicker_Von As DateTimePicker
    Friend WithEvents Label_Tage As Label
    Friend WithEvents NumericUpDown_Tage As NumericUpDown
    Friend WithEvents ListView_Vorschau As ListView
    Friend WithEvents Button_Schliessen As Button
End Class
