' Builds two reports in the shared VPE preview control and keeps a few form settings. The tourism
' path loads the origin-country table (Beherbergung) and the month's bookings (Reservierungen). It
' then reads each counted booking's guest details from a password-protected Jet database, adds
' arrivals and overnight stays per country, and renders the table. The occupancy path first fills
' the shared Auslastung array year by year; the chart, the list view and the printed report all
' read that array with the same index layout, so BerechneJahresauslastung must run before the
' three display methods. Both report builders close any open VPE document, dock the control into
' Panel_RundUmBericht and end with Preview.
Imports System.IO
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Reflection.BindingFlags
Imports System.Windows.Forms.DataVisualization.Charting
Imports IDEALSoftware.VpeProfessional
Partial Public Class Frm_Berichte
    Inherits System.Windows.Forms.Form

    'für Statistik


    'Touristische Statistik
    Private Sub Button_TS_aktuellerMonat_Click(sender As Object, e As EventArgs) Handles Button_TS_aktuellerMonat.Click
        ' ValueChanged is raised only when the value actually changes, so the label is also set
        ' here for the case where the picker already shows the current month.
        DateTimePicker_TS.Value = Now
        Label_TS_Monat.Text = DateTimePicker_TS.Value.ToString("MMMM yyyy")
    End Sub
    ''' <summary>
    ''' Goes back one month from today, not from the picked month; AddMonths clamps the day, e.g.
    ''' from the 31st into a month with 30 days.
    ''' </summary>
    Private Sub Button_TS_vorigerMonat_Click(sender As Object, e As EventArgs) Handles Button_TS_vorigerMonat.Click
        DateTimePicker_TS.Value = Now.AddMonths(-1)
        Label_TS_Monat.Text = DateTimePicker_TS.Value.ToString("MMMM yyyy")
    End Sub

    ''' <summary>
    ''' The label text becomes part of the report title and of the printed Berichtsmonat line, so it
    ''' follows every picker change.
    ''' </summary>
    Private Sub DateTimePicker_TS_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker_TS.ValueChanged
        Label_TS_Monat.Text = DateTimePicker_TS.Value.ToString("MMMM yyyy")
    End Sub

    ''' <summary>
    ''' Counts arrivals and overnight stays per origin country for the month in DateTimePicker_TS,
    ''' adds them to the Beherbergung rows and then renders them via ErstelleTourismusStatistik. The
    ''' month bounds passed to LadeBuchungen are built as the texts "01.MM.yyyy" and "&lt;last
    ''' day&gt;.MM.yyyy" and read back with Date.Parse, so the current culture must read day-first
    ''' dates. The panel and the button stay disabled until the end, or until the Catch block
    ''' restores them.
    ''' </summary>
    Private Sub Button_TS_Erstellen_Click(sender As Object, e As EventArgs) Handles Button_TS_Erstellen.Click
        'für Tourismusstatistik: vorbelegen
        Dim Zaehler, Ankuenfte, Uebernachtungen, SummeUebernachtungen As Integer
        'VPE wird geschlossen, damit bei weiteren Druckaufrufen das Controll nicht mehr aktiv ist.
        VPEReport.CloseDoc()
        ' Lets the closed document repaint before the input controls are locked.
        Application.DoEvents()
        Dokumenttitel = "Tourismusstatistik " & Label_TS_Monat.Text

        Panel_Tourismus.Enabled = False
        Button_TS_Erstellen.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        Application.DoEvents()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 1

        '***************************** TOURISMUSSTATISTIK *****************************
        Select Case Firmendaten(1).Einsatzland.ToUpper
            ' The rows loaded here decide which origin names can match below. The country is
            ' compared in upper case, so only the exact German spellings select AT or DE, and any
            ' other value loads with an empty code.
            Case "ÖSTERREICH"
                LadeBeherbergung("AT")
            Case "DEUTSCHLAND"
                LadeBeherbergung("DE")
            Case Else
                LadeBeherbergung("")
        End Select

        'Touristische Statistik aus dem Monat aller Buchungen abrufen, die im gewählten Monat enden - bzw. die dort liegen
        LadeBuchungen(Date.Parse(DateTimePicker_TS.Value.ToString("01.MM.yyyy")), Date.Parse(DateTimePicker_TS.Value.ToString(DateTime.DaysInMonth(DateTimePicker_TS.Value.Year, DateTimePicker_TS.Value.Month).ToString & ".MM.yyyy")))

        ' Indexed by booking status, so every status must lie in 0 to 7; only indexes 3 to 6 are
        ' shown in Label_Statistik.
        Dim StatusCounter(7) As Integer
        Dim verbindung As OleDbConnection
        Dim kommando As OleDbCommand
        Dim leser As OleDbDataReader = Nothing
        Dim SQLBefehl, datei As String
        Dim Aktposition, AktZimmer As Integer
        Dim nd As Boolean

        'wird gebraucht, um auf die Zimmerdaten zugreifen zu können
        datei = Path.Combine(SH2_Datenordner, "reservierungenDetails.sh2")

        'Maximum der Progressbar entspricht dem Maximum der geladenen Buchungen
        ProgressBar1.Maximum = MaxReservierungengeladen

        ' Opened once, read-only, for the whole loop; every booking reuses this connection and
        ' command, and Finally closes them.
        verbindung = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & datei & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        kommando = New OleDbCommand
        kommando.Connection = verbindung
        verbindung.Open()
        Try
        ' The loop variable named Status is the 1-based index of a booking loaded by
        ' LadeBuchungen, not a status value.
        For Status As Integer = 1 To MaxReservierungengeladen
            'Eine Buchung kann über mehrere Monate liegen: hier wird die gesamte Anzahl errechnet (einmal als Ankunftsstatistik der relevanten Buchungen, die im ausgewählten Monat beginnen, einmal die Nächtigungssummen)
            StatusCounter(Reservierungen(Status).status) += 1

            'Touristische Statistik: Herkunftsland und Einheimisch ermitteln
            If Reservierungen(Status).status > 2 And Reservierungen(Status).status < 7 Then
                ' TOP 1 means only the first details row of a reservation supplies persons and
                ' origin; a null reservation number is sent as an empty string.
                SQLBefehl = "SELECT TOP 1 * FROM reservierungenDetails WHERE Reservierungsnummer=?"
                kommando.Connection = verbindung
                kommando.CommandText = SQLBefehl
                kommando.Parameters.Clear()
                kommando.Parameters.AddWithValue("@Reservierungsnummer", If(Reservierungen(Status).reservierungsnummer, ""))
                leser = kommando.ExecuteReader()
                While leser.Read
                    ReservierungenDetails(1).Erwachsene = leser.Item("Erwachsene")
                    ReservierungenDetails(1).Kinder = leser.Item("Kinder")
                    ReservierungenDetails(1).Herkunft = leser.Item("Herkunft").ToString
                    If Trim(ReservierungenDetails(1).Herkunft) = "" Then
                        Select Case Firmendaten(1).Einsatzland.ToUpper
                            Case "ÖSTERREICH"
                                ReservierungenDetails(1).Herkunft = "Übriges Ausland"
                            Case "DEUTSCHLAND"
                                ReservierungenDetails(1).Herkunft = "Ohne Angabe"
                            Case Else
                                ReservierungenDetails(1).Herkunft = "Ohne Angabe"
                        End Select
                    End If
                    'alle Tage des Monates durchlaufen und ermitteln, wieviele Nächtigungen sich in dem Monat ausgehen:
                    For AktTagImMonat As Integer = 1 To DateTime.DaysInMonth(DateTimePicker_TS.Value.Year, DateTimePicker_TS.Value.Month)
                        'Buchungszeitraum und Monat stimmen überein: Ankunftsstatistik
                        If Date.Parse(AktTagImMonat.ToString & DateTimePicker_TS.Value.ToString(".MM. yyyy")) = Date.Parse(Reservierungen(Status).von.ToString("dd.MM. yyyy")) Then
                            ' After a miss, the lookup is retried with the origin set to "Übriges
                            ' Ausland". The loop ends only when a row with the current name
                            ' exists, so the loaded table needs a row of that name. The changed
                            ' origin is kept for this booking's night counting on this and later
                            ' days.
                            Do
                                nd = False
                                ' The search starts at index 0, while the sums below start at 1.
                                For AktZimmer = 0 To MaxBeherbergunggeladen
                                    If Beherbergung(AktZimmer).Herkunftsland = ReservierungenDetails(1).Herkunft Then
                                        Beherbergung(AktZimmer).Ankuenfte += ReservierungenDetails(1).Erwachsene + ReservierungenDetails(1).Kinder
                                        Ankuenfte += ReservierungenDetails(1).Erwachsene + ReservierungenDetails(1).Kinder
                                        nd = True
                                        Exit For
                                    End If
                                Next
                                If Not nd Then
                                    ' kein Land gefunden
                                    ReservierungenDetails(1).Herkunft = "Übriges Ausland"
                                End If
                            Loop Until nd
                        End If
                        'Tag liegt im Buchungszeitraum: Nächtigungsstatistik
                        If (Date.Parse(AktTagImMonat.ToString & DateTimePicker_TS.Value.ToString(".MM. yyyy")) >= Date.Parse(Reservierungen(Status).von.ToString("dd.MM. yyyy"))) And (Date.Parse(AktTagImMonat.ToString & DateTimePicker_TS.Value.ToString(".MM. yyyy")) < Date.Parse(Reservierungen(Status).bis.ToString("dd.MM. yyyy"))) Then
                            ' A night counts when day >= von and day < bis, so the departure day
                            ' is not a night. Example: arrival on the 28th, departure on the 3rd
                            ' of the next month, a 31-day month, 2 adults and 1 child: days 28 to
                            ' 31 give 4 × 3 = 12 Uebernachtungen, and the 28th also gives 3
                            ' Ankuenfte. There is no fallback here: an origin without a row adds
                            ' no nights unless the arrival step has already switched it.
                            For AktZimmer = 0 To MaxBeherbergunggeladen
                                If Beherbergung(AktZimmer).Herkunftsland = ReservierungenDetails(1).Herkunft Then
                                    Beherbergung(AktZimmer).Uebernachtungen += ReservierungenDetails(1).Erwachsene + ReservierungenDetails(1).Kinder
                                    Uebernachtungen += ReservierungenDetails(1).Erwachsene + ReservierungenDetails(1).Kinder
                                    Exit For
                                End If
                            Next
                        End If
                    Next AktTagImMonat
                End While
                ' Closed per booking so the shared command can run again for the next reservation.
                leser.Close()
                ' Steps once per booking with status 3 to 6 and wraps to 1 at the maximum. Maximum
                ' equals all loaded bookings, so it is reached only when every booking is counted.
                If ProgressBar1.Value < ProgressBar1.Maximum Then
                    ProgressBar1.Value += 1
                Else
                    ProgressBar1.Value = 1
                End If
                Application.DoEvents()
            End If
        Next Status
        Catch
            ' On any error, restores cursor and controls and rethrows; Finally still closes the
            ' database objects.
            ProgressBar1.Visible = False
            Me.Cursor = Cursors.Default
            Button_TS_Erstellen.Enabled = True
            Panel_Tourismus.Enabled = True
            Throw
        Finally
            ' The reader is normally already closed per booking; this covers an exception raised
            ' while it was open.
            If leser IsNot Nothing Then leser.Close()
            verbindung.Close()
            kommando.Dispose()
        End Try
        'Summe errechnen
        For Aktposition = 1 To MaxBeherbergunggeladen
            ' Rows with Laufendenummer 0 are skipped here and in the printed table.
            If Beherbergung(Aktposition).Laufendenummer = 0 Then Continue For
            Zaehler = Zaehler + Beherbergung(Aktposition).Ankuenfte
            SummeUebernachtungen = SummeUebernachtungen + Beherbergung(Aktposition).Uebernachtungen
        Next Aktposition
        ' The totals overwrite the last loaded row, and that row's own earlier counts were part of
        ' the sum just taken. Example: rows with 3 and 5 arrivals and a last row holding 0 leave 8
        ' in the last row.
        Beherbergung(MaxBeherbergunggeladen).Ankuenfte = Zaehler
        Beherbergung(MaxBeherbergunggeladen).Uebernachtungen = SummeUebernachtungen


        ' Counts bookings per status, not persons or nights; statuses outside 3 to 6 are counted
        ' but not listed.
        Label_Statistik.Text = "Anzahl der berücksichtigten Buchungen (nicht Nächtigungen):" & vbNewLine
        Label_Statistik.Text += "einchecheckt: " & StatusCounter(3).ToString & vbNewLine
        Label_Statistik.Text += "ausgecheckt: " & StatusCounter(4).ToString & vbNewLine
        Label_Statistik.Text += "abgerechnet: " & StatusCounter(5).ToString & vbNewLine
        Label_Statistik.Text += "nichtverfuegbar: " & StatusCounter(6).ToString

        ' Renders straight from Beherbergung, so it must follow the summing above.
        ErstelleTourismusStatistik()

        ProgressBar1.Visible = False
        Me.Cursor = Cursors.Default
        Button_TS_Erstellen.Enabled = True
        Panel_Tourismus.Enabled = True
    End Sub

    ''' <summary>
    ''' Lays out one A4 page in the VPE control. It holds the header lines and logo from
    ''' Rechnungsformular(1), a two-column table of Beherbergung rows, and the report fields from
    ''' the TS text boxes at the foot. Coordinates are in centimetres. Despite its name, pageBottom
    ''' is the left x edge (2, later 11 for the right table), and pageTop is the running y position.
    ''' </summary>
    Public Sub ErstelleTourismusStatistik()
        AktuelleSeite = 1
        Dim pageTop As Double = 1.5
        Dim pageBottom As Double = 2
        Dim pageRight As Double = 19.5
        Dim pageLeft As Double = 29

        ' Closing an open document first lets either report builder reuse the same control.
        With VPEReport
            If .IsOpen() Then .CloseDoc()
            .ToolBar = False
            .tbScale = False
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .Rulers = False
            .tbGrid = False
            .ExternalWindow = False

            .tbAbout = False 'Info über
            .tbClose = False 'schließen
            .tbHelp = False 'hilfe
            .tbMail = True 'mail
            .tbNavigate = False
            .tbOpen = False 'datei öffnen
            .tbPrint = True
            .tbPrintSetup = False
            .tbSave = False 'Datei speichern


            ' tbNavigate was set to False above; this later assignment is the one in effect.
            .tbNavigate = True

            'Control ins Fenster einfügen
            Panel_RundUmBericht.Controls.Add(VPEReport)
            ' The control is added to the panel again on each build and sized with a 1-pixel
            ' margin inside it.
            VPEReport.Left = 1
            VPEReport.Top = 1
            VPEReport.Width = Panel_RundUmBericht.Width - 2
            VPEReport.Height = Panel_RundUmBericht.Height - 2

            'allgemeine Einstellungen
            'einen Report starten
            .OpenDoc()
            'A4HOCH ist 21 cm breit und 29.7 cm hoch:
            .DevPaperFormat = PageFormat.A4
            ' Both the page and the device paper are set to A4 portrait in centimetres.
            .PageWidth = 21
            .PageHeight = 29.7
            .DevPaperWidth = 21
            .DevPaperHeight = 29.7

            .StatusText = "A4" 'im Statusleisteninfofeld anzeigen
            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey

            .PenSize = 0.01
            .PenColor = Color.Gray
            'Rand links und rechts für Bearbeitung positionieren:
            .Line(0.3, 10.3, 0.7, 10.3)
            .Line(0.3, 14.8, 0.6, 14.8)
            .Line(0.3, 20.8, 0.7, 20.8)
            .PenSize = 0
            '###################################################################################
            ' Ausrufung
            '###################################################################################
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' Small credit line at y 27 near the page foot, carrying the current year.
            .WriteBox(2, 27, 19.5, VpeControl.VFREE, "Simply Hotel 2 - ©" & Now.ToString("yyyy") & " Beispielfirma GmbH")
            .PenSize = 0

            '###################################################################################
            ' Kopfdaten einlesen
            '###################################################################################
            If Rechnungsformular(1).Kopfzentrieren Then
                .TextAlignment = TextAlignment.Center
            Else
                .TextAlignment = TextAlignment.Left
            End If
            'Logo oberhalb der Firmendaten:
            Dim LogoBreite, AbstandOben, BreiteLogo As Double
            ' Logo width is 15.5 by default, the configured LogoBreite if it is above 0, capped at
            ' 19.5. When it is narrower than 19.5, a left x (AbstandOben) and a right x
            ' (BreiteLogo) are derived. Example: LogoBreite 10 gives (19.5 − 10) / 2 = 4.75,
            ' BreiteLogo 19.5 − 4.75 = 14.75 and AbstandOben 4.75 + 2 = 6.75. These are used only
            ' when the header is centred and LogoBreite is set. A missing file draws nothing and
            ' adds no height.
            If Rechnungsformular(1).LogoOberhalb Then
                If File.Exists(Rechnungsformular(1).Logooben) Then
                    LogoBreite = 15.5
                    If Rechnungsformular(1).LogoBreite > 0 Then LogoBreite = Rechnungsformular(1).LogoBreite
                    If LogoBreite > 19.5 Then LogoBreite = 19.5
                    AbstandOben = 2
                    BreiteLogo = 19.5
                    If LogoBreite < 19.5 Then
                        AbstandOben = (19.5 - LogoBreite) / 2
                        BreiteLogo = 19.5 - AbstandOben
                        AbstandOben = AbstandOben + 2
                    End If
                    If Rechnungsformular(1).Kopfzentrieren Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(AbstandOben, pageTop, BreiteLogo, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, pageTop, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If
                    Else
                        .Picture(pageBottom, pageTop, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If
                    ' nHeight is the height of the last drawn object, so the header lines start
                    ' below the logo.
                    pageTop = pageTop + .nHeight
                End If
            End If
            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True
            ' Each header line is drawn at the running y and pushes it down by its own height; a
            ' null line prints as empty text.
            .WriteBox(pageBottom, pageTop, pageRight, VpeControl.VFREE, If(Rechnungsformular(1).Kopfzeile1, ""))
            pageTop = pageTop + .nHeight
            .SetFont("Arial", 8)
            .TextBold = False
            .WriteBox(pageBottom, pageTop, pageRight, VpeControl.VFREE, If(Rechnungsformular(1).Kopfzeile2, ""))
            pageTop = pageTop + .nHeight
            .WriteBox(pageBottom, pageTop, pageRight, VpeControl.VFREE, If(Rechnungsformular(1).Kopfzeile3, ""))
            pageTop = pageTop + .nHeight + 0.1
            'Logo unterhalb der Firmendaten:
            If Rechnungsformular(1).LogoOberhalb = False Then
                ' Same width and position rules as the logo-above case, placed after the header
                ' lines instead.
                If File.Exists(Rechnungsformular(1).Logooben) Then
                    LogoBreite = 15.5
                    If Rechnungsformular(1).LogoBreite > 0 Then LogoBreite = Rechnungsformular(1).LogoBreite
                    If LogoBreite > 19.5 Then LogoBreite = 19.5
                    AbstandOben = 2
                    BreiteLogo = 19.5
                    If LogoBreite < 19.5 Then
                        AbstandOben = (19.5 - LogoBreite) / 2
                        BreiteLogo = 19.5 - AbstandOben
                        AbstandOben = AbstandOben + 2
                    End If
                    If Rechnungsformular(1).Kopfzentrieren Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(AbstandOben, pageTop, BreiteLogo, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, pageTop, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If
                    Else
                        .Picture(pageBottom, pageTop, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If
                    pageTop = pageTop + .nHeight
                End If
            End If
            pageTop = pageTop + 0.2
            .PenSize = 0.03
            ' Separator under the header; the table below does not depend on this y, because
            ' pageTop is later reset to fixed values.
            .Line(pageBottom, pageTop, pageRight, pageTop)
            pageTop = pageTop + .nHeight + 0.5
            .PenSize = 0
            '###################################################################################
            ' Titelseite Statistik
            '###################################################################################
            .SetFont("Arial", 8)
            .TextBold = False
            .TextAlignment = TextAlignment.Right
            ' Date, time and main currency code sit at fixed y 2, right-aligned, independent of
            ' the header height.
            .WriteBox(2, 2, pageRight, VpeControl.VFREE, Now.ToLongDateString & " " & Now.ToShortTimeString & " | " & Firmendaten(1).WaehrungsKuerzelHauptwaehrung)
            If DemoModus Then
                .TextColor = Color.Red
                .WriteBox(2, 2.4, pageRight, VpeControl.VFREE, "Simply Hotel 2 DEMOVERSION" & vbNewLine & "Summen verfälscht!")
                .TextColor = Color.Black
            End If


            pageTop = pageTop + .nHeight
            .PenSize = 0
            .SetFont("Arial", 16)
            .TextBold = True
            .TextAlignment = TextAlignment.Right
            .WriteBox(2, 3, pageRight, VpeControl.VFREE, "Tourismusstatistik")
            'Progressbar weitersetzen:
            If ProgressBar1.Maximum < 1 Then ProgressBar1.Maximum = 1
            ' Steps the progress bar once more for the layout phase, with the same wrap to 1.
            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 1
            End If

            ' Column headings for two side-by-side tables, the left one at x 2 to 10 and the right
            ' one at x 11 to 19. Each has a 5 cm name column and 1 cm columns LS (LaenderCode), A
            ' (Ankuenfte) and Ü (Uebernachtungen).
            pageTop = 5
            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(2, pageTop, 2 + 5, pageTop + 0.4, "Herkunftsland")
            .TextAlignment = TextAlignment.Center
            .WriteBox(2 + 5.0, pageTop, 2.0 + 6.0, VpeControl.VFREE, "LS")
            .WriteBox(2.0 + 6.0, pageTop, 2 + 7.0, VpeControl.VFREE, "A")
            .WriteBox(2.0 + 7.0, pageTop, 2 + 8.0, VpeControl.VFREE, "Ü")
            .TextAlignment = TextAlignment.Left
            .WriteBox(2 + 9.0, pageTop, 2 + 9.0 + 5.0, pageTop + 0.4, "Herkunftsland")
            .TextAlignment = TextAlignment.Center
            .WriteBox(2.0 + 9.0 + 5.0, pageTop, 2.0 + 9.0 + 6.0, VpeControl.VFREE, "LS")
            .WriteBox(2.0 + 9.0 + 6.0, pageTop, 2.0 + 9.0 + 7.0, VpeControl.VFREE, "A")
            .WriteBox(2.0 + 9.0 + 7.0, pageTop, 2.0 + 9.0 + 8.0, VpeControl.VFREE, "Ü")

            pageTop = pageTop + .nHeight
            pageTop = pageTop + 0.2
            .PenSize = 0.03
            .Line(2, pageTop, 2 + 8.0, pageTop)
            .Line(2 + 9.0, pageTop, 2.0 + 9.0 + 8.0, pageTop)
            pageTop = pageTop + .nHeight + 0.5

            ' Data rows always start at y 5.7, below the heading rule.
            pageTop = 5.7
            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = False
            'Tourismusdaten holen und darstellen:
            For Aktposition As Integer = 1 To MaxBeherbergunggeladen
                If Beherbergung(Aktposition).Laufendenummer = 0 Then Continue For
                .TextAlignment = TextAlignment.Left
                ' Rows print in table order; only the row named "Insgesamt" is bold.
                If Beherbergung(Aktposition).Herkunftsland = "Insgesamt" Then .TextBold = True Else .TextBold = False
                ' The name is cut to 26 characters to fit the 5 cm column.
                .WriteBox(pageBottom, pageTop, pageBottom + 5.0, VpeControl.VFREE, Strings.Left(Beherbergung(Aktposition).Herkunftsland, 26))
                .TextAlignment = TextAlignment.Center
                .WriteBox(pageBottom + 5.0, pageTop, pageBottom + 6.0, VpeControl.VFREE, Beherbergung(Aktposition).LaenderCode.ToString)
                .WriteBox(pageBottom + 6.0, pageTop, pageBottom + 7.0, VpeControl.VFREE, Beherbergung(Aktposition).Ankuenfte.ToString)
                .WriteBox(pageBottom + 7.0, pageTop, pageBottom + 8.0, VpeControl.VFREE, Beherbergung(Aktposition).Uebernachtungen.ToString)
                pageTop = pageTop + .nHeight + 0.03
                ' Past y 23.7, the next rows continue at the top of the right table (x 11); any
                ' later overflow again restarts at 5.7 in that same column.
                If pageTop > 23.7 Then
                    pageTop = 5.7
                    pageBottom = 11
                End If
            Next Aktposition
            ' Resets the left edge for the footer block, which starts at y 24.7 below the table
            ' area.
            pageBottom = 2
            'Kopfdaten
            pageTop = 24.7
            .PenSize = 0
            .SetFont("Arial", 10)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(pageBottom, pageTop, VpeControl.VFREE, VpeControl.VFREE, "Berichtsmonat/Jahr:")
            .WriteBox(pageBottom + 6, pageTop, VpeControl.VFREE, VpeControl.VFREE, Label_TS_Monat.Text)
            pageTop = pageTop + .nHeight + 0.03
            ' Each optional field prints only when its text box is not empty, and only then moves
            ' y down.
            If TextBox_TSGemeinde.Text.Length > 0 Then
                .WriteBox(pageBottom, pageTop, VpeControl.VFREE, VpeControl.VFREE, "Identnummer/Kennnummer:")
                .WriteBox(pageBottom + 6, pageTop, VpeControl.VFREE, VpeControl.VFREE, TextBox_TSGemeinde.Text)
                pageTop = pageTop + .nHeight + 0.03
            End If
            If TextBox_TS_Art.Text.Length > 0 Then
                .WriteBox(pageBottom, pageTop, VpeControl.VFREE, VpeControl.VFREE, "Art des Betriebes:")
                .WriteBox(pageBottom + 6, pageTop, VpeControl.VFREE, VpeControl.VFREE, TextBox_TS_Art.Text)
                pageTop = pageTop + .nHeight + 0.03
            End If
            If TextBox_TS_Adresse.Text.Length > 0 Then
                .WriteBox(pageBottom, pageTop, VpeControl.VFREE, VpeControl.VFREE, "Betriebsstandort:")
                .WriteBox(pageBottom + 6, pageTop, VpeControl.VFREE, VpeControl.VFREE, TextBox_TS_Adresse.Text)
                pageTop = pageTop + .nHeight + 0.03
            End If

            ' The demo notice goes below whichever footer fields were printed.
            If DemoModus Then
                pageTop = pageTop + 0.5
                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False
                .TextAlignment = TextAlignment.Center
                .TextColor = Color.Red
                .WriteBox(pageBottom, pageTop, pageRight, VpeControl.VFREE, "Gedruckt mit der DEMOVERSION von Simply Hotel 2 - Summen verfälscht!")
                .TextColor = Color.Black
            End If

            'Druckbild öffnen
            .Preview()
        End With

        ' Cursor and input controls are restored by Button_TS_Erstellen_Click after this returns.
        ProgressBar1.Visible = False
        Button_BerichtAusgeben.Enabled = True

    End Sub


    ''' <summary>
    ''' Calls LadeBeherbergung when the form closes, with the same mapping of Einsatzland to AT, DE
    ''' or empty as the report button.
    ''' </summary>
    Private Sub Frm_Berichte_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Select Case Firmendaten(1).Einsatzland.ToUpper
            Case "ÖSTERREICH"
                LadeBeherbergung("AT")
            Case "DEUTSCHLAND"
                LadeBeherbergung("DE")
            Case Else
                LadeBeherbergung("")
        End Select
    End Sub

    Private Sub TextBox_TSGemeinde_TextChanged(sender As Object, e As EventArgs) Handles TextBox_TSGemeinde.TextChanged
    End Sub

    ''' <summary>
    ''' Any of the three fields losing focus saves all three to the user settings; the report footer
    ''' reads the text boxes themselves.
    ''' </summary>
    Private Sub TS_LostFocus(sender As Object, e As EventArgs) Handles TextBox_TSGemeinde.LostFocus, TextBox_TS_Art.LostFocus, TextBox_TS_Adresse.LostFocus
        My.Settings.TSKennnummer = TextBox_TSGemeinde.Text
        My.Settings.TSArt = TextBox_TS_Art.Text
        My.Settings.TSStandort = TextBox_TS_Adresse.Text
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the output medium shown is reset to the saved setting whenever
    ''' the form regains focus.
    ''' </summary>
    Private Sub Frm_Berichte_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ComboBox_Ausgabe.Text = My.Settings.AusgabeMedium
    End Sub

    Private Sub Chart1_Click(sender As Object, e As EventArgs) Handles Chart1.Click
    End Sub

    ''' <summary>
    ''' Fills the list view from Auslastung, latest year first: each year gets a bold heading row
    ''' followed by 12 month rows. The combo texts are converted to Integer implicitly, so
    ''' non-numeric text raises an exception.
    ''' </summary>
    Public Sub ZeigeHotelauslastung()
        'Hotelauslastung in aufschlüsselungsliste anzeigen
        Dim AnzahlJahre As Integer = ComboBox_FUE_AnzahlJahre.Text
        Dim letzteJahr As Integer = ComboBox_FUE_Jahr.Text
        Dim JahresZaehler, position As Integer

        With ListView_Hotelauslastung
            .BeginUpdate()
            .Left = 1
            .Top = 1
            .Width = Panel_UmUmsatzstatistiklistview.Width - 2
            .Height = Panel_UmUmsatzstatistiklistview.Height - 2
            .Clear()
            'Auswahl der angezeigten Spalten
            .Columns.Add("Jahr", 100, HorizontalAlignment.Left)
            .Columns.Add("Monat", 100, HorizontalAlignment.Left)
            .Columns.Add("Auslastung", 100, HorizontalAlignment.Right)
        End With

        'den Rest einer Liste zuweisen
        position = 0
        ' Counts down from the latest year; position grows by 12 per year. This matches
        ' BerechneJahresauslastung, where j = 0 (the latest year) fills 1..12, j = 1 fills 13..24,
        ' and so on.
        For JahresZaehler = letzteJahr To letzteJahr - AnzahlJahre + 1 Step -1
            'Jahreslisteneintrag
            With ListView_Hotelauslastung.Items.Add(JahresZaehler.ToString)
                ' Needed so the bold font set on the sub-items is used instead of the item's
                ' style.
                .UseItemStyleForSubItems = False
                .SubItems.Add("")
                .SubItems.Add("")
                For zaehler As Integer = 0 To 2
                    .SubItems(zaehler).Font = New Drawing.Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold)
                Next zaehler
            End With

            For jz As Integer = 1 To 12
                ' Month rows repeat the year in the first column.
                With ListView_Hotelauslastung.Items.Add(JahresZaehler.ToString)
                    'alle Summenzeilen mit eigenem Style ausstatten
                    .UseItemStyleForSubItems = False

                    'Monatsnamen eintragen
                    .SubItems.Add(MonthName(jz, False))

                    ' Example: in the second year shown (position 12), March reads Auslastung(15).
                    .SubItems.Add(FormatNumber(Auslastung(jz + position), -1, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault) & "%")
                End With
            Next jz

            position = position + 12
        Next JahresZaehler
        ListView_Hotelauslastung.EndUpdate()
    End Sub
    ''' <summary>
    ''' Order matters: the chart, the list and the printed report all read Auslastung and
    ''' FuerAuslastungVerfuegbareZimmer, which only BerechneJahresauslastung fills.
    ''' </summary>
    Private Sub BTN_ChartsAktualisieren_Click(sender As Object, e As EventArgs) Handles BTN_ChartsAktualisieren.Click
        BerechneJahresauslastung(ComboBox_FUE_Jahr.Text, ComboBox_FUE_AnzahlJahre.Text)
        ZeigeGrafischenJahresVergleich(ComboBox_FUE_Jahr.Text, ComboBox_FUE_AnzahlJahre.Text)
        ZeigeHotelauslastung()
        ErstelleAuslastungsStatistik()
    End Sub

    ''' <summary>
    ''' Auslastung in Prozent: gebuchte Zimmernächte je Monat durch (Zimmer, die als Zimmer zählen, mal Tage
    ''' des Monats). Jahr in 1..12, das Vorjahr in 13..24 usw.
    ''' </summary>
    Public Sub BerechneJahresauslastung(Jahr As Integer, AnzahlJahre As Integer)
        ' Resized and zeroed on every call; index 0 stays unused and 12 × AnzahlJahre is the last
        ' index.
        ReDim Auslastung(12 * AnzahlJahre)
        FuerAuslastungVerfuegbareZimmer = 0
        ' Rooms are checked only up to MaxZimmerAnzahl, even if the global room count is higher.
        For z As Integer = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            If Zimmer(z).ZaehltAlsZimmer And Not Zimmer(z).IstLabel Then FuerAuslastungVerfuegbareZimmer += 1
        Next
        ' With no countable rooms, every month stays at 0 and the division below is never reached.
        If FuerAuslastungVerfuegbareZimmer = 0 Then Exit Sub

        For j As Integer = 0 To AnzahlJahre - 1
            ' Fresh month counts per year; index 0 is unused.
            Dim Naechte(12) As Integer
            ' One calendar year per pass; the loop below reads whatever LadeBuchungen left in
            ' Reservierungen for that year.
            LadeBuchungen(New Date(Jahr - j, 1, 1), New Date(Jahr - j, 12, 31))
            For r As Integer = 1 To MaxReservierungengeladen
                With Reservierungen(r)
                    ' bestätigt, eingecheckt, ausgecheckt, abgerechnet
                    If (.status = BuchungsBalkenState.bestaetigt Or (.status >= BuchungsBalkenState.einchecheckt And .status <= BuchungsBalkenState.abgerechnet)) And .zimmernummer >= 1 And .zimmernummer <= MaxZimmerAnzahl Then
                        ' Only bookings on countable rooms add nights; the room number range is
                        ' checked first, so Zimmer is indexed only within 1..MaxZimmerAnzahl.
                        If Zimmer(.zimmernummer).ZaehltAlsZimmer And Not Zimmer(.zimmernummer).IstLabel Then
                            ' Nights run from the arrival date up to but not including the
                            ' departure date, ignoring times of day.
                            Dim Tag As Date = .von.Date
                            Do While Tag < .bis.Date
                                ' A stay crossing the year boundary adds only the nights that fall
                                ' in the year being computed. Example: from the second-to-last day
                                ' of a year to the second day of the next, it adds 2 nights to
                                ' December.
                                If Tag.Year = Jahr - j Then Naechte(Tag.Month) += 1
                                Tag = Tag.AddDays(1)
                            Loop
                        End If
                    End If
                End With
            Next
            For m As Integer = 1 To 12
                ' Example: 10 countable rooms, a 31-day month and 155 booked nights give 155 / (10
                ' × 31) × 100 = 50.00.
                Auslastung(12 * j + m) = Math.Round(Naechte(m) / (FuerAuslastungVerfuegbareZimmer * Date.DaysInMonth(Jahr - j, m)) * 100, 2)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds one series per year, oldest first, so the newest is added last; each point is a short
    ''' month name with that month's percentage. Chart1 must contain a chart area named ChartArea1
    ''' and a legend named Legend1.
    ''' </summary>
    Public Sub ZeigeGrafischenJahresVergleich(Jahr As Integer, AnzahlJahre As Integer)
        Chart1.Series.Clear()
        For j As Integer = AnzahlJahre - 1 To 0 Step -1
            Dim Reihe As New Series With {.Name = (Jahr - j).ToString, .ChartArea = "ChartArea1", .Legend = "Legend1"}
            For m As Integer = 1 To 12
                ' Year j is read from Auslastung(12 × j + m), the same layout the list view uses.
                Reihe.Points.AddXY(MonthName(m, True), Auslastung(12 * j + m))
            Next
            Chart1.Series.Add(Reihe)
        Next
    End Sub

    ''' <summary>
    ''' Prints the occupancy table to the VPE control. It shows header lines from
    ''' Rechnungsformular(1), one row per month and one right-aligned column per year with the
    ''' newest year first, then a note with the room count.
    ''' </summary>
    Public Sub ErstelleAuslastungsStatistik()
        Dim AnzahlJahre As Integer = ComboBox_FUE_AnzahlJahre.Text
        Dim letzteJahr As Integer = ComboBox_FUE_Jahr.Text
        Dim Ypos As Double = 1.5
        AktuelleSeite = 1
        Dokumenttitel = "Hotelauslastung " & letzteJahr.ToString

        With VPEReport
            If .IsOpen() Then .CloseDoc()
            .ToolBar = False
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .Rulers = False
            .ExternalWindow = False
            Panel_RundUmBericht.Controls.Add(VPEReport)
            ' Docked into Panel_RundUmBericht the same way as the tourism report.
            VPEReport.SetBounds(1, 1, Panel_RundUmBericht.Width - 2, Panel_RundUmBericht.Height - 2)
            .OpenDoc()
            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21
            .PageHeight = 29.7
            .DevPaperWidth = 21
            .DevPaperHeight = 29.7
            .GUITheme = GUITheme.Whidbey

            .PenSize = 0
            If Rechnungsformular(1).Kopfzentrieren Then .TextAlignment = TextAlignment.Center Else .TextAlignment = TextAlignment.Left
            .SetFont("Arial", 12)
            .TextBold = True
            ' Concatenating "" turns a null header line into empty text.
            .WriteBox(2, Ypos, 19.5, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile1 & "")
            Ypos += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False
            .WriteBox(2, Ypos, 19.5, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile2 & "")
            Ypos += .nHeight
            .WriteBox(2, Ypos, 19.5, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile3 & "")
            Ypos += .nHeight + 0.3
            .PenSize = 0.03
            .Line(2, Ypos, 19.5, Ypos)
            .PenSize = 0
            Ypos += 0.5
            .TextAlignment = TextAlignment.Right
            ' Date and time sit at fixed y 2, right-aligned, regardless of the header height.
            .WriteBox(2, 2, 19.5, VpeControl.VFREE, Now.ToLongDateString & " " & Now.ToShortTimeString)

            .SetFont("Arial", 14)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            ' The title spans from the oldest to the newest year shown; with 3 years ending at
            ' year N it reads N−2 - N.
            .WriteBox(2, Ypos, 19.5, VpeControl.VFREE, "Hotelauslastung " & (letzteJahr - AnzahlJahre + 1).ToString & " - " & letzteJahr.ToString)
            Ypos += .nHeight + 0.5

            .SetFont("Arial", 10)
            .WriteBox(2, Ypos, 6, VpeControl.VFREE, "Monat")
            .TextAlignment = TextAlignment.Right
            For j As Integer = 0 To AnzahlJahre - 1
                ' Every year box starts at x 6 and is right-aligned to a right edge of 9 + 3 × j,
                ' so columns are 3 cm apart. With 3 years they end at 9, 12 and 15, and the rule
                ' below runs to 15.
                .WriteBox(6, Ypos, 9 + 3 * j, VpeControl.VFREE, (letzteJahr - j).ToString)
            Next
            Ypos += .nHeight
            .PenSize = 0.03
            .Line(2, Ypos, 9 + 3 * (AnzahlJahre - 1), Ypos)
            .PenSize = 0
            Ypos += 0.2

            .TextBold = False
            For m As Integer = 1 To 12
                .TextAlignment = TextAlignment.Left
                .WriteBox(2, Ypos, 6, VpeControl.VFREE, MonthName(m, False))
                .TextAlignment = TextAlignment.Right
                For j As Integer = 0 To AnzahlJahre - 1
                    ' Month m of year j comes from Auslastung(12 × j + m), shown with two
                    ' decimals.
                    .WriteBox(6, Ypos, 9 + 3 * j, VpeControl.VFREE, FormatNumber(Auslastung(12 * j + m), 2) & " %")
                Next
                Ypos += .nHeight
            Next

            Ypos += 0.5
            .SetFont("Arial", 8)
            .TextAlignment = TextAlignment.Left
            ' Prints the denominator, the FuerAuslastungVerfuegbareZimmer count left by the last
            ' calculation.
            .WriteBox(2, Ypos, 19.5, VpeControl.VFREE, "Gebuchte Zimmernächte je Monat im Verhältnis zu " & FuerAuslastungVerfuegbareZimmer.ToString & " Zimmern")
            Ypos += .nHeight

            If DemoModus Then
                Ypos += 0.5
                .TextAlignment = TextAlignment.Center
                .TextColor = Color.Red
                .WriteBox(2, Ypos, 19.5, VpeControl.VFREE, "Gedruckt mit der DEMOVERSION von Simply Hotel 2")
                .TextColor = Color.Black
            End If

            ' Shows the finished document in the docked control.
            .Preview()
        End With

        ' The output button becomes usable once a document has been built.
        Button_BerichtAusgeben.Enabled = True
    End Sub


End Class
