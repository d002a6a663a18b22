<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_PDFViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_PDFViewer))
        Me.Panel_RundUmPDF = New System.Windows.Forms.Panel()
        Me.Label_Dokumententitel = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PictureBox_Format = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button_Mailen = New System.Windows.Forms.Button()
        Me.Button_Speichern = New System.Windows.Forms.Button()
        Me.Button_Drucken = New System.Windows.Forms.Button()
        CType(Me.PictureBox_Format, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_RundUmPDF
        '
        Me.Panel_RundUmPDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel_RundUmPDF.Location = New System.Drawing.Point(0, 29)
        Me.Panel_RundUmPDF.Name = "Panel_RundUmPDF"
        Me.Panel_RundUmPDF.Size = New System.Drawing.Size(788, 411)
        Me.Panel_RundUmPDF.TabIndex = 396
        Me.Panel_RundUmPDF.Tag = "preview"
        '
        'Label_Dokumententitel
        '
        Me.Label_Dokumententitel.AutoSize = True
        Me.Label_Dokumententitel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Dokumententitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Dokumententitel.Location = New System.Drawing.Point(366, 8)
        Me.Label_Dokumententitel.Name = "Label_Dokumententitel"
        Me.Label_Dokumententitel.Size = New System.Drawing.Size(128, 13)
        Me.Label_Dokumententitel.TabIndex = 416
        Me.Label_Dokumententitel.Text = "Dokumentbezeichnung"
        '
        'PictureBox_Format
        '
        Me.PictureBox_Format.Image = My.Resources.Resources.Format
        Me.PictureBox_Format.Location = New System.Drawing.Point(335, 4)
        Me.PictureBox_Format.Name = "PictureBox_Format"
        Me.PictureBox_Format.Size = New System.Drawing.Size(20, 21)
        Me.PictureBox_Format.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Format.TabIndex = 419
        Me.PictureBox_Format.TabStop = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.Image = My.Resources.Resources.floppyicon16
        Me.Button1.Location = New System.Drawing.Point(254, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 26)
        Me.Button1.TabIndex = 417
        Me.Button1.Text = " ODT"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button_Mailen
        '
        Me.Button_Mailen.BackColor = System.Drawing.Color.White
        Me.Button_Mailen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mailen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Mailen.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Mailen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Mailen.Image = My.Resources.Resources.icon_mail_weisserhintergrund
        Me.Button_Mailen.Location = New System.Drawing.Point(90, 1)
        Me.Button_Mailen.Name = "Button_Mailen"
        Me.Button_Mailen.Size = New System.Drawing.Size(87, 26)
        Me.Button_Mailen.TabIndex = 399
        Me.Button_Mailen.Text = " mailen"
        Me.Button_Mailen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Mailen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Mailen.UseVisualStyleBackColor = False
        '
        'Button_Speichern
        '
        Me.Button_Speichern.BackColor = System.Drawing.Color.White
        Me.Button_Speichern.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Speichern.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Speichern.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Speichern.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Speichern.Image = My.Resources.Resources.floppyicon16
        Me.Button_Speichern.Location = New System.Drawing.Point(178, 1)
        Me.Button_Speichern.Name = "Button_Speichern"
        Me.Button_Speichern.Size = New System.Drawing.Size(75, 26)
        Me.Button_Speichern.TabIndex = 398
        Me.Button_Speichern.Text = " PDF"
        Me.Button_Speichern.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Speichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Speichern.UseVisualStyleBackColor = False
        '
        'Button_Drucken
        '
        Me.Button_Drucken.BackColor = System.Drawing.Color.White
        Me.Button_Drucken.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Drucken.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Drucken.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Drucken.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Drucken.Image = My.Resources.Resources.druckicon
        Me.Button_Drucken.Location = New System.Drawing.Point(0, 1)
        Me.Button_Drucken.Name = "Button_Drucken"
        Me.Button_Drucken.Size = New System.Drawing.Size(89, 26)
        Me.Button_Drucken.TabIndex = 397
        Me.Button_Drucken.Text = " drucken"
        Me.Button_Drucken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Drucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Drucken.UseVisualStyleBackColor = False
        '
        'Frm_PDFViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.PictureBox_Format)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label_Dokumententitel)
        Me.Controls.Add(Me.Button_Mailen)
        Me.Controls.Add(Me.Button_Speichern)
        Me.Controls.Add(Me.Button_Drucken)
        Me.Controls.Add(Me.Panel_RundUmPDF)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(830, 600)
        Me.Name = "Frm_PDFViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simply Hotel 2 - PDF Viewer"
        CType(Me.PictureBox_Format, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_RundUmPDF As System.Windows.Forms.Panel
    Friend WithEvents Button_Drucken As System.Windows.Forms.Button
    Friend WithEvents Button_Speichern As System.Windows.Forms.Button
    Friend WithEvents Button_Mailen As System.Windows.Forms.Button
    Friend WithEvents Label_Dokumententitel As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox_Format As System.Windows.Forms.PictureBox
End Class
