' Builds a report for the date range selected in MonthCalendar_Bericht as a VPE document inside
' Panel_RundUmBericht, then shows it as a preview. ErstelleBericht1 opens a fresh A4 document and
' draws a header from Rechnungsformular(1) and Firmendaten(1). It then appends optional sections,
' each gated by a checkbox: fiscal status, revenue with per-invoice detail or totals only, revenue
' per staff member, cancellations, item sales, payments by type and marketing-code counts. One
' running vertical position, Ypos, in centimetres, threads through every section: each block
' advances it by the height of what it just placed, and row loops pass it through NaechsteSeite
' and continue at whatever position that returns. Data comes from shared arrays filled by the
' Lade... calls, so the invoice load must run before the revenue and staff totals, and the
' invoice-number range it yields feeds the article-position load used by the later sections.
Imports IDEALSoftware.VpeProfessional
Imports IDEALSoftware.VpeProfessional.VpeControl

Partial Public Class Frm_Berichte
    Inherits Form

    ''' <summary>
    ''' Rebuilds the whole report on each call. Its inputs are the form's checkboxes, the calendar
    ''' selection and shared data, and its output is the preview in VPEReport. Every coordinate is
    ''' in centimetres on an A4 page, and text runs between the column bounds 2 and 19.5.
    ''' </summary>
    Public Sub ErstelleBericht1()

        ' AktuelleSeite is form-level state, not a local; it is reset to 1 here before the
        ' previous document is closed and a new one is opened.
        AktuelleSeite = 1

        ' Ypos is the single cursor for the vertical position. Every block below uses it as its
        ' top edge and advances it by the height of what it placed, so a new block has to advance
        ' Ypos the same way. X_LinkeSpalte and X_RechteSpalte bound the 17.5 cm text column, and
        ' most right-aligned cells use the right bound as their right edge.
        Dim Ypos As Double = 1.5
        Dim X_LinkeSpalte As Double = 2
        Dim X_RechteSpalte As Double = 19.5
        Dim Y_Seitenende As Double = 29

        With VPEReport
            ' Closing an open document first lets this method run repeatedly on the same control,
            ' and each call starts from an empty document.
            If .IsOpen() Then .CloseDoc()

            ' Display and toolbar switches are set before the document is opened. Of the toolbar
            ' buttons, only mail, print and navigation end up enabled.
            .ToolBar = False
            .tbScale = False
            .BorderStyle = BorderStyle.None
            .Rulers = False
            .tbGrid = False
            .ExternalWindow = False

            .tbAbout = False
            .tbClose = False
            .tbHelp = False
            .tbMail = True
            .tbNavigate = False
            .tbOpen = False
            .tbPrint = True
            .tbPrintSetup = False
            .tbSave = False

            ' This later assignment is the one in effect, so navigation is enabled despite the
            ' False set above.
            .tbNavigate = True

            'einbetten
            Panel_RundUmBericht.Controls.Add(VPEReport)
            ' The control is inset by 1 on every side of the panel. Its size is taken once here
            ' from the panel's current size, so this code does not follow a later resize of the
            ' panel.
            VPEReport.Left = 1
            VPEReport.Top = 1
            VPEReport.Width = Panel_RundUmBericht.Width - 2
            VPEReport.Height = Panel_RundUmBericht.Height - 2

            .OpenDoc()

            ' Page and device paper are both set to 21 by 29.7, which is A4 in centimetres, the
            ' unit every coordinate in this method uses.
            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21
            .PageHeight = 29.7
            .DevPaperWidth = 21
            .DevPaperHeight = 29.7

            .StatusText = "A4"

            .PerformAutoScale()

            .GUITheme = GUITheme.Whidbey

            ' Draws three short gray ticks at the left page edge at heights 10.3, 14.8 and 20.8.
            ' They are drawn once, on the page that is current at this point.
            .PenSize = 0.01#
            .PenColor = Color.Gray
            .Line(0.3#, 10.3#, 0.7#, 10.3#)
            .Line(0.3#, 14.8#, 0.6#, 14.8#)
            .Line(0.3#, 20.8#, 0.7#, 20.8#)

            ' Footer text sits at a fixed y of 27, independent of Ypos, and goes on the page that
            ' is current here, the first one. Now.ToString("yyyy") supplies the current year.
            .PenSize = 0
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(X_LinkeSpalte, 27, X_RechteSpalte, VFREE, "Simply Hotel 2 - ©" & Now.ToString("yyyy") & " torlevia.at Software OG")

            'Kopfdaten
            .PenSize = 0
            ' Kopfzentrieren sets the alignment used by the three header text lines below.
            If Rechnungsformular(1).Kopfzentrieren Then .TextAlignment = TextAlignment.Center Else .TextAlignment = TextAlignment.Left

            ' The logo goes either above the header lines or, in the mirror block further down,
            ' below them. If the file path does not exist, nothing is drawn and Ypos does not
            ' move.
            If Rechnungsformular(1).LogoOberhalb Then
                If System.IO.File.Exists(Rechnungsformular(1).Logooben) Then
                    ' w is the logo width: 15.5 by default, LogoBreite when that is positive, and
                    ' capped at 19.5. For centering, p = (19.5 - w) / 2 + 2 and p2 = 19.5 - (19.5
                    ' - w) / 2. With w = 10 that gives p = 6.75 and p2 = 14.75; with w = 19.5 the
                    ' span is the full column from 2 to 19.5.
                    Dim w As Double = 15.5
                    If Rechnungsformular(1).LogoBreite > 0 Then w = Rechnungsformular(1).LogoBreite
                    If w > 19.5 Then w = 19.5

                    Dim p As Double = 2
                    Dim p2 As Double = 19.5
                    If w < 19.5 Then
                        p = (19.5 - w) / 2
                        p2 = 19.5 - p
                        p += 2
                    End If
                    ' Centered with an explicit width uses the computed span p to p2. Centered
                    ' without a width uses the fixed span 6 to 15.5. Left-aligned starts at the
                    ' left column and passes w as the third coordinate. VFREE as the last
                    ' coordinate leaves the bottom edge to the control.
                    If Rechnungsformular(1).Kopfzentrieren Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(p, Ypos, p2, VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, Ypos, 15.5, VFREE, Rechnungsformular(1).Logooben)
                        End If
                    Else
                        .Picture(X_LinkeSpalte, Ypos, w, VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ' nHeight is the height of the picture just placed, so the header lines start
                    ' directly below the logo.
                    Ypos += .nHeight
                End If
            End If

            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True
            ' Appending an empty string turns a Nothing header field into empty text before it is
            ' written.
            .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, Rechnungsformular(1).Kopfzeile1 & "")
            Ypos += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False
            .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, Rechnungsformular(1).Kopfzeile2 & "")
            Ypos += .nHeight
            .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, Rechnungsformular(1).Kopfzeile3 & "")
            ' The extra 0.1 separates the third header line from whatever follows, including a
            ' logo placed below the header.
            Ypos += .nHeight + 0.1

            If Not Rechnungsformular(1).LogoOberhalb Then
                If System.IO.File.Exists(Rechnungsformular(1).Logooben) Then
                    ' Applies the same width and span rules as the logo block above, here after
                    ' the header text.
                    Dim w As Double = 15.5
                    If Rechnungsformular(1).LogoBreite > 0 Then w = Rechnungsformular(1).LogoBreite
                    If w > 19.5 Then w = 19.5

                    Dim p As Double = 2
                    Dim p2 As Double = 19.5
                    If w < 19.5 Then
                        p = (19.5 - w) / 2
                        p2 = 19.5 - p
                        p += 2
                    End If
                    If Rechnungsformular(1).Kopfzentrieren Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(p, Ypos, p2, VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, Ypos, 15.5, VFREE, Rechnungsformular(1).Logooben)
                        End If
                    Else
                        .Picture(X_LinkeSpalte, Ypos, w, VFREE, Rechnungsformular(1).Logooben)
                    End If

                    Ypos += .nHeight
                End If
            End If

            ' A 0.03 line closes the header. Ypos then moves by the line's height plus 0.5 before
            ' the first section.
            Ypos += 0.2
            .PenSize = 0.03
            .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
            Ypos += .nHeight + 0.5

            'Erstelldatum

            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = False
            .TextAlignment = TextAlignment.Right
            ' The creation date, time and main currency code are placed at the fixed y of 2,
            ' right-aligned, so they sit at the top right however tall the header grew. The demo
            ' notice goes just below them at 2.4.
            .WriteBox(X_LinkeSpalte, 2, X_RechteSpalte, VFREE, Now.ToLongDateString & " " & Now.ToShortTimeString & " | " & Firmendaten(1).WaehrungsKuerzelHauptwaehrung)
            If DemoModus Then
                .TextColor = Color.Red
                .WriteBox(X_LinkeSpalte, 2.4, X_RechteSpalte, VFREE, "Simply Hotel 2 DEMOVERSION" & vbNewLine & "Summen verfälscht!")
                .TextColor = Color.Black
            End If

            ' The progress bar advances here only when the fiscal section is requested, so this
            ' method takes three or four steps in total. The bar's Maximum has to allow for that,
            ' because setting Value above Maximum throws.
            If CheckBox_B_Fiskaldaten.Checked Then
                ProgressBar1.Value += 1
                ' The fiscal block prints only for the country codes AT or DE, compared
                ' case-insensitively by upper-casing. Any other value leaves only the spacing
                ' added after this If.
                If EFSTA_STATE_Country.ToUpper = "AT" Or EFSTA_STATE_Country.ToUpper = "DE" Then
                    .PenSize = 0
                    .SetFont("Arial", 10)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Fiskaldaten")
                    Ypos += .nHeight + 0.3


                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left
                    ' Four rows, each with two label/value pairs at x offsets 0, 4, 8 and 12 from
                    ' the left column. Each row shares one Ypos and advances once, by the height
                    ' of its last box.
                    .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "EFR Webservice Version:")
                    .WriteBox(X_LinkeSpalte + 4, Ypos, X_RechteSpalte, VFREE, EFSTA_STATE_version)
                    .WriteBox(X_LinkeSpalte + 8, Ypos, X_RechteSpalte, VFREE, "EFR ist online:")
                    ' An empty online or certificate state is shown as a red warning instead of a
                    ' value. The colour is reset to black right after, so later text is
                    ' unaffected.
                    If EFSTA_STATE_Online = "" Then
                        .TextColor = Color.Red
                        .WriteBox(X_LinkeSpalte + 12, Ypos, X_RechteSpalte, VFREE, "Webservice hat keinen Internetzugang")
                        .TextColor = Color.Black
                    Else
                        .WriteBox(X_LinkeSpalte + 12, Ypos, X_RechteSpalte, VFREE, "ja")
                    End If
                    Ypos += .nHeight
                    .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "Fiskalland:")
                    .WriteBox(X_LinkeSpalte + 4, Ypos, X_RechteSpalte, VFREE, EFSTA_STATE_Country)
                    .WriteBox(X_LinkeSpalte + 8, Ypos, X_RechteSpalte, VFREE, "EFR Zertifikat:")
                    If EFSTA_STATE_SC = "" Then
                        .TextColor = Color.Red
                        .WriteBox(X_LinkeSpalte + 12, Ypos, X_RechteSpalte, VFREE, "Zertifikat nicht verfügbar")
                        .TextColor = Color.Black
                    Else
                        .WriteBox(X_LinkeSpalte + 12, Ypos, X_RechteSpalte, VFREE, EFSTA_STATE_SC)
                    End If
                    Ypos += .nHeight

                    .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "EFR Firmenidentifikation:")
                    .WriteBox(X_LinkeSpalte + 4, Ypos, X_RechteSpalte, VFREE, EFSTA_STATE_Company)
                    .WriteBox(X_LinkeSpalte + 8, Ypos, X_RechteSpalte, VFREE, "EFR RN:")
                    .WriteBox(X_LinkeSpalte + 12, Ypos, X_RechteSpalte, VFREE, EFSTA_STATE_RN)
                    Ypos += .nHeight

                    .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "EFR Webservice IP:")
                    ' The IP address and register number come from application settings, not from
                    ' the EFSTA_STATE fields used in the rows above.
                    .WriteBox(X_LinkeSpalte + 4, Ypos, X_RechteSpalte, VFREE, My.Settings.EFSTA_IP)
                    .WriteBox(X_LinkeSpalte + 8, Ypos, X_RechteSpalte, VFREE, "Kassenidentfikation:")
                    .WriteBox(X_LinkeSpalte + 12, Ypos, X_RechteSpalte, VFREE, My.Settings.EFSTA_Kassennummer)
                    Ypos += .nHeight

                End If
            End If
            ' Runs whether or not the fiscal block printed, and nHeight then refers to whatever
            ' object was placed last.
            Ypos += .nHeight + 0.5

            'Daten hier
            LadeRechnungen(DateTime.Parse(MonthCalendar_Bericht.SelectionStart.ToShortDateString), DateTime.Parse(MonthCalendar_Bericht.SelectionEnd.ToShortDateString), "")
            ' The invoice load just above received dates rebuilt from their short-date text, which
            ' drops the time of day from both ends of the calendar selection.
            ProgressBar1.Value += 1

            'Umsatz
            Dim Rechnungsnummerminimum As Long = 10000000
            ' The minimum starts at 10000000 and the maximum at 0. With no invoices loaded they
            ' stay there: the header then shows "(10000000 - 0)" and the article load receives
            ' that pair. Rechnungsnummer_NODB is converted with CLng, so a non-numeric value
            ' throws.
            Dim Rechnungsnummermaximum As Long
            Dim NettoGesamt As Double = 0
            Dim BruttoGesamt As Double = 0
            Dim NettoA As Double = 0
            Dim NettoB As Double = 0
            Dim NettoC As Double = 0
            Dim NettoD As Double = 0
            Dim NettoE As Double = 0
            ' LadeRechnungen fills RechnungenEinesKunden from index 0.
            For a As Integer = 0 To MaxRechnungenGeladen - 1
                If CLng(RechnungenEinesKunden(a).Rechnungsnummer_NODB) > Rechnungsnummermaximum Then Rechnungsnummermaximum = CLng(RechnungenEinesKunden(a).Rechnungsnummer_NODB)
                If CLng(RechnungenEinesKunden(a).Rechnungsnummer_NODB) < Rechnungsnummerminimum Then Rechnungsnummerminimum = CLng(RechnungenEinesKunden(a).Rechnungsnummer_NODB)

                ' Running totals over all loaded invoices: net, gross, and net per tax band A to
                ' E.
                NettoGesamt += RechnungenEinesKunden(a).Nettobetrag
                BruttoGesamt += RechnungenEinesKunden(a).Bruttobetrag

                NettoA += RechnungenEinesKunden(a).NettoA
                NettoB += RechnungenEinesKunden(a).NettoB
                NettoC += RechnungenEinesKunden(a).NettoC
                NettoD += RechnungenEinesKunden(a).NettoD
                NettoE += RechnungenEinesKunden(a).NettoE
            Next a

            'Summen Benutzer
            For a As Integer = 1 To MaxBenutzer
                ' Zeroes Summe on the shared Benutzer entries 1 to MaxBenutzer. The staff totals
                ' printed later are built in the local KassierJournal instead.
                Benutzer(a).Summe = 0
            Next a

            ' A local array of MaxBenutzer + 1 entries, of which only slots 1 to MaxBenutzer are
            ' used. An unset Name compares equal to "" in Visual Basic, so every slot starts out
            ' free.
            Dim KassierJournal(MaxBenutzer) As Benutzer_struct


            ' Groups gross amounts by Bearbeiter: each invoice is added to the slot whose Name
            ' matches, or else claims the first free slot. Example: invoices by A for 100, B for
            ' 50 and A for 20 give slot 1 = A with 120 and slot 2 = B with 50. When there are more
            ' distinct names than MaxBenutzer, invoices with the extra names are not counted. An
            ' empty Bearbeiter leaves its slot's Name at "", so that slot is never printed.
            For a As Integer = 0 To MaxRechnungenGeladen - 1
                Dim BenutzerGefunden As Boolean = False
                For b As Integer = 1 To MaxBenutzer
                    If KassierJournal(b).Name <> "" Then
                        If RechnungenEinesKunden(a).Bearbeiter = KassierJournal(b).Name Then
                            ' hier macht das rechnen Spass ;-)
                            BenutzerGefunden = True
                            KassierJournal(b).Summe += RechnungenEinesKunden(a).Bruttobetrag
                        End If
                    End If
                Next b
                If BenutzerGefunden = False Then
                    For b As Integer = 1 To MaxBenutzer
                        If KassierJournal(b).Name = "" Then
                            KassierJournal(b).Name = RechnungenEinesKunden(a).Bearbeiter
                            KassierJournal(b).Summe = RechnungenEinesKunden(a).Bruttobetrag
                            Exit For
                        End If
                    Next b
                End If
            Next a
            ProgressBar1.Value += 1

            ' The revenue section, and the staff section nested inside it, print only when the
            ' revenue checkbox is set. The totals above are computed either way.
            If CheckBox_B_Umsatzbericht.Checked Then

                'Kopfdaten
                .PenSize = 0
                .SetFont("Arial", 10)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Umsatzbericht " & Label_Berichtszeitraum.Text)


                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False
                .TextAlignment = TextAlignment.Right
                ' Shows the invoice count with the lowest and highest invoice number,
                ' right-aligned on the same line as the section title.
                .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "Anzahl Rechnungen: " & MaxRechnungenGeladen & " (" & Rechnungsnummerminimum & " - " & Rechnungsnummermaximum & ")")
                Ypos += .nHeight + 0.3

                'Detailinfos mit Belegnummer/Buchungsnummer
                If CheckBox_B_Rechnungsdetails.Checked Then

                    ' Detail table: left-aligned text columns at offsets 0, 2.6 and 3.8, then six
                    ' right-aligned amount columns whose right edges sit at offsets 7.8, 9.8,
                    ' 11.8, 13.7, 15.6 and 17.5; the last of these equals X_RechteSpalte. The four
                    ' tax-rate columns map in order to NettoA through NettoD.
                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Datum")
                    .WriteBox(X_LinkeSpalte + 2.6, Ypos, VFREE, VFREE, "RecNr")
                    .WriteBox(X_LinkeSpalte + 3.8, Ypos, VFREE, VFREE, "Buchungsnummer")

                    .TextAlignment = TextAlignment.Right

                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 7.8, VFREE, "netto")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 9.8, VFREE, "brutto")

                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 11.8, VFREE, "netto " & Firmendaten(1).Steuersatz1.ToString & "%")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 13.7, VFREE, "netto " & Firmendaten(1).Steuersatz2.ToString & "%")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15.6, VFREE, "netto " & Firmendaten(1).Steuersatz3.ToString & "%")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, "netto " & Firmendaten(1).Steuersatz4.ToString & "%")

                    Ypos += .nHeight

                    .PenSize = 0.03
                    .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                    Ypos += .nHeight + 0.3

                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left

                    ' Prints one row per invoice in load order. After each row, Ypos goes through
                    ' NaechsteSeite and the next row continues at the position it returns.
                    For b As Integer = 0 To MaxRechnungenGeladen - 1

                        .TextAlignment = TextAlignment.Left

                        .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, RechnungenEinesKunden(b).Rechnungsdatum.ToShortDateString & " " & RechnungenEinesKunden(b).Rechnungsdatum.ToShortTimeString)
                        .WriteBox(X_LinkeSpalte + 2.6, Ypos, VFREE, VFREE, RechnungenEinesKunden(b).Rechnungsnummer_NODB)
                        .WriteBox(X_LinkeSpalte + 3.8, Ypos, VFREE, VFREE, RechnungenEinesKunden(b).Reservierungsnummer)

                        .TextAlignment = TextAlignment.Right

                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 7.8, VFREE, FormatNumber(RechnungenEinesKunden(b).Nettobetrag, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 9.8, VFREE, FormatNumber(RechnungenEinesKunden(b).Bruttobetrag, 2))

                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 11.8, VFREE, FormatNumber(RechnungenEinesKunden(b).NettoA, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 13.7, VFREE, FormatNumber(RechnungenEinesKunden(b).NettoB, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15.6, VFREE, FormatNumber(RechnungenEinesKunden(b).NettoC, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, FormatNumber(RechnungenEinesKunden(b).NettoD, 2))

                        Ypos += .nHeight

                        Ypos = NaechsteSeite(Ypos, VPEReport, False, True)
                    Next b
                    Ypos += 0.2
                    .PenSize = 0.03
                    .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                    Ypos += .nHeight + 0.5

                End If

                'nur Summen
                If Not CheckBox_B_Rechnungsdetails.Checked Then
                    ' Totals-only mode gets its own header row. Its column labels say Steuer,
                    ' while each cell below shows the net amount with the tax in parentheses on a
                    ' second line.
                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Gesamtumsatz")

                    .TextAlignment = TextAlignment.Right

                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 7.8, VFREE, "netto")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 9.8, VFREE, "brutto")

                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 11.8, VFREE, "Steuer " & Firmendaten(1).Steuersatz1.ToString & "%")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 13.7, VFREE, "Steuer " & Firmendaten(1).Steuersatz2.ToString & "%")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15.6, VFREE, "Steuer " & Firmendaten(1).Steuersatz3.ToString & "%")
                    .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, "Steuer " & Firmendaten(1).Steuersatz4.ToString & "%")

                    Ypos += .nHeight

                    .PenSize = 0.03
                    .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                    Ypos += .nHeight + 0.3

                Else
                    ' In detail mode the table already ended with +0.5, so this pulls the totals
                    ' row back up under the closing line.
                    Ypos -= 0.5
                End If

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextAlignment = TextAlignment.Left
                ' The label starts with a line break so it lines up with the second line of each
                ' tax cell, where the tax amount in parentheses is printed. Totals are bold in
                ' detail mode and plain otherwise.
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, vbNewLine & "Steuerbestandteil:")
                If Not CheckBox_B_Rechnungsdetails.Checked Then .TextBold = False Else .TextBold = True

                .TextAlignment = TextAlignment.Right

                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 7.8, VFREE, FormatNumber(NettoGesamt, 2))
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 9.8, VFREE, FormatNumber(BruttoGesamt, 2))

                ' Tax per band is computed as NettoA / 100 * (s + 100) / (s + 100) * s, which
                ' reduces to NettoA * s / 100. Example: NettoA = 200 and s = 10 give 2, then 220,
                ' then 2, then 20, shown as 20.00 under 200.00.
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 11.8, VFREE, FormatNumber(NettoA, 2) & vbNewLine & "(" & FormatNumber(NettoA / 100 * (Firmendaten(1).Steuersatz1 + 100) / (Firmendaten(1).Steuersatz1 + 100) * Firmendaten(1).Steuersatz1, 2) & ")")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 13.7, VFREE, FormatNumber(NettoB, 2) & vbNewLine & "(" & FormatNumber(NettoB / 100 * (Firmendaten(1).Steuersatz2 + 100) / (Firmendaten(1).Steuersatz2 + 100) * Firmendaten(1).Steuersatz2, 2) & ")")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15.6, VFREE, FormatNumber(NettoC, 2) & vbNewLine & "(" & FormatNumber(NettoC / 100 * (Firmendaten(1).Steuersatz3 + 100) / (Firmendaten(1).Steuersatz3 + 100) * Firmendaten(1).Steuersatz3, 2) & ")")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, FormatNumber(NettoD, 2) & vbNewLine & "(" & FormatNumber(NettoD / 100 * (Firmendaten(1).Steuersatz4 + 100) / (Firmendaten(1).Steuersatz4 + 100) * Firmendaten(1).Steuersatz4, 2) & ")")

                ' The tax cells are two lines high, so the nHeight of the last one covers both
                ' lines.
                Ypos += .nHeight
                Ypos += 0.5

                ' The staff table lists only KassierJournal slots that have a name, in the order
                ' the names were first met, each with its gross sum right-aligned at the column
                ' edge.
                If CheckBox_B_Mitarbeiterumsaetze.Checked Then

                    Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                    .PenSize = 0
                    .SetFont("Arial", 10)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Mitarbeiter Umsatzbericht " & Label_Berichtszeitraum.Text)
                    Ypos += .nHeight + 0.5

                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Mitarbeiter")

                    .TextAlignment = TextAlignment.Right
                    .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "Umsatz")

                    Ypos += .nHeight

                    .PenSize = 0.03
                    .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                    Ypos += .nHeight + 0.3

                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left


                    For ms As Integer = 1 To MaxBenutzer
                        If KassierJournal(ms).Name <> "" Then
                            .TextAlignment = TextAlignment.Left
                            .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, KassierJournal(ms).Name)
                            .TextAlignment = TextAlignment.Right
                            .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, FormatNumber(KassierJournal(ms).Summe, 2))
                            Ypos += .nHeight
                            Ypos = NaechsteSeite(Ypos, VPEReport, False, True)
                        End If
                    Next ms
                End If
                Ypos += 0.5
            End If

            ' Loads article positions by the invoice-number range found above, not by date. It
            ' runs whatever the checkboxes say, and both the cancellation and the article sections
            ' read the shared array it fills, starting from index 1.
            LadeArtikelPositionenAusRechnungen(Rechnungsnummerminimum, Rechnungsnummermaximum)

            ' Cancellation list: positions with a description whose quantity times price is
            ' negative. Example: Menge -1 and Preis 50 give -50 and are listed, while Menge 2 and
            ' Preis 30 are skipped. Rows keep the bold font set before the loop.
            If CheckBox_B_Stornouebersicht.Checked Then
                .PenSize = 0
                .SetFont("Arial", 10)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Stornobericht " & Label_Berichtszeitraum.Text)
                Ypos += .nHeight + 0.5

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Stornierter Artikel oder Leistung (Rechnungsnummer)")
                .TextAlignment = TextAlignment.Right
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 10, VFREE, "Anzahl")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 12.5, VFREE, "Einzel brutto")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15, VFREE, "Gesamt brutto")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, "Steuersatz")

                Ypos += .nHeight

                .PenSize = 0.03
                .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                Ypos += .nHeight + 0.3

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                For a As Integer = 1 To MaxRechnungsBerichtsPositionenGeladen

                    If ArtikelPositionenAusRechnungen(a).Artikelbezeichnung <> "" And ArtikelPositionenAusRechnungen(a).Menge * ArtikelPositionenAusRechnungen(a).Preis < 0 Then

                        .TextAlignment = TextAlignment.Right

                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 10, VFREE, ArtikelPositionenAusRechnungen(a).Menge.ToString)
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 12.5, VFREE, FormatNumber(ArtikelPositionenAusRechnungen(a).Preis, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15, VFREE, FormatNumber(ArtikelPositionenAusRechnungen(a).Preis * ArtikelPositionenAusRechnungen(a).Menge, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, FormatNumber(ArtikelPositionenAusRechnungen(a).Steuer, 2) & "%")

                        .TextAlignment = TextAlignment.Left
                        ' The description box spans from the left column to the absolute x of 9.5,
                        ' left of the quantity column, with the invoice number appended in
                        ' parentheses.
                        .WriteBox(X_LinkeSpalte, Ypos, 9.5, VFREE, ArtikelPositionenAusRechnungen(a).Artikelbezeichnung & "(Rechnung " & ArtikelPositionenAusRechnungen(a).Rechnungsnummer.ToString & ")")

                        Ypos += .nHeight
                        Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                    End If
                Next a
                Ypos += 0.5
            End If

            'Detailbericht
            If CheckBox_B_Artikeldetails.Checked Then

                .PenSize = 0
                .SetFont("Arial", 10)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Artikelverkaufsbericht " & Label_Berichtszeitraum.Text)
                Ypos += .nHeight + 0.5

                ' Sorting happens only here, after the cancellation list has already used the
                ' unsorted order. Both sections read the same shared array.
                SortiereArtikelPositionenAusRechnungen()

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Im Zeitraum verkaufte Artikel/Leistung")
                .WriteBox(X_LinkeSpalte + 8, Ypos, VFREE, VFREE, "Art")
                .TextAlignment = TextAlignment.Right
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 10, VFREE, "Anzahl")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 12.5, VFREE, "Einzel brutto")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15, VFREE, "Gesamt brutto")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, "Steuersatz")

                Ypos += .nHeight

                .PenSize = 0.03
                .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                Ypos += .nHeight + 0.3

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False

                ' Sums per position type, indexed by ArtderPosition. The array holds indices 0 to
                ' 7, so a type outside that range throws IndexOutOfRangeException at the += below.
                Dim SummenArtikeldetail(7) As Double

                For a As Integer = 1 To MaxRechnungsBerichtsPositionenGeladen

                    ' Skips empty descriptions and any position whose first 22 characters equal
                    ' "Leistungen aus Buchung"; Strings.Left returns shorter descriptions whole,
                    ' so they never match. The sum collects Preis * Menge, so positions with
                    ' negative totals reduce their type's sum.
                    If ArtikelPositionenAusRechnungen(a).Artikelbezeichnung <> "" And Strings.Left(ArtikelPositionenAusRechnungen(a).Artikelbezeichnung, 22) <> "Leistungen aus Buchung" Then

                        SummenArtikeldetail(ArtikelPositionenAusRechnungen(a).ArtderPosition) += ArtikelPositionenAusRechnungen(a).Preis * ArtikelPositionenAusRechnungen(a).Menge

                        .TextAlignment = TextAlignment.Right

                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 10, VFREE, ArtikelPositionenAusRechnungen(a).Menge.ToString)
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 12.5, VFREE, FormatNumber(ArtikelPositionenAusRechnungen(a).Preis, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 15, VFREE, FormatNumber(ArtikelPositionenAusRechnungen(a).Preis * ArtikelPositionenAusRechnungen(a).Menge, 2))
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, FormatNumber(ArtikelPositionenAusRechnungen(a).Steuer, 2) & "%")

                        .TextAlignment = TextAlignment.Left
                        ' The type tag, for example "[[2]" for ArtderPosition 2, uses the same
                        ' bracket form as the summary labels below, so rows can be matched to
                        ' their totals.
                        .WriteBox(X_LinkeSpalte + 8.5, Ypos, VFREE, VFREE, "[[" & ArtikelPositionenAusRechnungen(a).ArtderPosition.ToString & "]")
                        .WriteBox(X_LinkeSpalte, Ypos, 8.5, VFREE, ArtikelPositionenAusRechnungen(a).Artikelbezeichnung)

                        Ypos += .nHeight
                        Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                    End If
                Next a
                Ypos += 0.5

                'Summen
                Dim Summe As String = ""
                ' Prints one summary row for each type 0 to 6 whose sum is not zero, labelled by
                ' the Select Case. A type whose positive and negative positions cancel to exactly
                ' 0 is left out.
                For a As Integer = 0 To 6
                    If SummenArtikeldetail(a) <> 0 Then

                        .TextAlignment = TextAlignment.Left
                        Select Case a
                            Case 0
                                Summe = "[[0] Logis"
                            Case 1
                                Summe = "[[1] Taxe"
                            Case 2
                                Summe = "[[2] Artikel/Leistung"
                            Case 3
                                Summe = "[[3] Arrangement"
                            Case 4
                                Summe = "[[4] Restaurantkonsumation"
                            Case 5
                                Summe = "[[5] Infozeile"
                            Case 6
                                Summe = "[[6] Rundungsdifferenz"
                        End Select
                        .WriteBox(X_LinkeSpalte + 8.5, Ypos, VFREE, VFREE, Summe)

                        .TextAlignment = TextAlignment.Right
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, FormatNumber(SummenArtikeldetail(a), 2))

                        Ypos += .nHeight
                        Ypos = NaechsteSeite(Ypos, VPEReport, False, True)
                    End If
                Next a

                Ypos += 0.5

            End If

            'Zahlungseingänge
            If CheckBox_B_Zahlungseingaenge.Checked Then
                ' Payments are loaded by date range, unlike the article positions, which are
                ' loaded by invoice number.
                LadeZahlungenMehrere(DateTime.Parse(MonthCalendar_Bericht.SelectionStart.ToShortDateString), DateTime.Parse(MonthCalendar_Bericht.SelectionEnd.ToShortDateString))

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 10)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Zahlungseingänge " & Label_Berichtszeitraum.Text)
                Ypos += .nHeight + 0.5

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Zahlart")
                .TextAlignment = TextAlignment.Right
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 14, VFREE, "Zahlungen")
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, "Betrag")

                Ypos += .nHeight

                .PenSize = 0.03
                .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                Ypos += .nHeight + 0.3

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False
                ' Stops at the first empty Zahlart, so the payment arrays are expected to be
                ' filled contiguously from index 1; entries after a gap are not shown.
                For ms As Integer = 1 To MaxZahlungseingaenge
                    If ZahlungseingaengeZahlart(ms) <> "" Then
                        .TextAlignment = TextAlignment.Left
                        .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, ZahlungseingaengeZahlart(ms).ToUpper)
                        .TextAlignment = TextAlignment.Right
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 14, VFREE, ZahlungseingaengeMenge(ms).ToString)
                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, FormatNumber(ZahlungseingaengeSumme(ms), 2))
                        Ypos += .nHeight
                        Ypos = NaechsteSeite(Ypos, VPEReport, False, True)
                    Else
                        Exit For
                    End If

                Next ms
                Ypos += 0.5

            End If

            'Marketing
            If CheckBox_B_Marketingcodes.Checked Then
                ' Selects up to MaxReservierungen reservations whose column von falls between the
                ' start date at 00:00:00 and the end date at 23:59:59. The date literals are built
                ' from the calendar as yyyy-MM-dd text inside # delimiters.
                Dim MySQL123 As String = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE(von BETWEEN #" & MonthCalendar_Bericht.SelectionStart.ToString("yyyy-MM-dd") & " 00:00:00# And #" & MonthCalendar_Bericht.SelectionEnd.ToString("yyyy-MM-dd") & " 23:59:59#)"

                LadeBuchungenMitSQLString(MySQL123)

                Dim Markeringcode As String = ""
                ' Parallel arrays of distinct codes and their counts. Slots 1 to 200 are used, and
                ' slot 0 stays empty.
                Dim Markeringcodearray(200) As String
                Dim Markeringcodearraydigit(200) As Integer
                Dim BerechnetmitoderOhneSummen As Boolean

                ' For each loaded reservation, its details are loaded separately and only entry 1
                ' of ReservierungenDetails is read, so this makes one detail load per reservation.
                For a As Integer = 1 To MaxReservierungengeladen
                    LadeReservierungsNurDetails(Reservierungen(a).reservierungsnummer)
                    Markeringcode = ReservierungenDetails(1).Marketingcode

                    ' Counts each distinct non-empty code: a match increments its count, otherwise
                    ' the first free slot takes the code with count 1. Example: codes X, Y, X give
                    ' slot 1 = X with 2 and slot 2 = Y with 1. Once all 200 slots are taken, new
                    ' codes are not recorded.
                    If Markeringcode <> "" Then

                        BerechnetmitoderOhneSummen = False
                        For b As Integer = 1 To 200
                            If Markeringcodearray(b) = Markeringcode Then
                                Markeringcodearraydigit(b) += 1
                                BerechnetmitoderOhneSummen = True
                                Exit For
                            End If
                        Next b

                        If BerechnetmitoderOhneSummen = False Then
                            'keine bisherige Summe gefunden
                            For b As Integer = 1 To 200
                                If Markeringcodearray(b) = "" Then
                                    Markeringcodearraydigit(b) = 1
                                    Markeringcodearray(b) = Markeringcode
                                    Exit For
                                End If
                            Next b
                        End If
                    End If

                Next a

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 10)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Marketingcodes " & Label_Berichtszeitraum.Text)
                Ypos += .nHeight + 0.5

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = True
                .TextAlignment = TextAlignment.Left
                .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, "Marketingcodes")
                .TextAlignment = TextAlignment.Right
                .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, "Anzahl")

                Ypos += .nHeight

                .PenSize = 0.03
                .Line(X_LinkeSpalte, Ypos, X_RechteSpalte, Ypos)
                Ypos += .nHeight + 0.3

                Ypos = NaechsteSeite(Ypos, VPEReport, False, True)

                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False

                ' Codes are listed in first-seen order. Empty slots are skipped rather than ending
                ' the loop.
                For a As Integer = 1 To 200
                    If Markeringcodearray(a) <> "" Then
                        .TextAlignment = TextAlignment.Left
                        .WriteBox(X_LinkeSpalte, Ypos, VFREE, VFREE, Markeringcodearray(a))

                        .TextAlignment = TextAlignment.Right

                        .WriteBox(X_LinkeSpalte, Ypos, X_LinkeSpalte + 17.5, VFREE, Markeringcodearraydigit(a).ToString)
                        Ypos += .nHeight
                        Ypos = NaechsteSeite(Ypos, VPEReport, False, True)
                    End If

                Next a
                Ypos += 0.5

            End If

            ' The demo notice is appended after the last section, centered in red, with the colour
            ' reset afterwards.
            If DemoModus Then
                Ypos += 0.5
                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False
                .TextAlignment = TextAlignment.Center
                .TextColor = Color.Red
                .WriteBox(X_LinkeSpalte, Ypos, X_RechteSpalte, VFREE, "Gedruckt mit der DEMOVERSION von Simply Hotel 2 - Summen verfälscht!")
                .TextColor = Color.Black
            End If

            ' Preview shows the finished document in the embedded control. This method itself
            ' neither prints nor saves; the toolbar's print and mail buttons remain for that.
            .Preview()
            ProgressBar1.Value += 1

        End With

    End Sub

End Class
