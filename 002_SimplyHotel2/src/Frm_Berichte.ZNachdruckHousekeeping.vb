' Reprints a Z report picked from the list and builds the housekeeping report. Both show a wait
' cursor, and the housekeeping run also locks its controls and shows a progress bar.
Partial Public Class Frm_Berichte
	Inherits System.Windows.Forms.Form

	Private Sub ListView_ZBerichte_Click(sender As Object, e As EventArgs) Handles ListView_ZBerichte.Click

		If ListView_ZBerichte.SelectedItems.Count = 0 Then
			Exit Sub
		End If

		' The first column holds the index of the report entry, so a non-numeric cell would make
		' CInt throw.
		Dim Zeile As Integer = CInt(ListView_ZBerichte.SelectedItems(0).SubItems.Item(0).Text)
		Cursor = Cursors.WaitCursor
		Application.DoEvents()
		BerichtsArt = "Z-Nachdruck"

		' The selected entry is copied into slot 0 before the report is rebuilt.
		ZBerichte(0) = ZBerichte(Zeile)
		Label_Hinweis.Visible = False
		ErstelleXZBericht()
		LadeZBerichte()
		ZeigeZBerichteListview()
		Cursor = Cursors.Default
		BerichtsArt = ""

	End Sub

	Private Sub Button_HC_Bericht_Click(sender As Object, e As EventArgs) Handles Button_HC_Bericht.Click

		VPEReport.CloseDoc()

		Application.DoEvents()

		Dokumenttitel = "Housekeepingbericht"

		Panel_Housekeeping.Enabled = False
		Button_HC_Bericht.Enabled = False
		Cursor = Cursors.WaitCursor
		Application.DoEvents()
		ProgressBar1.Visible = True
		ProgressBar1.Maximum = 10
		' With person counts included, the progress range grows from 10 to 50.
		If CheckBox_Personenanzahl.Checked Then
			ProgressBar1.Maximum = 50
		End If
		ProgressBar1.Value = 1

		ErstelleHousekeepingbericht()

		ProgressBar1.Visible = False
		Cursor = Cursors.Default
		Button_HC_Bericht.Enabled = True
		Panel_Housekeeping.Enabled = True

	End Sub

End Class
