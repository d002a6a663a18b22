' Builds A4 print documents (invoice-type forms, a payment receipt, a guest registration form, a
' group room list) and a landscape printout of any ListView, all on the one shared VPE control
' VPEReport. Each routine closes any document left open on that control, sets toolbar flags, may
' move the control into a host panel, and opens a new document. It then places text, lines,
' pictures and QR codes top to bottom, advancing a vertical cursor in centimetres by each object's
' height. Content comes from global records filled elsewhere. NaechsteSeite inserts continuation
' notes and page breaks using the module-level page counter.
Imports IDEALSoftware.VpeProfessional

Module Mdl_VPE

    ''' <summary>
    ''' The one report control that every routine in this module draws on. Because it is reused,
    ''' each routine first closes any document still open on it. Adding it to a host panel takes it
    ''' out of whichever container held it before, since a WinForms control has a single parent.
    ''' </summary>
    Public VPEReport As New IDEALSoftware.VpeProfessional.VpeControl
    ''' <summary>
    ''' Page counter shared with NaechsteSeite, which prints it in continuation notes and adds one
    ''' per break. ErstelleAuftragsPDF and ErstelleGruppenListe set it to 1 before laying out, so
    ''' any other caller of NaechsteSeite has to reset it too, or the notes carry on the previous
    ''' document's numbering.
    ''' </summary>
    Public AktuelleSeite As Integer
    ''' <summary>
    ''' Set back to 0 by NaechsteSeite on every page break.
    ''' </summary>
    Public Artikelanfang As Double = 0
    Public ZusatzTexthoehe As Double = 0

