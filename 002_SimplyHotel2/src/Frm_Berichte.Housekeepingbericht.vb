' Builds and previews a housekeeping and restaurant-service report for the day picked in
' MonthCalendar_Housekeeping, drawn on the form's VpeControl VPEReport in centimetre coordinates
' on an A4 page. ErstelleHousekeepingbericht resets and opens the document and draws the
' letterhead from Rechnungsformular(1). It then adds up to five sections, each switched on by its
' own checkbox: arrivals, departures, stayers, room cleaning status and birthdays. Reservation
' sections run a query through LadeBuchungenMitSQLString, read the rows from the shared
' Reservierungen array up to MaxReservierungengeladen, and call LadeReservierungsNurDetails per
' row to fill ReservierungenDetails(1). One running y position, titeltextlinks, grows by each
' box's height and is handed to NaechsteSeite, whose return value replaces it; at the end the
' preview is shown and Button_BerichtAusgeben is enabled again.
Imports IDEALSoftware.VpeProfessional
Imports IDEALSoftware.VpeProfessional.VpeControl
Partial Public Class Frm_Berichte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments: every input comes from controls on this form and from shared arrays
    ''' filled by the Lade helpers, and every output goes into VPEReport.
    ''' </summary>
    Public Sub ErstelleHousekeepingbericht()
        ' SelectionStart carries the chosen day; the queries below use only its date part and
        ' compare against midnight, so the time of day never changes which reservations match,
        ' though it is printed in the date stamp and the title.
        Dim aktdat As Date = MonthCalendar_Housekeeping.SelectionStart

        ' titeltextlinks is the running vertical cursor in cm from the top edge, starting 1.5 cm
        ' down; each drawn block adds its height to it.
        Dim titeltextlinks As Double = 1.5
        ' Left and right text margins in cm on a 21 cm wide page; all columns below are placed as
        ' offsets from leftspace.
        Dim leftspace As Double = 2
        Dim rightspace As Double = 19.5
        Dim maxdown As Double = 29

        Dim v As VpeControl
        Dim p As Integer = 0
        ' Holds the meal-plan index into Verpflegungsarten after it has been clamped to 0..9.
        Dim idx As Integer

        Dim SQLString As String = ""

