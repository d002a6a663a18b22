Partial Public Class Frm_Berichte
    Inherits System.Windows.Forms.Form

    Private Sub Frm_Berichte_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The window is two pixels narrower than the title panel, and its height stays as it is.
        ClientSize = New Size(Panel_BerichteTitel.Width - 2, ClientSize.Height)
        ComboBox_Ausgabe.Text = My.Settings.AusgabeMedium

        TextBox_TSGemeinde.Text = My.Settings.TSKennnummer
        TextBox_TS_Art.Text = My.Settings.TSArt
        TextBox_TS_Adresse.Text = My.Settings.TSStandort
        DateTimePicker_TS.CustomFormat = "MMMM yyyy"
        Label_TS_Monat.Text = DateTimePicker_TS.Value.ToString("MMMM yyyy")
        Label_TS_Land.Text = Firmendaten(1).Einsatzland

        RadioButton_B1.Checked = True
        ' Called directly because setting Checked to a value it already holds raises no
        ' CheckedChanged, which would leave the period label empty.
        Berichtszeitraum_Changed(sender, e)

        ComboBox_FUE_Jahr.Items.Clear()
        ' Counts down, so the newest year is listed first. In 2020, for example, this gives the
        ' five entries 2020 to 2016.
        For Jahr As Integer = Now.Year To 2016 Step -1
            ComboBox_FUE_Jahr.Items.Add(Jahr.ToString)
        Next
        ComboBox_FUE_Jahr.Text = Now.Year.ToString

        LadeZBerichte()
        ZeigeZBerichteListview()

        ' Passing the button as sender makes Seitenbutton_Click highlight it and open its page,
        ' exactly as a real click would.
        Seitenbutton_Click(If(GleichZBericht, Button_ZBerichtArchiv, Button_Berichte), e)
    End Sub

    Private Sub Seitenbutton_Click(sender As Object, e As EventArgs) Handles Button_Berichte.Click, Button_ZBerichtArchiv.Click, Button_Housekeeping.Click, Button_Tourismusstatistik.Click, Button_Statistiken.Click
        ' The two arrays are parallel: button i opens panel i. A new page needs an entry in both
        ' arrays and a higher loop bound.
        Dim Knoepfe() As Button = {Button_Berichte, Button_ZBerichtArchiv, Button_Housekeeping, Button_Tourismusstatistik, Button_Statistiken}
        Dim Seiten() As Panel = {Panel_Berichte, Panel_ZBerichtArchiv, Panel_Housekeeping, Panel_Tourismus, Panel_Statistiken}
        For i As Integer = 0 To 4
            Knoepfe(i).BackColor = If(Knoepfe(i) Is sender, Color.LimeGreen, Color.White)
            Knoepfe(i).ForeColor = If(Knoepfe(i) Is sender, Color.White, Color.FromArgb(64, 64, 64))
            ' Every page is moved to the same spot so they overlap, and only the visibility flag
            ' decides which one shows.
            Seiten(i).Location = New Point(12, 100)
            Seiten(i).Visible = Knoepfe(i) Is sender
        Next
        ' The sender must be a Button, because its caption becomes the page title.
        Label_BerichtsTitel.Text = CType(sender, Button).Text
        Label_Hinweis.Visible = False
    End Sub

    ' 1 Tag: nur der erste gewählte Tag, mehrere Tage: die Auswahl im Kalender, 1 Jahr: das Jahr des gewählten Tages
    Private Sub Berichtszeitraum_Changed(sender As Object, e As EventArgs) Handles MonthCalendar_Bericht.DateChanged, RadioButton_B1.CheckedChanged, RadioButton_B2.CheckedChanged, RadioButton_B3.CheckedChanged
        With MonthCalendar_Bericht
            ' One day: a range is cut to its first day, so 3 to 5 March becomes 3 to 3 March.
            If RadioButton_B1.Checked And .SelectionEnd <> .SelectionStart Then
                .SelectionRange = New SelectionRange(.SelectionStart, .SelectionStart)
            End If
            ' One year: the range grows to the whole year of the start day. 14.05.2020 becomes
            ' 01.01.2020 to 31.12.2020, and a range already equal to that is left alone.
            If RadioButton_B3.Checked And (.SelectionStart.DayOfYear <> 1 Or .SelectionEnd <> New Date(.SelectionStart.Year, 12, 31)) Then
                .SelectionRange = New SelectionRange(New Date(.SelectionStart.Year, 1, 1), New Date(.SelectionStart.Year, 12, 31))
            End If

            ' Several days has no branch of its own and keeps the calendar selection unchanged.
            If RadioButton_B3.Checked Then
                Label_Berichtszeitraum.Text = "Jahr " & .SelectionStart.Year.ToString
            ElseIf .SelectionStart = .SelectionEnd Then
                Label_Berichtszeitraum.Text = .SelectionStart.ToShortDateString
            Else
                Label_Berichtszeitraum.Text = .SelectionStart.ToShortDateString & " - " & .SelectionEnd.ToShortDateString
            End If
        End With
    End Sub

    Private Sub Button_TMJBerichtErstellen_Click(sender As Object, e As EventArgs) Handles Button_TMJBerichtErstellen.Click
        Cursor = Cursors.WaitCursor
        Label_Hinweis.Visible = False
        ' Dokumenttitel later becomes the PDF file name in Button_BerichtAusgeben_Click, so a
        ' report must be built before it is output.
        Dokumenttitel = "Bericht " & Label_Berichtszeitraum.Text
        ProgressBar1.Maximum = 10
        ProgressBar1.Value = 1
        ProgressBar1.Visible = True

        ErstelleBericht1()

        ProgressBar1.Visible = False
        ' The output button is enabled only once the report has been built.
        Button_BerichtAusgeben.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub Button_XZBericht_Click(sender As Object, e As EventArgs) Handles Button_XBericht.Click, Button_ZBericht.Click
        Cursor = Cursors.WaitCursor
        ' BerichtsArt is "Z" or "X" only for the duration of ErstelleXZBericht and is cleared
        ' again afterwards.
        BerichtsArt = If(sender Is Button_ZBericht, "Z", "X")
        Label_Hinweis.Visible = False

        ErstelleXZBericht()

        ' Only a Z report adds to the archive, so only then are the list and its view reloaded.
        If BerichtsArt = "Z" Then
            LadeZBerichte()
            ZeigeZBerichteListview()
        End If
        BerichtsArt = ""
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Spalte 0 hält den Index in ZBerichte (ListView_ZBerichte_Click liest ihn), neueste oben.
    ''' </summary>
    Public Sub ZeigeZBerichteListview()
        With ListView_ZBerichte
            .BeginUpdate()
            .SetBounds(1, 1, Panel_RundUmZBericht.Width - 2, Panel_RundUmZBericht.Height - 2)
            ' Clear removes the columns as well as the items, which is why the columns are added
            ' again on every call.
            .Clear()
            .Columns.Add("Nr", 35, HorizontalAlignment.Right)
            .Columns.Add("ZNR", 45, HorizontalAlignment.Right)
            .Columns.Add("Datum", 105, HorizontalAlignment.Left)
            .Columns.Add("Summe", 75, HorizontalAlignment.Right)
            .Columns.Add("Mitarbeiter", 80, HorizontalAlignment.Left)
            For i As Integer = UBound(ZBerichte) To 1 Step -1
                ' Index 0 is never shown, and entries with Z number 0 are skipped as empty.
                If ZBerichte(i).ZNummer_NODB = 0 Then Continue For
                With .Items.Add(i.ToString)
                    .SubItems.Add(ZBerichte(i).ZNummer_NODB.ToString)
                    .SubItems.Add(ZBerichte(i).BerichtsDatum.ToString("dd.MM.yyyy HH:mm"))
                    .SubItems.Add(FormatNumber(ZBerichte(i).Summe, 2))
                    .SubItems.Add(ZBerichte(i).Benutzer)
                End With
            Next
            .EndUpdate()
        End With
    End Sub

    Public Sub SortiereArtikelPositionenAusRechnungen()
        ' Sorts MaxRechnungsBerichtsPositionenGeladen elements starting at index 1, so slot 0
        ' stays put. With 5 loaded, slots 1 to 5 are ordered by article name.
        Array.Sort(ArtikelPositionenAusRechnungen, 1, MaxRechnungsBerichtsPositionenGeladen, Comparer(Of RechnungPos_Structure).Create(Function(a, b) String.Compare(a.Artikelbezeichnung, b.Artikelbezeichnung, StringComparison.CurrentCulture)))
    End Sub

    Private Sub Button_BerichtAusgeben_Click(sender As Object, e As EventArgs) Handles Button_BerichtAusgeben.Click
        ' Saved first, so the next load preselects this medium.
        My.Settings.AusgabeMedium = ComboBox_Ausgabe.Text
        My.Settings.Save()

        ' The path is built for every medium, though printing does not use it.
        Dim Datei As String = IO.Path.Combine(SH2_Datenordner, "pdf", Dokumenttitel & ".pdf")
        ' Any other text in the combo box matches no case, and nothing is output.
        Select Case ComboBox_Ausgabe.Text
            Case "Drucker"
                VPEReport.PrintDoc(True)
            Case "PDF"
                VPEReport.WriteDoc(Datei)
                ' Opens the written PDF with the program associated with the file type.
                Process.Start(Datei)
            Case "Email"
                VPEReport.WriteDoc(Datei)
                ' The fixed CC and BCC come from the first email account, and the written PDF is
                ' passed along with the title.
                EmailMitVorlageVersenden("", EmailKonto(1).fixCC, EmailKonto(1).fixBCC, Dokumenttitel, "", Datei)
        End Select
    End Sub

End Class
