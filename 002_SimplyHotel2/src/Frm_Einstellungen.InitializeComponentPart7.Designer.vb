Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form Designer generierter Code"


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Einstellungen))
        Me.Button_EFSTABelegeNachdrucken.Size = New System.Drawing.Size(187, 27)
        Me.Button_EFSTABelegeNachdrucken.TabIndex = 365
        Me.Button_EFSTABelegeNachdrucken.Text = "Belege nachdrucken"
        Me.Button_EFSTABelegeNachdrucken.UseVisualStyleBackColor = False
        Me.PictureBox10.Image = Global.Simply_Hotel_2.My.Resources.Resources.Signaturkarteklein1
        Me.PictureBox10.Location = New System.Drawing.Point(1067, 10)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(150, 93)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 364
        Me.PictureBox10.TabStop = False
        Me.PictureBox4.Image = Global.Simply_Hotel_2.My.Resources.Resources.zahnrad
        Me.PictureBox4.Location = New System.Drawing.Point(20, 28)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 363
        Me.PictureBox4.TabStop = False
        Me.Button_EFSTADEPExport.BackColor = System.Drawing.Color.White
        Me.Button_EFSTADEPExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTADEPExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFSTADEPExport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFSTADEPExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFSTADEPExport.Location = New System.Drawing.Point(555, 29)
        Me.Button_EFSTADEPExport.Name = "Button_EFSTADEPExport"
        Me.Button_EFSTADEPExport.Size = New System.Drawing.Size(141, 27)
        Me.Button_EFSTADEPExport.TabIndex = 354
        Me.Button_EFSTADEPExport.Text = "JSON Export DEP"
        Me.Button_EFSTADEPExport.UseVisualStyleBackColor = False
        Me.Button_EFRBACKUP.BackColor = System.Drawing.Color.White
        Me.Button_EFRBACKUP.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFRBACKUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EFRBACKUP.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EFRBACKUP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EFRBACKUP.Location = New System.Drawing.Point(555, 58)
        Me.Button_EFRBACKUP.Name = "Button_EFRBACKUP"
        Me.Button_EFRBACKUP.Size = New System.Drawing.Size(141, 27)
        Me.Button_EFRBACKUP.TabIndex = 353
        Me.Button_EFRBACKUP.Text = "EFR Backup"
        Me.Button_EFRBACKUP.UseVisualStyleBackColor = False
        Me.Button_Finanzexport.BackColor = System.Drawing.Color.OrangeRed
        Me.Button_Finanzexport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Finanzexport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Finanzexport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Finanzexport.ForeColor = System.Drawing.Color.White
        Me.Button_Finanzexport.Location = New System.Drawing.Point(703, 59)
        Me.Button_Finanzexport.Name = "Button_Finanzexport"
        Me.Button_Finanzexport.Size = New System.Drawing.Size(187, 26)
        Me.Button_Finanzexport.TabIndex = 358
        Me.Button_Finanzexport.Text = "kompletter Finanzexport"
        Me.Button_Finanzexport.UseVisualStyleBackColor = False
        Me.Button_Nullbeleg.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_Nullbeleg.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Nullbeleg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Nullbeleg.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Nullbeleg.ForeColor = System.Drawing.Color.White
        Me.Button_Nullbeleg.Location = New System.Drawing.Point(354, 28)
        Me.Button_Nullbeleg.Name = "Button_Nullbeleg"
        Me.Button_Nullbeleg.Size = New System.Drawing.Size(193, 57)
        Me.Button_Nullbeleg.TabIndex = 357
        Me.Button_Nullbeleg.Text = "Nullbeleg"
        Me.Button_Nullbeleg.UseVisualStyleBackColor = False
        Me.Label151.AutoSize = True
        Me.Label151.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label151.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label151.Location = New System.Drawing.Point(17, 68)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(142, 13)
        Me.Label151.TabIndex = 345
        Me.Label151.Text = "Filial- und Kassennummer:"
        Me.TextBox_Kassennummer.Enabled = False
        Me.TextBox_Kassennummer.Location = New System.Drawing.Point(190, 65)
        Me.TextBox_Kassennummer.MaxLength = 20
        Me.TextBox_Kassennummer.Name = "TextBox_Kassennummer"
        Me.TextBox_Kassennummer.Size = New System.Drawing.Size(142, 20)
        Me.TextBox_Kassennummer.TabIndex = 346
        Me.TextBox_Kassennummer.Text = "SH20320"
        Me.TextBox_Kassennummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(42, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(207, 37)
        Me.Label13.TabIndex = 343
        Me.Label13.Text = "Österreich RKSV"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(2552, 896)
        Me.Controls.Add(Me.Panel_Kategorien)
        Me.Controls.Add(Me.Panel_ChannelManager)
        Me.Controls.Add(Me.Panel_Webbuchung)
        Me.Controls.Add(Me.Panel_System)
        Me.Controls.Add(Me.Panel_Grunddaten)
        Me.Controls.Add(Me.Panel_Fiscal)
        Me.Controls.Add(Me.Panel_Formular)
        Me.Controls.Add(Me.Panel_Sonstiges)
        Me.Controls.Add(Me.Panel_Leistungen)
        Me.Controls.Add(Me.Panel_Zimmer)
        Me.Controls.Add(Me.Panel_EinstellungenTitel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Einstellungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Frm_Einstellungen"
        Me.Panel_EinstellungenTitel.ResumeLayout(False)
        Me.Panel_EinstellungenTitel.PerformLayout()
        Me.Panel_Grunddaten.ResumeLayout(False)
        Me.Panel_Datenimport.ResumeLayout(False)
        Me.Panel_Datenimport.PerformLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_BenutzerUndRechte.ResumeLayout(False)
        Me.Panel_BenutzerUndRechte.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_rundumBenutzer.ResumeLayout(False)
        Me.Panel_Restaurantschnittstelle.ResumeLayout(False)
        Me.Panel_Restaurantschnittstelle.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Lizenzierung.ResumeLayout(False)
        Me.Panel_Lizenzierung.PerformLayout()
        Me.Panel_Lizenzmodul.ResumeLayout(False)
        Me.Panel_Lizenzmodul.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Datenpfad.ResumeLayout(False)
        Me.Panel_Datenpfad.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_FunktionX.ResumeLayout(False)
        Me.Panel_FunktionX.PerformLayout()
        Me.Panel_Kategorien.ResumeLayout(False)
        Me.Panel_KategorienPreise.ResumeLayout(False)
        Me.Panel_KategorienPreise.PerformLayout()
        Me.Panel_RundUmKategorienPreise.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_KategorienListe.ResumeLayout(False)
        Me.Panel_KategorienListe.PerformLayout()
        Me.Panel_RundUmKategorienListeListbox.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Zimmer.ResumeLayout(False)
        Me.Panel_ZimmerUnterPanel.ResumeLayout(False)
        Me.Panel_ZimmerUnterPanel.PerformLayout()
        Me.Panel_RundUmZimmer.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Formular.ResumeLayout(False)
        Me.Panel_Formular4.ResumeLayout(False)
        Me.Panel_Formular4.PerformLayout()
        Me.Panel_Formular5.ResumeLayout(False)
        Me.Panel_Formular5.PerformLayout()
        Me.Panel_Formular1.ResumeLayout(False)
        Me.Panel_Formular1.PerformLayout()
        CType(Me.PictureBox_LoescheOberesLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_RL_Logooben, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Formular2.ResumeLayout(False)
        Me.Panel_Formular2.PerformLayout()
        CType(Me.PictureBox_LoescheRechtesLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_RL_Logorechts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Formular3.ResumeLayout(False)
        Me.Panel_Formular3.PerformLayout()
        Me.Panel_System.ResumeLayout(False)
        Me.Panel_Zweitwaehrung.ResumeLayout(False)
        Me.Panel_Zweitwaehrung.PerformLayout()
        Me.Panel_Einsatzland.ResumeLayout(False)
        Me.Panel_Einsatzland.PerformLayout()
        Me.Panel_Systemreset.ResumeLayout(False)
        Me.Panel_Systemreset.PerformLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Datenbankwartung.ResumeLayout(False)
        Me.Panel_Datenbankwartung.PerformLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_System1.ResumeLayout(False)
        Me.Panel_System1.PerformLayout()
        Me.Panel_Systemkapazitaet.ResumeLayout(False)
        Me.Panel_Systemkapazitaet.PerformLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Leistungen.ResumeLayout(False)
        Me.Panel_Arrangement.ResumeLayout(False)
        Me.Panel_Arrangement.PerformLayout()
        Me.Panel_RundUmListviewArrangements.ResumeLayout(False)
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Leistungen1.ResumeLayout(False)
        Me.Panel_Leistungen1.PerformLayout()
        Me.Panel_RundumListViewLeistungen.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_ChannelManager.ResumeLayout(False)
        Me.Panel_Channelmanager1.ResumeLayout(False)
        Me.Panel_Channelmanager1.PerformLayout()
        CType(Me.NumericUpDown_Mindestaufenthalt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CM_Y2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CM_X2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CM_Y1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_CM_X1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_RundUmHotelInfos.ResumeLayout(False)
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_RundUmCMKat.ResumeLayout(False)
        CType(Me.NumericUpDown_ReduktionAbsolut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown_ReduktionProzent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Webbuchung.ResumeLayout(False)
        Me.Panel_CMBrowser.ResumeLayout(False)
        Me.Panel_HousekeepingApp.ResumeLayout(False)
        Me.Panel_HousekeepingApp.PerformLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_APPZugang.ResumeLayout(False)
        Me.Panel_RundUmAPPRechte.ResumeLayout(False)
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Sonstiges.ResumeLayout(False)
        Me.Panel_Emailvorlagen.ResumeLayout(False)
        Me.Panel_Emailvorlagen.PerformLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Email.ResumeLayout(False)
        Me.Panel_Email.PerformLayout()
        Me.Panel_EmailEnabledDisabled.ResumeLayout(False)
        Me.Panel_EmailEnabledDisabled.PerformLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_KassenSichV.ResumeLayout(False)
        Me.Panel_KassenSichV.PerformLayout()
        Me.Panel_RundUMTSELog.ResumeLayout(False)
        Me.Panel_Belegvorschau.ResumeLayout(False)
        CType(Me.PictureBox_DNTSE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_FiscalTop.ResumeLayout(False)
        Me.Panel_FiscalTop.PerformLayout()
        Me.Panel_Fiscal.ResumeLayout(False)
        Me.Panel_Fiscal.PerformLayout()
        Me.Panel_RKSV.ResumeLayout(False)
        Me.Panel_RKSV.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