#Region "InitialisierePrintpapiergroesse, Vorschau,Hauptüberschrift"

        ' AktuelleSeite is a form-level field, so it is reset here for each new document.
        AktuelleSeite = 1
        v = VPEReport
        ' A document left open by an earlier run is closed first, so OpenDoc below starts from an
        ' empty document.
        If v.IsOpen() Then v.CloseDoc()
        ' Of the preview toolbar buttons, only mail, print and navigation end up enabled;
        ' tbNavigate is assigned twice and the later True is the one that counts.
        v.ToolBar = False
        v.tbScale = False
        v.BorderStyle = System.Windows.Forms.BorderStyle.None
        v.Rulers = False
        v.tbGrid = False
        v.ExternalWindow = False
        v.tbAbout = False
        v.tbClose = False
        v.tbHelp = False
        v.tbMail = True
        v.tbNavigate = False
        v.tbOpen = False
        v.tbPrint = True
        v.tbPrintSetup = False
        v.tbSave = False
        v.tbNavigate = True
        ' The preview is embedded in Panel_RundUmBericht with a 1-pixel inset on each side instead
        ' of opening as an external window.
        Panel_RundUmBericht.Controls.Add(VPEReport)
        VPEReport.Left = 1
        VPEReport.Top = 1
        VPEReport.Width = Panel_RundUmBericht.Width - 2
        VPEReport.Height = Panel_RundUmBericht.Height - 2
        v.OpenDoc()
        v.DevPaperFormat = PageFormat.A4

        ' 21 x 29.7 cm is A4 portrait, so rightspace 19.5 leaves a 1.5 cm right margin and the
        ' footer at 27 cm sits 2.7 cm above the bottom edge.
        V.PageWidth = 21
        V.PageHeight = 29.7

        V.DevPaperWidth = 21
        V.DevPaperHeight = 29.7
        V.StatusText = "A4"

        v.PerformAutoScale()
        v.GUITheme = GUITheme.Whidbey

        ' Three short thin grey ticks are drawn at fixed heights near the left edge of the first
        ' page, before any content.
        V.PenSize = 0.01
        V.PenColor = System.Drawing.Color.Gray
        V.Line(0.3, 10.3, 0.7, 10.3)
        V.Line(0.3, 14.8, 0.6, 14.8)
        V.Line(0.3, 20.8, 0.7, 20.8)

        V.PenSize = 0
        V.SetFont("Arial", 6)

        V.TextBold = False
        V.TextAlignment = TextAlignment.Left
        ' Footer at a fixed 27 cm, written once here on the first page; its year comes from the
        ' clock at print time, not from aktdat.
        V.WriteBox(leftspace, 27, rightspace, VFREE, "Simply Hotel 2 - ©" & Now.ToString("yyyy") & " torlevia.at Software OG")

        V.PenSize = 0
        ' Kopfzentrieren sets the alignment of the three header lines and, below, decides whether
        ' the logo is centred.
        If Rechnungsformular(1).Kopfzentrieren = True Then
            V.TextAlignment = TextAlignment.Center
        Else
            V.TextAlignment = TextAlignment.Left
        End If
        Dim logoposition As Double
        Dim logoposoben As Double
        Dim LogoEndstelle As Double
        ' The logo block appears twice. Here it runs when LogoOberhalb is True and places the logo
        ' above the header lines; the copy after them runs when it is False. Each runs only when
        ' the file named by Logooben exists; otherwise no logo is drawn and no space is added.
        If Rechnungsformular(1).LogoOberhalb = True Then
            If IO.File.Exists(Rechnungsformular(1).Logooben) Then
                ' logoposoben is the logo width in cm. It defaults to 15.5 when LogoBreite is 0 or
                ' negative and is capped at 19.5.
                logoposoben = 15.5
                If Rechnungsformular(1).LogoBreite > 0 Then
                    logoposoben = Rechnungsformular(1).LogoBreite
                End If
                If logoposoben > 19.5 Then logoposoben = 19.5
                logoposition = 2
                LogoEndstelle = 19.5
                ' For centring, half the unused width is added to leftspace. With LogoBreite 11.5:
                ' (19.5 - 11.5) / 2 = 4, so the picture spans 6 to 15.5 cm, centred on 10.75, the
                ' middle of the 2 to 19.5 text area. At the 19.5 cap it spans 2 to 19.5.
                If logoposoben < 19.5 Then
                    logoposition = (19.5 - logoposoben) / 2
                    LogoEndstelle = 19.5 - logoposition
                    logoposition = logoposition + 2
                End If
                If Rechnungsformular(1).Kopfzentrieren = True Then
                    If Rechnungsformular(1).LogoBreite > 0 Then
                        V.Picture(logoposition, titeltextlinks, LogoEndstelle, VFREE, Rechnungsformular(1).Logooben)
                    Else
                        ' Without a configured width, a fixed 6 to 15.5 cm box is used, again
                        ' centred on 10.75.
                        V.Picture(6, titeltextlinks, 15.5, VFREE, Rechnungsformular(1).Logooben)
                    End If
                Else
                    ' When left-aligned, logoposoben is passed as the right edge, so the picture
                    ' spans from leftspace to that coordinate.
                    V.Picture(leftspace, titeltextlinks, logoposoben, VFREE, Rechnungsformular(1).Logooben)
                End If
                ' With VFREE as the bottom, nHeight gives the height the picture actually took, so
                ' the cursor moves past the scaled logo.
                titeltextlinks = titeltextlinks + V.nHeight
            End If
        End If

        V.PenSize = 0
        V.SetFont("Arial", 12)

        V.TextBold = True
        ' Concatenating with "" turns a Nothing header field into an empty string before it
        ' reaches WriteBox.
        V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, Rechnungsformular(1).Kopfzeile1 & "")
        titeltextlinks = titeltextlinks + V.nHeight
        V.SetFont("Arial", 8)
        V.TextBold = False
        V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, Rechnungsformular(1).Kopfzeile2 & "")
        titeltextlinks = titeltextlinks + V.nHeight
        V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, Rechnungsformular(1).Kopfzeile3 & "")



        ' Header lines stack: each box adds its nHeight, plus 0.1 cm after the third line.
        titeltextlinks = titeltextlinks + V.nHeight + 0.1
        If Rechnungsformular(1).LogoOberhalb = False Then
            If IO.File.Exists(Rechnungsformular(1).Logooben) Then
                logoposoben = 15.5
                If Rechnungsformular(1).LogoBreite > 0 Then
                    logoposoben = Rechnungsformular(1).LogoBreite
                End If
                If logoposoben > 19.5 Then logoposoben = 19.5
                logoposition = 2
                LogoEndstelle = 19.5
                If logoposoben < 19.5 Then
                    logoposition = (19.5 - logoposoben) / 2
                    LogoEndstelle = 19.5 - logoposition
                    logoposition = logoposition + 2
                End If
                If Rechnungsformular(1).Kopfzentrieren = True Then
                    If Rechnungsformular(1).LogoBreite > 0 Then
                        V.Picture(logoposition, titeltextlinks, LogoEndstelle, VFREE, Rechnungsformular(1).Logooben)
                    Else
                        V.Picture(6, titeltextlinks, 15.5, VFREE, Rechnungsformular(1).Logooben)
                    End If
                Else
                    V.Picture(leftspace, titeltextlinks, logoposoben, VFREE, Rechnungsformular(1).Logooben)
                End If
                titeltextlinks = titeltextlinks + V.nHeight
            End If
        End If
        ' A 0.2 cm gap, then a 0.03 rule across the text width, separates the letterhead from the
        ' body.
        titeltextlinks = titeltextlinks + 0.2

        V.PenSize = 0.03
        V.Line(leftspace, titeltextlinks, rightspace, titeltextlinks)
        titeltextlinks = titeltextlinks + V.nHeight + 0.5

        V.PenSize = 0
        V.SetFont("Arial", 8)
        V.TextBold = False
        V.TextAlignment = TextAlignment.Right
        ' The date stamp sits at a fixed 2 cm from the top, right-aligned and independent of
        ' titeltextlinks, so it can share height with the logo or header lines. It ends with the
        ' code of the main currency from Firmendaten(1).
        V.WriteBox(leftspace, 2, rightspace, VFREE, aktdat.ToLongDateString & " " & aktdat.ToShortTimeString & " | " & Firmendaten(1).WaehrungsKuerzelHauptwaehrung)


        ' In demo mode a red notice goes under the date stamp at 2.4 cm. The colour is reset to
        ' black so later boxes are not red.
        If DemoModus = True Then
            V.TextColor = Drawing.Color.Red

            V.WriteBox(leftspace, 2.4, rightspace, VFREE, "Simply Hotel 2 DEMOVERSION" & vbCrLf & "Summen verfälscht!")
            V.TextColor = Drawing.Color.Black
        End If

        ' ProgressBar1 serves only as a cycling activity indicator: at its maximum it wraps to 1
        ' instead of being pushed past it, which would throw ArgumentOutOfRangeException. Every
        ' section repeats this pattern.
        If ProgressBar1.Value < ProgressBar1.Maximum Then
            ProgressBar1.Value += 1
        Else
            ProgressBar1.Value = 1
        End If

