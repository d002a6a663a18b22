Partial Public Class Frm_Hauptform

    ''' <summary>
    ''' First day drawn in the booking view, one day before AktuellgewaehlterKalenderTag; shared by
    ''' the refresh, both paint handlers and the date calculation on double-click.
    ''' </summary>
    Private StartTag As Date
    ''' <summary>
    ''' Fonts for the booking view, scaled to the zoom and rebuilt in LadeBuchungenUndRefresh;
    ''' Nothing until the first refresh, which both paint handlers check before drawing.
    ''' </summary>
    Private Schrift As Font
    Private SchriftFett As Font
    ''' <summary>
    ''' Zoom level the current fonts were built for, so they are only recreated when ZoomFaktor
    ''' changes.
    ''' </summary>
    Private SchriftZoom As Integer
    ''' <summary>
    ''' Stays False until Load has laid out the panels, so Resize events raised during startup, such
    ''' as the one from setting Bounds, do nothing.
    ''' </summary>
    Private BereitZumZeichnen As Boolean

#Region "Buchungsansicht"

    Private Sub Frm_Hauptform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Bounds = Screen.PrimaryScreen.WorkingArea
        lbl_Datenordner.Text = SH2_Datenordner
        lbl_UserInfoUnten.Text = "Benutzer: " & Benutzer(AktuellerBenutzer).Name
        lbl_globaleProgramminfos.Text = VariableProduktVersion
        DEMOVERSIONToolStripMenuItem.Visible = DemoModus
        DEMOVERSIONToolStripMenuItem1.Visible = DemoModus

        ' The seven legend entries mirror Buchungsbalken entries 0 to 6 in order, showing each
        ' status name on its bar colour.
        Dim Legende() As ToolStripMenuItem = {Status1ToolStripMenuItem, Status2ToolStripMenuItem, Status3ToolStripMenuItem, Status4ToolStripMenuItem, Status5ToolStripMenuItem, Status6ToolStripMenuItem, Status7ToolStripMenuItem}
        For i = 0 To 6
            Legende(i).Text = Buchungsbalken(i).Bezeichnung
            Legende(i).BackColor = Buchungsbalken(i).Farbe
        Next
        EinfarbigToolStripMenuItem.Checked = Button_Farbverlauf
        RahmenToolStripMenuItem.Checked = Button_Rahmen
        AusgeblendeteBuchungenAnzeigenToolStripMenuItem.Checked = AusgeblendeteBuchungenAnzeigen
        ' Zoom entry i stands for ZoomFaktor i + 3, so only the entry matching the stored zoom is
        ' checked.
        For i = 0 To 5
            ZoomEintraege()(i).Checked = (i + 3 = ZoomFaktor)
        Next

        ' Watches the shared data folder so that changes to notiz.txt written elsewhere reach
        ' FileSystemWatcherNotiz_Changed.
        FileSystemWatcherNotiz.Path = SH2_Datenordner
        FileSystemWatcherNotiz.Filter = "notiz.txt"

        ' Layout must come first: ZeigeNotiz clamps against the menu bar, and the first refresh
        ' reads the booking panel size to decide how many days to load.
        OrdneFlaechenAn()
        ZeigeNotiz()
        VScrollBar1.Value = 0
        ' The flag is set only now, after layout, and GeheZuTag then performs the first load and
        ' draw for today.
        BereitZumZeichnen = True
        GeheZuTag(Today)
    End Sub

    Private Sub Frm_Hauptform_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If Not BereitZumZeichnen Then Exit Sub
        ' A resize changes the booking panel's width and height, which set the number of visible
        ' days and the scrollbar page, so the data are reloaded and not just repainted.
        OrdneFlaechenAn()
        LadeBuchungenUndRefresh()
    End Sub

    ''' <summary>
    ''' Positions the panels in dependency order: each SetBounds uses edges of panels placed before
    ''' it, so the timeline and bottom strips come before the booking area, and the booking area
    ''' before its scrollbar and the room list. A fixed 221-pixel left column holds the room list.
    ''' </summary>
    Private Sub OrdneFlaechenAn()
        Dim Breite As Integer = ClientSize.Width
        Dim Hoehe As Integer = ClientSize.Height
        Panel_ZeitleisteOben.SetBounds(221, MenuStrip1.Bottom, Breite - 221, Panel_ZeitleisteOben.Height)
        Panel_ganzunten.SetBounds(0, Hoehe - Panel_ganzunten.Height, Breite, Panel_ganzunten.Height)
        Panel_NavigationUnterBuchungen.SetBounds(221, Panel_ganzunten.Top - Panel_NavigationUnterBuchungen.Height, Breite - 221, Panel_NavigationUnterBuchungen.Height)
        Panel_Buchungsflaeche.SetBounds(221, Panel_ZeitleisteOben.Bottom, Breite - 221 - VScrollBar1.Width, Panel_NavigationUnterBuchungen.Top - Panel_ZeitleisteOben.Bottom)
        VScrollBar1.SetBounds(Panel_Buchungsflaeche.Right, Panel_Buchungsflaeche.Top, VScrollBar1.Width, Panel_Buchungsflaeche.Height)
        Panel_LinkerZimmerBereich.SetBounds(1, Panel_Buchungsflaeche.Top, 220, Panel_Buchungsflaeche.Height)
        Panel_OverlayLinksUnten.SetBounds(0, Panel_NavigationUnterBuchungen.Top, 221, Panel_NavigationUnterBuchungen.Height)

        ' The calendar panel covers the whole space between menu and navigation strip and so
        ' overlays the booking view while visible.
        Panel_Kalender.SetBounds(0, MenuStrip1.Bottom, Breite, Panel_NavigationUnterBuchungen.Top - MenuStrip1.Bottom)
        Panel_KalenderOben.Width = Breite
        Panel_RundumWochenansicht.SetBounds(10, Panel_KalenderOben.Bottom + 10, Breite - 20, Panel_Kalender.Height - Panel_KalenderOben.Bottom - 20)
        ' Day view and week view share the same rectangle; ZeigeKalender shows only one of them at
        ' a time.
        Panel_RundumKalenderRichText.Bounds = Panel_RundumWochenansicht.Bounds
        TextBox_Kalendertag.SetBounds(0, 0, Panel_RundumKalenderRichText.Width, Panel_RundumKalenderRichText.Height)
        ' Seven equal columns by integer division, e.g. width 1400 gives 200 per day; each text
        ' field is 6 pixels narrower to leave a gap and starts 26 pixels down, below its day
        ' label.
        Dim Spalte As Integer = Panel_RundumWochenansicht.Width \ 7
        For i = 0 To 6
            KalenderLabels()(i).Location = New Point(i * Spalte, 4)
            KalenderFelder()(i).SetBounds(i * Spalte, 26, Spalte - 6, Panel_RundumWochenansicht.Height - 26)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds all state the booking view draws from: grid size and fonts from the zoom, the
    ''' bookings of the visible range, scrollbar limits, the room column and one coordinate record
    ''' per loaded reservation, then invalidates both panels. IstInRefresh makes nested calls return
    ''' at once, and Finally clears it even if loading throws.
    ''' </summary>
    Public Sub LadeBuchungenUndRefresh()
        If IstInRefresh Then Exit Sub
        IstInRefresh = True
        Try
            ' Zoom factor (ZoomFaktor + 1) / 5: e.g. with a base row width of 50 at ZoomFaktor 6,
            ' Faktor is 1.4 and Rasterx is 70.
            Dim Faktor As Double = (ZoomFaktor + 1) / 5
            Rasterx = CInt(Buchungsansicht_Zeilenbreite * Faktor)
            RasterY = CInt(Buchungsansicht_Zeilenhoehe * Faktor)
            If Schrift Is Nothing OrElse SchriftZoom <> ZoomFaktor Then
                Schrift = New Font("Segoe UI", CSng(GrundFontSize * Faktor))
                SchriftFett = New Font(Schrift, FontStyle.Bold)
                SchriftZoom = ZoomFaktor
            End If

            ' The view starts one day before the selected day, which thus becomes the second
            ' column. One more day than fully fits is loaded, e.g. width 1000 at Rasterx 70 gives
            ' 1000 \ 70 + 1 = 15 days, covering the partly visible last column.
            StartTag = AktuellgewaehlterKalenderTag.AddDays(-1)
            AngezeigteTageAbStartTag = Panel_Buchungsflaeche.Width \ Rasterx + 1
            LadeBuchungen(StartTag, StartTag.AddDays(AngezeigteTageAbStartTag))

            ' Zimmer(1).AnzahlZimmerGlobal holds the total room count; capping it by
            ' MaxZimmerAnzahl keeps all room indexes within the arrays.
            Dim AnzahlZimmer As Integer = Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            VScrollBar1.Minimum = 0
            ' The scrollbar counts rooms: Maximum is the last room index and LargeChange the
            ' number of fully visible rows. The clamp keeps the last page filled, e.g. 30 rooms
            ' with 12 visible rows allow at most Value 18, and Math.Max stops it going negative
            ' when all rows fit.
            VScrollBar1.Maximum = Math.Max(0, AnzahlZimmer - 1)
            VScrollBar1.LargeChange = Math.Max(1, Panel_Buchungsflaeche.Height \ RasterY)
            VScrollBar1.Value = Math.Max(0, Math.Min(VScrollBar1.Value, AnzahlZimmer - VScrollBar1.LargeChange))
            ZeichneZimmer(AnzahlZimmer)

            ' Koordinaten(i) gehört zu Reservierungen(i); Breite 0 = nicht gezeichnet
            AnzahlAktuellerButtons = MaxReservierungengeladen
            For i = 1 To MaxReservierungengeladen
                ' A fresh record per slot resets Breite to 0, so reservations skipped below stay
                ' undrawn and are ignored by hit testing.
                Koordinaten(i) = New Koord_struct
                With Reservierungen(i)
                    ' Skipped are hidden bookings unless the user chose to show them, and bookings
                    ' with no room or a room beyond the displayed count.
                    If (.status = BuchungsBalkenState.ausgeblendet And Not AusgeblendeteBuchungenAnzeigen) Or .zimmernummer < 1 Or .zimmernummer > AnzahlZimmer Then Continue For
                    ' Bars run from the middle of the arrival column to the middle of the
                    ' departure column: with Rasterx 70, arrival on StartTag + 2 and three nights
                    ' give Links 140 + 35 = 175 and Breite 210, ending at 385. Zero-night bookings
                    ' still get half a cell.
                    Koordinaten(i).Links = CInt((.von.Date - StartTag).TotalDays * Rasterx) + Rasterx \ 2
                    Koordinaten(i).Breite = Math.Max(Rasterx \ 2, CInt((.bis.Date - .von.Date).TotalDays * Rasterx))
                    ' Rows are offset by the scroll position; the 1-pixel top inset and the height
                    ' RasterY - 2 leave a gap between neighbouring rooms. Rows scrolled above get
                    ' negative values and fail the clip test when painting.
                    Koordinaten(i).Oben = (.zimmernummer - 1 - VScrollBar1.Value) * RasterY + 1
                    Koordinaten(i).Hoehe = RasterY - 2
                    ' The reservation number is stored so the paint handler can detect that
                    ' Reservierungen() was reloaded since.
                    Koordinaten(i).Reservierung = .reservierungsnummer
                End With
            Next
            Panel_ZeitleisteOben.Invalidate()
            Panel_Buchungsflaeche.Invalidate()
        Finally
            IstInRefresh = False
        End Try
    End Sub

    ' Je Zimmer: Knopf in der Farbe des Reinigungsstatus, Zimmerbezeichnung, Kategorie.
    ' Der Name steht im Label, weil Mono Knopftext unter 20 Pixel Höhe nicht zeichnet.
    Private Sub ZeichneZimmer(AnzahlZimmer As Integer)
        ' Controls are created on first need and afterwards only moved, shown or hidden; slots are
        ' filled in ascending order here, so a missing control beyond the room count means none
        ' follow and the loop can stop.
        For i = 1 To MaxZimmerAnzahl
            If i > AnzahlZimmer Then
                If ZimmerButtons(i) Is Nothing Then Exit For
                ZimmerButtons(i).Visible = False
                ZimmerLabels(i).Visible = False
                ZimmerLabels1(i).Visible = False
                Continue For
            End If
            If ZimmerButtons(i) Is Nothing Then
                ' Tag carries the room index, which ContextMenuStripReinigung_Opening reads to
                ' know which room was right-clicked.
                ZimmerButtons(i) = New Button With {.FlatStyle = FlatStyle.Flat, .Tag = i, .TabStop = False, .ContextMenuStrip = ContextMenuStripReinigung}
                ZimmerButtons(i).FlatAppearance.BorderColor = Color.Silver
                ZimmerLabels(i) = New Label With {.TextAlign = ContentAlignment.MiddleLeft, .ForeColor = Color.FromArgb(64, 64, 64), .Tag = i, .ContextMenuStrip = ContextMenuStripReinigung}
                ZimmerLabels1(i) = New Label With {.TextAlign = ContentAlignment.MiddleLeft, .ForeColor = Color.Gray, .Tag = i, .ContextMenuStrip = ContextMenuStripReinigung}
                Panel_LinkerZimmerBereich.Controls.AddRange({ZimmerButtons(i), ZimmerLabels(i), ZimmerLabels1(i)})
            End If
            Dim Oben As Integer = (i - 1 - VScrollBar1.Value) * RasterY
            ' A row is shown if its top edge lies inside the panel, so a partly visible last row
            ' still appears while rows scrolled above are hidden.
            Dim Sichtbar As Boolean = Oben >= 0 And Oben < Panel_LinkerZimmerBereich.Height
            ZimmerButtons(i).Visible = Sichtbar And Not Zimmer(i).IstLabel
            ZimmerLabels(i).Visible = Sichtbar
            ZimmerLabels1(i).Visible = Sichtbar And Not Zimmer(i).IstLabel
            If Not Sichtbar Then Continue For
            ZimmerLabels(i).Text = Zimmer(i).Bezeichnung
            ' Label rows are section headings: only the bold name across the full width, with no
            ' status button and no category.
            If Zimmer(i).IstLabel Then
                ZimmerLabels(i).Font = SchriftFett
                ZimmerLabels(i).SetBounds(4, Oben, Panel_LinkerZimmerBereich.Width - 8, RasterY)
            Else
                ' The status button is a square of RasterY - 2 pixels; the name label starts right
                ' of it and spans two day widths, and the category label takes the rest of the
                ' panel.
                ZimmerButtons(i).SetBounds(4, Oben + 1, RasterY - 2, RasterY - 2)
                ZimmerButtons(i).BackColor = ZimmerReinigungsstatus(Zimmer(i).ReinigungsStatus).Farbe
                ZimmerLabels(i).Font = SchriftFett
                ZimmerLabels(i).SetBounds(RasterY + 6, Oben, 2 * Rasterx, RasterY)
                ZimmerLabels1(i).Font = Schrift
                ZimmerLabels1(i).SetBounds(ZimmerLabels(i).Right, Oben, Panel_LinkerZimmerBereich.Width - ZimmerLabels(i).Right - 4, RasterY)
                ' Category ids outside 0 to MaxKategorien show an empty category instead of
                ' indexing past Kategorien.
                ZimmerLabels1(i).Text = If(Zimmer(i).KategorieId >= 0 And Zimmer(i).KategorieId <= MaxKategorien, Kategorien(Zimmer(i).KategorieId).Bezeichnung, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws one header cell per visible day: a coloured band with the short weekday above the
    ''' date, and holiday names rotated to read upward above the band. Clipping off the top 50
    ''' pixels keeps long holiday names out of the upper part of the panel.
    ''' </summary>
    Private Sub Panel_ZeitleisteOben_Paint(sender As Object, e As PaintEventArgs) Handles Panel_ZeitleisteOben.Paint
        If Schrift Is Nothing Then Exit Sub
        Dim Unten As Integer = Panel_ZeitleisteOben.Height
        Dim Zeile As Integer = Schrift.Height + 1
        Dim Band As Integer = 2 * Zeile + 4
        Dim Mitte As New StringFormat With {.Alignment = StringAlignment.Center}
        e.Graphics.SetClip(New Rectangle(0, 50, Panel_ZeitleisteOben.Width, Unten - 50))
        ' Same inclusive day range as the booking area, so the header has a cell for the partly
        ' visible last column too.
        For t = 0 To AngezeigteTageAbStartTag
            Dim Tag As Date = StartTag.AddDays(t)
            ' FeiertagA holds one year indexed by day of year, so it is recomputed when the drawn
            ' days cross into another year, e.g. a view starting 30 December.
            If Tag.Year <> Feiertageberechnetfuer Then GetAlleFeiertag(Tag.Year)
            ' Columns are measured from the booking panel's left edge, so header cells line up
            ' with the bar grid even if the two panels' left edges differ.
            Dim Links As Integer = Panel_Buchungsflaeche.Left - Panel_ZeitleisteOben.Left + t * Rasterx
            Dim Feiertag As String = FeiertagA(Tag.DayOfYear)
            Using Hintergrund As New SolidBrush(Spaltenfarbe(Tag))
                e.Graphics.FillRectangle(Hintergrund, Links, Unten - Band, Rasterx, Band)
            End Using
            e.Graphics.DrawLine(Pens.Gainsboro, Links, Unten - Band, Links, Unten)
            ' Holidays and Sundays are written in red; Saturdays only get the grey background.
            Dim Stift As Brush = If(Feiertag <> "" Or Tag.DayOfWeek = DayOfWeek.Sunday, Brushes.Red, Brushes.DimGray)
            e.Graphics.DrawString(WochentageKurz(Weekday(Tag)), Schrift, Stift, New RectangleF(Links, Unten - Band + 2, Rasterx, Zeile), Mitte)
            e.Graphics.DrawString(Tag.ToString("dd.MM."), Schrift, Stift, New RectangleF(Links, Unten - Zeile - 1, Rasterx, Zeile), Mitte)
            If Feiertag <> "" Then
                ' The origin moves to the horizontally centred point just above the band; after
                ' the -90 degree turn, text at (0, 0) runs upward from there. ResetTransform
                ' restores normal coordinates for the next day.
                e.Graphics.TranslateTransform(Links + (Rasterx - Schrift.Height) \ 2, Unten - Band - 2)
                e.Graphics.RotateTransform(-90)
                e.Graphics.DrawString(Feiertag, Schrift, Brushes.Red, 0, 0)
                e.Graphics.ResetTransform()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Today's column is tinted orange, taking precedence over weekend grey; the comparison with
    ''' Today works because StartTag derives from a date without time of day.
    ''' </summary>
    Private Function Spaltenfarbe(Tag As Date) As Color
        If Tag = Today Then Return Color.FromArgb(255, 224, 192)
        If Tag.DayOfWeek = DayOfWeek.Saturday Or Tag.DayOfWeek = DayOfWeek.Sunday Then Return Color.FromArgb(240, 240, 240)
        Return Color.White
    End Function

    ''' <summary>
    ''' Paints in layers: day column backgrounds and separators, then room row lines, then the bars
    ''' from Koordinaten, so bars always cover the grid.
    ''' </summary>
    Private Sub Panel_Buchungsflaeche_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Buchungsflaeche.Paint
        If Schrift Is Nothing Then Exit Sub
        Dim g As Graphics = e.Graphics
        Dim Breite As Integer = Panel_Buchungsflaeche.Width
        Dim Hoehe As Integer = Panel_Buchungsflaeche.Height
        For t = 0 To AngezeigteTageAbStartTag
            Dim Tag As Date = StartTag.AddDays(t)
            ' White columns are left unfilled, as the panel background already shows there.
            If Spaltenfarbe(Tag) <> Color.White Then
                Using Hintergrund As New SolidBrush(Spaltenfarbe(Tag))
                    g.FillRectangle(Hintergrund, t * Rasterx, 0, Rasterx, Hoehe)
                End Using
            End If
            g.DrawLine(Pens.Gainsboro, t * Rasterx, 0, t * Rasterx, Hoehe)
        Next
        ' Rows start at the first visible room and stop once a row begins below the panel; label
        ' rows get a light band across all days.
        For i = VScrollBar1.Value + 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            Dim Oben As Integer = (i - 1 - VScrollBar1.Value) * RasterY
            If Oben > Hoehe Then Exit For
            If Zimmer(i).IstLabel Then g.FillRectangle(Brushes.WhiteSmoke, 0, Oben, Breite, RasterY)
            g.DrawLine(Pens.Gainsboro, 0, Oben + RasterY - 1, Breite, Oben + RasterY - 1)
        Next

        Dim Textformat As New StringFormat With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
        For i = 1 To AnzahlAktuellerButtons
            ' Ein Dialog (Berichte, Gruppenliste) kann Reservierungen() neu geladen haben
            If Koordinaten(i).Breite = 0 OrElse Koordinaten(i).Reservierung <> Reservierungen(i).reservierungsnummer Then Continue For
            Dim Balken As New Rectangle(Koordinaten(i).Links, Koordinaten(i).Oben, Koordinaten(i).Breite, Koordinaten(i).Hoehe)
            ' Bars outside the invalidated area are skipped, so partial repaints stay cheap.
            If Not Balken.IntersectsWith(e.ClipRectangle) Then Continue For
            Dim Status As Integer = Reservierungen(i).status
            ' The reservation status serves directly as index into Buchungsbalken.
            Dim Farbe As Color = Buchungsbalken(Status).Farbe
            If Button_Farbverlauf Then
                ' The vertical gradient runs from white at the bar's top edge to the status colour
                ' at its bottom.
                Using Pinsel As New Drawing2D.LinearGradientBrush(Balken, Color.White, Farbe, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(Pinsel, Balken)
                End Using
            Else
                Using Pinsel As New SolidBrush(Farbe)
                    g.FillRectangle(Pinsel, Balken)
                End Using
            End If
            ' The frame is one pixel smaller so its right and bottom edges fall inside the bar.
            If Button_Rahmen Then g.DrawRectangle(Pens.Gray, Balken.X, Balken.Y, Balken.Width - 1, Balken.Height - 1)
            ' Text is confined to the visible part of the bar, so a bar starting left of the panel
            ' still shows its label at the panel edge; Inflate adds 2 pixels of side padding.
            Dim Textfeld As Rectangle = Rectangle.Intersect(Balken, Panel_Buchungsflaeche.ClientRectangle)
            Textfeld.Inflate(-2, 0)
            ' White text only on status nichtverfuegbar, black on all others.
            Dim Textfarbe As Brush = If(Status = BuchungsBalkenState.nichtverfuegbar, Brushes.White, Brushes.Black)
            g.DrawString(Reservierungen(i).buttonbezeichnung, Schrift, Textfarbe, Textfeld, Textformat)
        Next
    End Sub

    ''' <summary>
    ''' Returns the index of the bar containing the point, or 0 if none. The search runs from the
    ''' last index down because later bars are painted over earlier ones, so on overlap the bar
    ''' visible on top wins. Right and bottom edges are exclusive.
    ''' </summary>
    Private Function BalkenUnterMaus(Punkt As Point) As Integer
        For i = AnzahlAktuellerButtons To 1 Step -1
            With Koordinaten(i)
                If .Breite > 0 AndAlso Punkt.X >= .Links AndAlso Punkt.X < .Links + .Breite AndAlso Punkt.Y >= .Oben AndAlso Punkt.Y < .Oben + .Hoehe Then Return i
            End With
        Next
        Return 0
    End Function

    Private Sub Panel_Buchungsflaeche_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_Buchungsflaeche.MouseMove
        ' Keeps the previous index alongside the current one; the context menu handlers act on the
        ' current one.
        LetzterReservierungsIndexMouseOver = AktuellerReservierungsIndexMouseOver
        AktuellerReservierungsIndexMouseOver = BalkenUnterMaus(e.Location)
    End Sub

    Private Sub Panel_Buchungsflaeche_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Panel_Buchungsflaeche.MouseDoubleClick
        ' RasterY is 0 until the first refresh; the check prevents a division by zero below.
        If e.Button <> MouseButtons.Left Or RasterY = 0 Then Exit Sub
        Dim Index As Integer = BalkenUnterMaus(e.Location)
        If Index > 0 Then
            OeffneBuchung(Reservierungen(Index).reservierungsnummer)
            Exit Sub
        End If
        ' On a free cell the room follows from the row, e.g. RasterY 30, Y 95 and scroll position
        ' 4 give 95 \ 30 + 4 + 1 = room 8. Rooms beyond the count and heading rows open nothing.
        Dim ZimmerNummer As Integer = e.Y \ RasterY + VScrollBar1.Value + 1
        If ZimmerNummer > Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl) OrElse Zimmer(ZimmerNummer).IstLabel Then Exit Sub
        ' Ein Balken beginnt in der Mitte des Anreisetages, daher zählt die linke Zellhälfte zur Nacht davor
        Dim Anreise As Date = StartTag.AddDays(Math.Floor((e.X - Rasterx / 2) / Rasterx))
        LadeReservierungsDetails("", ZimmerNummer, Anreise, Anreise.AddDays(1))
        Frm_buchung.ShowDialog()
        ' After the modal dialog the view reloads to show the saved booking.
        LadeBuchungenUndRefresh()
    End Sub

    ''' <summary>
    ''' Opens an existing reservation: details are loaded before the modal dialog and the number is
    ''' recorded as the one being edited. SpringeDirektZurRechnung is cleared afterwards, so a jump
    ''' to the invoice applies only to this one opening.
    ''' </summary>
    Private Sub OeffneBuchung(Reservierungsnummer As String)
        LadeReservierungsDetails(Reservierungsnummer)
        AktuelleReservierungInBearbeitung = Reservierungsnummer
        Frm_buchung.ShowDialog()
        SpringeDirektZurRechnung = False
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub ContextMenuStrip_EinAusChecken_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip_EinAusChecken.Opening
        ' The index is recomputed from the current pointer position instead of relying on the last
        ' MouseMove, and opening is cancelled when no bar is there, so the menu items always act
        ' on a valid index.
        AktuellerReservierungsIndexMouseOver = BalkenUnterMaus(Panel_Buchungsflaeche.PointToClient(MousePosition))
        If AktuellerReservierungsIndexMouseOver = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        ' The group list entry is only offered for reservations that belong to a group.
        ToolStripMenuItemGruppenBuchungsliste.Visible = Reservierungen(AktuellerReservierungsIndexMouseOver).GruppenReservierungsnummer <> ""
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        SetzeBuchungsstatus(BuchungsBalkenState.einchecheckt)
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        SetzeBuchungsstatus(BuchungsBalkenState.ausgecheckt)
    End Sub

    ''' <summary>
    ''' Changes the status by loading the full record of the reservation under the pointer into
    ''' ReservierungenDetails(1), setting the status there and saving the whole reservation, then
    ''' reloading so the bar takes its new colour.
    ''' </summary>
    Private Sub SetzeBuchungsstatus(Status As Integer)
        If AktuellerReservierungsIndexMouseOver = 0 Then Exit Sub
        LadeReservierungsDetails(Reservierungen(AktuellerReservierungsIndexMouseOver).reservierungsnummer)
        ReservierungenDetails(1).status = Status
        SpeichereReservierungKomplett()
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        If AktuellerReservierungsIndexMouseOver = 0 Then Exit Sub
        ' The flag is set before opening so the booking dialog starts with the invoice;
        ' OeffneBuchung clears it afterwards.
        SpringeDirektZurRechnung = True
        OeffneBuchung(Reservierungen(AktuellerReservierungsIndexMouseOver).reservierungsnummer)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        If AktuellerReservierungsIndexMouseOver = 0 Then Exit Sub
        OeffneBuchung(Reservierungen(AktuellerReservierungsIndexMouseOver).reservierungsnummer)
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        If AktuellerReservierungsIndexMouseOver = 0 Then Exit Sub
        LadeReservierungsDetails(Reservierungen(AktuellerReservierungsIndexMouseOver).reservierungsnummer)
        ' Without a guest address a blank guest record is put into slot 1, so the sheet does not
        ' show a guest loaded earlier.
        If ReservierungenDetails(1).gastadresse <> "" Then
            LadeGastDatenEinzeln(ReservierungenDetails(1).gastadresse, 1)
        Else
            AktuellerGast(1) = New Gast_struct
        End If
        DruckeGaesteBlatt(Frm_PDFViewer.Panel_RundUmPDF)
    End Sub

#End Region

#Region "Navigation und Ansicht"

    ''' <summary>
    ''' Central navigation step: the date is stored without time of day, the small calendar follows
    ''' it, the booking view reloads and an open calendar panel is redrawn for the new day.
    ''' </summary>
    Private Sub GeheZuTag(Tag As Date)
        AktuellgewaehlterKalenderTag = Tag.Date
        MonthCalendar1.SetDate(AktuellgewaehlterKalenderTag)
        LadeBuchungenUndRefresh()
        If Panel_Kalender.Visible Then ZeigeKalender()
    End Sub

    Private Sub Button_Heute_Click(sender As Object, e As EventArgs) Handles Button_Heute.Click, Button_KalenderAktuell.Click
        GeheZuTag(Today)
    End Sub

    Private Sub Button_Plus1Tag_Click(sender As Object, e As EventArgs) Handles Button_Plus1Tag.Click
        GeheZuTag(AktuellgewaehlterKalenderTag.AddDays(1))
    End Sub

    Private Sub Button_Minus1Tag_Click(sender As Object, e As EventArgs) Handles Button_Minus1Tag.Click
        GeheZuTag(AktuellgewaehlterKalenderTag.AddDays(-1))
    End Sub

    Private Sub Button_Plus1Woche_Click(sender As Object, e As EventArgs) Handles Button_Plus1Woche.Click
        GeheZuTag(AktuellgewaehlterKalenderTag.AddDays(7))
    End Sub

    Private Sub Button_Minus1Woche_Click(sender As Object, e As EventArgs) Handles Button_Minus1Woche.Click
        GeheZuTag(AktuellgewaehlterKalenderTag.AddDays(-7))
    End Sub

    Private Sub Button_Plus1Monat_Click(sender As Object, e As EventArgs) Handles Button_Plus1Monat.Click
        ' AddMonths clamps to the month's end, e.g. 31 January plus one month gives 28 or 29
        ' February.
        GeheZuTag(AktuellgewaehlterKalenderTag.AddMonths(1))
    End Sub

    Private Sub Button_Minus1Monat_Click(sender As Object, e As EventArgs) Handles Button_Minus1Monat.Click
        GeheZuTag(AktuellgewaehlterKalenderTag.AddMonths(-1))
    End Sub

    Private Sub MonthCalendar_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateSelected, MonthCalendar2.DateSelected
        ' Selecting the day already shown causes no reload.
        If e.Start.Date <> AktuellgewaehlterKalenderTag Then GeheZuTag(e.Start)
    End Sub

    Private Sub VScrollBar1_Scroll(sender As Object, e As ScrollEventArgs) Handles VScrollBar1.Scroll
        ' The Scroll event fires before the scrollbar takes the new position, so the value is set
        ' here first; the refresh reads VScrollBar1.Value to place rows and bars.
        VScrollBar1.Value = e.NewValue
        LadeBuchungenUndRefresh()
    End Sub

    ''' <summary>
    ''' Zoom entries in ascending order; position i stands for ZoomFaktor i + 3, used both by Load
    ''' and Zoom_Click.
    ''' </summary>
    Private Function ZoomEintraege() As ToolStripMenuItem()
        Return {ToolStripMenuItem3, KleinerToolStripMenuItem, ToolStripMenuItem4, ToolStripMenuItem5, ToolStripMenuItem6, ToolStripMenuItem7}
    End Function

    Private Sub Zoom_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click, KleinerToolStripMenuItem.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click, ToolStripMenuItem6.Click, ToolStripMenuItem7.Click
        ' 80 % bis 180 % in 20er-Schritten: ZoomFaktor 3 bis 8, 4 = 100 %
        ZoomFaktor = Array.IndexOf(ZoomEintraege(), sender) + 3
        ' Stored in the settings so the zoom survives a restart; only the clicked entry stays
        ' checked.
        My.Settings.Zoomfaktor = ZoomFaktor
        For Each Eintrag In ZoomEintraege()
            Eintrag.Checked = Eintrag Is sender
        Next
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub EinfarbigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EinfarbigToolStripMenuItem.Click
        ' The toggle is saved to the settings and needs a full refresh so all bars are repainted
        ' in the new style.
        Button_Farbverlauf = Not Button_Farbverlauf
        My.Settings.Button_Farbverlauf = Button_Farbverlauf
        EinfarbigToolStripMenuItem.Checked = Button_Farbverlauf
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub RahmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RahmenToolStripMenuItem.Click
        Button_Rahmen = Not Button_Rahmen
        My.Settings.Button_Rahmen = Button_Rahmen
        RahmenToolStripMenuItem.Checked = Button_Rahmen
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub AusgeblendeteBuchungenAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AusgeblendeteBuchungenAnzeigenToolStripMenuItem.Click
        ' Hidden bookings are filtered while building the coordinates, so this toggle needs a
        ' reload, not just a repaint.
        AusgeblendeteBuchungenAnzeigen = Not AusgeblendeteBuchungenAnzeigen
        AusgeblendeteBuchungenAnzeigenToolStripMenuItem.Checked = AusgeblendeteBuchungenAnzeigen
        LadeBuchungenUndRefresh()
    End Sub

    ''' <summary>
    ''' Periodic check, skipped while a dialog is open. The timer is stopped during the check so no
    ''' tick fires in between, and restarting makes the next interval count from the end of the
    ''' check.
    ''' </summary>
    Private Sub Timer_Kontrolle_Tick(sender As Object, e As EventArgs) Handles Timer_Kontrolle.Tick
        If DialogOffen() Then Exit Sub
        Timer_Kontrolle.Stop()
        PruefereservierungVonBis()
        Timer_Kontrolle.Start()
    End Sub

#End Region

#Region "Zimmerreinigung"

    Private Sub ContextMenuStripReinigung_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripReinigung.Opening
        ' The room index comes from the Tag that ZeichneZimmer set on the clicked button or label;
        ' without a source control the previous room number is kept.
        If ContextMenuStripReinigung.SourceControl IsNot Nothing Then KontextZimmerNummer = CInt(ContextMenuStripReinigung.SourceControl.Tag)
    End Sub

    Private Sub Reinigung_Click(sender As Object, e As EventArgs) Handles SauberToolStripMenuItem.Click, ZuReinigenToolStripMenuItem.Click, EndreinigenToolStripMenuItem.Click, TechnischesProblemToolStripMenuItem.Click
        If KontextZimmerNummer < 1 Then Exit Sub
        ' The status code is the entry's position, 0 for SauberToolStripMenuItem up to 3 for
        ' TechnischesProblemToolStripMenuItem, and indexes ZimmerReinigungsstatus for the button
        ' colour.
        Dim Eintraege() As Object = {SauberToolStripMenuItem, ZuReinigenToolStripMenuItem, EndreinigenToolStripMenuItem, TechnischesProblemToolStripMenuItem}
        Zimmer(KontextZimmerNummer).ReinigungsStatus = Array.IndexOf(Eintraege, sender)
        Zimmer(KontextZimmerNummer).ReinigungsDatum = Now
        SpeichereReinigungsstatus()
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        ' Only today's bookings are loaded, replacing the view's reservation list until
        ' SpeichereReinigungsstatus refreshes it. Rooms of checked-in guests staying beyond today
        ' get status 1, the position of the ZuReinigen entry; guests leaving today and
        ' out-of-range room numbers are left out.
        LadeBuchungen(Today, Today)
        For i = 1 To MaxReservierungengeladen
            Dim z As Integer = Reservierungen(i).zimmernummer
            If Reservierungen(i).status = BuchungsBalkenState.einchecheckt AndAlso Reservierungen(i).bis.Date > Today AndAlso z >= 1 AndAlso z <= MaxZimmerAnzahl Then
                Zimmer(z).ReinigungsStatus = 1
                Zimmer(z).ReinigungsDatum = Now
            End If
        Next
        SpeichereReinigungsstatus()
    End Sub

    Private Sub ToolStripMenuItem18_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem18.Click
        ' Sets every displayed room to status 0, the position of the Sauber entry, with a new
        ' timestamp.
        For i = 1 To Math.Min(Zimmer(1).AnzahlZimmerGlobal, MaxZimmerAnzahl)
            Zimmer(i).ReinigungsStatus = 0
            Zimmer(i).ReinigungsDatum = Now
        Next
        SpeichereReinigungsstatus()
    End Sub

    ''' <summary>
    ''' Writes the whole room table, marks the data as changed through EtwasFuerAppWurdeGeaendert
    ''' and refreshes so the status buttons take their new colours.
    ''' </summary>
    Private Sub SpeichereReinigungsstatus()
        SpeichereStammdaten("zimmer", Zimmer)
        EtwasFuerAppWurdeGeaendert = True
        LadeBuchungenUndRefresh()
    End Sub

#End Region

#Region "Notiz"

    Private Sub NotizToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotizToolStripMenuItem.Click
        ' The menu entry reuses the picture box's click handler, so both trigger the same
        ' behaviour.
        PictureBox_Notiz_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the note panel only if enabled in the settings; then the text is read from notiz.txt
    ''' when the file exists, and the panel goes to its saved position clamped into the client area
    ''' and below the menu, e.g. saved Left 2000 with client width 1200 and panel width 300 gives
    ''' 900.
    ''' </summary>
    Public Sub ZeigeNotiz()
        Panel_Nachricht.Visible = My.Settings.NotizZeigen
        NotizToolStripMenuItem.Checked = My.Settings.NotizZeigen
        If Not My.Settings.NotizZeigen Then Exit Sub
        Dim Datei As String = IO.Path.Combine(SH2_Datenordner, "notiz.txt")
        If IO.File.Exists(Datei) Then TextBox_Notiz.Text = My.Computer.FileSystem.ReadAllText(Datei)
        PasseNotizGroesseAn()
        Panel_Nachricht.Left = Math.Max(0, Math.Min(My.Settings.Nachricht_left, ClientSize.Width - Panel_Nachricht.Width))
        Panel_Nachricht.Top = Math.Max(MenuStrip1.Bottom, Math.Min(My.Settings.Nachricht_top, ClientSize.Height - Panel_Nachricht.Height))
        Panel_Nachricht.BringToFront()
    End Sub

    Private Sub PasseNotizGroesseAn()
        ' The extra 'W' reserves room for the next typed character and gives an empty note one
        ' line of height; the text box gets 10 pixels of padding, and the panel and its close icon
        ' follow its size.
        Dim Textgroesse As Size = TextRenderer.MeasureText(TextBox_Notiz.Text & "W", TextBox_Notiz.Font)
        TextBox_Notiz.Size = New Size(Textgroesse.Width + 10, Textgroesse.Height + 10)
        Panel_Nachricht.Size = New Size(TextBox_Notiz.Right + 16, TextBox_Notiz.Bottom + 20)
        PictureBox_NotizSchliessen.Left = Panel_Nachricht.Width - 24
    End Sub

    Private Sub SpeichereNotiz()
        ' Events are switched off around the program's own write so saving does not trigger
        ' FileSystemWatcherNotiz_Changed; the file is overwritten, not appended.
        FileSystemWatcherNotiz.EnableRaisingEvents = False
        My.Computer.FileSystem.WriteAllText(IO.Path.Combine(SH2_Datenordner, "notiz.txt"), TextBox_Notiz.Text, False)
        FileSystemWatcherNotiz.EnableRaisingEvents = True
    End Sub

    Private Sub TextBox_Notiz_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_Notiz.KeyUp
        ' The note is resized and saved on every key release, so the file always holds the current
        ' text.
        PasseNotizGroesseAn()
        SpeichereNotiz()
    End Sub

    Private Sub TextBox_Notiz_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Notiz.LostFocus
        SpeichereNotiz()
    End Sub

    Private Sub FileSystemWatcherNotiz_Changed(sender As Object, e As IO.FileSystemEventArgs) Handles FileSystemWatcherNotiz.Changed
        ' The name is checked again, case-insensitively, before reading.
        If Not String.Equals(e.Name, "notiz.txt", StringComparison.OrdinalIgnoreCase) Then Exit Sub
        Try
            Dim Inhalt As String = My.Computer.FileSystem.ReadAllText(IO.Path.Combine(SH2_Datenordner, "notiz.txt"))
            ' Text is only replaced when it differs, so unchanged content does not reset the text
            ' box.
            If Inhalt <> TextBox_Notiz.Text Then
                TextBox_Notiz.Text = Inhalt
                PasseNotizGroesseAn()
            End If
        Catch ex As IO.IOException
            ' Datei wird gerade von einem anderen Arbeitsplatz geschrieben
        End Try
    End Sub

    Private Sub Panel_Nachricht_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Nachricht.Paint
        ' The built-in border is switched off and a light grey 1-pixel frame drawn instead, inset
        ' by one so its right and bottom edges are visible.
        Panel_Nachricht.BorderStyle = BorderStyle.None
        Using RahmenStift As New Pen(Color.FromArgb(224, 224, 224), 1)
            e.Graphics.DrawRectangle(RahmenStift, New Rectangle(0, 0, Panel_Nachricht.Width - 1, Panel_Nachricht.Height - 1))
        End Using
    End Sub

    Private Sub Panel_Nachricht_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel_Nachricht.MouseDown
        ' Remembers the grab point inside the panel; dragging with the left button shifts the
        ' panel by the mouse offset from that point, so it does not jump to the cursor.
        PanelPos = e.Location
    End Sub

    Private Sub Panel_Nachricht_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel_Nachricht.MouseMove
        If e.Button <> MouseButtons.Left Then Exit Sub
        Panel_Nachricht.Location = New Point(Panel_Nachricht.Left + e.X - PanelPos.X, Panel_Nachricht.Top + e.Y - PanelPos.Y)
    End Sub

#End Region

#Region "Kalender"

    ''' <summary>
    ''' Day labels and text fields in column order 0 to 6; the arrays are built anew on each call
    ''' and used by both layout and ZeigeKalender.
    ''' </summary>
    Private Function KalenderLabels() As Label()
        Return {Label_Tag1, Label_Tag2, Label_Tag3, Label_Tag4, Label_Tag5, Label_Tag6, Label_Tag7}
    End Function

    Private Function KalenderFelder() As TextBox()
        Return {TextBox_Tag1, TextBox_Tag2, TextBox_Tag3, TextBox_Tag4, TextBox_Tag5, TextBox_Tag6, TextBox_Tag7}
    End Function

    Private Sub Button_Kalender_Click(sender As Object, e As EventArgs) Handles Button_Kalender.Click
        Panel_Kalender.Visible = Not Panel_Kalender.Visible
        If Panel_Kalender.Visible Then ZeigeKalender()
    End Sub

    ''' <summary>
    ''' Fills the calendar panel for the selected day: a title with full weekday and any holiday,
    ''' the day text and seven week fields. Each field's Tag holds its day offset from the selected
    ''' day, the same offset Kalenderfeld_Leave uses to save. Modified is reset after each
    ''' programmatic fill so only user edits are saved.
    ''' </summary>
    Private Sub ZeigeKalender()
        Dim Tag As Date = AktuellgewaehlterKalenderTag
        If Tag.Year <> Feiertageberechnetfuer Then GetAlleFeiertag(Tag.Year)
        Label_KalenderTitel.Text = Wochentage(Weekday(Tag)) & ", " & Tag.ToString("dd. MMMM yyyy") & If(FeiertagA(Tag.DayOfYear) <> "", " - " & FeiertagA(Tag.DayOfYear), "")
        MonthCalendar2.SetDate(Tag)
        Panel_RundumWochenansicht.Visible = My.Settings.Wochenansicht
        Panel_RundumKalenderRichText.Visible = Not My.Settings.Wochenansicht
        TextBox_Kalendertag.Text = KalenderText(Tag)
        TextBox_Kalendertag.Modified = False
        For i = 0 To 6
            Dim Feld As TextBox = KalenderFelder()(i)
            Dim FeldTag As Date = Tag.AddDays(CInt(Feld.Tag))
            Feld.Text = KalenderText(FeldTag)
            Feld.Modified = False
            ' A week can cross the year boundary, e.g. starting 29 December, so holidays are
            ' checked per field.
            If FeldTag.Year <> Feiertageberechnetfuer Then GetAlleFeiertag(FeldTag.Year)
            KalenderLabels()(i).Text = WochentageKurz(Weekday(FeldTag)) & ", " & FeldTag.ToString("dd.MM.") & If(FeiertagA(FeldTag.DayOfYear) <> "", " " & FeiertagA(FeldTag.DayOfYear), "")
        Next
    End Sub

    ''' <summary>
    ''' Kalender() holds a single year indexed by day of year, with the loaded year in
    ''' Kalender(1).Jahr; asking for another year reloads the array first.
    ''' </summary>
    Private Function KalenderText(Tag As Date) As String
        If Kalender(1).Jahr <> Tag.Year Then LadeKalenderdaten(Tag.Year)
        Return Kalender(Tag.DayOfYear).Inhalt_Memo
    End Function

    Private Sub Kalenderfeld_Leave(sender As Object, e As EventArgs) Handles TextBox_Tag1.Leave, TextBox_Tag2.Leave, TextBox_Tag3.Leave, TextBox_Tag4.Leave, TextBox_Tag5.Leave, TextBox_Tag6.Leave, TextBox_Tag7.Leave, TextBox_Kalendertag.Leave
        Dim Feld As TextBox = CType(sender, TextBox)
        ' Unchanged fields are not saved, since ZeigeKalender clears Modified after filling them.
        If Not Feld.Modified Then Exit Sub
        Dim Tag As Date = AktuellgewaehlterKalenderTag.AddDays(If(Feld Is TextBox_Kalendertag, 0, CInt(Feld.Tag)))
        SpeichereKalender(Tag, Feld.Text)
        ' The cached copy is updated only when Kalender() holds that year; otherwise the next
        ' KalenderText call reloads it.
        If Kalender(1).Jahr = Tag.Year Then Kalender(Tag.DayOfYear).Inhalt_Memo = Feld.Text
        Feld.Modified = False
    End Sub

    Private Sub Button_KalenderZeigeTag_Click(sender As Object, e As EventArgs) Handles Button_KalenderZeigeTag.Click
        ' The view choice is kept in the settings, and ZeigeKalender switches the panels
        ' accordingly.
        My.Settings.Wochenansicht = False
        ZeigeKalender()
    End Sub

    Private Sub Button_KalenderZeigeWoche_Click(sender As Object, e As EventArgs) Handles Button_KalenderZeigeWoche.Click
        My.Settings.Wochenansicht = True
        ZeigeKalender()
    End Sub

#End Region

#Region "Menüs"

    Private Sub Einstellungen_Click(sender As Object, e As EventArgs) Handles Btn_einstellungen.Click, GrundeinstellungenToolStripMenuItem.Click, DEMOVERSIONToolStripMenuItem.Click, DEMOVERSIONToolStripMenuItem1.Click
        Frm_Einstellungen.ShowDialog()
        ' After the modal dialog the booking view reloads, since dialogs can change settings or
        ' reload Reservierungen().
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub Berichte_Click(sender As Object, e As EventArgs) Handles Button_Berichte.Click, ToolStripMenuItem16.Click
        Frm_Berichte.ShowDialog()
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub ZBerichttäglichToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZBerichttäglichToolStripMenuItem.Click
        ' GleichZBericht is set only while the dialog is open, so it is False again for other
        ' openings of Frm_Berichte.
        GleichZBericht = True
        Frm_Berichte.ShowDialog()
        GleichZBericht = False
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub NullbelegErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NullbelegErstellenToolStripMenuItem.Click
        ' A null receipt needs the register number, the IP address and the active flag in the
        ' settings; otherwise the error is shown and Nullbeleg is not called.
        If My.Settings.EFSTA_Kassennummer = "" Or My.Settings.EFSTA_IP = "" Or My.Settings.EFSTA_Aktiv = False Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Nullbeleg()
    End Sub

    Private Sub FinanzexportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FinanzexportToolStripMenuItem.Click
        Finanzexport()
    End Sub

    ''' <summary>
    ''' Exports four tables as CSV files named after them into a chosen folder: rechnungen,
    ''' positionen and zberichte from rechnungen.sh2, zahlungen from zahlungen.sh2. Cancelling the
    ''' folder dialog exports nothing. With the export setting active, a country value of 1 or 2
    ''' adds one of two further exports into the same folder; other values add none.
    ''' </summary>
    Public Sub Finanzexport()
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Ziel As String = FolderBrowserDialog1.SelectedPath
        Cursor = Cursors.WaitCursor
        Dim Rechnungen As String = IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2")
        ExportAccessTabelleinCSV(Rechnungen, "SELECT * FROM rechnungen", IO.Path.Combine(Ziel, "rechnungen.csv"), DatenbankPasswort, "rechnungen")
        ExportAccessTabelleinCSV(Rechnungen, "SELECT * FROM positionen", IO.Path.Combine(Ziel, "positionen.csv"), DatenbankPasswort, "positionen")
        ExportAccessTabelleinCSV(Rechnungen, "SELECT * FROM zberichte", IO.Path.Combine(Ziel, "zberichte.csv"), DatenbankPasswort, "zberichte")
        ExportAccessTabelleinCSV(IO.Path.Combine(SH2_Datenordner, "zahlungen.sh2"), "SELECT * FROM zahlungen", IO.Path.Combine(Ziel, "zahlungen.csv"), DatenbankPasswort, "zahlungen")
        If My.Settings.EFSTA_Aktiv Then
            If My.Settings.EFSTA_Land = 1 Then EfstaDEPExport(Ziel)
            If My.Settings.EFSTA_Land = 2 Then EfstaDEPExportD(Ziel)
        End If
        Cursor = Cursors.Default
        MessageBox.Show("Der Finanzexport wurde unter " & Ziel & " gespeichert.", "Finanzexport vollständig", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub OnlineUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineUpdateToolStripMenuItem.Click
        frm_update.ShowDialog()
    End Sub

    Private Sub BenutzerAbUndAnmeldenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BenutzerAbUndAnmeldenToolStripMenuItem.Click
        ' The flag is set before Close so it already holds when the form closes.
        BenutzerNeuAnmelden = True
        Me.Close()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

#End Region

End Class
