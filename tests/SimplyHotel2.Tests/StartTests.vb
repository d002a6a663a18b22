' Start-up (Sub Main's data path), login and the settings export/import at exit.
<Collection("Programmzustand")>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' A private, initially empty folder per test.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_start_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' No database is created here, so each test shows what the program builds from an empty
        ' folder.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(Ordner)
        SH2_Datenordner = Ordner
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            ' A failed delete is ignored so that cleanup cannot fail a test.
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    ''' <summary>Closes the message box that a click opens, as a person would.</summary>
    Friend Shared Function MeldungBeimKlick(Klick As Action) As String
        Dim Text As String = Nothing
        ' Closes any modal message box on each tick and keeps the caption of the last one. The
        ' result stays Nothing if the click showed no message box.
        Dim T As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each F As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                   If F.Modal AndAlso F.GetType().Name.Contains("MessageBox") Then
                                       Text = F.Text
                                       F.Close()
                                   End If
                               Next
                           End Sub
        T.Start()
        Klick()
        T.Stop()
        Return Text
    End Function

    <Fact>
    Public Sub ErsterStartLegtStammdatenUndDemobuchungenAn()
        ' On an empty folder the Lade calls create stammdaten.sh2 with defaults: country
        ' Österreich, 10 rooms and user 1 with code "100".
        LadeFirmendaten()
        LadeZimmerInfos()
        LadeBenutzer()
        Assert.True(IO.File.Exists(IO.Path.Combine(Ordner, "stammdaten.sh2")))
        Assert.Equal("Österreich", Firmendaten(1).Einsatzland)
        Assert.Equal(10, Zimmer(1).AnzahlZimmerGlobal)
        Assert.Equal("100", Benutzer(1).Code)

        ErstelleDatenbank(IO.Path.Combine(Ordner, "gast.sh2"), Gaststructure, "gast")
        ErstelleDemoGastDaten()
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungen.sh2"), ReservierungenStructure, "reservierungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungendetails.sh2"), ReservierungenDetailsStructure, "reservierungendetails")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "buchungspositionen.sh2"), BuchungsPositionenStructur, "buchungspositionen")
        ErstelleDemoReservierungen(-60, 90)
        SpeichereDemoReservierungen()
        ' Loads the span from 60 days before to 90 days after today, the same numbers given to
        ' ErstelleDemoReservierungen.
        LadeBuchungen(Today.AddDays(-60), Today.AddDays(90))
        Assert.True(MaxReservierungengeladen > 0, "geladen " & MaxReservierungengeladen)
        ' The first demo booking must lie in an existing room and end after it starts. The
        ' messages print the loaded values if the test fails.
        Assert.InRange(Reservierungen(1).zimmernummer, 1, Zimmer(1).AnzahlZimmerGlobal)
        Assert.True(Reservierungen(1).bis > Reservierungen(1).von, Reservierungen(1).von & " " & Reservierungen(1).bis)
    End Sub

    <Fact>
    Public Sub AnmeldungNimmtDenCodeAnUndWeistEinenFalschenAb()
        LadeBenutzer()
        Dim F As New Frm_Benutzeranmeldung
        F.Show()
        ' Both an empty user with an empty code and the right user with a wrong code give
        ' "Zugangsdaten falsch", and the window stays open.
        F.ComboBox_Benutzer.Text = ""
        F.Textbox_Passwort.Text = ""
        Assert.Equal("Zugangsdaten falsch", MeldungBeimKlick(Sub() F.btn_SpeichereUserName.PerformClick()))
        F.ComboBox_Benutzer.Text = Benutzer(1).Name
        F.Textbox_Passwort.Text = "999"
        Assert.Equal("Zugangsdaten falsch", MeldungBeimKlick(Sub() F.btn_SpeichereUserName.PerformClick()))
        Assert.True(F.Visible)

        ' The user is reset to 0, so the assertion shows that code "100", the default for user 1,
        ' signs that user in and hides the window.
        AktuellerBenutzer = 0
        F.Textbox_Passwort.Text = "100"
        F.btn_SpeichereUserName.PerformClick()
        Assert.Equal(1, AktuellerBenutzer)
        Assert.False(F.Visible)
    End Sub

    <Fact>
    Public Sub EinstellungenUeberlebenExportUndImport()
        Dim S = Simply_Hotel_2.My.MySettings.Default
        ' One integer, one fractional number and a string containing a semicolon are exported,
        ' overwritten and imported back, and each must return unchanged.
        S.Zoomfaktor = 6
        S.CM_ReduktionProzent = 12.5
        S.SonstigeZahlung = "Gutschein; Hotelcard"
        ExportSettings(Ordner)
        S.Zoomfaktor = 4
        S.CM_ReduktionProzent = 0
        S.SonstigeZahlung = ""
        ImportSettings(Ordner)
        Assert.Equal(6, S.Zoomfaktor)
        Assert.Equal(12.5, S.CM_ReduktionProzent)
        Assert.Equal("Gutschein; Hotelcard", S.SonstigeZahlung)
        ' The default settings instance is shared between tests, so the payment list is emptied
        ' again.
        S.SonstigeZahlung = ""
    End Sub
End Class