#End Region

        V.PenSize = 0
        V.SetFont("Arial", 14)

        V.TextBold = True
        V.TextAlignment = TextAlignment.Left
        ' A VFREE right edge lets the title box take the width its text needs.
        V.WriteBox(leftspace, titeltextlinks, VFREE, VFREE, "Housekeeping- und Restaurantservicebericht " & aktdat.ToShortDateString & " " & aktdat.ToShortTimeString)
        titeltextlinks = titeltextlinks + V.nHeight + 1

        ' Between sections, a cursor past 20 cm triggers NaechsteSeite with True as the first
        ' argument; inside sections it is called with False. Its return value replaces the cursor
        ' at every call.
        If titeltextlinks > 20 Then
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, True, True)
        End If

#Region "Anreise"

        ' Arrivals lists reservations whose von equals the chosen day.
        If CheckBox_HC_AnreisenHeute.Checked = True Then
            V.PenSize = 0
            V.SetFont("Arial", 12)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Anreisen " & aktdat.ToShortDateString)
            titeltextlinks = titeltextlinks + V.nHeight + 0.5

            ' In this section NaechsteSeite also runs after the section title and after the column
            ' rule, and before and after each row. The departure and stayer sections call it only
            ' after each row.
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            ' Column layout in cm: room 2-6, date 6-9, guest from 8.5 (0.5 over the date column),
            ' meal plan 16-19, and two person-count boxes at 18.5-18.9 and 19.1-19.5 under the
            ' right-aligned Info heading.
            V.WriteBox(leftspace, titeltextlinks, leftspace + 4, VFREE, "Zimmer")
            V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 7, VFREE, "Abreise")
            V.WriteBox(leftspace + 6.5, titeltextlinks, leftspace + 16, VFREE, "Gast")

            V.TextAlignment = TextAlignment.Right
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Info")
            titeltextlinks = titeltextlinks + V.nHeight

            V.PenSize = 0.03
            V.Line(leftspace, titeltextlinks, rightspace, titeltextlinks)
            titeltextlinks = titeltextlinks + V.nHeight + 0.3

            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

            ' Uses a #...# date literal at midnight; rows with status 7 are left out, and TOP caps
            ' the result at MaxReservierungen rows. The loop then reads
            ' Reservierungen(1..MaxReservierungengeladen). When that count is 0, the loop is
            ' skipped and the summary reads 0 Zimmer.
            SQLString = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE von = #" & aktdat.ToString("yyyy-MM-dd") & " 00:00:00# AND STATUS <> 7 ORDER BY Zimmernummer"
            LadeBuchungenMitSQLString(SQLString)

            ' These totals only grow while CheckBox_Personenanzahl is checked. Otherwise they stay
            ' 0 and the summary drops the bracketed counts.
            Dim PersonenEBAnreise As Integer = 0
            Dim PersonenKinderAnreise As Integer = 0

            For p = 1 To MaxReservierungengeladen

                titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

                V.PenSize = 0
                V.SetFont("Arial", 10)

                V.TextBold = False
                V.TextAlignment = TextAlignment.Left
                ' Zimmer is indexed by room number, so the reservation's zimmernummer picks the
                ' room name directly.
                V.WriteBox(leftspace + 0, titeltextlinks, leftspace + 4, VFREE, Zimmer(Reservierungen(p).zimmernummer).Bezeichnung)
                V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 7, VFREE, Reservierungen(p).bis.ToShortDateString)


                V.PenSize = 0.01
                V.PenColor = Color.Black
                ' Each call overwrites ReservierungenDetails(1) for this reservation; the meal
                ' plan below reads it too.
                LadeReservierungsNurDetails(Reservierungen(p).reservierungsnummer)
                ' With person counts on, children go in the rightmost box and adults in the one to
                ' its left, at 8 pt centred. Two adults and one child print 2 and 1 and add 2 and
                ' 1 to the totals. Otherwise both boxes get a single space, so the boxes are still
                ' written but empty.
                If CheckBox_Personenanzahl.Checked = True Then
                    PersonenEBAnreise = PersonenEBAnreise + ReservierungenDetails(1).Erwachsene
                    PersonenKinderAnreise = PersonenKinderAnreise + ReservierungenDetails(1).Kinder
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        ProgressBar1.Value += 1
                    Else
                        ProgressBar1.Value = 1
                    End If
                    ' DoEvents per reservation lets the progress bar repaint during long lists,
                    ' and it also lets other form events run in the middle of the report.
                    Application.DoEvents()
                    V.SetFont("Arial", 8)
                    V.TextAlignment = TextAlignment.Center
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, ReservierungenDetails(1).Kinder.ToString)
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, ReservierungenDetails(1).Erwachsene.ToString)
                Else
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, " ")
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, " ")
                End If
                ' Alignment and font size are restored here because the person-count branch
                ' switched them to centred 8 pt.
                V.TextAlignment = TextAlignment.Left

                V.SetFont("Arial", 10)

                V.PenSize = 0
                ' ReserveDBL serves as the meal-plan index into Verpflegungsarten. Any value
                ' outside 0 to 9 falls back to 9, so 12 or -1 prints entry 9.
                idx = ReservierungenDetails(1).ReserveDBL
                If idx < 0 Or idx > 9 Then idx = 9
                V.WriteBox(leftspace + 14, titeltextlinks, leftspace + 17, VFREE, "# " & Verpflegungsarten(idx))

                ' The guest text is cut to its first 35 characters; shorter values print whole.
                V.WriteBox(leftspace + 6.5, titeltextlinks, leftspace + 14, VFREE, Strings.Left(Reservierungen(p).buttonbezeichnung, 35))
                ' The row advance is the guest box's height plus 0.05 cm, because that box was
                ' written last; a guest name that wraps makes the row taller.
                titeltextlinks = titeltextlinks + V.nHeight + 0.05


                titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)



            Next
            ' The summary is right-aligned after a 0.2 cm gap. For example, 3 rooms with 5 adults
            ' and 2 children read "Heute reisen an: 3 Zimmer (5 Erwachsene | 2 Kinder)". The room
            ' count is the number of loaded reservations, so MaxReservierungen caps it too.
            titeltextlinks = titeltextlinks + 0.2
            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Right
            If PersonenEBAnreise > 0 Or PersonenKinderAnreise > 0 Then
                V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Heute reisen an: " & MaxReservierungengeladen.ToString & " Zimmer (" & PersonenEBAnreise.ToString & " Erwachsene | " & PersonenKinderAnreise.ToString & " Kinder)")
            Else
                V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Heute reisen an: " & MaxReservierungengeladen.ToString & " Zimmer")
            End If


            ' A 1 cm gap before the next section.
            titeltextlinks = titeltextlinks + 1


            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 1
            End If
            Application.DoEvents()

        End If