#Region "Geball in einem"
    ''' <summary>
    ''' Lays out the form for Rechnung(1) on A4: header and logos, address and info column, title,
    ''' positions table, net, tax and gross totals, fiscal data, payments, closing text and footer.
    ''' ZeilenNummer is the vertical cursor in centimetres; after each box it grows by nHeight, the
    ''' height VPE reports for the object just placed. NaechsteSeite runs at section boundaries to
    ''' break once the cursor passes 26. WerkzeugeAnzeigen switches toolbar and frame,
    ''' Begrenzungspanel hosts the control, and Drucken only matters while the settings form is
    ''' hidden.
    ''' </summary>
    Public Sub ErstelleAuftragsPDF(ByVal Drucken As Boolean, ByVal WerkzeugeAnzeigen As Boolean, Optional Begrenzungspanel As Panel = Nothing)

        AktuelleSeite = 1
        With VPEReport

            ' The shared control may still hold the previous document, because this routine,
            ' DruckeGaesteBlatt and ErstelleGruppenListe all leave theirs open; closing it first
            ' gives OpenDoc a fresh start.
            If .IsOpen Then .CloseDoc()

            ' With tools shown, the toolbar and zoom control appear; without them, toolbar, zoom,
            ' frame and rulers are all turned off so only the page is visible.
            If WerkzeugeAnzeigen = True Then
                .ToolBar = True
                .tbScale = True
            Else
                .ToolBar = False
                .tbScale = False
                .BorderStyle = BorderStyle.None
                .Rulers = False
            End If


            ' Only the mail, print and navigation buttons stay enabled; tbNavigate is assigned
            ' twice and the later True wins.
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

            ' Docks the control inside the given panel with a one-pixel inset on each side;
            ' without a panel the control is not moved.
            If Begrenzungspanel IsNot Nothing Then
                Begrenzungspanel.Controls.Add(VPEReport)
                VPEReport.Left = 1
                VPEReport.Top = 1
                VPEReport.Width = Begrenzungspanel.Width - 2
                VPEReport.Height = Begrenzungspanel.Height - 2
            End If

            ' OpenDoc must come before the page setup and all drawing calls. Logical page and
            ' device paper are both set to 21 × 29.7, so every coordinate below is in centimetres
            ' from the top-left corner of an A4 sheet.
            .OpenDoc()
            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21.0
            .PageHeight = 29.7
            .DevPaperWidth = 21.0
            .DevPaperHeight = 29.7
            .StatusText = "A4"
            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey

            ' Three short gray ticks at the left edge, at heights 10.3, 14.8 and 20.8, drawn the
            ' same way by each portrait form in this module before any content.
            .PenSize = 1 / 100
            .PenColor = Color.Gray
            .Line(0.3, 10.3, 0.7, 10.3)
            .Line(0.3, 14.8, 0.6, 14.8)
            .Line(0.3, 20.8, 0.7, 20.8)

            ' RandLinks (2) is the left x and TextbereichLinks (19.5) the right x of full-width
            ' boxes, so content spans 17.5 cm; ZeilenNummer starts 1.5 cm from the top.
            Dim ZeilenNummer As Double = 1.5
            Dim RandLinks As Double = 2
            Dim TextbereichLinks As Double = 19.5
            Dim TextbereichOben As Double = 29

            .PenSize = 0
            ' The alignment chosen here carries into the three header lines written after the
            ' logo, centring or left-aligning them according to the form setting.
            If Rechnungsformular(1).Kopfzentrieren = True Then
                .TextAlignment = TextAlignment.Center
            Else
                .TextAlignment = TextAlignment.Left
            End If

            'Logo drucken 



            If Rechnungsformular(1).LogoOberhalb = True Then
                ' The logo above the header is placed only if its file exists; a missing file
                ' leaves the header lines starting at y 1.5.
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    ' Width defaults to 15.5 cm when the form stores none (0 or less) and is
                    ' capped at 19.5.
                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    ' For a narrower logo, the margin and right edge are derived from the 19.5
                    ' width. For LogoBreite 15.5 the margin is (19.5 − 15.5) / 2 = 2, the right x
                    ' is 19.5 − 2 = 17.5 and the left x becomes 2 + 2 = 4, giving a box from 4 to
                    ' 17.5. At the 19.5 cap the defaults 2 and 19.5 stand.
                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If


                    ' Centred headers use the computed box when a width is stored and the fixed
                    ' box 6 to 15.5 when it is not. Left-aligned headers place the logo from x 2
                    ' to x LogoBreite, the third Picture argument being a right coordinate as in
                    ' every other box here.
                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If
                    ' Moves the cursor below the picture by its placed height.
                    ZeilenNummer += .nHeight

                End If

            End If

            'Kopfzeile
            .PenSize = 0

            ' Company header: the first line is 12 pt bold, the second and third 8 pt regular,
            ' each advancing by its own height, then 0.1 cm of space before a logo placed below.
            .SetFont("Arial", 12)
            .TextBold = True

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile1)
            ZeilenNummer += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, (Rechnungsformular(1).Kopfzeile2))
            ZeilenNummer += .nHeight
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile3)
            ZeilenNummer += .nHeight + 1 / 10

            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = False Then
                ' Same placement rules as the logo above, applied after the header lines when
                ' LogoOberhalb is False; both positions draw the same Logooben file.
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight

                End If

            End If

            'Demo Modus

            If DemoModus = True Then
                ' The demo overlay is written in red at fixed y 8 and leaves ZeilenNummer
                ' unchanged; the colour goes back to black for the rest of the page.
                .TextColor = Color.Red
                .TextAlignment = TextAlignment.Center
                .SetFont("Arial", 8)
                .TextBold = False
                .WriteBox(RandLinks, 8, TextbereichLinks, VpeControl.VFREE, "Simply Hotel 2 DEMOVERSION" + vbNewLine + "Summen verfälscht!")
                .TextColor = Color.Black
            End If
            'Absender
            ZeilenNummer = 5
            ' The sender line (6 pt underlined) and the recipient address (11 pt bold) sit at
            ' fixed heights 5 and 5.5, whatever height the logo and header reached.
            .SetFont("Arial", 6)
            .TextUnderline = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Absender)
            .TextUnderline = False

            'Adresse
            ZeilenNummer = 5.5
            .SetFont("Arial", 11)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnung(1).AdressFeldRechnung_Memo)

            'Logodatei2
            If IO.File.Exists(Rechnungsformular(1).Logorechts) Then
                ' The right-hand info column starts at x 14. A second logo file, if present, goes
                ' there from y 1 and the column begins 1 cm below the logo's bottom; otherwise the
                ' column begins at y 5, level with the sender line.
                ZeilenNummer = 1
                .Picture(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Logorechts)
                ZeilenNummer += .nHeight + 1
            Else
                ZeilenNummer = 5
            End If
            .PenSize = 0

            'Seitennr und Datum
            .SetFont("Arial", 9)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' Each info row writes a left-aligned label and a right-aligned value into overlapping
            ' boxes at the same y, so label and value share one line and the cursor moves once per
            ' pair. The page number is the literal 1 because this block only appears on the first
            ' page.
            .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Seite:")
            .TextAlignment = TextAlignment.Right

            'Seitennummer
            .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "1")
            ZeilenNummer += .nHeight

            .TextAlignment = TextAlignment.Left
            .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Belegdatum:")
            .TextAlignment = TextAlignment.Right
            ' The date shows a two-digit day, the full month name and a four-digit year, with the
            ' month name taken from the current culture.
            .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnung(1).Rechnungsdatum.ToString("dd. MMMM yyyy"))
            ZeilenNummer += .nHeight

            'Zusatzoptionen wie BuchungsNr, Kundennummer

            If Rechnungsformular(1).Reservierungsnummer = True And Rechnung(1).Reservierungsnummer <> "" Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Buchungsnummer:")
                .TextAlignment = TextAlignment.Right
                .WriteBox(15, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnung(1).Reservierungsnummer)
                ZeilenNummer += .nHeight
            End If

            If Rechnungsformular(1).Bearbeiter = True And Rechnung(1).Bearbeiter <> "" Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Betreuer:")
                .TextAlignment = TextAlignment.Right
                .WriteBox(16, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " " + Rechnung(1).Bearbeiter)
                ZeilenNummer += .nHeight
            End If

            If Rechnungsformular(1).Kundennummer = True And Rechnung(1).Kundennummer_Rechnung <> "" Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Kundennummer:")
                .TextAlignment = TextAlignment.Right
                .WriteBox(16, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " " + Rechnung(1).Kundennummer_Rechnung)
                ZeilenNummer += .nHeight
            End If

            If Rechnungsformular(1).KundeUID = True And Rechnung(1).UID_Rechnung <> "" Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "UID:")
                .TextAlignment = TextAlignment.Right
                .WriteBox(16, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " " + Rechnung(1).UID_Rechnung)
                ZeilenNummer += .nHeight
            End If


            If Rechnungsformular(1).KundeTelefon = True And Rechnung(1).Telefon_Rechnung <> "" Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Telefon:")
                .TextAlignment = TextAlignment.Right
                .WriteBox(15, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " " + Rechnung(1).Telefon_Rechnung)
                ZeilenNummer += .nHeight
            End If

            If Rechnungsformular(1).KundeEmail = True And Rechnung(1).Email_Rechnung <> "" Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Email:")
                .TextAlignment = TextAlignment.Right
                .WriteBox(15, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnung(1).Email_Rechnung)
                ZeilenNummer += .nHeight
            End If

            'Individueller Text 
            ZeilenNummer = 9.5

            ' The body starts at the fixed height 9.5, whatever length the info column reached. A
            ' free text, when present, gets 0.2 cm above and 0.3 cm below.
            If Rechnung(1).IndividuellerText <> "" Then
                ZeilenNummer += 0.2
                .SetFont("Arial", 9)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnung(1).IndividuellerText)
                ZeilenNummer += .nHeight + 0.3
            End If

            ' The document title follows Rechnung(1).Formular: invoices, corrections and credit
            ' notes add the number, while offers and booking confirmations print the bare word.
            ' Any other value writes nothing, yet the cursor still moves by the height of the
            ' previously placed object.
            .SetFont("Arial", 11)
            .TextBold = True
            .TextAlignment = TextAlignment.Left

            'Formularbezeichung
            Select Case Rechnung(1).Formular
                Case "Rechnung"
                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Rechnung " + Rechnung(1).Rechnungsnummer_NODB)
                Case "Angebot"
                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Angebot")
                Case "Buchungsbestätigung"
                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Buchungsbestätigung")
                Case "Rechnungskorrektur", "Gutschrift"
                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnung(1).Formular + " " + Rechnung(1).Rechnungsnummer_NODB)
            End Select
            ' Moves below the title before the optional lead-in text of the order type.
            ZeilenNummer += .nHeight

            'Texte aus Auftragssart eintragen

            Dim Formularart As Integer
            ' Finds which of the four order types matches the form name, to pick its texts above
            ' and below the table. With no match, Formularart keeps its default 0 and entry 0 of
            ' Auftragsarten is read.
            For i As Integer = 1 To 4
                If Rechnung(1).Formular = Auftragsarten(i).Bezeichnung Then
                    Formularart = i
                    Exit For
                End If
            Next

            ' The order type's lead-in text, 9 pt, with 0.2 cm of space on each side.
            If Auftragsarten(Formularart).TextOberhalb <> "" Then

                ZeilenNummer += 0.2
                .SetFont("Arial", 9)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Auftragsarten(Formularart).TextOberhalb)
                ZeilenNummer += .nHeight + 0.2
            End If

            'Zwischenlinie zeichnen
            ZeilenNummer += 1 / 10
            ' Thin black rule that opens the positions table; setting the pen size back to 0
            ' afterwards keeps the following text boxes unframed.
            .PenSize = 1 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            .PenSize = 0
            .SetFont("Arial", 7)
            .TextBold = True
            .TextAlignment = TextAlignment.Left

            'Spaltentitel: Menge, Bezeichnung, Einzelpreis, Steuersatz, Gesmatpreis ausgeben
            .WriteBox(RandLinks, ZeilenNummer, RandLinks + 2.4, VpeControl.VFREE, "Menge")
            ' Column layout shared with the rows below: quantity 2–4.4, description 3–13, unit
            ' price 13–15, tax rate 15–17 and total 17–19.5. The three numeric headers are
            ' right-aligned to line up with the amounts.
            .WriteBox(RandLinks + 1, ZeilenNummer, RandLinks + 11, VpeControl.VFREE, "Leistung")

            .TextAlignment = TextAlignment.Right
            ' The unit price header, like the unit price in each row, appears only when the form
            ' enables unit prices.
            If Rechnungsformular(1).Einzelpreise = True Then .WriteBox(RandLinks + 11, ZeilenNummer, RandLinks + 13, VpeControl.VFREE, "Einzelpreis")
            .WriteBox(RandLinks + 13, ZeilenNummer, RandLinks + 15, VpeControl.VFREE, "Steuersatz")
            .WriteBox(RandLinks + 15, ZeilenNummer, RandLinks + 17.5, VpeControl.VFREE, "Gesamtpreis")

            ZeilenNummer += .nHeight + 1 / 10

            'Zwischenlinie zeichnen
            .PenSize = 1 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 3 / 10
            'Alle vorhandenen Positionen ausgeben
            Dim vorIndex As Double = 0
            Dim vorText As String = ""
            Dim Zwischensummen(5) As Double

            Dim RelError As Boolean

            ' Walks position slots 1 to MaxRechnungsPosAnzeige and skips any slot with an empty
            ' description, so blank slots leave no gap.
            For j As Integer = 1 To MaxRechnungsPosAnzeige
                If RechnungsPositionen(j).Artikelbezeichnung <> "" Then


                    ' ArtderPosition decides the row style. Type 3 prints italic with its quantity
                    ' indented; types 5 and 6 print no quantity in the first column; type 6 also
                    ' hides the unit price; type 5 writes its description from the left margin,
                    ' bold when it contains 'Leistungen aus'.
                    If RechnungsPositionen(j).ArtderPosition = 3 Then
                        .TextItalic = True
                    Else
                        .TextItalic = False
                    End If

                    ' Font, weight and alignment are set again for every row because
                    ' NaechsteSeite, called after the previous row, may have left 8 pt centred
                    ' text.
                    .PenSize = 0
                    .SetFont("Arial", 9)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left

                    If RechnungsPositionen(j).ArtderPosition <> 3 And RechnungsPositionen(j).ArtderPosition <> 5 And RechnungsPositionen(j).ArtderPosition <> 6 Then
                        ' The quantity is formatted with two decimals in the current culture.
                        .WriteBox(RandLinks, ZeilenNummer, RandLinks + 2.4, VpeControl.VFREE, (FormatNumber(RechnungsPositionen(j).Menge, 2)))
                    End If
                    .TextAlignment = TextAlignment.Right

                    ' Positions priced at 0 show no price, tax rate or total. The total is price
                    ' times quantity, e.g. 45.50 × 2 = 91.00, and the tax column shows the rate
                    ' followed by ' %'.
                    If RechnungsPositionen(j).Preis <> 0 Then

                        If Rechnungsformular(1).Einzelpreise = True And RechnungsPositionen(j).ArtderPosition <> 6 Then
                            .WriteBox(RandLinks + 11, ZeilenNummer, RandLinks + 13, VpeControl.VFREE, FormatNumber(RechnungsPositionen(j).Preis, 2))
                        End If
                        .WriteBox(RandLinks + 13, ZeilenNummer, RandLinks + 15, VpeControl.VFREE, FormatNumber(RechnungsPositionen(j).Steuer, 2) + " %")
                        .WriteBox(RandLinks + 15, ZeilenNummer, RandLinks + 17.5, VpeControl.VFREE, FormatNumber(RechnungsPositionen(j).Preis * RechnungsPositionen(j).Menge, 2))

                    End If

                    .TextAlignment = TextAlignment.Left


                    ' The description is written after the numbers, with left alignment restored
                    ' and surrounding spaces trimmed; type 5 rows reset bold afterwards so the
                    ' next row starts regular.
                    Select Case RechnungsPositionen(j).ArtderPosition
                        Case 5
                            If RechnungsPositionen(j).Artikelbezeichnung.Contains("Leistungen aus") Then
                                .TextBold = True
                            End If
                            .WriteBox(RandLinks, ZeilenNummer, RandLinks + 11, VpeControl.VFREE, Trim(RechnungsPositionen(j).Artikelbezeichnung))
                            .TextBold = False
                        Case 3
                            .WriteBox(RandLinks + 1, ZeilenNummer, RandLinks + 2.4, VpeControl.VFREE, FormatNumber((RechnungsPositionen(j).Menge), 2))
                            .WriteBox(RandLinks + 2, ZeilenNummer, RandLinks + 11, VpeControl.VFREE, Trim(RechnungsPositionen(j).Artikelbezeichnung))
                        Case Else
                            .WriteBox(RandLinks + 1, ZeilenNummer, RandLinks + 11, VpeControl.VFREE, Trim(RechnungsPositionen(j).Artikelbezeichnung))
                    End Select
                    ' Advances by the height of the description box, the last one written in the
                    ' row, plus 0.01 cm. NaechsteSeite then breaks the page if the cursor is past
                    ' 26.
                    ZeilenNummer += .nHeight + 0.01

                    'Seitenumbruch überprüfen
                    ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

                End If

            Next

            ' A guest block is printed only when the guest's customer number is set and differs
            ' from the invoice customer number, so an invoice addressed to the guest carries no
            ' second copy of the address.
            If Rechnung(1).Kundennummer_Gast <> Rechnung(1).Kundennummer_Rechnung And Rechnung(1).Kundennummer_Gast <> "" Then
                ZeilenNummer += 0.2
                .SetFont("Arial", 9)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks + 1, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Gast:" + vbNewLine + Rechnung(1).AdressFeldGast_Memo)
                ZeilenNummer += .nHeight + 0.2
                'Seitenumbruch überprüfen
                ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)
            Else
                ' Without a guest block, the cursor moves by the height of the last placed box
                ' less 0.2 cm before the rule above the totals.
                ZeilenNummer += .nHeight - 0.2
            End If


            .PenSize = 1 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 0.2

            'Netto Ausgeben
            .PenSize = 0
            .SetFont("Arial", 9)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Rechnungsbetrag exkl. MWST.")
            .TextAlignment = TextAlignment.Right
            ' Amounts in the totals area are right-aligned in the box from 16 to 19.5, while
            ' labels run left from x 2.
            .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber(Rechnung(1).Nettobetrag, 2))
            ZeilenNummer += .nHeight

            'Seitenumbruch überprüfen
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Steuerbeträge ausgeben
            .PenSize = 0
            .SetFont("Arial", 9)
            .TextBold = False

            ' One tax line per rate group with a non-zero net base: groups A to D use company
            ' rates 1 to 4, and E uses SteuersatzFuerLogis. Tax is net / 100 × rate, e.g. a base
            ' of 200.00 at 10 % prints 20.00. Zero bases are skipped, so unused rates leave no
            ' line.
            If Rechnung(1).NettoA <> 0 Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "A: " + FormatNumber(Firmendaten(1).Steuersatz1, 2) + "% MwSt. auf " + FormatNumber(Rechnung(1).NettoA, 2))
                .TextAlignment = TextAlignment.Right
                .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber((Rechnung(1).NettoA / 100) * Firmendaten(1).Steuersatz1, 2))
                ZeilenNummer += .nHeight

            End If

            If Rechnung(1).NettoB <> 0 Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "B: " + FormatNumber(Firmendaten(1).Steuersatz2, 2) + "% MwSt. auf " + FormatNumber(Rechnung(1).NettoB, 2))
                .TextAlignment = TextAlignment.Right
                .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber((Rechnung(1).NettoB / 100) * Firmendaten(1).Steuersatz2, 2))
                ZeilenNummer += .nHeight

            End If

            If Rechnung(1).NettoC <> 0 Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "C: " + FormatNumber(Firmendaten(1).Steuersatz3, 2) + "% MwSt. auf " + FormatNumber(Rechnung(1).NettoC, 2))
                .TextAlignment = TextAlignment.Right
                .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber((Rechnung(1).NettoC / 100) * Firmendaten(1).Steuersatz3, 2))
                ZeilenNummer += .nHeight
            End If

            If Rechnung(1).NettoD <> 0 Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "D: " + FormatNumber(Firmendaten(1).Steuersatz4, 2) + "% MwSt. auf " + FormatNumber(Rechnung(1).NettoD, 2))
                .TextAlignment = TextAlignment.Right
                .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber((Rechnung(1).NettoD / 100) * Firmendaten(1).Steuersatz4, 2))
                ZeilenNummer += .nHeight
            End If

            If Rechnung(1).NettoE <> 0 Then
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "E: " + FormatNumber(Firmendaten(1).SteuersatzFuerLogis, 2) + "% MwSt. auf " + FormatNumber(Rechnung(1).NettoE, 2))
                .TextAlignment = TextAlignment.Right
                .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber((Rechnung(1).NettoE / 100) * Firmendaten(1).SteuersatzFuerLogis, 2))
                ZeilenNummer += .nHeight
            End If

            'Seitenumbruch überprüfen
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Gesamtbetrag ausgeben
            ZeilenNummer += 0.1
            ' A rule, then the gross total in 10 pt bold, labelled with the main currency code
            ' from the company data.
            .PenSize = 1 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 0.1

            .PenColor = Color.Black
            .PenSize = 0
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            ' The label runs from the left margin, while the amount is right-aligned in 16–19.5 on
            ' the same line.
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "GESAMTBETRAG in " + Firmendaten(1).WaehrungsKuerzelHauptwaehrung)
            .TextAlignment = TextAlignment.Right
            .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber(Rechnung(1).Bruttobetrag, 2))
            ZeilenNummer += .nHeight + 0.1

            'Ohne Zahlungen

            If Firmendaten(1).WaehrungsKuerzelZweitwaehrung <> "" And Firmendaten(1).WaehrungsUmrechnungsfaktor <> 0 Then

                ' A second-currency total is added only when a second currency code is set and the
                ' conversion factor is non-zero. It is the gross total times the factor, e.g.
                ' 100.00 × 1.10 prints 110.00.
                .PenColor = Color.Black
                .PenSize = 0

                .SetFont("Arial", 9)
                .TextBold = False

                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "GESAMTBETRAG in " + Firmendaten(1).WaehrungsKuerzelZweitwaehrung)
                .TextAlignment = TextAlignment.Right


                .WriteBox(RandLinks + 14, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, FormatNumber(Rechnung(1).Bruttobetrag * Firmendaten(1).WaehrungsUmrechnungsfaktor, 2))
                ZeilenNummer += .nHeight + 0.1

            End If

            ' Closing rule under the totals; the cursor then passes through NaechsteSeite before
            ' the fiscal block.
            .PenSize = 1 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 0.1

            .PenColor = Color.Black

            'Zwischenseitenumbruch
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Fiskaldaten eintragen
            If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 2 Then
                ' Fiscal block for country setting 2, in 6 pt. With QR printing on, a 2.5 cm
                ' square code holding Fiskalnummer_Memo goes at the left margin and the label
                ' starts 2.7 cm right of the margin; otherwise the label starts at the margin.
                ' Either way 2.5 cm is reserved.
                .SetFont("Arial", 6)
                .TextBold = False
                .PenSize = 0
                .TextAlignment = TextAlignment.Left

                If My.Settings.EFSTAD_DruckeQR = True Then
                    .WriteBox(RandLinks + 2.7, ZeilenNummer + 0.1, TextbereichLinks, VpeControl.VFREE, Rechnung(1).FiskalLabel_Memo)
                    .QRCode(RandLinks, ZeilenNummer, RandLinks + 2.5, ZeilenNummer + 2.5, Rechnung(1).Fiskalnummer_Memo)

                Else
                    .WriteBox(RandLinks, ZeilenNummer + 0.1, TextbereichLinks, VpeControl.VFREE, Rechnung(1).FiskalLabel_Memo)
                End If
                ZeilenNummer += 2.5
            End If

            'Seitenumbruch überprüfen
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Zahlungen eintragen

            If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 1 Then

                'Das Österreichssystem cash register - für jede einzeln
                If Gesamt_Zahlungen <> 0 Then
                    ' Payments for country setting 1 are listed only when Gesamt_Zahlungen is
                    ' non-zero. A bold heading gives the booking number and total, then one entry
                    ' follows per payment slot 1 to Maxzahlungen with a non-zero amount;
                    ' NaechsteSeite runs before each entry rather than after.
                    ZeilenNummer += 0.5
                    .SetFont("Arial", 9)
                    .TextBold = True
                    .PenSize = 0
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Zahlungen zu Buchungsnummer " + Rechnung(1).Reservierungsnummer + ": " + FormatNumber(Gesamt_Zahlungen, 2))
                    ZeilenNummer += .nHeight + 0.1
                    .TextBold = False

                    Dim Labelergaenzung As String
                    For x As Integer = 1 To Maxzahlungen
                        If Zahlungen(x).Betrag <> 0 Then
                            'Seitenumbruch überprüfen für jeweilige Zahlung
                            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)
                            .TextAlignment = TextAlignment.Left
                            ' The extra line defaults to the payment's fiscal label. Whenever
                            ' bezahltam is non-empty, it is replaced by a booking note built from
                            ' the first 10 characters of that field.
                            Labelergaenzung = Zahlungen(x).FiscalCodeLabel

                            If Zahlungen(x).bezahltam <> "" Then
                                Labelergaenzung = "verbucht am " + Left(Zahlungen(x).bezahltam, 10)
                            End If

                            ' Codes longer than 20 characters get a QR entry, with the register ID
                            ' cut from the code: the first 8 characters are dropped and the
                            ' remainder is cut before its first underscore. For a 30-character
                            ' code, Right keeps characters 9 to 30, 22 in all, and Left keeps
                            ' those before the first '_'. The remainder needs an underscore, since
                            ' InStr returning 0 would ask Left for length −1, which raises an
                            ' error.
                            If Zahlungen(x).FiscalCodeMemo.Length > 20 Then
                                Dim BelegnummderKasse As String = Right(Zahlungen(x).FiscalCodeMemo, Zahlungen(x).FiscalCodeMemo.Length - 8)
                                Dim EndeKassenID As Integer = InStr(BelegnummderKasse, "_")
                                BelegnummderKasse = Left(BelegnummderKasse, EndeKassenID - 1)

                                ' The QR square spans 2.5 cm. The multi-line text beside it starts
                                ' 0.5 cm lower, and the cursor moves a full 2.5 cm whatever the
                                ' text's height.
                                .QRCode(RandLinks, ZeilenNummer, RandLinks + 2.5, ZeilenNummer + 2.5, Zahlungen(x).FiscalCodeMemo)
                                .WriteBox(RandLinks + 2.7, ZeilenNummer + 0.5, TextbereichLinks, VpeControl.VFREE, Zahlungen(x).Datum.ToShortDateString + " | " + FormatNumber(Zahlungen(x).Betrag, 2) + " | " + Zahlungen(x).Zahlart + vbNewLine + "Beleg: " + Zahlungen(x).Belegnummer.ToString + vbNewLine + "Kassen-ID: " + BelegnummderKasse + vbNewLine + Labelergaenzung)
                                ZeilenNummer += 2.5
                            Else
                                ' Shorter codes print a single line of date, amount and payment
                                ' type, with the extra label appended only when it is non-empty.
                                If Labelergaenzung <> "" Then
                                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Zahlungen(x).Datum.ToShortDateString + " | " + FormatNumber(Zahlungen(x).Betrag, 2) + " | " + Zahlungen(x).Zahlart + " | " + Labelergaenzung)
                                Else
                                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Zahlungen(x).Datum.ToShortDateString + " | " + FormatNumber(Zahlungen(x).Betrag, 2) + " | " + Zahlungen(x).Zahlart)
                                End If
                                ZeilenNummer += .nHeight
                            End If

                        End If

                    Next
                    ZeilenNummer += 0.3
                End If

            End If

            'Seitenumbruch überprüfen
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Dubai System
            If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 2 Then

                ' Payments for country setting 2 follow the same pattern with their own layout: 6
                ' pt text, a QR code only when the code exceeds 20 characters and QR printing is
                ' enabled, and the text shifted 2.7 cm right of a code. OffsetFuerQR is reset for
                ' each payment so one payment's code does not indent the next.
                Dim OffsetFuerQR As Double = 0
                If Gesamt_Zahlungen <> 0 Then
                    ZeilenNummer += 0.5
                    .SetFont("Arial", 9)
                    .TextBold = True
                    .PenSize = 0
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Zahlungen zu Buchungsnummer " + Rechnung(1).Reservierungsnummer + ": " + FormatNumber(Gesamt_Zahlungen, 2))
                    ZeilenNummer += .nHeight + 0.1
                    .TextBold = False

                    For x As Integer = 1 To Maxzahlungen
                        If Zahlungen(x).Betrag <> 0 Then
                            'Seitenumbruch überprüfen
                            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)
                            .SetFont("Arial", 6)
                            .TextBold = False
                            .TextAlignment = TextAlignment.Left

                            OffsetFuerQR = 0
                            If Zahlungen(x).FiscalCodeMemo.Length > 20 And My.Settings.EFSTAD_DruckeQR = True Then
                                .QRCode(RandLinks, ZeilenNummer, RandLinks + 2.5, ZeilenNummer + 2.5, Zahlungen(x).FiscalCodeMemo)
                                OffsetFuerQR = 2.7
                            End If

                            ' Line breaks inside the fiscal label are replaced by spaces so it
                            ' prints as one run after a blank line; every entry reserves 2.5 cm,
                            ' with or without a code.
                            .WriteBox(RandLinks + OffsetFuerQR, ZeilenNummer + 0.4, TextbereichLinks, VpeControl.VFREE, "Betrag: " + FormatNumber(Zahlungen(x).Betrag, 2) + " | " + Zahlungen(x).Zahlart + " | Beleg: " + Zahlungen(x).Belegnummer.ToString + vbNewLine + vbNewLine + Replace(Zahlungen(x).FiscalCodeLabelDMemo, vbNewLine, " "))
                            ZeilenNummer += 2.5

                        End If

                    Next
                    ZeilenNummer += 0.3
                End If
            End If

            'Seitenumbruch überprüfen
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Ende Text eintragen
            If Auftragsarten(Formularart).TextUnterhalb <> "" Then

                ' Closing text of the order type matched before the table, in 9 pt with 0.2 cm of
                ' space on each side.
                ZeilenNummer += 0.2
                .PenSize = 0
                .SetFont("Arial", 9)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Auftragsarten(Formularart).TextUnterhalb)
                ZeilenNummer += .nHeight + 0.2
            End If

            'unterer Bereich Seitenumbruch
            ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False)

            'Fusszeile
            ZeilenNummer = 26
            ' The footer is drawn once, at fixed y 26 on whichever page is current at the end;
            ' NaechsteSeite's threshold of 26 keeps body text from running past that line.
            .PenSize = 1 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += 1 / 10

            ' Footer layout: a single element spans 2 to 19.5 down to y 29. Otherwise three
            ' columns of 5.8 cm (2–7.8, 7.8–13.6, 13.6–19.5) reach the page bottom at 29.7.
            If Rechnungsformular(1).NureinElementInFusszeile = True Then
                .PenSize = 0
                .SetFont("Arial", 7)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, 29, Rechnungsformular(1).Fusszeile1)
                ZeilenNummer += .nHeight
            Else

                .PenSize = 0
                .SetFont("Arial", 7)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, RandLinks + 5.8, 29.7, (Rechnungsformular(1).Fusszeile1))
                .WriteBox(RandLinks + 5.8, ZeilenNummer, RandLinks + 11.6, 29.7, (Rechnungsformular(1).Fusszeile2))
                .WriteBox(RandLinks + 11.6, ZeilenNummer, TextbereichLinks, 29.7, (Rechnungsformular(1).Fusszeile3))
                ZeilenNummer += .nHeight
            End If

            'Vorschau nur bei geöffneten Einstellungen - denn bei geöffneten Rechnungsformularen  bzw. RechnungsformularAuswahl
            If Frm_Einstellungen.Visible = True Then
                ' While the settings form is visible, the output depends on the panel. With a host
                ' panel, the document is previewed and shown in the PDF viewer dialog under a
                ' title built from form name, number and booking number. Without one, it is
                ' written as a PDF of that name into the pdf subfolder of the data folder and
                ' opened with the program registered for PDF files.
                If Begrenzungspanel IsNot Nothing Then
                    .Preview()
                    GlobalPDFViewerTitel = Rechnung(1).Formular + " " + Rechnung(1).Rechnungsnummer_NODB + " zu Buchung " + Rechnung(1).Reservierungsnummer
                    Frm_PDFViewer.ShowDialog()
                Else
                    Dim pfad As String
                    pfad = System.IO.Path.Combine(SH2_Datenordner, "pdf", Rechnung(1).Formular + " " + Rechnung(1).Rechnungsnummer_NODB + " zu Buchung " + Rechnung(1).Reservierungsnummer + ".pdf")
                    .WriteDoc(pfad)
                    Process.Start(pfad)
                End If

            Else
                ' In normal use the preview is shown on the control, scrolled by
                ' SetPreviewPosition(0, 9) when that setting is on, and printed when Drucken is
                ' True. The document stays open on the shared control until the next routine
                ' closes it.
                .Preview()
                If My.Settings.AutomatischZurMitte = True Then
                    .SetPreviewPosition(0, 9)

                End If

                If Drucken = True Then .PrintDoc(True)
            End If

        End With


    End Sub

#End Region

#Region "Kopiert von AuftragsPDF b"
    ''' <summary>
    ''' Breaks the page when RenderHoehe exceeds 26 or SofortUmbrechen is set, and otherwise returns
    ''' RenderHoehe unchanged. On a break, it writes a centred 8 pt 'continued on page' note at the
    ''' old cursor, breaks, writes a 'continued from page' note at y 2, increments AktuelleSeite and
    ''' returns the new cursor. The note goes through vpeTemp but the break through VPEReport, so
    ''' callers pass VPEReport. Font and alignment stay changed, so callers restore their own.
    ''' </summary>
    Public Function NaechsteSeite(ByVal RenderHoehe As Double, ByVal vpeTemp As IDEALSoftware.VpeProfessional.VpeControl, Optional ByVal SofortUmbrechen As Boolean = False, Optional ByVal IstBericht As Boolean = False) As Double

        If RenderHoehe > 26 Or SofortUmbrechen = True Then
            Artikelanfang = 0
            ' A forced break drops the note 1 cm below the cursor, e.g. a cursor of 10 puts the
            ' note at 11.
            If SofortUmbrechen = True Then RenderHoehe += 1

            vpeTemp.PenSize = 0
            vpeTemp.SetFont("Arial", 8)
            vpeTemp.TextBold = False
            vpeTemp.TextAlignment = TextAlignment.Center
            ' The outgoing note is kept at or above y 27: a cursor of 27.8 puts it at 27, while
            ' 26.4 stays 26.4.
            If RenderHoehe > 27 Then RenderHoehe = 27
            vpeTemp.WriteBox(2, RenderHoehe, 19.5, VpeControl.VFREE, "Fortsetzung auf Seite: " + (AktuelleSeite + 1).ToString)
            VPEReport.PageBreak()
            RenderHoehe = 2
            vpeTemp.PenSize = 0
            vpeTemp.SetFont("Arial", 8)
            vpeTemp.TextBold = False
            vpeTemp.TextAlignment = TextAlignment.Center

            ' Reports (IstBericht) get the short note; other documents also name the booking
            ' number read from Rechnung(1).
            If IstBericht = True Then
                vpeTemp.WriteBox(2, RenderHoehe, 19.5, VpeControl.VFREE, "Fortsetzung von Seite " + AktuelleSeite.ToString)
            Else
                vpeTemp.WriteBox(2, RenderHoehe, 19.5, VpeControl.VFREE, "Fortsetzung von Seite " + AktuelleSeite.ToString + " für die Buchung " + Rechnung(1).Reservierungsnummer)
            End If

            AktuelleSeite += 1
            ' The returned start heights leave room under the 'continued from' note: 3 for reports
            ' and 4 for other documents, so a group list resumes its rows at y 3.
            If IstBericht = True Then
                Return 3
            Else
                Return 4
            End If

        Else
            Return RenderHoehe
        End If


    End Function
