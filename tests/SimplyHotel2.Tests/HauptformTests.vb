' Main window (Frm_Hauptform): navigation, bars under the mouse, room cleaning, note, calendar notes, finance export, guest sheet.
<Collection("Programmzustand")>
Public Class HauptformTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh instance of this class and so a fresh folder. The GUID in "N" format
    ''' keeps the folders of different runs and test classes apart, and the data files of one test
    ''' never reach the next.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_hauptform_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Stays Nothing until a test calls Oeffne, so Dispose only disposes a window that was actually
    ''' opened.
    ''' </summary>
    Private F As Frm_Hauptform

    Public Sub New()
        ' The German culture makes dates and numbers format the same way on every machine.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(Ordner)
        ' The data folder is set before any Lade call, because those calls read from it. On an
        ' empty folder LadeFirmendaten creates stammdaten.sh2 there with default values, as
        ' StartTests shows.
        SH2_Datenordner = Ordner
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungen.sh2"), ReservierungenStructure, "reservierungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungendetails.sh2"), ReservierungenDetailsStructure, "reservierungendetails")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "kalender.sh2"), KalenderStructure, "kalender")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsStructure, "rechnungen")
        ' rechnungen.sh2 holds three tables: ErstelleDatenbank creates the file with "rechnungen",
        ' and "positionen" and "zberichte" are added to the same file. The finance export test
        ' expects all three tables, plus "zahlungen", as CSV and XML.
        ErstelleDatenbankTabelle(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsPositionenStructure, "positionen")
        ErstelleDatenbankTabelle(IO.Path.Combine(Ordner, "rechnungen.sh2"), ZBerichtsStructure, "zberichte")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "zahlungen.sh2"), ZahlungenStructur, "zahlungen")
        LadeFirmendaten()
        LadeKategorien()
        LadeZimmerInfos()
        LadeBenutzer()
        ' These globals are read by the main window when it opens: user 1, zoom 4, hidden bookings
        ' not shown, demo mode on.
        AktuellerBenutzer = 1
        ZoomFaktor = 4
        AusgeblendeteBuchungenAnzeigen = False
        DemoModus = True
        ' The eight bar statuses 0 to 7 get placeholder names and distinct colours, red 200 with
        ' green 0, 10, ... 70, so no status depends on stored settings.
        For i = 0 To 7
            Buchungsbalken(i).Bezeichnung = "Status " & i.ToString
            Buchungsbalken(i).Farbe = Drawing.Color.FromArgb(200, 10 * i, 0)
        Next
        ' Cleaning statuses 0 to 3 get blue 0, 50, 100 and 150. The cleaning test compares room
        ' 3's button with status 1's colour, blue 50.
        For i = 0 To 3
            ZimmerReinigungsstatus(i).Farbe = Drawing.Color.FromArgb(0, 0, 50 * i)
        Next
        For i = 1 To 7
            WochentageKurz(i) = "T" & i.ToString
            Wochentage(i) = "Tag " & i.ToString
        Next
        ' The room buttons of an earlier window belong to it
        ReDim ZimmerButtons(MaxZimmerAnzahl)
        ' ReDim without Preserve drops the old references, so each array has MaxZimmerAnzahl + 1
        ' empty slots.
        ReDim ZimmerLabels(MaxZimmerAnzahl)
        ReDim ZimmerLabels1(MaxZimmerAnzahl)
        ' Slots 0 to 370 of the in-memory calendar notes are emptied. The calendar note test
        ' clears them again, so that any text it sees later must come from storage.
        ReDim Kalender(370)
        ' The note panel starts hidden and the week view on; only the note test switches
        ' NotizZeigen back on before opening the window.
        Global.Simply_Hotel_2.My.Settings.NotizZeigen = False
        Global.Simply_Hotel_2.My.Settings.Wochenansicht = True
        Global.Simply_Hotel_2.My.Settings.EFSTA_Aktiv = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If F IsNot Nothing Then F.Dispose()
        Try
            ' The error is swallowed, so a file that is still held open does not turn a passed
            ' test into a failure.
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    Private Sub Oeffne()
        ' Showing the window loads the bookings, so every test stores its data before calling
        ' this. For example, Index finds a booking right after Oeffne.
        F = New Frm_Hauptform
        F.Show()
    End Sub

    Private Function NeueBuchung(ZimmerNr As Integer, Von As Date, Bis As Date) As String
        ' With an empty number this fills slot 1 of ReservierungenDetails for the given room and
        ' dates. Once SpeichereReservierungKomplett has run, slot 1 holds the number under which
        ' the booking later appears in Reservierungen.
        LadeReservierungsDetails("", ZimmerNr, Von, Bis)
        ReservierungenDetails(1).status = 1
        ReservierungenDetails(1).buttonbezeichnung = "Gast " & ZimmerNr.ToString
        SpeichereReservierungKomplett()
        Return ReservierungenDetails(1).reservierungsnummer
    End Function

    Private Function Index(Nr As String) As Integer
        ' Linear search over the loaded bookings, starting at 1. A result of 0 means the booking
        ' is not loaded, which is why the tests assert a value above 0.
        For i = 1 To MaxReservierungengeladen
            If Reservierungen(i).reservierungsnummer = Nr Then Return i
        Next
        Return 0
    End Function

    ''' <summary>Raises a control's event as Windows Forms does (OnMouseMove, OnLeave, ...).</summary>
    Private Shared Sub Ereignis(Steuerelement As Windows.Forms.Control, Methode As String, Argumente As EventArgs)
        ' GetMethod looks up the protected On... method of Control and invokes it on the given
        ' control, so the event handlers run as if Windows had sent the message. A wrong method
        ' name makes GetMethod return Nothing and the Invoke fail.
        GetType(Windows.Forms.Control).GetMethod(Methode, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Steuerelement, {Argumente})
    End Sub

    Private Shared Function KnopfOK(Behaelter As Windows.Forms.Control) As Windows.Forms.Button
        ' Depth-first search through the whole control tree. It returns the first Button whose
        ' text is exactly "OK", or Nothing if there is none; the export test then closes such a
        ' dialog instead.
        For Each C As Windows.Forms.Control In Behaelter.Controls
            If TypeOf C Is Windows.Forms.Button AndAlso C.Text = "OK" Then Return CType(C, Windows.Forms.Button)
            Dim Innen As Windows.Forms.Button = KnopfOK(C)
            If Innen IsNot Nothing Then Return Innen
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub NavigationZeigtDenGewaehltenZeitraum()
        ' One month ahead, so Button_Plus1Monat moves the chosen day from Today exactly onto the
        ' arrival date T.
        Dim T As Date = Today.AddMonths(1)
        Dim Nr As String = NeueBuchung(2, T, T.AddDays(2))
        Oeffne()
        Assert.Equal(Today, AktuellgewaehlterKalenderTag)

        F.Button_Plus1Monat.PerformClick()
        Assert.Equal(T, AktuellgewaehlterKalenderTag)
        Dim i As Integer = Index(Nr)
        Assert.True(i > 0)
        ' The bar starts in the middle of its arrival day, the second column (the first is the day before)
        Assert.Equal(Rasterx + Rasterx \ 2, Koordinaten(i).Links)
        ' Two nights give a width of 2 × Rasterx. The bar runs from the middle of the arrival day
        ' to the middle of the departure day.
        Assert.Equal(2 * Rasterx, Koordinaten(i).Breite)
        Assert.Equal(RasterY + 1, Koordinaten(i).Oben)

        F.Button_Minus1Woche.PerformClick()
        ' Going back a week moves the arrival day 7 columns to the right. For example, with
        ' Rasterx 25 the left edge goes from 25 + 12 = 37 to 8 × 25 + 12 = 212.
        Assert.Equal(T.AddDays(-7), AktuellgewaehlterKalenderTag)
        Assert.Equal(8 * Rasterx + Rasterx \ 2, Koordinaten(Index(Nr)).Links)

        F.Button_Heute.PerformClick()
        ' Heute resets both the global chosen day and the visible MonthCalendar selection.
        Assert.Equal(Today, AktuellgewaehlterKalenderTag)
        Assert.Equal(Today, F.MonthCalendar1.SelectionStart)
    End Sub

    <Fact>
    Public Sub MausUeberEinemBalkenFindetDieBuchung()
        Dim Nr As String = NeueBuchung(3, Today, Today.AddDays(3))
        Oeffne()
        Dim i As Integer = Index(Nr)
        ' Centre of the bar's rectangle, with halves taken by integer division (\).
        Dim Mitte As New Drawing.Point(Koordinaten(i).Links + Koordinaten(i).Breite \ 2, Koordinaten(i).Oben + Koordinaten(i).Hoehe \ 2)
        ' The panel's mouse-move handler hit-tests the point against Koordinaten and stores the
        ' index of the booking under the mouse.
        Ereignis(F.Panel_Buchungsflaeche, "OnMouseMove", New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.None, 0, Mitte.X, Mitte.Y, 0))
        Assert.Equal(i, AktuellerReservierungsIndexMouseOver)
        Assert.Equal(Nr, Reservierungen(AktuellerReservierungsIndexMouseOver).reservierungsnummer)

        ' One grid row (RasterY) lower lies outside the bar, and 0 means that no booking is under
        ' the mouse.
        Ereignis(F.Panel_Buchungsflaeche, "OnMouseMove", New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.None, 0, Mitte.X, Mitte.Y + RasterY, 0))
        Assert.Equal(0, AktuellerReservierungsIndexMouseOver)
    End Sub

    <Fact>
    Public Sub GaesteblattEinerBuchungOhneGastZeigtKeinenFrueherenGast()
        ' The guest table is created only in this test and stays empty.
        ErstelleDatenbank(IO.Path.Combine(Ordner, "gast.sh2"), Gaststructure, "gast")
        Dim Nr As String = NeueBuchung(3, Today, Today.AddDays(3))
        ' The booking points to a guest number that has no row in the empty guest table. It is
        ' saved again so the stored booking carries that number.
        ReservierungenDetails(1).gastadresse = "100099"
        SpeichereReservierungKomplett()
        Oeffne()
        AktuellerReservierungsIndexMouseOver = Index(Nr)
        ' A guest is loaded first, so the assertions show that the guest sheet empties
        ' AktuellerGast(1) rather than leaving the earlier values in place.
        AktuellerGast(1) = New Gast_struct With {.Kundennummer = "100001", .nachname = "Vorher"}
        Dim T As New Windows.Forms.Timer With {.Interval = 300}
        ' A Windows Forms timer ticks on the UI thread only while messages are pumped, that is,
        ' while the click is still running. The tick closes the viewer so that PerformClick can
        ' return.
        AddHandler T.Tick, Sub() Simply_Hotel_2.My.MyProject.Forms.Frm_PDFViewer.Close()
        T.Start()

        F.ToolStripMenuItem8.PerformClick()
        T.Stop()

        Assert.Equal("", AktuellerGast(1).nachname)
        Assert.Equal("", AktuellerGast(1).Kundennummer)
    End Sub

    <Fact>
    Public Sub ReinigungsstatusWirdGespeichertUndNeuGeladen()
        Oeffne()
        KontextZimmerNummer = 3
        EtwasFuerAppWurdeGeaendert = False
        ' KontextZimmerNummer tells the context menu item which room to act on.
        ' EtwasFuerAppWurdeGeaendert was cleared just before, so the assertion shows that this
        ' click set it.
        F.ZuReinigenToolStripMenuItem.PerformClick()
        Assert.True(EtwasFuerAppWurdeGeaendert)
        Assert.Equal(ZimmerReinigungsstatus(1).Farbe, ZimmerButtons(3).BackColor)

        ' The in-memory status is cleared and reloaded, which proves that status 1 was written to
        ' storage and not only held in memory.
        Zimmer(3).ReinigungsStatus = 0
        LadeZimmerInfos()
        Assert.Equal(1, Zimmer(3).ReinigungsStatus)

        ' This menu item sets the status back to 0, and the reload confirms that the 0 was stored
        ' too.
        F.ToolStripMenuItem18.PerformClick()
        LadeZimmerInfos()
        Assert.Equal(0, Zimmer(3).ReinigungsStatus)
    End Sub

    <Fact>
    Public Sub NotizWirdGespeichertUndGeladen()
        ' The note panel starts visible, so the first click hides it and writes the text box into
        ' notiz.txt in the data folder.
        Global.Simply_Hotel_2.My.Settings.NotizZeigen = True
        Oeffne()
        F.TextBox_Notiz.Text = "Frühstück ab 7 Uhr"
        F.NotizToolStripMenuItem.PerformClick()
        Assert.False(F.Panel_Nachricht.Visible)
        Assert.Equal("Frühstück ab 7 Uhr", IO.File.ReadAllText(IO.Path.Combine(Ordner, "notiz.txt")))

        ' The file is changed outside the window. The second click shows the panel again and takes
        ' its text from the file, so the menu item switches between saving and loading.
        IO.File.WriteAllText(IO.Path.Combine(Ordner, "notiz.txt"), "Von der Rezeption")
        F.NotizToolStripMenuItem.PerformClick()
        Assert.True(F.Panel_Nachricht.Visible)
        Assert.Equal("Von der Rezeption", F.TextBox_Notiz.Text)
    End Sub

    <Fact>
    Public Sub KalendernotizWirdGespeichertUndNeuGeladen()
        Oeffne()
        F.Button_Kalender.PerformClick()
        Assert.True(F.Panel_Kalender.Visible)
        ' TextBox_Tag3 is the day after the chosen one
        F.TextBox_Tag3.Text = "Zimmer 5 renovieren"
        ' Assigning Text in code leaves Modified false, so the flag is set by hand before the
        ' Leave event is raised.
        F.TextBox_Tag3.Modified = True
        Ereignis(F.TextBox_Tag3, "OnLeave", EventArgs.Empty)

        ' Memory and text box are both emptied, so the text that appears after moving must be read
        ' back from storage.
        ReDim Kalender(370)
        F.TextBox_Tag3.Text = ""
        ' After moving one day forward, the noted day becomes the chosen day, and its text is
        ' shown in TextBox_Tag2.
        F.Button_Plus1Tag.PerformClick()
        Assert.Equal("Zimmer 5 renovieren", F.TextBox_Tag2.Text)
        F.Button_KalenderZeigeTag.PerformClick()
        Assert.Equal("Zimmer 5 renovieren", F.TextBox_Kalendertag.Text)
    End Sub

    <Fact>
    Public Sub FinanzexportSchreibtDieTabellen()
        ' One cash payment with "4711" in one of its fields. Finding that value in zahlungen.csv
        ' proves that rows are exported, not only headers.
        SpeichereZahlung("", Now, 12.5, "Bar", "Administrator", "", "", "4711", "", "")
        Dim Ziel As String = IO.Path.Combine(Ordner, "export")
        IO.Directory.CreateDirectory(Ziel)
        Oeffne()
        ' The path is preset, so clicking OK in the folder dialog confirms the export folder.
        F.FolderBrowserDialog1.SelectedPath = Ziel
        Dim T As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler T.Tick, Sub()
                               ' ToList takes a copy because closing a form changes OpenForms
                               ' during the loop. Only modal forms are handled, and each one gets
                               ' its OK button clicked, or is closed if it has none.
                               For Each Dialog As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                   If Not Dialog.Modal Then Continue For
                                   ' The folder dialog and the closing message both have an OK button
                                   Dim Ok As Windows.Forms.Button = KnopfOK(Dialog)
                                   If Ok IsNot Nothing Then Ok.PerformClick() Else Dialog.Close()
                               Next
                           End Sub
        T.Start()
        ' Finanzexport is called directly and returns once the timer has dismissed its dialogs.
        F.Finanzexport()
        T.Stop()
        For Each Tabelle In {"rechnungen", "positionen", "zberichte", "zahlungen"}
            Assert.True(IO.File.Exists(IO.Path.Combine(Ziel, Tabelle & ".csv")), Tabelle)
            Assert.True(IO.File.Exists(IO.Path.Combine(Ziel, Tabelle & ".xml")), Tabelle)
        Next
        Assert.Contains("4711", IO.File.ReadAllText(IO.Path.Combine(Ziel, "zahlungen.csv")))
    End Sub
End Class