#End Region



        ' This is the same page check as before arrivals, and it runs even when the arrival
        ' section is switched off.
        If titeltextlinks > 20 Then
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, True, True)
        End If

#Region "Abreise"

        ' Departures use the same layout and per-row steps as arrivals, but match bis to the
        ' chosen day and show the arrival date von in the date column.
        If CheckBox_HC_AbreisenHeute.Checked = True Then
            V.PenSize = 0
            V.SetFont("Arial", 12)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Abreisen " & aktdat.ToShortDateString)
            titeltextlinks = titeltextlinks + V.nHeight + 0.5


            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, leftspace + 4, VFREE, "Zimmer")
            V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 7, VFREE, "Anreise")
            V.WriteBox(leftspace + 6.5, titeltextlinks, leftspace + 16, VFREE, "Gast")

            V.TextAlignment = TextAlignment.Right
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Info")
            titeltextlinks = titeltextlinks + V.nHeight

            V.PenSize = 0.03
            V.Line(leftspace, titeltextlinks, rightspace, titeltextlinks)
            titeltextlinks = titeltextlinks + V.nHeight + 0.3

            ' Same filter shape as the arrival query, with bis in place of von.
            SQLString = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE bis = #" & aktdat.ToString("yyyy-MM-dd") & " 00:00:00# AND STATUS <> 7 ORDER BY Zimmernummer"
            LadeBuchungenMitSQLString(SQLString)

            Dim PersonenEBAreise As Integer = 0
            Dim PersonenKinderAreise As Integer = 0

            For p = 1 To MaxReservierungengeladen
                V.PenSize = 0
                V.SetFont("Arial", 10)

                V.TextBold = False
                V.TextAlignment = TextAlignment.Left
                V.WriteBox(leftspace + 0, titeltextlinks, leftspace + 4, VFREE, Zimmer(Reservierungen(p).zimmernummer).Bezeichnung)
                V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 7, VFREE, Reservierungen(p).von.ToShortDateString)


                V.PenSize = 0.01
                V.PenColor = Color.Black
                ' Loads ReservierungenDetails(1) for this reservation before its person counts and
                ' meal plan are read.
                LadeReservierungsNurDetails(Reservierungen(p).reservierungsnummer)
                If CheckBox_Personenanzahl.Checked = True Then
                    PersonenEBAreise = PersonenEBAreise + ReservierungenDetails(1).Erwachsene
                    PersonenKinderAreise = PersonenKinderAreise + ReservierungenDetails(1).Kinder
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        ProgressBar1.Value += 1
                    Else
                        ProgressBar1.Value = 1
                    End If
                    Application.DoEvents()
                    V.SetFont("Arial", 8)
                    V.TextAlignment = TextAlignment.Center
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, ReservierungenDetails(1).Kinder.ToString)
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, ReservierungenDetails(1).Erwachsene.ToString)
                Else
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, " ")
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, " ")
                End If
                V.TextAlignment = TextAlignment.Left

                V.SetFont("Arial", 10)

                V.PenSize = 0
                idx = ReservierungenDetails(1).ReserveDBL
                If idx < 0 Or idx > 9 Then idx = 9
                V.WriteBox(leftspace + 14, titeltextlinks, leftspace + 17, VFREE, "# " & Verpflegungsarten(idx))

                V.WriteBox(leftspace + 6.5, titeltextlinks, leftspace + 14, VFREE, Strings.Left(Reservierungen(p).buttonbezeichnung, 35))
                titeltextlinks = titeltextlinks + V.nHeight + 0.05
                ' Page handling in this section happens only after each row.
                titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

            Next
            titeltextlinks = titeltextlinks + 0.2
            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Right
            If PersonenEBAreise > 0 Or PersonenKinderAreise > 0 Then
                V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Heute reisen ab: " & MaxReservierungengeladen.ToString & " Zimmer (" & PersonenEBAreise.ToString & " Erwachsene | " & PersonenKinderAreise.ToString & " Kinder)")
            Else
                V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Heute reisen ab: " & MaxReservierungengeladen.ToString & " Zimmer")
            End If

            titeltextlinks = titeltextlinks + 1


            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 1
            End If
            Application.DoEvents()

        End If