#End Region

#Region "Eine Barbeleg Quittung erstellen"
    ''' <summary>
    ''' Builds a one-page payment receipt: the form's header, logo and footer, an optional QR code
    ''' holding QRCode, the title, optional labels, register ID, receipt number, payment line and
    ''' date. Unlike the invoice, it closes its document at the end, after the viewer dialog returns
    ''' or the PDF has been written.
    ''' </summary>
    Public Sub DruckeBarbeleg(ByVal BarBelegNr As String, ByVal Titel As String, ByVal Datum As Date, ByVal zahlart As String, ByVal Betrag As Double, ByVal QRCode As String, ByVal QRLabel As String, Optional Begrenzungspanel As Panel = Nothing, Optional ByVal LabelFuerEFSTAD As String = "")

        'QR Code falls leer auf Beleggnr setzen
        If QRCode = "" Then
            ' An empty QRCode falls back to the receipt number, so after this line QRCode is empty
            ' only when BarBelegNr is empty too.
            QRCode = BarBelegNr
        End If

        Dim ZeilenNummer As Double = 1.5
        Dim RandLinks As Double = 2
        Dim TextbereichLinks As Double = 19.5
        Dim TextbereichOben As Double = 29

        With VPEReport

            If .IsOpen Then .CloseDoc()
            ' Same control preparation and A4 setup as the invoice, except that the toolbar is
            ' always off.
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

            If Begrenzungspanel IsNot Nothing Then
                Begrenzungspanel.Controls.Add(VPEReport)
                VPEReport.Left = 1
                VPEReport.Top = 1
                VPEReport.Width = Begrenzungspanel.Width - 2
                VPEReport.Height = Begrenzungspanel.Height - 2
            End If

            .OpenDoc()
            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21.0
            .PageHeight = 29.7
            .DevPaperWidth = 21.0
            .DevPaperHeight = 29.7
            .StatusText = "A4"
            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey

            .PenSize = 1 / 100
            .PenColor = Color.Gray
            .Line(0.3, 10.3, 0.7, 10.3)
            .Line(0.3, 14.8, 0.6, 14.8)
            .Line(0.3, 20.8, 0.7, 20.8)

            .PenSize = 0
            If Rechnungsformular(1).Kopfzentrieren = True Then
                .TextAlignment = TextAlignment.Center
            Else
                .TextAlignment = TextAlignment.Left
            End If

            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = True Then
                ' The logo is placed with the same width defaults, cap and centring arithmetic as
                ' on the invoice.
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight
                End If
            End If

            'Kopfzeile
            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile1)

            ZeilenNummer += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile2)

            ZeilenNummer += .nHeight
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile3)

            ZeilenNummer += .nHeight + 1 / 10

            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = False Then
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight
                End If
            End If

            ' A 0.03 cm rule below the header; the cursor then skips 2 cm plus the rule's height
            ' to the receipt body.
            ZeilenNummer += 0.2
            .PenSize = 3 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 2
            .PenSize = 0
            .TextAlignment = TextAlignment.Left

            ' A 3 cm QR code is drawn at the left for country setting 1, or for setting 2 when QR
            ' printing is on. Every text line of the body is then shifted 3.2 cm right to clear
            ' it; otherwise the lines start at the margin.
            Dim QRCodesymbolVerschrieb As Double = 0
            If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 1 And QRCode <> "" Then
                .QRCode(RandLinks, ZeilenNummer, RandLinks + 3, ZeilenNummer + 3, QRCode)
                QRCodesymbolVerschrieb = 3.2
            End If
            If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 2 And My.Settings.EFSTAD_DruckeQR = True And QRCode <> "" Then
                .QRCode(RandLinks, ZeilenNummer, RandLinks + 3, ZeilenNummer + 3, QRCode)
                QRCodesymbolVerschrieb = 3.2
            End If
            ' 'Zahlbeleg' and the caller's title are both printed 12 pt bold, with 0.2 cm gaps and
            ' an extra blank 0.2 cm between them.
            ZeilenNummer += 1 / 5
            .SetFont("Arial", 12)
            .TextBold = True
            .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Zahlbeleg")
            ZeilenNummer += .nHeight + 1 / 5

            'Leerzeile
            ZeilenNummer += 1 / 5

            'ZUR SICHERHEIT ALS ZAHLBELEG DEKLARIEREN, WENN ES KEIN E-ZahlBeleg ist, das steht vielleicht gar nicht im Titel drin
            .SetFont("Arial", 12)
            .TextBold = True
            .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Titel)
            ZeilenNummer += .nHeight + 1 / 5
            .SetFont("Arial", 10)
            .TextBold = False

            ' QRLabel and LabelFuerEFSTAD print only when non-empty. LabelFuerEFSTAD uses 6 pt
            ' with 0.5 cm after it, and the font then returns to 10 pt for the remaining lines.
            If QRLabel <> "" Then
                .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, QRLabel)
                ZeilenNummer += .nHeight
            End If

            If LabelFuerEFSTAD <> "" Then
                .SetFont("Arial", 6)
                .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, LabelFuerEFSTAD)
                ZeilenNummer += .nHeight + 0.5
                .SetFont("Arial", 10)
            End If

            'Ausstellungsstelle,  

            Dim ausststelelle As String
            ' The register ID line appears only for country setting 1. The ID is cut from a QR
            ' code longer than 20 characters, dropping its first 8 characters and stopping before
            ' the first underscore as in the invoice's payment list; shorter codes use the
            ' configured register number. Other settings print no such line.
            If My.Settings.EFSTA_Land = 1 Then

                If QRCode.Length > 20 Then

                    ausststelelle = Right(QRCode, QRCode.Length - 8)
                    Dim EndeKassenID As Integer = InStr(ausststelelle, "_")
                    ausststelelle = Left(ausststelelle, EndeKassenID - 1)
                Else
                    ausststelelle = My.Settings.EFSTA_Kassennummer
                End If
                .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Kassen-ID: " + ausststelelle)
                ZeilenNummer += .nHeight

            Else
                ausststelelle = ""

            End If

            .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Belegnummer: " + BarBelegNr)
            ZeilenNummer += .nHeight

            If zahlart <> "" Then
                ' The payment line combines the type, a euro sign and the amount with two
                ' decimals, and is skipped when no payment type is given.
                .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, zahlart + " € " + FormatNumber(Betrag, 2))
                ZeilenNummer += .nHeight
            End If

            ' Date.ToString without a format uses the current culture's general pattern, which
            ' includes the time.
            .WriteBox(RandLinks + QRCodesymbolVerschrieb, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Belegdatum: " + Datum.ToString)
            ZeilenNummer += .nHeight


            'Demo Modus

            If DemoModus = True Then
                ' The demo overlay is right-aligned at fixed y 2.4 and does not move the cursor.
                .TextColor = Color.Red
                .TextAlignment = TextAlignment.Right
                .SetFont("Arial", 8)
                .TextBold = False
                .WriteBox(RandLinks, 2.4, TextbereichLinks, VpeControl.VFREE, "Simply Hotel 2 DEMOVERSION" + vbNewLine + "Summen verfälscht!")
                .TextColor = Color.Black
            End If

            ' Footer at fixed y 26 with a heavier 0.03 cm rule, using the same column layouts as
            ' the invoice footer.
            ZeilenNummer = 26
            .PenSize = 3 / 100
            .PenColor = Color.Black
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += 1 / 10

            If Rechnungsformular(1).NureinElementInFusszeile = True Then
                .PenSize = 0
                .SetFont("Arial", 7)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, 29, Rechnungsformular(1).Fusszeile1)
                ZeilenNummer += .nHeight
            Else
                .PenSize = 0
                .SetFont("Arial", 7)
                .TextBold = False
                .TextAlignment = TextAlignment.Left
                .WriteBox(RandLinks, ZeilenNummer, RandLinks + 5.8, 29.7, Rechnungsformular(1).Fusszeile1)
                .WriteBox(RandLinks + 5.8, ZeilenNummer, RandLinks + 11.6, 29.7, Rechnungsformular(1).Fusszeile2)
                .WriteBox(RandLinks + 11.6, ZeilenNummer, TextbereichLinks, 29.7, Rechnungsformular(1).Fusszeile3)
                ZeilenNummer += .nHeight
            End If

            'Vorschau
            If Begrenzungspanel IsNot Nothing Then
                ' With a panel, the receipt is previewed and shown in the viewer dialog; without
                ' one, it is saved as Zahlbeleg_ plus the receipt number in the pdf subfolder of
                ' the data folder and then opened. Either way CloseDoc follows, so the control
                ' holds no document afterwards.
                .Preview()
                GlobalPDFViewerTitel = "Zahlbeleg_" + BarBelegNr + ".pdf"

                'Anzeigen
                Frm_PDFViewer.ShowDialog()
            Else
                Dim pfad As String
                pfad = System.IO.Path.Combine(SH2_Datenordner, "pdf", "Zahlbeleg_" + BarBelegNr + ".pdf")

                .WriteDoc(pfad)

                Process.Start(pfad)
            End If

            .CloseDoc()

        End With

    End Sub
