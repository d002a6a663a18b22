' Builds an X report (interim), a Z report (daily close) or a Z report reprint of the payment
' receipts as an A4 document in the VPE control, and shows it in a panel on the form. Slot 0 of
' ZBerichte is the working record. It gets the receipt range, period, user, number, total and
' fiscal data, and every printed line reads from it. For a Z report, the fiscal close runs before
' the record is saved, so the codes it returns can be stored and printed. Payment totals come from
' the Zahlungseingaenge arrays filled by LadeZahlBelegeNachBelegsnummern. These are summed for the
' total and listed row by row at the end.
Imports System.Math
Imports System.Runtime.CompilerServices
Imports Vare.Extensions
Imports IDEALSoftware.VpeProfessional
Imports IDEALSoftware.VpeProfessional.VpeControl
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Compression
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.ComponentModel.DataAnnotations


Partial Public Class Frm_Berichte
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BerichtsArt selects the branch: "X" and "Z" compute a fresh receipt range, and "Z-Nachdruck"
    ''' prints whatever ZBerichte(0) already holds. In the title and heading branches, any value
    ''' other than "X" or "Z" is printed as a reprint.
    ''' </summary>
    Public Sub ErstelleXZBericht()

        ' The bar advances once per stage, from 1 up to 7. Value may not exceed Maximum 10, so at
        ' most three more increments can be added before assigning Value raises an exception.
        ProgressBar1.Maximum = 10
        ProgressBar1.Value = 1
        ProgressBar1.Visible = True

        ' With no report type selected nothing is built and the document is left untouched.
        If BerichtsArt = "" Then Exit Sub

        ' A reprint skips this block, so its range, dates, user and number must already be in
        ' ZBerichte(0).
        If BerichtsArt <> "Z-Nachdruck" Then

            LadeZBerichte()

            ' The new range starts right after the last stored Z report. If that report covered
            ' receipts 100 to 150, vonBeleg becomes 151, and bisBeleg is the highest payment
            ' receipt number now on file.
            ZBerichte(0).vonBeleg = ZBerichte(LetzteZBerichtsNummer).bisBeleg + 1
            ZBerichte(0).bisBeleg = ErmittleLetzteZahlbelegsNummer()

            ' Example: if the last receipt is still 150, bisBeleg 150 is below vonBeleg 151. The
            ' hint is shown, any open document is closed and no report is produced.
            If ZBerichte(0).bisBeleg < ZBerichte(0).vonBeleg Then
                Label_Hinweis.Text = "Keine Zahlungen seit dem letzten Z-Bericht vorhanden!"
                Label_Hinweis.Visible = True
                ProgressBar1.Visible = False
                VPEReport.CloseDoc()
                Exit Sub
            End If

            Label_Hinweis.Visible = False
            ' The period starts where the previous Z report ended, so consecutive reports leave no
            ' gap in time.
            ZBerichte(0).vonDatum = ZBerichte(LetzteZBerichtsNummer).bisDatum
            ZBerichte(0).bisDatum = Now
            ZBerichte(0).Benutzer = Benutzer(AktuellerBenutzer).Name
            ' X reports also get the next number, but only a Z report is saved below. Repeated X
            ' reports therefore show the same number until a Z report is stored.
            ZBerichte(0).ZNummer_NODB = ZBerichte(LetzteZBerichtsNummer).ZNummer_NODB + 1
            ZBerichte(0).BerichtsDatum = Now

        End If

        ' For example, BerichtsArt "Z" and number 12 give the title "Z12".
        Dokumenttitel = BerichtsArt & ZBerichte(0).ZNummer_NODB.ToString

        LadeZahlBelegeNachBelegsnummern(ZBerichte(0).vonBeleg, ZBerichte(0).bisBeleg)

        ProgressBar1.Value += 1

        ' The total is reset because slot 0 is reused between runs. Every slot up to
        ' MaxZahlungseingaenge is added, including empty ones after the listed rows.
        ZBerichte(0).Summe = 0
        For i = 1 To MaxZahlungseingaenge

            ZBerichte(0).Summe += ZahlungseingaengeSumme(i)
        Next

        Dim x, D, y, br As Double

        If BerichtsArt = "Z" Then

            ' Only a Z report triggers a fiscal close. The setting EFSTA_Land picks which close is
            ' run, and any other value falls through to the non-fiscal branch.
            If My.Settings.EFSTA_Aktiv And My.Settings.EFSTA_Land = 1 Then

                'EFSTA
                Dim S, s2, R As String
                S = ""
                s2 = "'" & Format(Now, "yyyy-MM-ddTHH:mm:ss") & "'"

                ' The request is an XML fragment with the current time in the D attribute, the
                ' till number in TT, a text with the report number in NFS, and "T" plus that
                ' number in TN.
                S = "<Tra><ESR D=" & s2 & " TT='" & My.Settings.EFSTA_Kassennummer & "' NFS='Tagesabschluss Nr." & ZBerichte(0).ZNummer_NODB.ToString & "' TN='T" & ZBerichte(0).ZNummer_NODB.ToString & "' ></ESR></Tra>"

                R = SendEFSTA_V2(S)

                ' The code stored for the QR code comes from EFSTA_TRAC_Code after the send, not
                ' from the returned string R.
                ZBerichte(0).FiscalCode_Memo = EFSTA_TRAC_Code
                ZBerichte(0).Fiscal_Z = ""
                ZBerichte(0).Fiscal_SN = ""

            ElseIf My.Settings.EFSTA_Aktiv And My.Settings.EFSTA_Land = 2 Then

                ' The report number and the computed total are passed in, so the total must be
                ' summed before this call.
                TSE_Tagesabschluss(ZBerichte(0).ZNummer_NODB, ZBerichte(0).Summe, "Z-Bericht")

                ZBerichte(0).FiscalCode_Memo = EFSTA_D_TRA(1).Code
                ZBerichte(0).Fiscal_Z = EFSTA_D_TRA(1).ZI
                ZBerichte(0).Fiscal_SN = ""

                'Seriennummer für Bericht ermitteln
                For n = 1 To 10

                    ' Only the first 10 tag entries are searched, and the first one labelled "TSE
                    ' :" supplies the serial number. If none matches, Fiscal_SN stays empty.
                    If EFSTA_D_TRA(1).Tag_Label(n) = "TSE :" Then
                        ZBerichte(0).Fiscal_SN = EFSTA_D_TRA(1).Tag_Value(n)
                        Exit For
                    End If
                Next
            Else
                ' Without a fiscal service, the internal report number doubles as the Z number and
                ' no QR data is stored.
                ZBerichte(0).FiscalCode_Memo = ""
                ZBerichte(0).Fiscal_Z = ZBerichte(0).ZNummer_NODB.ToString
                ZBerichte(0).Fiscal_SN = ""
            End If

            ' The record is saved only after the fiscal fields are set, so the stored report
            ' carries them.
            SpeichereZBericht()
        End If

        ProgressBar1.Value += 1

        ' In this layout x is the running vertical position in centimetres. D is the left margin
        ' and y is the right edge (19.5), because WriteBox takes left, top, right, bottom.
        AktuelleSeite = 1
        x = 1.5
        D = 2
        y = 19.5
        br = 29.0

        With VPEReport

            ' Closing first discards any report built by an earlier call before the new document
            ' is opened.
            If .IsOpen Then .CloseDoc()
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

            .tbNavigate = True

            ' The preview is shown inside the panel, sized to leave a one-unit border on each
            ' side.
            Panel_RundUmBericht.Controls.Add(VPEReport)

            VPEReport.Left = 1
            VPEReport.Top = 1
            VPEReport.Width = Panel_RundUmBericht.Width - 2
            VPEReport.Height = Panel_RundUmBericht.Height - 2

            .OpenDoc()

            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21
            .PageHeight = 29.7
            .DevPaperWidth = 21
            .DevPaperHeight = 29.7
            .StatusText = "A4"
            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey

            ' Short grey marks are drawn on the left edge. The pen size is then reset to 0 so the
            ' following text boxes are drawn without frames.
            .PenSize = 0.01
            .PenColor = Color.Gray 'Falzmarken
            .Line(0.3, 10.3, 0.7, 10.3)
            .Line(0.3, 14.8, 0.6, 14.8)
            .Line(0.3, 20.8, 0.7, 20.8)
            .PenSize = 0

            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' The footer is written at a fixed 27 cm from the top, independent of x.
            .WriteBox(D, 27, y, VFREE, "Simply Hotel 2 - ©" & Now.ToString("yyyy") & " torlevia.at Software OG")

            .PenSize = 0
            ' The alignment chosen here applies to the logo placement and all three header lines
            ' below.
            If Rechnungsformular(1).Kopfzentrieren = True Then
                .TextAlignment = TextAlignment.Center
            Else
                .TextAlignment = TextAlignment.Left
            End If

            ' The logo is printed either above the header lines (here) or below them (the block
            ' after Kopfzeile3), never both. In each case it is printed only if the file exists.
            If Rechnungsformular(1).LogoOberhalb = True Then

                If File.Exists(Rechnungsformular(1).Logooben) = True Then

                    ' The width defaults to 15.5 when none is configured and is capped at the 19.5
                    ' right edge.
                    Dim LogoBreite As Double = 15.5
                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If
                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim LinkerRand As Double = 2
                    Dim RechterRand As Double = 19.5
                    ' Example: width 10 gives LinkerRand (19.5 - 10) / 2 = 4.75 and RechterRand
                    ' 19.5 - 4.75 = 14.75. Adding the 2 cm margin then makes LinkerRand 6.75.
                    If LogoBreite < 19.5 Then
                        LinkerRand = (19.5 - LogoBreite) / 2
                        RechterRand = 19.5 - LinkerRand
                        LinkerRand += 2
                    End If

                    ' When centred, the computed edges are used only if a width is configured;
                    ' otherwise the fixed box from 6 to 15.5 is used. When left-aligned, the box
                    ' starts at D and its right coordinate is LogoBreite.
                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(LinkerRand, x, RechterRand, VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, x, 15.5, VFREE, Rechnungsformular(1).Logooben)
                        End If
                    Else
                        .Picture(D, x, LogoBreite, VFREE, Rechnungsformular(1).Logooben)
                    End If
                    ' Moving down by the picture height keeps the header lines from overlapping
                    ' the logo.
                    x += .nHeight
                End If
            End If

            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True
            ' Concatenating with "" turns a Nothing header line into an empty string before it is
            ' written.
            .WriteBox(D, x, y, VFREE, Rechnungsformular(1).Kopfzeile1 & "")
            x += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False
            .WriteBox(D, x, y, VFREE, Rechnungsformular(1).Kopfzeile2 & "")
            x += .nHeight

            .WriteBox(D, x, y, VFREE, Rechnungsformular(1).Kopfzeile3 & "")
            x += .nHeight + 0.1

            ' Same width and centring rules as the logo block above, applied after the header
            ' lines.
            If Rechnungsformular(1).LogoOberhalb = False Then

                If File.Exists(Rechnungsformular(1).Logooben) = True Then

                    Dim LogoBreite As Double = 15.5
                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If
                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim LinkerRand As Double = 2
                    Dim RechterRand As Double = 19.5
                    If LogoBreite < 19.5 Then
                        LinkerRand = (19.5 - LogoBreite) / 2
                        RechterRand = 19.5 - LinkerRand
                        LinkerRand += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(LinkerRand, x, RechterRand, VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, x, 15.5, VFREE, Rechnungsformular(1).Logooben)
                        End If
                    Else
                        .Picture(D, x, LogoBreite, VFREE, Rechnungsformular(1).Logooben)
                    End If
                    x += .nHeight
                End If
            End If
            ' The separator line closes the header area.
            x += 0.2
            .PenSize = 0.03
            .Line(D, x, y, x)

            x += .nHeight + 0.5

            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = False
            .TextAlignment = TextAlignment.Right
            ' The date, time and currency are placed at a fixed 2 cm from the top, right-aligned,
            ' so they sit in the header area whatever x is.
            .WriteBox(D, 2, y, VFREE, Now.ToLongDateString & " " & Now.ToShortTimeString & " | " & Firmendaten(1).WaehrungsKuerzelHauptwaehrung)

            'Demoversion
            If DemoModus = True Then
                .TextColor = Color.Red
                .WriteBox(D, 2.4, y, VFREE, "Simply Hotel 2 DEMOVERSION" & vbNewLine & "Summen verfälscht!")
                .TextColor = Color.Black
            End If

            ProgressBar1.Value += 1

            ' The fiscal status block is printed for X, Z and reprints alike. Its content depends
            ' on the EFSTA_STATE_ values, laid out in four columns at D, D+4, D+8 and D+12.
            If My.Settings.EFSTA_Aktiv = True Then

                If EFSTA_STATE_Country.ToUpper = "AT" Then

                    .PenSize = 0
                    .SetFont("Arial", 10)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(D, x, VFREE, VFREE, "Fiskaldaten")

                    x += .nHeight + 0.3
                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(D, x, y, VFREE, "EFR Webservice Version:")
                    .WriteBox(D + 4, x, y, VFREE, EFSTA_STATE_version)
                    .WriteBox(D + 8, x, y, VFREE, "EFR ist online:")

                    ' An empty online status is printed as a red warning instead of a value.
                    If EFSTA_STATE_Online = "" Then
                        .TextColor = Color.Red
                        .WriteBox(D + 12, x, y, VFREE, "Webservice hat keinen Internetzugang")
                        .TextColor = Color.Black
                    Else
                        .WriteBox(D + 12, x, y, VFREE, "ja")
                    End If

                    x += .nHeight
                    .WriteBox(D, x, y, VFREE, "Fiskalland:")
                    .WriteBox(D + 4, x, y, VFREE, EFSTA_STATE_Country)
                    .WriteBox(D + 8, x, y, VFREE, "EFR Zertifikat:")
                    If EFSTA_STATE_SC = "" Then
                        .TextColor = Color.Red
                        .WriteBox(D + 12, x, y, VFREE, "Zertifikat nicht verfügbar")
                        .TextColor = Color.Black
                    Else
                        .WriteBox(D + 12, x, y, VFREE, EFSTA_STATE_SC)
                    End If

                    x += .nHeight

                    .WriteBox(D, x, y, VFREE, "EFR Firmenidentifikation:")
                    .WriteBox(D + 4, x, y, VFREE, EFSTA_STATE_Company)
                    .WriteBox(D + 8, x, y, VFREE, "EFR RN:")
                    .WriteBox(D + 12, x, y, VFREE, EFSTA_STATE_RN)

                    x += .nHeight


                    .WriteBox(D, x, y, VFREE, "EFR Webservice IP:")
                    .WriteBox(D + 4, x, y, VFREE, My.Settings.EFSTA_IP)
                    .WriteBox(D + 8, x, y, VFREE, "Kassenidentfikation:")
                    .WriteBox(D + 12, x, y, VFREE, My.Settings.EFSTA_Kassennummer)


                    x += .nHeight


                ElseIf EFSTA_STATE_Country.ToUpper = "DE" Then

                    ' The "DE" layout shows the register value instead of the certificate and
                    ' leaves out the till number.
                    .PenSize = 0
                    .SetFont("Arial", 10)
                    .TextBold = True
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(D, x, VFREE, VFREE, "Fiskaldaten")

                    x += .nHeight + 0.3
                    .PenSize = 0
                    .SetFont("Arial", 8)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(D, x, y, VFREE, "EFR Webservice Version:")
                    .WriteBox(D + 4, x, y, VFREE, EFSTA_STATE_version)
                    .WriteBox(D + 8, x, y, VFREE, "EFR ist online:")

                    If EFSTA_STATE_Online = "" Then
                        .TextColor = Color.Red
                        .WriteBox(D + 12, x, y, VFREE, "Webservice hat keinen Internetzugang")
                        .TextColor = Color.Black
                    Else
                        .WriteBox(D + 12, x, y, VFREE, "ja")
                    End If

                    x += .nHeight
                    .WriteBox(D, x, y, VFREE, "Fiskalland:")
                    .WriteBox(D + 4, x, y, VFREE, EFSTA_STATE_Country)
                    .WriteBox(D + 8, x, y, VFREE, "EFR Register:")
                    .WriteBox(D + 12, x, y, VFREE, EFSTA_STATE_RNcloud)

                    x += .nHeight

                    .WriteBox(D, x, y, VFREE, "EFR Firmenidentifikation:")
                    .WriteBox(D + 4, x, y, VFREE, EFSTA_STATE_Company)
                    .WriteBox(D + 8, x, y, VFREE, "EFR RN / ID:")
                    .WriteBox(D + 12, x, y, VFREE, EFSTA_STATE_RN)

                    x += .nHeight


                    .WriteBox(D, x, y, VFREE, "EFR Webservice IP:")
                    .WriteBox(D + 4, x, y, VFREE, My.Settings.EFSTA_IP)

                    x += .nHeight

                Else
                    'noch kein Country ausgewählt
                End If

                ' The extra gap is added even when the country matches neither case, in which case
                ' no rows are printed.
                x += .nHeight + 0.5

            End If

            ProgressBar1.Value += 1

            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            ' The heading text follows the report type, and any type other than X or Z is labelled
            ' as a reprint.
            If BerichtsArt = "X" Then
                .WriteBox(D, x, VFREE, VFREE, "X-Bericht (Zwischenbericht)")
            ElseIf BerichtsArt = "Z" Then
                .WriteBox(D, x, VFREE, VFREE, "Z-Bericht (täglicher Abschluss) | ZNR " & ZBerichte(0).ZNummer_NODB.ToString)
            Else 'Z-Nachdruck
                .WriteBox(D, x, VFREE, VFREE, "Z-Bericht Nachdruck | ZNR " & ZBerichte(0).ZNummer_NODB.ToString)
            End If
            x += .nHeight + 0.3
            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = False
            .TextAlignment = TextAlignment.Left

            .WriteBox(D, x, y, VFREE, "Datum des Berichtes:")
            .WriteBox(D + 8, x, y, VFREE, ZBerichte(0).BerichtsDatum.ToShortDateString & " " & ZBerichte(0).BerichtsDatum.ToShortTimeString)
            x += .nHeight

            .WriteBox(D, x, y, VFREE, "Enthaltene Zahlbelegnummern:")
            .WriteBox(D + 8, x, y, VFREE, ZBerichte(0).vonBeleg.ToString & " - " & ZBerichte(0).bisBeleg.ToString)
            x += .nHeight

            .WriteBox(D, x, y, VFREE, "Zeitraum:")
            .WriteBox(D + 8, x, y, VFREE, ZBerichte(0).vonDatum.ToShortDateString _
                               & " " & ZBerichte(0).vonDatum.ToShortTimeString & " bis " _
                               & ZBerichte(0).bisDatum.ToShortDateString & " " & ZBerichte(0).bisDatum.ToShortTimeString)
            x += .nHeight

            .WriteBox(D, x, y, VFREE, "Mitarbeiter:")
            .WriteBox(D + 8, x, y, VFREE, ZBerichte(0).Benutzer)
            ' For X reports this method does not set the fiscal fields, so they print whatever
            ' ZBerichte(0) already contains. An empty Fiscal_Z prints blank boxes instead of the
            ' TSE rows.
            If My.Settings.EFSTA_Aktiv = True Then
                x += .nHeight
                If ZBerichte(0).Fiscal_Z <> "" Then
                    .WriteBox(D, x, y, VFREE, "Z-Nummer laut TSE:")
                    .WriteBox(D + 8, x, y, VFREE, ZBerichte(0).Fiscal_Z & " ")
                    x += .nHeight
                    .WriteBox(D, x, y, VFREE, "TSE Seriennummer:     " & ZBerichte(0).Fiscal_SN)
                Else
                    .WriteBox(D, x, y, VFREE, " ")
                    .WriteBox(D + 8, x, y, VFREE, " ")
                End If
                x += .nHeight + 0.3
                .PenSize = 0
                .TextAlignment = TextAlignment.Left
                ' The QR code is a 4 cm square at the right, from 16 to 20 cm. Its top is 3 cm
                ' above x, so it sits beside the rows just written.
                .QRCode(16, x - 3, 20, (x - 3) + 4, ZBerichte(0).FiscalCode_Memo)
            Else
                x += .nHeight + 0.3
            End If

            x += 1
            .SetFont("Arial", 10)
            .TextBold = True

            .WriteBox(D, x, y, VFREE, "Gesamtsumme aller Zahlungen:")
            ' FormatNumber rounds the total to two decimals for display only; the stored Summe is
            ' not changed.
            .WriteBox(D + 8, x, y, VFREE, FormatNumber(ZBerichte(0).Summe, 2))

            x += .nHeight
            x += 1

            ProgressBar1.Value += 1

            ' NaechsteSeite takes the current position and the report, and its return value
            ' replaces x for everything that follows.
            x = NaechsteSeite(x, VPEReport, False, True)

            .PenSize = 0
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            If BerichtsArt = "X" Then
                .WriteBox(D, x, VFREE, VFREE, "Zahlungseingänge im Zeitraum " & ZBerichte(0).vonDatum.ToShortDateString _
                               & " " & ZBerichte(0).vonDatum.ToShortTimeString & " bis " _
                               & ZBerichte(0).bisDatum.ToShortDateString & " " & ZBerichte(0).bisDatum.ToShortTimeString)
            Else
                .WriteBox(D, x, VFREE, VFREE, "Zahlungseingänge für ZNR " & ZBerichte(0).ZNummer_NODB.ToString & " im Zeitraum " & ZBerichte(0).vonDatum.ToShortDateString _
                               & " " & ZBerichte(0).vonDatum.ToShortTimeString & " bis " _
                               & ZBerichte(0).bisDatum.ToShortDateString & " " & ZBerichte(0).bisDatum.ToShortTimeString)
            End If

            x += .nHeight + 0.5
            x = NaechsteSeite(x, VPEReport, False, True)

            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(D, x, VFREE, VFREE, "Zahlart")
            .TextAlignment = TextAlignment.Right
            ' The counts are right-aligned to end at 16 cm and the amounts to end at 19.5 cm,
            ' matching the right edge y.
            .WriteBox(D, x, D + 14, VFREE, "Zahlungen")
            .WriteBox(D, x, D + 17.5, VFREE, "Betrag")
            x += .nHeight
            .PenSize = 0.03
            .Line(D, x, y, x)

            x += .nHeight + 0.3

            x = NaechsteSeite(x, VPEReport, False, True)

            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = False

            ' Rows are listed from slot 1 until the first empty payment type, so filled slots
            ' after a gap are not printed.
            For zz = 1 To MaxZahlungseingaenge
                If ZahlungseingaengeZahlart(zz) <> "" Then
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(D, x, VFREE, VFREE, ZahlungseingaengeZahlart(zz).ToUpper)
                    .TextAlignment = TextAlignment.Right
                    .WriteBox(D, x, D + 14, VFREE, ZahlungseingaengeMenge(zz).ToString)
                    .WriteBox(D, x, D + 17.5, VFREE, FormatNumber(ZahlungseingaengeSumme(zz), 2))
                    x += .nHeight
                    ' The position is passed through NaechsteSeite after every row, so a long list
                    ' continues from the returned position.
                    x = NaechsteSeite(x, VPEReport, False, True)
                Else
                    Exit For
                End If
            Next

            x += 0.5

            'Demoversion
            If DemoModus = True Then
                ' In demo mode a red notice is printed centred under the list.
                x += 0.5
                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False
                .TextAlignment = TextAlignment.Center
                .TextColor = Color.Red
                .WriteBox(D, x, y, VFREE, "Gedruckt mit der DEMOVERSION von Simply Hotel 2 - Summen verfälscht!")
                .TextColor = Color.Black

            End If

            ' Preview shows the finished document in the embedded control.
            .Preview()

            ProgressBar1.Value += 1

        End With


        ' The bar is hidden and the output button is enabled only when the report was built; the
        ' early exits above leave the button as it was.
        ProgressBar1.Visible = False
        Button_BerichtAusgeben.Enabled = True

    End Sub

End Class