#End Region

        If titeltextlinks > 20 Then
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, True, True)
        End If

#Region "Bleiber"

        ' Stayers are reservations that strictly span the day, with von before it and bis after
        ' it, so guests arriving or leaving on the day appear only in the sections above.
        If CheckBox_HC_BleiberHeute.Checked = True Then
            V.PenSize = 0
            V.SetFont("Arial", 12)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Bleiber " & aktdat.ToShortDateString)
            titeltextlinks = titeltextlinks + V.nHeight + 0.5

            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, leftspace + 4, VFREE, "Zimmer")
            V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 7, VFREE, "An-Ab")
            V.WriteBox(leftspace + 6.5, titeltextlinks, leftspace + 16, VFREE, "Gast")

            V.TextAlignment = TextAlignment.Right
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Info")
            titeltextlinks = titeltextlinks + V.nHeight

            V.PenSize = 0.03
            V.Line(leftspace, titeltextlinks, rightspace, titeltextlinks)
            titeltextlinks = titeltextlinks + V.nHeight + 0.3


            ' Both comparisons are strict against midnight. For day D, a stay from D-1 to D+1 is
            ' listed, while stays from D to D+2 or from D-2 to D are not.
            SQLString = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE (bis > #" & aktdat.ToString("yyyy-MM-dd") & " 00:00:00#) and (von < #" & aktdat.ToString("yyyy-MM-dd") & " 00:00:00#) AND STATUS <> 7 ORDER BY Zimmernummer"
            LadeBuchungenMitSQLString(SQLString)

            Dim PersonenEB As Integer = 0
            Dim PersonenKinder As Integer = 0

            For p = 1 To MaxReservierungengeladen
                V.PenSize = 0
                V.SetFont("Arial", 10)

                V.TextBold = False
                V.TextAlignment = TextAlignment.Left
                V.WriteBox(leftspace + 0, titeltextlinks, leftspace + 4, VFREE, Zimmer(Reservierungen(p).zimmernummer).Bezeichnung)
                ' Shows both ends as dd.MM. joined by a dash, without the year.
                V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 7, VFREE, Reservierungen(p).von.ToString("dd.MM.") & "-" & Reservierungen(p).bis.ToString("dd.MM."))


                V.PenSize = 0.01
                V.PenColor = Color.Black
                LadeReservierungsNurDetails(Reservierungen(p).reservierungsnummer)
                If CheckBox_Personenanzahl.Checked = True Then
                    PersonenEB = PersonenEB + ReservierungenDetails(1).Erwachsene
                    PersonenKinder = PersonenKinder + ReservierungenDetails(1).Kinder

                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        ProgressBar1.Value += 1
                    Else
                        ProgressBar1.Value = 1
                    End If
                    Application.DoEvents()
                    V.SetFont("Arial", 8)
                    V.TextAlignment = TextAlignment.Center
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, ReservierungenDetails(1).Kinder.ToString)
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, ReservierungenDetails(1).Erwachsene.ToString)
                Else
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, " ")
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, " ")
                End If
                V.TextAlignment = TextAlignment.Left

                V.SetFont("Arial", 10)

                V.PenSize = 0

                idx = ReservierungenDetails(1).ReserveDBL
                If idx < 0 Or idx > 9 Then idx = 9

                V.WriteBox(leftspace + 14, titeltextlinks, leftspace + 17, VFREE, "# " & Verpflegungsarten(idx))

                V.WriteBox(leftspace + 6.5, titeltextlinks, leftspace + 14, VFREE, Strings.Left(Reservierungen(p).buttonbezeichnung, 35))
                titeltextlinks = titeltextlinks + V.nHeight + 0.05

                titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

            Next
            titeltextlinks = titeltextlinks + 0.2

            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Right

            If PersonenEB > 0 Or PersonenKinder > 0 Then
                V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Heute bleiben: " & MaxReservierungengeladen.ToString & " Zimmer (" & PersonenEB.ToString & " Erwachsene | " & PersonenKinder.ToString & " Kinder)")
            Else
                V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Heute bleiben: " & MaxReservierungengeladen.ToString & " Zimmer")
            End If

            titeltextlinks = titeltextlinks + 1

            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 1
            End If
            Application.DoEvents()

        End If