#End Region

#Region "PDF anzeigen"
    ''' <summary>
    ''' Shows the preview of a document already built on the given control; it opens no document
    ''' itself.
    ''' </summary>
    Public Sub ZeigePDF(ByVal report As IDEALSoftware.VpeProfessional.VpeControl)
        report.Preview()
    End Sub
#End Region

#Region "Listview als Bericht Drucken"
    ''' <summary>
    ''' Prints a ListView as a table on landscape A4. Column widths in pixels times Skalierung give
    ''' centimetres, e.g. 100 px × 0.027 = 2.7 cm, and columns with a scaled width of 0 are left
    ''' out. Each pass from the NaechsteSeite label prints title, subtitle, page number, sender and
    ''' column headers, then rows from itemindex until the cursor passes 17, where it breaks and
    ''' loops back. The local AktuelleSeite shadows the module field, leaving the shared counter
    ''' untouched.
    ''' </summary>
    Public Sub DruckeListeA4(ByVal LView As ListView, ByVal SeitenTitel As String, Optional ByVal Zusatztitel As String = "", Optional Skalierung As Double = 0.027, Optional Schriftgroesse As Integer = 8, Optional Begrenzungspanel As Panel = Nothing)
        ' Sub-items whose font is bold print bold; all others print regular.
        Dim Fetsdruck As Boolean = True

        ' An empty subtitle is replaced by a single space so the subtitle box always receives
        ' text.
        If Zusatztitel = "" Then Zusatztitel = " "

        Dim AktuelleSeite As Integer = 1
        Dim RandLinks As Double = 1.5
        Dim zeilennummer As Double

        Dim SpalteDrucken As Double
        Dim SpaltenRand As Double

        ' itemindex is the first row of the current page; it moves forward at each break so the
        ' next pass resumes where the last one stopped.
        Dim itemindex As Integer = 0

        With VPEReport
            ''' Initialisierung

            If .IsOpen = True Then .CloseDoc()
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

            If Begrenzungspanel IsNot Nothing Then
                Begrenzungspanel.Controls.Add(VPEReport)
                .Left = 1
                .Top = 1
                .Width = Begrenzungspanel.Width - 2
                .Height = Begrenzungspanel.Height - 2
            End If

            .OpenDoc()

            ' Landscape A4 with NoAutoPageDims and a zero print offset; the limits 17 and 18.3
            ' used below are in centimetres on this landscape page.
            .PageFormat = PageFormat.A4
            .PageOrientation = PageOrientation.Landscape
            .StatusText = "A4"

            .PrintOptions = PrintOptions.NoAutoPageDims

            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey
            .Device = "" ' Neutraler Drucker
            .SetPrintOffset(0, 0)

            .PenSize = 0

            '' Seitentitel

NaechsteSeite:

            ' addierineinerseite is set to 0 each time execution passes this Dim, so the jump back
            ' happens only when the pass that just ended broke the page.
            Dim addierineinerseite As Integer = 0
            zeilennummer = 1.5
            ' The page title uses the list font size plus 4 pt, bold, and the subtitle plus 2 pt
            ' at x 15.5 on the same line. On the next line, the page number is right-aligned in
            ' 15.5–27 while the sender prints from the left.
            .SetFont("Arial", Schriftgroesse + 4)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, zeilennummer, 24, VpeControl.VFREE, SeitenTitel)

            ' Zusatztitel Seitentummer
            .SetFont("Arial", Schriftgroesse + 2)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks + 14, zeilennummer, 24, VpeControl.VFREE, Zusatztitel)
            zeilennummer += .nHeight + 1 / 5

            'Seitenreste
            .SetFont("Arial", Schriftgroesse)
            .TextBold = False
            .TextAlignment = TextAlignment.Right
            .WriteBox(RandLinks + 14, zeilennummer, 27, VpeControl.VFREE, "Seite " + AktuelleSeite.ToString)

            'Absender des Formulars  
            .SetFont("Arial", Schriftgroesse)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, zeilennummer, 24, VpeControl.VFREE, RechnungsFormular(1).Absender)
            zeilennummer += .nHeight + 0.6

            'Kopfzeile
            .SetFont("Arial", Schriftgroesse)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            SpaltenRand = RandLinks

            'Header
            For j As Integer = 0 To LView.Columns.Count - 1
                ' Header boxes are as wide as the scaled column minus a 0.2 cm gap, Schriftgroesse
                ' / 20 cm high (0.4 cm at 8 pt), and take the column's own text alignment.
                ' SpaltenRand ends as the right edge of the last printed column.
                SpalteDrucken = LView.Columns(j).Width * Skalierung

                If SpalteDrucken > 0 Then
                    .TextAlignment = LView.Columns(j).TextAlign

                    .WriteBox(SpaltenRand, zeilennummer, SpaltenRand + SpalteDrucken - 0.2, zeilennummer + (Schriftgroesse / 20), LView.Columns(j).Text)
                    SpaltenRand += SpalteDrucken
                End If
            Next

            ' The rule below the headers spans only the printed columns, from x 1.5 to
            ' SpaltenRand.
            zeilennummer += .nHeight + 0.2
            .Line(RandLinks, zeilennummer, SpaltenRand, zeilennummer)
            zeilennummer += 0.1
            zeilennummer += .nHeight + 0.2


            'LV Items
            .TextBold = False
            ' Rows start at itemindex, and each cell uses the same scaled widths as the header so
            ' the columns line up. Every item needs a sub-item for each visible column index.
            For i As Integer = itemindex To LView.Items.Count - 1 'für alle Listview Items
                SpaltenRand = RandLinks

                'Zeile
                For j As Integer = 0 To LView.Columns.Count - 1
                    SpalteDrucken = LView.Columns(j).Width * Skalierung

                    If SpalteDrucken > 0 Then
                        .TextAlignment = LView.Columns(j).TextAlign

                        If LView.Items(i).SubItems(j).Font.Bold = Fetsdruck Then
                            .TextBold = True
                        Else
                            .TextBold = False
                        End If

                        .WriteBox(SpaltenRand, zeilennummer, SpaltenRand + SpalteDrucken - 0.2, zeilennummer + (Schriftgroesse / 20), LView.Items(i).SubItems(j).Text)
                        SpaltenRand += SpalteDrucken

                    End If

                Next
                ' Row height is the height of the last cell written plus 0.05 cm.
                zeilennummer += .nHeight + 0.05

                'Neue Seite falls kein Platz
                If zeilennummer > 17 And i + 1 < LView.Items.Count Then
                    ' Past y 17 with rows still left, the page is closed with a 'continued on
                    ' page' line, the gray creation footer at y 18.3 and a page break; itemindex
                    ' is set to the next row and the loop exits. A last row that crosses 17 causes
                    ' no break, so no empty page follows.
                    AktuelleSeite = AktuelleSeite + 1

                    zeilennummer += .nHeight + 0.1

                    'Seitenreste
                    .SetFont("Arial", Schriftgroesse)
                    .TextBold = False
                    .TextAlignment = TextAlignment.Left
                    .WriteBox(RandLinks, zeilennummer, 24, VpeControl.VFREE, "weiter auf Seite " + AktuelleSeite.ToString + " >>>")
                    addierineinerseite = 1
                    itemindex = i + 1
                    .TextAlignment = TextAlignment.Center
                    .TextBold = False
                    .SetFont("Arial", Schriftgroesse - 3)
                    .TextColor = Color.Gray
                    .WriteBox(RandLinks, 18.3, 27, VpeControl.VFREE, "-- erstellt am " + Now.ToString("dd. MMMM yyyy HH:mm") + " mit Simply Hotel 2 - www.torlevia.at --")
                    .TextColor = Color.Black
                    .PageBreak()
                    Exit For
                End If

            Next
            'Seiten foot anfügen

            .TextAlignment = TextAlignment.Center
            ' The creation footer is also written after the row loop, on whichever page is current
            ' at that point; after a break, that is the newly started page, before its title is
            ' printed.
            .TextBold = False
            .SetFont("Arial", Schriftgroesse - 3)
            .TextColor = Color.Gray
            .WriteBox(RandLinks, 18.3, 27, VpeControl.VFREE, "-- erstellt am " + Now.ToString("dd. MMMM yyyy HH:mm") + " mit Simply Hotel 2 - www.torlevia.at --")
            .TextColor = Color.Black


            ' Loops back to the label to print the next page when the pass ended in a break.
            If addierineinerseite = 1 Then GoTo NaechsteSeite

            ' With a panel, the list is previewed and shown in the viewer dialog; otherwise it is
            ' written as a PDF named after the page title in the pdf subfolder and opened. The
            ' document is then closed.
            If Begrenzungspanel IsNot Nothing Then
                .Preview()
                GlobalPDFViewerTitel = SeitenTitel + ".pdf"
                Frm_PDFViewer.ShowDialog()
            Else
                Dim pfad As String
                pfad = System.IO.Path.Combine(SH2_Datenordner, "pdf", SeitenTitel + ".pdf")
                .WriteDoc(pfad)
                Process.Start(pfad)
            End If


            .CloseDoc()
        End With



    End Sub
#End Region

#Region "Gäste Blatt Vorbereitung"
    ''' <summary>
    ''' Builds a one-page guest registration form for AktuellerGast(1) and ReservierungenDetails(1).
    ''' After the invoice-style header and logo come pairs of a gray 6 pt caption and a black 10 pt
    ''' bold value, each pair closed by a 0.02 cm rule. Blank lines for companions, the stay dates,
    ''' a consent row, a signature line and notes follow. No page breaks are inserted, and the
    ''' document stays open after the viewer dialog.
    ''' </summary>
    Public Sub DruckeGaesteBlatt(ByVal Begrenzungspanel As Panel)

        Dim ZeilenNummer As Double = 1.5
        Dim RandLinks As Double = 2
        Dim TextbereichLinks As Double = 19.5
        Dim TextbereichOben As Double = 29

        With VPEReport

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

            If Begrenzungspanel IsNot Nothing Then
                Begrenzungspanel.Controls.Add(VPEReport)
                VPEReport.Left = 1
                VPEReport.Top = 1
                VPEReport.Width = Begrenzungspanel.Width - 2
                VPEReport.Height = Begrenzungspanel.Height - 2
            End If


            .OpenDoc()
            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21.0
            .PageHeight = 29.7
            .DevPaperWidth = 21.0
            .DevPaperHeight = 29.7
            .StatusText = "A4"
            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey


            .PenSize = 1 / 100
            .PenColor = Color.Gray
            .Line(0.3, 10.3, 0.7, 10.3)
            .Line(0.3, 14.8, 0.6, 14.8)
            .Line(0.3, 20.8, 0.7, 20.8)
            'Signature
            .PenSize = 0
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' The year line sits at fixed y 27, takes the current year and does not move the
            ' cursor.
            .WriteBox(RandLinks, 27, TextbereichLinks, VpeControl.VFREE, "Simply Hotel 2 - ©" + Now.ToString("yyyy") + " torlevia.at Software OG")

            .PenSize = 0
            If Rechnungsformular(1).Kopfzentrieren = True Then
                .TextAlignment = TextAlignment.Center
            Else
                .TextAlignment = TextAlignment.Left
            End If


            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = True Then
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight
                End If
            End If

            'Kopfzeile
            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile1)

            ZeilenNummer += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile2)

            ZeilenNummer += .nHeight
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile3)

            ZeilenNummer += .nHeight + 1 / 10

            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = False Then
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight
                End If
            End If

            'Gästeblatt

            'buchungswerte aktualisieren
            ZeilenNummer += 1.5
            ' The form title starts 1.5 cm below the header, and the booking box at the right
            ' shares its top y.
            .PenSize = 0
            .SetFont("Arial", 14)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Gästeblatt / registration form")

            'Buchungsnummer schreiben.
            .PenSize = 2 / 100
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' With pen size 0.02, a WriteBox holding only a space draws an empty framed box 4 cm
            ' wide and 1 cm high at the right edge. The caption and booking number are then
            ' written into it unframed after the pen goes back to 0.
            .WriteBox(TextbereichLinks - 4, ZeilenNummer, TextbereichLinks, ZeilenNummer + 1, " ")
            .PenSize = 0
            .WriteBox(TextbereichLinks - 3.8, ZeilenNummer + 1 / 10, TextbereichLinks, VpeControl.VFREE, "BUCHUNG / booking number")

            'Buchungsnummer schreiben.

            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(TextbereichLinks - 3.8, ZeilenNummer + 4 / 10, TextbereichLinks, VpeControl.VFREE, ReservierungenDetails(1).reservierungsnummer)
            ' The cursor drops below the booking number plus 1.5 cm, clearing the 1 cm box before
            ' the first rule.
            ZeilenNummer += .nHeight + 1.5

            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Nachname
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "FAMILIENNAME / family name")
            ' Right-hand fields sit at x 14 on the same rows as the left-hand ones.
            .WriteBox(RandLinks + 12, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "GEBURTSTAG / birthday")
            ZeilenNummer += .nHeight + 1 / 10
            'Nachname
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            ' Values are upper-cased and get a trailing space, so each value box receives text
            ' even when the field is empty.
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).nachname.ToUpper + " ")
            ' A birthday equal to the date parsed from this literal counts as unset and prints as
            ' a blank; any other date prints in the culture's short format.
            If AktuellerGast(1).geburtsdatum <> Date.Parse("01.01.1800") Then
                .WriteBox(RandLinks + 12, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).geburtsdatum.ToShortDateString)
            Else
                .WriteBox(RandLinks + 12, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " ")
            End If

            ZeilenNummer += .nHeight + 0.2


            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Vorname
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "VORNAME / fist name")

            .WriteBox(RandLinks + 12, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "STAATSANGEHÖRIGKEIT / nationality ²")
            ZeilenNummer += .nHeight + 1 / 10
            'Vorname
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).vorname.ToUpper + " ")

            ZeilenNummer += .nHeight + 0.2

            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Reisedaten Leiste
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "REISEDOKUMENT / passport number")
            .WriteBox(RandLinks + 12, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "GEBURTSORT / place of birth ²")
            ZeilenNummer += .nHeight + 1 / 10

            'Deutung Reisedaten
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).dokumentennummer.ToUpper + " ")
            ZeilenNummer += .nHeight + 0.2

            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Adresse
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "STRASSE WOHNORT / street number")
            ZeilenNummer += .nHeight + 1 / 10
            'Deutung Adresse
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).adresse.ToUpper + " ")
            ZeilenNummer += .nHeight + 0.2

            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Ort
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "WOHNORT - POSTLEITZAHL, ORT, STAAT / permanent residence - postal code, city, country/state")
            ZeilenNummer += .nHeight + 1 / 10
            'Deutung Ort
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            ' Postal code, city and country share one line; city and country are upper-cased, and
            ' the postal code prints as stored.
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).plz + " " + AktuellerGast(1).ort.ToUpper + " " + AktuellerGast(1).land.ToUpper + " ")
            ZeilenNummer += .nHeight + 0.2

            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Mitreisende
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' Companions are left for handwriting: after the caption there is 0.7 cm of space,
            ' then three rules, each preceded by a blank box and spaced about 1 cm plus one line
            ' apart.
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "MITREISENDE - NAME, GEBURTSTAG, REISEDOKUMENT / accompanying persons - name, birthday, passport number ³")
            ZeilenNummer += .nHeight + 0.7
            'Deutung Mitreisende
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " ")

            'Linie
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Linie
            ZeilenNummer += .nHeight + 1
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " ")
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Linie
            ZeilenNummer += .nHeight + 1
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, " ")
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            ZeilenNummer += .nHeight + 1.1
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Leistungszeitraum

            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "ANKUNFT / arrival date")
            .WriteBox(RandLinks + 9, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "ABREISE / departure date")
            ZeilenNummer += .nHeight + 1 / 10
            'Leistungszeitraum-Nabox
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            ' Arrival and departure print in the culture's long date format, with departure
            ' starting 9 cm to the right.
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, ReservierungenDetails(1).von.ToLongDateString)
            .WriteBox(RandLinks + 9, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, ReservierungenDetails(1).bis.ToLongDateString)
            ZeilenNummer += .nHeight + 0.2
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)


            ZeilenNummer += .nHeight + 1 / 10
            'Bedingungen
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "JA, ICH MÖCHTE ÜBER WEITERE ANGEBOTE UND VERANSTALTUNGEN INFORMIERT WERDEN / yes, please inform me about future events")
            ZeilenNummer += .nHeight + 1 / 10

            ' The e-mail row always prints: either the stored address, or the caption 'Email: ' to
            ' fill in by hand when the field is blank after trimming.
            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left

            'Email immer eintragen 
            If Trim(AktuellerGast(1).email) = "" Then
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Email: ")
            Else
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, AktuellerGast(1).email + " ")
            End If

            ' Pen size 0.02 frames the two centred answer boxes 'JA' (16.2–17.8) and 'NEIN'
            ' (18–19.5) at the right end of the consent row.
            .PenSize = 2 / 100
            .TextAlignment = TextAlignment.Center
            .WriteBox(TextbereichLinks - 3.3, ZeilenNummer, TextbereichLinks - 1.7, VpeControl.VFREE, "JA")
            .WriteBox(TextbereichLinks - 1.5, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "NEIN")
            .PenSize = 0
            ZeilenNummer += .nHeight + 0.2
            .PenSize = 2 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10

            'Unterschrift
            ZeilenNummer += .nHeight + 1
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "UNTERSCHRIFT DES GASTES / signature")
            ZeilenNummer += .nHeight + 1

            .PenSize = 0
            .TextColor = Color.Black
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "X")
            ZeilenNummer += .nHeight + 0.2
            .PenSize = 2 / 100
            ' The signature rule runs only from x 2 to x 10.
            .Line(RandLinks, ZeilenNummer, 10, ZeilenNummer)
            ZeilenNummer += .nHeight + 1 / 10
            ZeilenNummer += .nHeight + 0.5
            .PenSize = 0
            .TextColor = Color.Gray
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "² falls abweichend von der Wohnsitzadresse / if different from the address of residence")
            ZeilenNummer += .nHeight
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "³ bei Reisegruppen bitte separate Liste verwenden / please use a separate list for travel groups")
            ZeilenNummer += .nHeight + 0.2
            ' The footnotes explain the ² and ³ marks used in the captions; the bilingual privacy
            ' note follows, all in gray 6 pt.
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Der Schutz Ihrer persönlichen Daten ist uns ein besonderes Anliegen. Wir verarbeiten Ihre Daten daher ausschließlich auf Grundlage der gesetzlichen Bestimmungen oder wenn Sie der Verarbeitung einwilligen. Sie können jederzeit Auskunft über die Verarbeitung von personenbezogenen Daten zu Ihrer Person erhalten und Ihre Einwilligung widerrufen. / We respect your privacy and only process personal data within the framework of current data protection on the basis of legal provisions or if you consent to the processing. You can get information about the processing of personal data about you at any time and revoke your consent.")

            ZeilenNummer += .nHeight + 0.5

            'Demo Modus
            If DemoModus = True Then
                .TextColor = Color.Red
                .TextAlignment = TextAlignment.Right
                .SetFont("Arial", 8)
                .TextBold = False
                .WriteBox(RandLinks, 2.4, TextbereichLinks, VpeControl.VFREE, "Simply Hotel 2 DEMOVERSION" + vbNewLine + "Summen verfälscht!")
                .TextColor = Color.Black
            End If

            'Ausgeben
            .Preview()

            ' The viewer title is built from the booking number; the document stays open on the
            ' control after the dialog closes.
            GlobalPDFViewerTitel = "Gaesteblatt_" + ReservierungenDetails(1).reservierungsnummer + ".pdf"

            'Anzeigen
            Frm_PDFViewer.ShowDialog()

        End With


    End Sub


