' Fiscal register EFSTA (Austria RKSV, Germany TSE) against the stand-in service of stubs/Hosts.
<Collection("Programmzustand")>
Public Class EfstaTests
    Implements IClassFixture(Of HostsProzess), IDisposable

    ''' <summary>
    ''' The same host process serves the fiscal endpoint, with its files under efsta in the host's
    ''' data folder.
    ''' </summary>
    Private ReadOnly Hosts As HostsProzess
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_efsta_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' A random register number per test gives each test its own journal folder, so
    ''' Journal(...).Single() sees only that test's entries.
    ''' </summary>
    Private ReadOnly Kasse As String = "K" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Private ReadOnly Einstellungen As Simply_Hotel_2.My.MySettings = Simply_Hotel_2.My.MySettings.Default
    ''' <summary>
    ''' Every setting in Geaendert is copied here before the constructor or the tests change it, and
    ''' written back in Dispose. The settings instance is global to the whole test process.
    ''' </summary>
    Private ReadOnly Vorher As New Dictionary(Of String, Object)
    Private ReadOnly Geaendert() As String = {"EFSTA_IP", "EFSTA_Aktiv", "EFSTA_Land", "EFSTA_Kassennummer", "EFSTAD_KassennummerTL", "EFSTAD_KassennummerTT", "EFSTA_STATE_AnzahlAusgefallen"}

    Public Sub New(Hosts As HostsProzess)
        Me.Hosts = Hosts
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(IO.Path.Combine(Ordner, "pdf"))
        SH2_Datenordner = Ordner
        ErstelleDatenbank(IO.Path.Combine(Ordner, "zahlungen.sh2"), ZahlungenStructur, "zahlungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsStructure, "rechnungen")
        ErstelleDatenbankTabelle(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsPositionenStructure, "positionen")
        ErstelleDatenbankTabelle(IO.Path.Combine(Ordner, "rechnungen.sh2"), ZBerichtsStructure, "zberichte")
        LadeFirmendaten()
        LadeBenutzer()
        AktuellerBenutzer = 1
        ' Recreates the report control if an earlier test left it disposed.
        If VPEReport.IsDisposed Then VPEReport = New IDEALSoftware.VpeProfessional.VpeControl
        LetzteZBerichtsNummer = 0
        Zahlbelegdrucken = False
        For Each Name In Geaendert
            Vorher(Name) = Einstellungen(Name)
        Next
        Einstellungen.EFSTA_IP = "127.0.0.1"
        Einstellungen.EFSTA_Aktiv = True
        Einstellungen.EFSTA_Kassennummer = Kasse
        ' German registers are addressed by TL "Haus" and TT = Kasse. The host's journal folder is
        ' therefore "Haus_" & Kasse, and the logged requests carry TL="Haus" TT=Kasse.
        Einstellungen.EFSTAD_KassennummerTL = "Haus"
        Einstellungen.EFSTAD_KassennummerTT = Kasse
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Name In Geaendert
            Einstellungen(Name) = Vorher(Name)
        Next
        ' Deleting the outage marker keeps the host from still reporting a failure to later tests
        ' if the outage test stopped halfway.
        AktuelleReservierungInBearbeitung = ""
        IO.File.Delete(IO.Path.Combine(Hosts.Datenordner, "efsta", "ausgefallen"))
        Try
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    ''' <summary>Land 1 = Austria, 2 = Germany; the service's country is set through its configuration.</summary>
    Private Sub Land(Nummer As Integer)
        ' Sets the program's country and the host's configuration together. The state query must
        ' then reach the service (not "NOEFSTA") and report the matching country code.
        Einstellungen.EFSTA_Land = Nummer
        IO.Directory.CreateDirectory(IO.Path.Combine(Hosts.Datenordner, "efsta"))
        IO.File.WriteAllText(IO.Path.Combine(Hosts.Datenordner, "efsta", "cfg.xml"), "<Cfg><Country>" & If(Nummer = 2, "DE", "AT") & "</Country></Cfg>")
        Assert.NotEqual("NOEFSTA", GetEFSTA_STATE_V2())
        Assert.Equal(If(Nummer = 2, "DE", "AT"), EFSTA_STATE_Country)
    End Sub

    ''' <summary>Lines of the service's journal for a register: time, TN, TID, SQ, NFS, receipt no., total, start, signature, code.</summary>
    Private Function Journal(Register As String) As List(Of String())
        ' Tab-separated journal lines with empty lines dropped. The tests read field 2 (TID), 4
        ' (NFS), 5 (receipt number) and 9 (code).
        Return IO.File.ReadAllLines(IO.Path.Combine(Hosts.Datenordner, "efsta", Register, "journal.txt")).
            Where(Function(z) z <> "").Select(Function(z) z.Split(CChar(vbTab))).ToList()
    End Function

    ''' <summary>Pays Betrag by card for booking R1 in the payment window, closing the message boxes it opens.</summary>
    Private Function Zahle(Betrag As Decimal, Meldungen As List(Of String)) As Zahlungen_struct
        ' Sets the globals the payment window reads: booking R1, total 100 and nothing paid yet.
        ' After the card payment, the payments are reloaded and the first one is returned, which
        ' is the new payment because the database is fresh for each test.
        AktuelleReservierungInBearbeitung = "R1"
        Gesamt_Preis = 100
        Gesamt_Zahlungen = 0
        Gesamt_Preis_Selected = 0
        LadeZahlungen("R1", 0)
        Dim F As New Frm_Zahlung
        F.Show()
        F.NumericUpDown_Zahlbetrag.Value = Betrag
        Meldungen.AddRange(Meldungsfenster(Sub() F.ZahlungDurchfuehren("Kreditkarte", True, "3")))
        F.Close()
        LadeZahlungen("R1", 0)
        Return Zahlungen(1)
    End Function

    ''' <summary>Titles of all message boxes that the action opens, each closed as a person would.</summary>
    Private Shared Function Meldungsfenster(Aktion As Action) As List(Of String)
        Dim Titel As New List(Of String)
        ' A WinForms timer ticks on the UI thread. A modal message box runs its own message loop,
        ' so the ticks keep firing while the action is blocked in the dialog. Every 200 ms, each
        ' modal form whose type name contains "MessageBox" has its title recorded in order and is
        ' then closed.
        Dim T As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each F As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                   If F.Modal AndAlso F.GetType().Name.Contains("MessageBox") Then
                                       Titel.Add(F.Text)
                                       F.Close()
                                   End If
                               Next
                           End Sub
        T.Start()
        Aktion()
        ' Stopped right after the action so it cannot close dialogs opened later in the test.
        T.Stop()
        Return Titel
    End Function

    <Fact>
    Public Sub OesterreichischeZahlungTraegtDenCodeDesDienstes()
        Land(1)
        Dim Meldungen As New List(Of String)

        Dim Z As Zahlungen_struct = Zahle(40, Meldungen)

        Assert.Empty(Meldungen)
        Dim Eintrag = Journal(Kasse).Single()
        Assert.Equal(Z.Belegnummer, Eintrag(5))
        Assert.Equal(Eintrag(9), Z.FiscalCodeMemo)
        ' The code must begin with the booking, "AT0", the register and the receipt number, and
        ' must carry the amount as 40.00 with a dot even under de-DE. It must also appear in the
        ' main form's fiscal log.
        Assert.StartsWith("_R1-AT0_" & Kasse & "_" & Z.Belegnummer & "_", Z.FiscalCodeMemo)
        Assert.Contains("_40.00_", Z.FiscalCodeMemo)
        Assert.Contains(Z.FiscalCodeMemo, Simply_Hotel_2.My.MyProject.Forms.Frm_Hauptform.RichTextBox_FiscalLog.Text)
    End Sub

    <Fact>
    Public Sub DeutscheZahlungHoltEineTransaktionsnummerUndSigniertSie()
        Land(2)
        ' A user name with an apostrophe is used, and the payment must still finish without any
        ' message box.
        Benutzer(1).Name = "D'Angelo"
        Dim Register As String = "Haus_" & Kasse
        Simply_Hotel_2.My.MyProject.Forms.Frm_Hauptform.RichTextBox_FiscalLog.Text = ""
        Dim Meldungen As New List(Of String)

        Dim Z As Zahlungen_struct = Zahle(25, Meldungen)

        Assert.Empty(Meldungen)
        Dim Log As String = Simply_Hotel_2.My.MyProject.Forms.Frm_Hauptform.RichTextBox_FiscalLog.Text
        ' The transaction start (TraS) must be logged before the receipt request with TID 1, so a
        ' transaction number is fetched first and then used for signing. The two strings are
        ' searched literally, with their differing quote styles.
        Dim Start As Integer = Log.IndexOf("<TraS><ESR TL=""Haus"" TT=""" & Kasse & """/></TraS>")
        Dim Beleg As Integer = Log.IndexOf("<ESR TID='1' TL='Haus' TT='" & Kasse & "'")
        Assert.InRange(Start, 0, Integer.MaxValue)
        Assert.True(Beleg > Start, Log)
        Dim Eintrag = Journal(Register).Single()
        Assert.Equal("1", Eintrag(2))
        Assert.Equal(Eintrag(9), Z.FiscalCodeMemo)
        Assert.Contains("-25:Offen_25:Kreditkarte", Z.FiscalCodeMemo)
        Assert.Contains("TSE-Transaktion : 1", Z.FiscalCodeLabelDMemo)
        Assert.Contains("Kassen-ID: Haus/" & Kasse, Z.FiscalCodeLabelDMemo)
        ' After the payment, no file may remain in the register's offen folder.
        Assert.False(IO.Directory.EnumerateFiles(IO.Path.Combine(Hosts.Datenordner, "efsta", Register, "offen")).Any())
    End Sub

    <Fact>
    Public Sub ZBerichtSpeichertDieAbschlussnummerDesDienstes()
        Land(2)
        Dim Register As String = "Haus_" & Kasse
        ' A card payment of 30 is stored five minutes earlier. The Z report must produce exactly
        ' one journal entry with NFS "Z", take its number from the host's ZI.txt and the serial
        ' from the TSE state, and total 30.
        SpeichereZahlung("R1", Now.AddMinutes(-5), 30, "Kreditkarte", "Administrator", "", "", "1", "3", "")
        Dim F As New Frm_Berichte
        F.Show()
        F.Button_ZBerichtArchiv.PerformClick()

        F.Button_ZBericht.PerformClick()
        F.Hide()

        LadeZBerichte()
        Dim Eintrag = Journal(Register).Single()
        Assert.Equal("Z", Eintrag(4))
        Assert.Equal(IO.File.ReadAllText(IO.Path.Combine(Hosts.Datenordner, "efsta", Register, "ZI.txt")), ZBerichte(1).Fiscal_Z)
        Assert.Equal("1", ZBerichte(1).Fiscal_Z)
        Assert.Equal(Eintrag(9), ZBerichte(1).FiscalCode_Memo)
        GetTSE_STATE()
        Assert.Equal(EFSTA_D_TSESerial, ZBerichte(1).Fiscal_SN)
        Assert.Equal(30.0, ZBerichte(1).Summe, 2)
    End Sub

    <Fact>
    Public Sub AusfallmeldungLoestDenAusfallwegEinmalAus()
        Land(1)
        ' The counter starts at 0, and the marker file makes the host report the signature device
        ' as failed.
        Einstellungen.EFSTA_STATE_AnzahlAusgefallen = 0
        IO.File.WriteAllText(IO.Path.Combine(Hosts.Datenordner, "efsta", "ausgefallen"), "")
        Dim Neustarts As String = IO.Path.Combine(Hosts.Datenordner, "efsta", "neustart.log")
        Dim NeustartsVorher As Integer = If(IO.File.Exists(Neustarts), IO.File.ReadAllLines(Neustarts).Length, 0)
        Dim Meldungen As New List(Of String)

        Dim Z As Zahlungen_struct = Zahle(10, Meldungen)

        ' Exactly one message box is expected, the counter rises to 1 and one restart is logged.
        ' The receipt's code ends with the Base64 of the UTF-8 label text.
        Assert.Equal({"Signaturkarte nicht erreichbar"}, Meldungen)
        Assert.Equal(1, Einstellungen.EFSTA_STATE_AnzahlAusgefallen)
        Assert.Equal(NeustartsVorher + 1, IO.File.ReadAllLines(Neustarts).Length)
        Assert.Equal("Sicherheitseinrichtung ausgefallen", Z.FiscalCodeLabel)
        Assert.EndsWith("_" & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("Sicherheitseinrichtung ausgefallen")), Z.FiscalCodeMemo)

        ' Once the signature device is back, the next receipt is signed again and the count is reset.
        IO.File.Delete(IO.Path.Combine(Hosts.Datenordner, "efsta", "ausgefallen"))
        ' A second payment after the device is back shows no message, resets the counter to 0 and
        ' adds no restart, so the restart is triggered only once per outage.
        Meldungen.Clear()
        Zahle(5, Meldungen)
        Assert.Empty(Meldungen)
        Assert.Equal(0, Einstellungen.EFSTA_STATE_AnzahlAusgefallen)
        Assert.Equal(NeustartsVorher + 1, IO.File.ReadAllLines(Neustarts).Length)
    End Sub

    <Fact>
    Public Sub BackupLiegtImZielordnerUndOhneDienstWirdKeinErfolgGemeldet()
        Land(1)
        Zahle(20, New List(Of String))

        Assert.True(EFSTABackupV2(Ordner))
        Assert.True(IO.File.Exists(IO.Path.Combine(Ordner, "OFFLINEREGISTER." & Kasse & "_Backup.zip")))
        Einstellungen.EFSTA_IP = "127.0.0.2"
        Assert.False(EFSTABackupV2(Ordner))
    End Sub

    <Fact>
    Public Sub OhneDienstMeldetDieZahlungDenFehlerUndSpeichertNichts()
        Land(1)
        ' With no service reachable, the payment must show exactly one message box and must store
        ' no receipt number.
        Einstellungen.EFSTA_IP = "127.0.0.2"
        Dim Meldungen As New List(Of String)

        Zahle(15, Meldungen)

        Assert.Equal({"EFSTA Webservice nicht erreichbar!"}, Meldungen)
        Assert.True(String.IsNullOrEmpty(Zahlungen(1).Belegnummer))
    End Sub
End Class