#End Region

        If titeltextlinks > 20 Then
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, True, True)
        End If

#Region "Zimmerreinigungsstatus"

        ' Cleaning status comes from room data, not from reservations. LadeZimmerInfos is called
        ' first, and only rooms with a nonzero ReinigungsStatus are listed.
        If CheckBox_HC_Reinigungsstatus.Checked = True Then
            V.PenSize = 0
            V.SetFont("Arial", 12)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Zimmerreinigungsstatus " & aktdat.ToShortDateString)
            titeltextlinks = titeltextlinks + V.nHeight + 0.5

            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, leftspace + 6, VFREE, "Zimmer")
            V.WriteBox(leftspace + 6, titeltextlinks, leftspace + 10, VFREE, "Reinigungsstatus")


            V.TextAlignment = TextAlignment.Right
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Info")
            titeltextlinks = titeltextlinks + V.nHeight

            V.PenSize = 0.03
            V.Line(leftspace, titeltextlinks, rightspace, titeltextlinks)
            titeltextlinks = titeltextlinks + V.nHeight + 0.3

            LadeZimmerInfos()

            ' The room count is read from Zimmer(1).AnzahlZimmerGlobal, and rooms 1 to that count
            ' are visited in index order.
            For p = 1 To Zimmer(1).AnzahlZimmerGlobal
                If Zimmer(p).ReinigungsStatus <> 0 Then
                    V.PenSize = 0
                    V.SetFont("Arial", 10)

                    V.TextBold = False
                    V.TextAlignment = TextAlignment.Left
                    V.WriteBox(leftspace + 0, titeltextlinks, leftspace + 6, VFREE, Zimmer(p).Bezeichnung)
                    ' ReinigungsStatus indexes ZimmerReinigungsstatus to get its label.
                    V.WriteBox(leftspace + 6, titeltextlinks, leftspace + 10, VFREE, ZimmerReinigungsstatus(Zimmer(p).ReinigungsStatus).Bezeichnung)

                    V.PenSize = 0.01
                    V.PenColor = Color.Black

                    ' Two empty boxes are written in the person-count positions here as well, with
                    ' pen size 0.01.
                    V.WriteBox(rightspace - 0.4, titeltextlinks, rightspace, titeltextlinks + 0.4, " ")
                    V.WriteBox(rightspace - 1, titeltextlinks, rightspace - 0.6, titeltextlinks + 0.4, " ")

                    V.PenSize = 0

                    titeltextlinks = titeltextlinks + V.nHeight + 0.05

                    titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

                End If
            Next
            ' The 0.2 and 1 cm gaps add up to 1.2 cm after the list; this section has no summary
            ' line.
            titeltextlinks = titeltextlinks + 0.2


            titeltextlinks = titeltextlinks + 1


            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 1
            End If
            Application.DoEvents()

        End If

