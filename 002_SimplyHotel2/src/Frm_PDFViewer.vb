' Shows the report held in VPEReport inside a window whose size and orientation follow the user
' setting PDFHochkant, and lets the user save, print or mail it. On load, AenderePDFAnsicht sizes
' the form and the preview, and the captions are taken from GlobalPDFViewerTitel. The format
' picture flips the setting and calls AenderePDFAnsicht again. Resize and AenderePDFAnsicht fit
' the panel and the report in the same way. Mailing first writes a PDF into the data folder and
' then passes that path to EmailMitVorlageVersenden.
Imports System.Drawing.Drawing2D
Imports IDEALSoftware.VpeProfessional

Public Class Frm_PDFViewer

    Private Sub Frm_PDFViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''Eigenschaften der PDFViewer Ansicht anpassen
        AenderePDFAnsicht()

        ''Dokumentenname anfpassen
        Label_Dokumententitel.Text = GlobalPDFViewerTitel
        Me.Text = "Simply Hotel 2 Dokumentenansicht: " & GlobalPDFViewerTitel

    End Sub

    Private Sub Frm_PDFViewer_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ''Ansicht anpassen
        Panel_RundUmPDF.SetBounds(0, Panel_RundUmPDF.Top, Me.Width, Me.Height - Panel_RundUmPDF.Top - 38)
        ' The panel keeps its top, spans the full width and leaves 38 pixels at the bottom; the
        ' report sits 1 pixel inside it on every side, so the panel shows as a thin frame.
        VPEReport.SetBounds(1, 1, Panel_RundUmPDF.Width - 2, Panel_RundUmPDF.Height - 2)

    End Sub

    Private Sub Button_Speichern_Click(sender As Object, e As EventArgs) Handles Button_Speichern.Click
        '
        ''pdf speichern
        '

        ''Speicher einstellungen
        SaveFileDialog1.Filter = "PDF-Dateien|*.pdf|Open Dokument Format|*.odt|XML|*.xml|HTML|*.html"

        ''Bestimmen des Speicherortes und dateinamens
        SaveFileDialog1.FileName = GlobalPDFViewerTitel
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        ' The first filter entry is the one preselected, so this button offers PDF first, while
        ' Button1 offers ODT first; WriteDoc gets the chosen file name as it is.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            VPEReport.WriteDoc(SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub Farbverlauf_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    	''Farbverlauf von eingefärbtem Farbwert der Maske nach Weiß
		Dim p_Breite as integer = DirectCast(sender, Control).Width - 1
		Dim p_Hoehe as integer = DirectCast(sender, Control).Height - 1
	    Dim p_Left as integer = 0
       	Dim p_Top as integer = 0

		With e.Graphics()
			' The gradient ends at twice the width, so the colour at the right edge is only about
			' halfway to white; with a width of 400, p_Breite is 399 and white is reached only at
			' x = 798.
			Using p_Pinsel As New LinearGradientBrush(new Point(p_Left, p_Top), New Point(p_Left + p_Breite * 2, p_Top), DirectCast(sender, Control).BackColor, Color.White)
				.FillRectangle(p_Pinsel, p_Left, p_Top, p_Breite, p_Hoehe)
			End Using
		End With
	End Sub

    Private Sub Button_Drucken_Click(sender As Object, e As EventArgs) Handles Button_Drucken.Click
        '
        ''Drucken
        '
        VPEReport.PrintDoc(True)

    End Sub

    Private Sub Button_Mailen_Click(sender As Object, e As EventArgs) Handles Button_Mailen.Click
        '
        ''PDF-Datei erstellen und als E-mail anhang hinzufügen
        '

        Dim pDokumentenPfadFileName As String = IO.Path.Combine(SH2_Datenordner, "pdf", GlobalPDFViewerTitel)

        ''Checken ob .pdf an Dateiname
        If Microsoft.VisualBasic.Right(LCase(pDokumentenPfadFileName), 4) <> ".pdf" Then pDokumentenPfadFileName = pDokumentenPfadFileName & ".pdf"

        ''Rechnung erstellen
        VPEReport.WriteDoc(pDokumentenPfadFileName)

        GlobalMessage = ""
        ' The recipient is always taken from Rechnung(1) and the CC and BCC from EmailKonto(1);
        ' the subject is the title shown in the label.
        EmailMitVorlageVersenden(Rechnung(1).Email_Rechnung, EmailKonto(1).fixCC, EmailKonto(1).fixBCC, Label_Dokumententitel.Text, "", pDokumentenPfadFileName)

    End Sub

    Public Sub AenderePDFAnsicht()
        ''Anpassen der PDF NAnsicht
        Const Hochkant As Boolean = True

        ' In landscape, the window is a fixed 1280 by 800 and centred in the working area.
        If My.Settings.PDFHochkant = False Then
            ''quer
            ''Setzen der Maße
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - 800) / 2
            Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - 1280) / 2
            Me.Width = 1280
            Me.Height = 800

            ''Ausrichtung anpassen
            VPEReport.ScaleMode = ScaleMode.PageWidth
        ElseIf My.Settings.PDFHochkant = Hochkant Then
            ''Hochkant
            ''Setzen der Maße
            Me.Height = Screen.PrimaryScreen.WorkingArea.Height
            ' In portrait, the height is capped at 1200 and then centred, so a working area 1400
            ' high gives Top 100. Left and Width are not centred here.
            If Me.Height > 1200 Then Me.Height = 1200
            Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2
            Me.Width = 800

            ''Ausrichtung anpassen
            VPEReport.ScaleMode = ScaleMode.FullPage
        End If


        ''Ansicht anpassen
        Panel_RundUmPDF.SetBounds(0, Panel_RundUmPDF.Top, Me.Width, Me.Height - Panel_RundUmPDF.Top - 38)
        VPEReport.SetBounds(1, 1, Panel_RundUmPDF.Width - 2, Panel_RundUmPDF.Height - 2)

    End Sub

    Private Sub PictureBox_Format_Click(sender As Object, e As EventArgs) Handles PictureBox_Format.Click
        '
        ''Hochformat und quer formmat des = Preview Formats bestimmen
        '
        My.Settings.PDFHochkant = Not My.Settings.PDFHochkant

        ''Ansicht anpassen
        AenderePDFAnsicht()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '
        ''odt speichern
        '

        ''Speicher einstellungen
        SaveFileDialog1.Filter = "Open Dokument Format|*.odt|PDF-Dateien|*.pdf|XML|*.xml|HTML|*.html"

        ''Bestimmen des Speicherortes und dateinamens
        SaveFileDialog1.FileName = GlobalPDFViewerTitel
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            VPEReport.WriteDoc(SaveFileDialog1.FileName)
        End If
    End Sub
End Class
