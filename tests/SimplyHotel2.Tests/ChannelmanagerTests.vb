' Channel manager (OTA) and housekeeping APP exchange against the stand-in servers of stubs/Hosts.

''' <summary>Starts stubs/Hosts (built Hosts.exe) under Mono with its own temporary data folder.</summary>
Public Class HostsProzess
    Implements IDisposable

    Public ReadOnly Datenordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_hosts_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Prozess As Process

    Public Sub New()
        ' Refuses to start if either port already accepts connections, because the tests would
        ' otherwise talk to whatever is listening there instead of the process started here with
        ' its own data folder.
        For Each Port In {5620, 5621}
            If PortOffen(Port) Then Throw New InvalidOperationException("Port " & Port & " ist schon belegt (läuft Hosts.exe bereits?)")
        Next
        Dim Ordner As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binary folder until some parent contains stubs/Hosts/bin.
        ' Reaching the file-system root leaves Ordner as Nothing, which the next check turns into
        ' a clear error.
        Do Until Ordner Is Nothing OrElse IO.Directory.Exists(IO.Path.Combine(Ordner.FullName, "stubs", "Hosts", "bin"))
            Ordner = Ordner.Parent
        Loop
        If Ordner Is Nothing Then Throw New IO.FileNotFoundException("stubs/Hosts ist nicht gebaut")
        ' Several build outputs can each hold a Hosts.exe, so the most recently written one is
        ' taken. If none exists, First throws InvalidOperationException.
        Dim Exe As String = IO.Directory.GetFiles(IO.Path.Combine(Ordner.FullName, "stubs", "Hosts", "bin"), "Hosts.exe", IO.SearchOption.AllDirectories).
            OrderByDescending(Function(d) IO.File.GetLastWriteTime(d)).First()
        IO.Directory.CreateDirectory(Datenordner)
        ' Both the executable path and the data folder are wrapped in quotes, so paths with spaces
        ' still arrive as two separate arguments.
        Dim Start As New ProcessStartInfo("mono", """" & Exe & """ """ & Datenordner & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
        Prozess = Process.Start(Start)
        ' The empty handlers, together with BeginOutputReadLine and BeginErrorReadLine, keep
        ' draining the redirected streams so the child cannot block on a full pipe. The text
        ' itself is discarded.
        AddHandler Prozess.OutputDataReceived, Sub(s, e) Return
        AddHandler Prozess.ErrorDataReceived, Sub(s, e) Return
        Prozess.BeginOutputReadLine()
        Prozess.BeginErrorReadLine()
        ' Polls every 100 ms for up to 20 seconds until both ports accept connections. If the
        ' process exits early, the wait aborts at once instead of running out the deadline.
        Dim Ende As Date = Now.AddSeconds(20)
        Do Until PortOffen(5620) And PortOffen(5621)
            If Now > Ende Or Prozess.HasExited Then Throw New InvalidOperationException("Hosts.exe antwortet nicht auf 5620/5621")
            Threading.Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>
    ''' Probes with a real TCP connect to loopback. Any SocketException, such as a refused
    ''' connection, counts as not listening. The client is disposed right away, so the probe leaves
    ''' no connection open.
    ''' </summary>
    Private Shared Function PortOffen(Port As Integer) As Boolean
        Try
            Using Client As New Net.Sockets.TcpClient()
                Client.Connect("127.0.0.1", Port)
                Return True
            End Using
        Catch ex As Net.Sockets.SocketException
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Kills the process and waits up to 5 seconds so its files are released before the folder is
    ''' deleted. Both steps swallow every exception, so disposal never throws.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Not Prozess.HasExited Then Prozess.Kill()
            Prozess.WaitForExit(5000)
        Catch
        End Try
        Try
            IO.Directory.Delete(Datenordner, True)
        Catch
        End Try
    End Sub
End Class