#End Region

        If titeltextlinks > 20 Then
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, True, True)
        End If

#Region "Geburtstagsliste"

        ' Birthdays reuse the stayer query, so guests arriving or leaving on the day are not
        ' checked.
        If CheckBox_Geburtstagsliste.Checked = True Then
            V.PenSize = 0
            V.SetFont("Arial", 12)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Geburtstagsliste " & aktdat.ToShortDateString)
            titeltextlinks = titeltextlinks + V.nHeight + 0.5

            V.PenSize = 0
            V.SetFont("Arial", 10)

            V.TextBold = True
            V.TextAlignment = TextAlignment.Left
            V.WriteBox(leftspace, titeltextlinks, leftspace + 6, VFREE, "Zimmer")
            V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 10, VFREE, "An-Ab")
            V.WriteBox(leftspace + 6.5, titeltextlinks, rightspace, VFREE, "Information")

            titeltextlinks = titeltextlinks + V.nHeight

            V.PenSize = 0.03
            V.Line(leftspace, titeltextlinks, rightspace, titeltextlinks)
            titeltextlinks = titeltextlinks + V.nHeight + 0.3

            SQLString = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE (bis > #" & aktdat.ToString("yyyy-MM-dd") & " 00:00:00#) and (von < #" & aktdat.ToString("yyyy-MM-dd") & " 00:00:00#) AND STATUS <> 7 ORDER BY Zimmernummer"
            LadeBuchungenMitSQLString(SQLString)

            Dim PersonenEBGeburtstag As Integer = 0
            Dim PersonenKinderGeburtstag As Integer = 0

            For p = 1 To MaxReservierungengeladen
                ' Details are loaded for every stayer, but only those with the Geburtstag flag set
                ' get a row. That row shows the reservation note bemerkungmemo across 8.5 to 19.5
                ' cm.
                LadeReservierungsNurDetails(Reservierungen(p).reservierungsnummer)
                If ReservierungenDetails(1).Geburtstag = True Then
                    V.PenSize = 0
                    V.SetFont("Arial", 10)

                    V.TextBold = False
                    V.TextAlignment = TextAlignment.Left
                    V.WriteBox(leftspace + 0, titeltextlinks, leftspace + 6, VFREE, Zimmer(Reservierungen(p).zimmernummer).Bezeichnung)
                    V.WriteBox(leftspace + 4, titeltextlinks, leftspace + 10, VFREE, Reservierungen(p).von.ToString("dd.MM.") & "-" & Reservierungen(p).bis.ToString("dd.MM."))
                    V.WriteBox(leftspace + 6.5, titeltextlinks, rightspace, VFREE, Reservierungen(p).bemerkungmemo)

                    titeltextlinks = titeltextlinks + V.nHeight + 0.05
                End If


                ' NaechsteSeite runs for every reservation, printed or not; the cursor only moves
                ' for printed rows.
                titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, False, True)

            Next


            If ProgressBar1.Value < ProgressBar1.Maximum Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 1
            End If
            Application.DoEvents()

        End If

#End Region

        If titeltextlinks > 20 Then
            titeltextlinks = NaechsteSeite(titeltextlinks, VPEReport, True, True)
        End If


#Region "Demoinformationstext"

        ' In demo mode a red, centred notice closes the body 0.5 cm below the last content, and
        ' the colour is reset to black afterwards.
        If DemoModus = True Then
            titeltextlinks = titeltextlinks + 0.5
            V.PenSize = 0
            V.SetFont("Arial", 8)
            V.TextBold = False
            V.TextAlignment = TextAlignment.Center
            V.TextColor = Drawing.Color.Red
            V.WriteBox(leftspace, titeltextlinks, rightspace, VFREE, "Gedruckt mit der DEMOVERSION von Simply Hotel 2 - Summen verfälscht!")
            V.TextColor = Drawing.Color.Black
        End If
#End Region

        ' Preview shows the finished document inside the panel. The document is not closed here;
        ' the IsOpen check at the start closes it on the next run.
        v.Preview()

        ' Only the local reference is cleared; VPEReport itself stays in the panel.
        v = Nothing
        ' The progress bar is hidden and the output button re-enabled only once the preview is up.
        ProgressBar1.Visible = False
        Me.Button_BerichtAusgeben.Enabled = True
    End Sub

End Class