#End Region

#Region "Gäste Blatt Vorbereitung"
    ''' <summary>
    ''' Lists every loaded reservation of a group as one row with room, adults/children, stay and
    ''' guest address, then a totals row, always inside the PDF viewer's panel. Each iteration
    ''' reloads ReservierungenDetails(1) through LadeReservierungsDetails, so the header shows that
    ''' slot as it was on entry and the slot holds the last reservation afterwards. NaechsteSeite
    ''' runs in report mode, so continued pages resume at y 3.
    ''' </summary>
    Public Sub ErstelleGruppenListe()

        AktuelleSeite = 1
        Dim ZeilenNummer As Double = 1.5
        Dim RandLinks As Double = 2
        Dim TextbereichLinks As Double = 19.5
        Dim TextbereichOben As Double = 29

        With VPEReport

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

            ' The host panel is always the viewer form's panel rather than one passed in by the
            ' caller.
            Frm_PDFViewer.Panel_RundUmPDF.Controls.Add(VPEReport)
            VPEReport.Left = 1
            VPEReport.Top = 1
            VPEReport.Width = Frm_PDFViewer.Panel_RundUmPDF.Width - 2
            VPEReport.Height = Frm_PDFViewer.Panel_RundUmPDF.Height - 2


            .OpenDoc()
            .DevPaperFormat = PageFormat.A4
            .PageWidth = 21.0
            .PageHeight = 29.7
            .DevPaperWidth = 21.0
            .DevPaperHeight = 29.7
            .StatusText = "A4"
            .PerformAutoScale()
            .GUITheme = GUITheme.Whidbey


            .PenSize = 1 / 100
            .PenColor = Color.Gray
            .Line(0.3, 10.3, 0.7, 10.3)
            .Line(0.3, 14.8, 0.6, 14.8)
            .Line(0.3, 20.8, 0.7, 20.8)
            'Signature
            .PenSize = 0
            .SetFont("Arial", 6)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            .WriteBox(RandLinks, 27, TextbereichLinks, VpeControl.VFREE, "Simply Hotel 2 - ©" + Now.ToString("yyyy") + " torlevia.at Software OG")

            .PenSize = 0
            If Rechnungsformular(1).Kopfzentrieren = True Then
                .TextAlignment = TextAlignment.Center
            Else
                .TextAlignment = TextAlignment.Left
            End If


            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = True Then
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight
                End If
            End If

            'Kopfzeile
            .PenSize = 0
            .SetFont("Arial", 12)
            .TextBold = True

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile1)

            ZeilenNummer += .nHeight
            .SetFont("Arial", 8)
            .TextBold = False

            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile2)

            ZeilenNummer += .nHeight
            .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, Rechnungsformular(1).Kopfzeile3)

            ZeilenNummer += .nHeight + 1 / 10

            'Logo drucken 
            If Rechnungsformular(1).LogoOberhalb = False Then
                If IO.File.Exists(Rechnungsformular(1).Logooben) Then

                    Dim LogoBreite As Double = 15.5

                    If Rechnungsformular(1).LogoBreite > 0 Then
                        LogoBreite = Rechnungsformular(1).LogoBreite
                    End If

                    If LogoBreite > 19.5 Then LogoBreite = 19.5

                    Dim RandLinksNeuTemp As Double = 2
                    Dim TextbereichLinksNeuTemp As Double = 19.5

                    If LogoBreite < 19.5 Then
                        RandLinksNeuTemp = (19.5 - LogoBreite) / 2
                        TextbereichLinksNeuTemp = 19.5 - RandLinksNeuTemp
                        RandLinksNeuTemp += 2
                    End If

                    If Rechnungsformular(1).Kopfzentrieren = True Then
                        If Rechnungsformular(1).LogoBreite > 0 Then
                            .Picture(RandLinksNeuTemp, ZeilenNummer, TextbereichLinksNeuTemp, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        Else
                            .Picture(6, ZeilenNummer, 15.5, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                        End If

                    Else
                        .Picture(RandLinks, ZeilenNummer, LogoBreite, VpeControl.VFREE, Rechnungsformular(1).Logooben)
                    End If

                    ZeilenNummer += .nHeight
                End If
            End If

            'Gruppenliste

            ZeilenNummer += 0.2

            'Linie
            .PenSize = 3 / 100
            .Line(RandLinks, ZeilenNummer, TextbereichLinks, ZeilenNummer)
            ZeilenNummer += .nHeight + 0.5

            .PenSize = 0
            .SetFont("Arial", 8)
            .TextBold = False
            .TextAlignment = TextAlignment.Right
            ' Date, time and main currency code are right-aligned at fixed y 2; the title at y 3
            ' and the group info at y 4.5 are also fixed. The cursor increments between them are
            ' overridden when the rows start at y 8.
            .WriteBox(RandLinks, 2, TextbereichLinks, VpeControl.VFREE, Now.ToLongDateString + " " + Now.ToShortTimeString + " | " + Firmendaten(1).WaehrungsKuerzelHauptwaehrung)

            'Demo Modus
            If DemoModus = True Then
                .TextColor = Color.Red
                .WriteBox(RandLinks, 2.4, TextbereichLinks, VpeControl.VFREE, "Simply Hotel 2 DEMOVERSION" + vbNewLine + "Summen verfälscht!")
                .TextColor = Color.Black
            End If
            ZeilenNummer += .nHeight
            .PenSize = 0
            .SetFont("Arial", 16)
            .TextBold = True

            .TextAlignment = TextAlignment.Right
            .WriteBox(RandLinks, 3, TextbereichLinks, VpeControl.VFREE, "Gruppenliste")
            ZeilenNummer += .nHeight

            .PenSize = 0
            .SetFont("Arial", 10)
            .TextBold = False
            .TextAlignment = TextAlignment.Left
            ' Group number, customer and the customer's address memo come from
            ' ReservierungenDetails(1) as it was loaded before the call.
            .WriteBox(RandLinks, 4.5, TextbereichLinks, VpeControl.VFREE, "Gruppe: " + ReservierungenDetails(1).gruppenreservierungsnummer + "  Kunde: " + ReservierungenDetails(1).rechnungsadresse + vbNewLine + vbNewLine + ReservierungenDetails(1).KundenAdressememo)

            ZeilenNummer += .nHeight

            ZeilenNummer = 8

            'Headerzeilen

            .PenSize = 0
            .SetFont("Arial", 10)
            .TextBold = True
            .TextAlignment = TextAlignment.Left

            ' Column boxes: room 2–5.5, adults/children 5.5–7, stay 7–11.3, and guest 11.3–21 in
            ' the header or 11.3–20 in the rows.
            .WriteBox(RandLinks, ZeilenNummer, RandLinks + 3.5, VpeControl.VFREE, "Zimmer")
            .WriteBox(RandLinks + 3.5, ZeilenNummer, RandLinks + 5, VpeControl.VFREE, "E/K")
            .WriteBox(RandLinks + 5, ZeilenNummer, RandLinks + 9.3, VpeControl.VFREE, "An-/Abreise")
            .WriteBox(RandLinks + 9.3, ZeilenNummer, RandLinks + 19, VpeControl.VFREE, "Gast")

            ZeilenNummer += .nHeight + 1 / 2

            Dim MaxErwachsene, MaxKinder As Integer

            .TextBold = False
            ' Rows continue on a new page when NaechsteSeite breaks after a row.
            For i As Integer = 1 To MaxReservierungengeladen
                ' Reloads slot 1 with the i-th reservation's details. The running sums of adults
                ' and children are taken from it before the next pass overwrites it.
                LadeReservierungsDetails(Reservierungen(i).reservierungsnummer, 0, Date.MinValue, Date.MinValue)
                MaxErwachsene = MaxErwachsene + ReservierungenDetails(1).Erwachsene
                MaxKinder = MaxKinder + ReservierungenDetails(1).Kinder

                .TextAlignment = TextAlignment.Left

                ' Zimmer is indexed directly by the reservation's room number.
                .WriteBox(RandLinks, ZeilenNummer, RandLinks + 3.5, VpeControl.VFREE, Zimmer(ReservierungenDetails(1).zimmernummer).Bezeichnung)
                .WriteBox(RandLinks + 3.5, ZeilenNummer, RandLinks + 5, VpeControl.VFREE, ReservierungenDetails(1).Erwachsene.ToString + "/" + ReservierungenDetails(1).Kinder.ToString)
                .WriteBox(RandLinks + 5, ZeilenNummer, RandLinks + 9.3, VpeControl.VFREE, ReservierungenDetails(1).von.ToShortDateString + "-" + ReservierungenDetails(1).bis.ToShortDateString)
                ' The address memo is joined into one line by replacing line breaks with ', ' and
                ' trimming. A memo that starts with an empty line would begin with ', ', which is
                ' cut once: ', Name, Street' becomes 'Name, Street'.
                Dim AdresseVariabel As String = Trim(ReservierungenDetails(1).KundenAdressememo.Replace(vbNewLine, ", "))

                If Left(AdresseVariabel, 2) = ", " Then
                    AdresseVariabel = Right(AdresseVariabel, AdresseVariabel.Length - 2)
                End If

                .WriteBox(RandLinks + 9.3, ZeilenNummer, RandLinks + 18, VpeControl.VFREE, AdresseVariabel)
                ZeilenNummer += .nHeight + 1 / 10

                'Seitenumbruch überprüfen
                ZeilenNummer = NaechsteSeite(ZeilenNummer, VPEReport, False, True)
                ' NaechsteSeite leaves 8 pt centred text after a break, so the font goes back to
                ' 10 pt here and the alignment to left at the top of the next row.
                .SetFont("Arial", 10)

            Next

            .TextBold = True
            ' Totals row: the count of loaded reservations as rooms, and the summed
            ' adults/children, written at the cursor left by the last row.
            .WriteBox(RandLinks, ZeilenNummer, RandLinks + 3.5, VpeControl.VFREE, MaxReservierungengeladen.ToString + " Zimmer")
            .WriteBox(RandLinks + 3.5, ZeilenNummer, RandLinks + 5, VpeControl.VFREE, MaxErwachsene.ToString + "/" + MaxKinder.ToString)

            'Demo Modus
            If DemoModus = True Then
                ' In demo mode, a centred red note follows 0.5 cm below the totals.
                ZeilenNummer += 0.5
                .PenSize = 0
                .SetFont("Arial", 8)
                .TextBold = False
                .TextAlignment = TextAlignment.Center
                .TextColor = Color.Red
                .WriteBox(RandLinks, ZeilenNummer, TextbereichLinks, VpeControl.VFREE, "Gedruckt mit der DEMOVERSION von Simply Hotel 2 - Summen verfälscht!")
                .TextColor = Color.Black
            End If

            'Vorschau
            .Preview()
            ' The dialog shows the preview just built; the document stays open on the shared
            ' control until the next routine closes it.
            Frm_PDFViewer.ShowDialog()
        End With


    End Sub


#End Region

End Module