''' <summary>
''' All classes in this collection write the same global program state (the data folder, My.Settings
''' and module arrays), so xUnit runs them one after another. The class fixture gives every test of
''' the class the same running host process.
''' </summary>
<Collection("Programmzustand")>
Public Class ChannelmanagerTests
    Implements IClassFixture(Of HostsProzess), IDisposable

    Private ReadOnly Hosts As HostsProzess
    ''' <summary>
    ''' xUnit creates a new instance for each Fact, so every test gets its own folder and fresh
    ''' empty databases.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_cm_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The host process outlives the single tests, so a random property ID keeps each test's
    ''' reservations, availability and APP files in their own subfolder on the host.
    ''' </summary>
    Private ReadOnly PropertyID As String = "P" & Guid.NewGuid().ToString("N").Substring(0, 12)
    Private ReadOnly CMOrdner As String
    ''' <summary>
    ''' Default is the application's single settings instance, so the values set below are the ones
    ''' the code under test reads.
    ''' </summary>
    Private ReadOnly Einstellungen As Simply_Hotel_2.My.MySettings = Simply_Hotel_2.My.MySettings.Default

    Public Sub New(Hosts As HostsProzess)
        Me.Hosts = Hosts
        ' Fixes the culture so formatted dates and numbers do not depend on the machine running
        ' the tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(IO.Path.Combine(Ordner, "LOG"))
        ' Points the program's global data folder at the per-test folder before any loading below.
        SH2_Datenordner = Ordner
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungen.sh2"), ReservierungenStructure, "reservierungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungendetails.sh2"), ReservierungenDetailsStructure, "reservierungendetails")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "buchungspositionen.sh2"), BuchungsPositionenStructur, "buchungspositionen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "cm.sh2"), CMResStructure, "cm")
        ' Demo hotel: rooms 1-7 (101-105, 201-202) double rooms "DZ", rooms 8-10 single rooms "EZ".
        LadeFirmendaten()
        LadeKategorien()
        LadeSaisonPreise()
        LadeZimmerInfos()
        LadeAPPBenutzer()
        ' Names the status slots "Status 0" to "Status 7". The APP upload test looks for the text
        ' "Status 1" in the uploaded line.
        For i = 0 To 7
            Buchungsbalken(i).Bezeichnung = "Status " & i.ToString
        Next
        ' Automatic local tax of 2. The first test expects a second booking position worth 12 for
        ' two adults over three nights, which is 2 × 2 × 3.
        Firmendaten(1).OrtstaxeAutomatisch = True
        Firmendaten(1).OrtstaxeNull = False
        Firmendaten(1).Ortstaxe = 2
        ' CM goes to port 5620 and APP to 5621, the two ports the fixture waited on. Reductions
        ' and occupancy thresholds are zeroed so the uploaded counts equal the raw free rooms.
        ' Settings persist for the whole test process, so values left behind by other tests are
        ' overwritten here.
        Einstellungen.CM_ServerURL = "http://127.0.0.1:5620/"
        Einstellungen.CM_PropertyID = PropertyID
        Einstellungen.CM_ReduktionProzent = 0
        Einstellungen.CM_ReduktionAbsolut = 0
        Einstellungen.CM_AusLastungUnter = 0
        Einstellungen.CM_AusLastungUeber = 0
        ' With the tax counted as included, the first test expects all positions to add up to
        ' exactly the 360.00 OTA total, so the 12 of tax comes out of that total rather than on
        ' top of it.
        Einstellungen.CM_Tourismusabgabeenthalten = True
        Einstellungen.APP_ServerURL = "http://127.0.0.1:5621/"
        Einstellungen.APPHotelname = PropertyID

        ' The host serves each property from ota/<PropertyID>. hotel.xml declares 7 DZ and 3 EZ
        ' units, matching the demo hotel's categories, and the reservierungen subfolder receives
        ' the reservation files.
        CMOrdner = IO.Path.Combine(Hosts.Datenordner, "ota", PropertyID)
        IO.Directory.CreateDirectory(IO.Path.Combine(CMOrdner, "reservierungen"))
        IO.File.WriteAllText(IO.Path.Combine(CMOrdner, "hotel.xml"),
            "<Hotel Name=""Hotel Demo"" Firma=""Hotel Demo GmbH"" Strasse=""Hauptstraße 1"" PLZ=""1010"" Ort=""Wien"" LandCode=""AT"" Land=""Österreich"">" &
            "<Zimmertyp Code=""DZ"" Anzahl=""7"" Name=""Doppelzimmer""/><Zimmertyp Code=""EZ"" Anzahl=""3"" Name=""Einzelzimmer""/></Hotel>")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes one OTA HotelReservation: one unit of the given room type, two adults with age code
    ''' 10, ISO stay dates and a EUR total after tax. Betrag is a string, so it lands verbatim with
    ''' a dot decimal whatever the culture.
    ''' </summary>
    Private Sub LegeOTAReservierungAb(UniqueID As String, Typ As String, Anreise As Date, Abreise As Date, Betrag As String)
        IO.File.WriteAllText(IO.Path.Combine(CMOrdner, "reservierungen", UniqueID & ".xml"),
            "<HotelReservation xmlns=""http://www.opentravel.org/OTA/2003/05"" CreateDateTime=""2030-01-05T10:00:00"" ResStatus=""Book"">" &
            "<UniqueID Type=""14"" ID=""" & UniqueID & """/><RoomStays><RoomStay>" &
            "<RoomTypes><RoomType RoomTypeCode=""" & Typ & """ NumberOfUnits=""1""/></RoomTypes>" &
            "<GuestCounts><GuestCount AgeQualifyingCode=""10"" Count=""2""/></GuestCounts>" &
            "<TimeSpan Start=""" & Anreise.ToString("yyyy-MM-dd") & """ End=""" & Abreise.ToString("yyyy-MM-dd") & """/>" &
            "<Total AmountAfterTax=""" & Betrag & """ CurrencyCode=""EUR""/><ResGuestRPHs><ResGuestRPH RPH=""1""/></ResGuestRPHs></RoomStay></RoomStays>" &
            "<ResGuests><ResGuest ResGuestRPH=""1""><Profiles><ProfileInfo><Profile><Customer><PersonName><GivenName>Max</GivenName><Surname>Muster</Surname></PersonName>" &
            "<Email>max@example.org</Email><Address><AddressLine>Ring 1</AddressLine><CityName>Graz</CityName><PostalCode>8010</PostalCode><CountryName Code=""AT""/></Address>" &
            "</Customer></Profile></ProfileInfo></Profiles></ResGuest></ResGuests></HotelReservation>")
    End Sub

    ''' <summary>
    ''' Alle = False asks only for reservations not yet handed out, True for all of them again. The
    ''' answer must contain &lt;Success/&gt; before it is evaluated and booked.
    ''' </summary>
    Private Sub HoleReservierungen(Alle As Boolean)
        Dim Antwort As String = Modul_OTA_ReadRQ(Alle)
        Assert.Contains("<Success/>", Antwort)
        NeueReservierungAuswerten(Antwort)
    End Sub

    ''' <summary>
    ''' Loads the bookings of the range into ReservierungenfuerAPP, which is 1-based up to
    ''' MaxReservierungengeladenFuerApp, and copies them into a list. With a count of 0, Range(1, 0)
    ''' is empty and the list is empty.
    ''' </summary>
    Private Function BuchungenIm(von As Date, bis As Date) As List(Of Res_struct)
        LadeBuchungenFuerAPP(von, bis)
        Return Enumerable.Range(1, MaxReservierungengeladenFuerApp).Select(Function(i) ReservierungenfuerAPP(i)).ToList()
    End Function

    <Fact>
    Public Sub OTAReservierungWirdBuchungUndNichtDoppelt()
        ' 10 to 13 March is 3 nights, so the first position has quantity 3. Two adults × 3 nights
        ' × tax 2 gives 12 for the second position. The DZ type must land in category 1.
        LegeOTAReservierungAb("R1001", "DZ", #3/10/2030#, #3/13/2030#, "360.00")
        HoleReservierungen(False)

        Dim Buchungen = BuchungenIm(#3/1/2030#, #3/31/2030#)
        Assert.Single(Buchungen)
        Dim B As Res_struct = Buchungen(0)
        Assert.Equal(1, Zimmer(B.zimmernummer).KategorieId)
        Assert.Equal(#3/10/2030#, B.von.Date)
        Assert.Equal(#3/13/2030#, B.bis.Date)
        Assert.Equal(BuchungsBalkenState.bestaetigt, CType(B.status, BuchungsBalkenState))
        LadeReservierungsDetails(B.reservierungsnummer)
        Assert.Equal("R1001", ReservierungenDetails(1).CMUniqueID)
        Assert.Equal(2, ReservierungenDetails(1).Erwachsene)
        LadeBuchungsPositionen(B.reservierungsnummer)
        ' The last argument is a precision in decimal places, so the sum of quantity × price over
        ' all positions must round to 360 at 6 places.
        Assert.Equal(360.0, Enumerable.Range(1, MaxBuchungsPositionen).Sum(Function(p) BuchungsPositionen(p).Menge * BuchungsPositionen(p).Preis), 6)
        Assert.Equal(3.0, BuchungsPositionen(1).Menge)
        Assert.Equal(12.0, BuchungsPositionen(2).Menge * BuchungsPositionen(2).Preis)

        ' Not handed out again; and reading all of them again does not book it twice.
        Assert.DoesNotContain("R1001", Modul_OTA_ReadRQ(False))
        HoleReservierungen(True)
        Assert.Single(BuchungenIm(#3/1/2030#, #3/31/2030#))
        ' The second argument includes the archive. The single CM entry found links back to the
        ' booking through ReservierungsnummerInSH.
        LadeCM("R1001", True)
        Assert.Equal(1, MaxCMLokalUnbearbeitet)
        Assert.Equal(B.reservierungsnummer, CMResFormDatabase(0).ReservierungsnummerInSH)
        ' Searched without the archive, the booked entry is not listed.
        LadeCM("Muster")
        Assert.Equal(0, MaxCMLokalUnbearbeitet)
    End Sub

    <Fact>
    Public Sub StornoStorniertDieBuchung()
        LegeOTAReservierungAb("R2001", "EZ", #4/1/2030#, #4/3/2030#, "150.00")
        HoleReservierungen(False)
        Dim Nummer As String = BuchungenIm(#4/1/2030#, #4/3/2030#).Single().reservierungsnummer

        ' The cancellation is made on the host. Only the following incremental read delivers it,
        ' which hides the booking (ausgeblendet) and stores the reason on the CM entry.
        Dim Antwort As String = Modul_OTA_CancelRQ("R2001", "canceling by guest", "1")
        Assert.DoesNotContain("ERROR", UCase(Antwort))
        HoleReservierungen(False)

        LadeReservierungsDetails(Nummer)
        Assert.Equal(BuchungsBalkenState.ausgeblendet, CType(ReservierungenDetails(1).status, BuchungsBalkenState))
        LadeCM("R2001", True)
        Assert.Equal("canceling by guest", CMResFormDatabase(0).StornoGrund)
        ' The room is free again for the channel manager.
        GetFreieZimmerInZeitaum(#4/1/2030#, #4/2/2030#, True)
        Assert.Equal("3", ZimmerFreiArray(2, 0))
    End Sub

    <Fact>
    Public Sub VerfuegbarkeitsUploadTraegtFreieZimmerJeKategorieUndTag()
        ' Room 1 (DZ) is booked from 2 to 4 May and room 8 (EZ) from 3 to 4 May. In the expected
        ' lines, DZ drops to 6 only on the 2nd and 3rd and EZ drops to 2 only on the 3rd: the
        ' departure day counts as free again.
        LadeReservierungsDetails("", 1, #5/2/2030#, #5/4/2030#)
        ReservierungenDetails(1).status = BuchungsBalkenState.bestaetigt
        SpeichereReservierungKomplett()
        LadeReservierungsDetails("", 8, #5/3/2030#, #5/4/2030#)
        ReservierungenDetails(1).status = BuchungsBalkenState.bestaetigt
        SpeichereReservierungKomplett()

        ' Fills the free-room table for 1 to 5 May before the upload. The host then stores one
        ' line per day and room type, as date;type;count.
        GetFreieZimmerInZeitaum(#5/1/2030#, #5/5/2030#, True)
        Assert.Contains("<Success/>", Modul_OTA_HotelInvCountNotifRQ())

        Dim Gespeichert = IO.File.ReadAllLines(IO.Path.Combine(CMOrdner, "verfuegbarkeit.txt"))
        Dim Erwartet() As String = {
            "2030-05-01;DZ;7", "2030-05-01;EZ;3", "2030-05-02;DZ;6", "2030-05-02;EZ;3", "2030-05-03;DZ;6", "2030-05-03;EZ;2",
            "2030-05-04;DZ;7", "2030-05-04;EZ;3", "2030-05-05;DZ;7", "2030-05-05;EZ;3"}
        Assert.Equal(Erwartet, Gespeichert)
    End Sub

    <Fact>
    Public Sub APPStatusaenderungErreichtDasZimmer()
        ' The host exchanges APP files in app/<PropertyID>. The file reports room 102 with status
        ' 2 at the current time.
        Dim AppOrdner As String = IO.Path.Combine(Hosts.Datenordner, "app", PropertyID)
        IO.Directory.CreateDirectory(AppOrdner)
        IO.File.WriteAllText(IO.Path.Combine(AppOrdner, "reinigung1.csv"), "102;2;0;" & Now.ToString("dd.MM.yyyy HH:mm:ss") & vbLf)
        ' Room index 2 is room 102 in the demo hotel. Its own status 0 is dated an hour earlier,
        ' so the file entry is the more recent change.
        Zimmer(2).ReinigungsStatus = 0
        Zimmer(2).ReinigungsDatum = Now.AddHours(-1)

        ' The status must change in memory right away, and it must still be there after
        ' LadeZimmerInfos reloads from storage, which shows it was also saved.
        Assert.True(LadeAPPCSV())
        Assert.Equal(2, Zimmer(2).ReinigungsStatus)
        LadeZimmerInfos()
        Assert.Equal(2, Zimmer(2).ReinigungsStatus)
    End Sub

    <Fact>
    Public Sub APPUploadListetDieHeutigenAnreisen()
        ' Room index 3 is room 103. It gets a confirmed booking arriving today for two nights,
        ' with a button label that must reappear in the upload line.
        LadeReservierungsDetails("", 3, Today, Today.AddDays(2))
        ReservierungenDetails(1).status = BuchungsBalkenState.bestaetigt
        ReservierungenDetails(1).buttonbezeichnung = "Familie Anreise"
        SpeichereReservierungKomplett()
        Dim Nummer As String = ReservierungenDetails(1).reservierungsnummer

        Assert.True(ErstelleAppCSV())

        Dim Upload = IO.File.ReadAllLines(IO.Path.Combine(Hosts.Datenordner, "app", PropertyID, "upload.csv"))
        Assert.Contains("Anreise;103;" & Nummer & ";" & Today.ToString("dd.MM.yyyy") & ";" & Today.AddDays(2).ToString("dd.MM.yyyy") & ";Status 1;Familie Anreise;2;0", Upload)
    End Sub

End Class
