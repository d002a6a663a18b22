' Frm_Sicherungsdienst: start, setup, backup now, scheduled backups and tray, each through the form's own handlers.
Public Class SicherungsdienstTests
    Implements IDisposable

    ''' <summary>
    ''' Tests write paths and schedule values here before building the form or calling its methods,
    ''' and read stored results back through this object. The constructor overwrites the three path
    ''' values for each test.
    ''' </summary>
    Private ReadOnly S As Global.GalviTec.My.MySettings = Global.GalviTec.My.MySettings.Default
    ''' <summary>
    ''' A new GUID in "N" form (32 hex digits, no hyphens) gives each test instance its own root
    ''' under the temp folder, and Dispose deletes the whole tree.
    ''' </summary>
    Private ReadOnly Wurzel As String = Path.Combine(Path.GetTempPath(), "GalviTecTest_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly Quelle As String = Path.Combine(Wurzel, "FlexX")
    Private ReadOnly Quelle2 As String = Path.Combine(Wurzel, "TSE")
    Private ReadOnly Ziel As String = Path.Combine(Wurzel, "Ziel")
    Private ReadOnly F As Frm_Sicherungsdienst
    ''' <summary>
    ''' This Tick-based timer runs on the UI message loop. It keeps firing while a modal dialog
    ''' opened from the test thread pumps messages, so the handler below can answer dialogs that
    ''' would otherwise block the test.
    ''' </summary>
    Private ReadOnly Schliesser As New Timer With {.Interval = 200}
    ''' <summary>
    ''' Holds the captions of the windows the timer closed, so tests can prove that a particular
    ''' dialog appeared.
    ''' </summary>
    Private ReadOnly DialogTitel As New List(Of String)
    ''' <summary>
    ''' Caption of the button the timer presses; the tray test switches it to "No" and back.
    ''' </summary>
    Private Antwort As String = "Yes"
    ''' <summary>
    ''' Child processes from the start-up test, killed in Dispose if still running.
    ''' </summary>
    Private ReadOnly Kopien As New List(Of Process)

    ''' <summary>
    ''' Being shared, it runs once before the first instance is built, so the variable is set before
    ''' any instance field touches the default settings.
    ''' </summary>
    Shared Sub New()
        ' The testhost's own settings file, away from the user's and from other test runs.
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Path.GetTempPath(), "GalviTec.Tests.Einstellungen"))
    End Sub

    Public Sub New()
        ' German culture makes ToShortDateString yield dd.MM.yyyy, which ZipName and the info-file
        ' check rely on; one test switches to en-US.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        ' Mixes files the backup tests expect to be kept (daten.db, Sub/kunde.txt) with ones they
        ' expect the exclusion option to drop (prog.exe, lib.dll and the Download folder).
        For Each Datei In {"daten.db", "Sub/kunde.txt", "prog.exe", "lib.dll", "Download/x.txt"}
            ' Creates the subfolder for nested names such as Sub and Download; for top-level names
            ' this is just Quelle.
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(Quelle, Datei)))
            File.WriteAllText(Path.Combine(Quelle, Datei), Datei)
        Next
        Directory.CreateDirectory(Quelle2)
        File.WriteAllText(Path.Combine(Quelle2, "tse.dat"), "tse")
        Directory.CreateDirectory(Ziel)
        ' Only one source is set here, so a backup makes one zip unless a test fills the second
        ' source itself.
        S.FlexX_Datenverzeichnis = Quelle
        S.FlexX_Datenverzeichnis2 = ""
        S.BackupOrdner = Ziel
        F = New Frm_Sicherungsdienst
        ' Stopping the form's timer leaves scheduled ticks to the tests, which raise OnTick by
        ' hand.
        F.Timer1.Stop()
        ' Answers the modal dialogs (folder browser: cancel, message box: the button named in Antwort).
        AddHandler Schliesser.Tick, Sub()
                                        ' Any open form other than F and the balloon window counts
                                        ' as a dialog. ToList takes a snapshot because closing a
                                        ' form changes Application.OpenForms during the loop.
                                        For Each Dialog In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot F AndAlso Not x.GetType.Name.Contains("Balloon")).ToList
                                            DialogTitel.Add(Dialog.Text)
                                            ' Matches a button by its exact caption; a window
                                            ' without such a button is closed instead.
                                            Dim Knopf = Dialog.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = Antwort)
                                            If Knopf IsNot Nothing Then Knopf.PerformClick() Else Dialog.Close()
                                        Next
                                    End Sub
        Schliesser.Start()
    End Sub

    ''' <summary>
    ''' Order matters here: the timer stops answering dialogs first, then child processes and the
    ''' form are ended, and the root folder is removed last.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Schliesser.Dispose()
        For Each Kopie In Kopien.Where(Function(k) Not k.HasExited)
            Kopie.Kill()
            Kopie.WaitForExit()
        Next
        F.Dispose()
        Directory.Delete(Wurzel, True)
    End Sub

    ''' <summary>
    ''' Raises a protected or private member by name. It starts at the object's own type and walks
    ''' up BaseType until a type yields the method, for example OnClick for a Button. Exceptions
    ''' from the member arrive wrapped in TargetInvocationException. If no type in the chain has the
    ''' name, Typ becomes Nothing and the loop throws.
    ''' </summary>
    Private Shared Sub Ausloesen(Ziel As Object, Methode As String, ParamArray Argumente() As Object)
        Dim Typ = Ziel.GetType
        Do Until Typ.GetMethod(Methode, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic) IsNot Nothing
            Typ = Typ.BaseType
        Loop
        Typ.GetMethod(Methode, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(Ziel, Argumente)
    End Sub

    Private Function ZipName(Praefix As String) As String
        ' Joins the prefix, the machine name and today's short date with underscores; it must be
        ' called on the same day and culture as the backup being checked.
        Return Path.Combine(Ziel, Praefix & "_" & Environment.MachineName & "_" & Now.ToShortDateString & ".zip")
    End Function

    Private Shared Function Eintraege(Zip As String) As String()
        Using Archiv = IO.Compression.ZipFile.OpenRead(Zip)
            ' Ordinal order puts "Sub/kunde.txt" before "daten.db" because uppercase S (0x53)
            ' sorts below lowercase d (0x64). Using closes the archive so tests can delete the zip
            ' afterwards.
            Return Archiv.Entries.Select(Function(e) e.FullName).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray
        End Using
    End Function

    ''' <summary>
    ''' Runs the real program with its own settings root. The first start creates the settings. A
    ''' second start must end by itself while the first keeps running. A third start with edited
    ''' settings backs up at start-up and then idles.
    ''' </summary>
    <Fact>
    Public Sub Start_ZweiteKopieVerweigertUndStartsicherungLaeuft()
        Dim Exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GalviTec.exe")
        Dim Xdg = Path.Combine(Wurzel, "xdg")
        Dim Starten = Function() As Process
                          ' Launches the program through the same host executable that runs the
                          ' tests, with the quoted exe path as argument and Wurzel as working
                          ' directory.
                          Dim Info As New ProcessStartInfo(Process.GetCurrentProcess.MainModule.FileName, """" & Exe & """") With {.UseShellExecute = False, .WorkingDirectory = Wurzel}
                          ' Environment entries on the start info only apply with UseShellExecute
                          ' False; the child's settings land under Xdg and its locale is German,
                          ' like the test thread's.
                          Info.EnvironmentVariables("XDG_DATA_HOME") = Xdg
                          Info.EnvironmentVariables("LANG") = "de_DE.UTF-8"
                          Kopien.Add(Process.Start(Info))
                          Return Kopien.Last
                      End Function
        ' Polls every 250 ms for up to 40 s and returns a final evaluation, so a condition that
        ' turns true right at the deadline still passes.
        Dim Warten = Function(Bedingung As Func(Of Boolean)) As Boolean
                         Dim Bis = Now.AddSeconds(40)
                         Do Until Bedingung() OrElse Now > Bis
                             Threading.Thread.Sleep(250)
                         Loop
                         Return Bedingung()
                     End Function
        Dim Konfig = Function() Directory.GetFiles(Xdg, "user.config", SearchOption.AllDirectories).FirstOrDefault
        ' First start without settings: the program folder becomes the source, the defaults are saved with it.
        Dim Erste = Starten()
        ' Directory.Exists comes first because GetFiles throws while Xdg is missing; AndAlso stops
        ' before that call.
        Assert.True(Warten(Function() Directory.Exists(Xdg) AndAlso Konfig() IsNot Nothing))
        Threading.Thread.Sleep(1000)
        Dim Text = File.ReadAllText(Konfig())
        Assert.Contains("<value>" & Path.GetDirectoryName(Exe) & "</value>", Text)
        Assert.Contains("<value>20:00</value>", Text)
        ' The second instance must exit on its own within 30 s while the first is still running.
        Assert.True(Starten().WaitForExit(30000))
        Assert.False(Erste.HasExited)
        ' The first instance is stopped before the config is edited, so only the third instance
        ' reads the changed file.
        Erste.Kill()
        Erste.WaitForExit()
        ' "beim Start" chosen: the start-up backup writes the zip.
        Dim Neu = File.ReadAllText(Konfig())
        For Each Wert In {({"FlexX_Datenverzeichnis", Quelle}), ({"BackupOrdner", Ziel}), ({"BackupArt", "2"})}
            ' Group 1 captures the opening setting tag through <value>, [^<]* consumes the old
            ' value, and the replacement puts group 1 back before the new value. The braces
            ' matter: for BackupArt the replacement is "${1}2", whereas "$12" would refer to group
            ' 12.
            Neu = Regex.Replace(Neu, "(<setting name=""" & Wert(0) & """ serializeAs=""String"">\s*<value>)[^<]*", "${1}" & Wert(1))
        Next
        File.WriteAllText(Konfig(), Neu)
        Dim Dritte = Starten()
        Assert.True(Warten(Function() Directory.GetFiles(Ziel, "FlexX_Sicherung_*.zip").Any))
        ' Gone to the tray, the program idles (user and system time from /proc, in 1/100 s).
        Dim Rechenzeit = Function() File.ReadAllText("/proc/" & Dritte.Id & "/stat").Split(" "c).Skip(13).Take(2).Sum(Function(x) CLng(x))
        ' Skip(13).Take(2) picks the 14th and 15th space-separated fields of the stat line and
        ' adds them. Over 2 s of wall time, at most 100 hundredths (one second of CPU) may pass.
        Dim Vorher = Rechenzeit()
        Threading.Thread.Sleep(2000)
        Assert.InRange(Rechenzeit() - Vorher, 0, 100)
    End Sub

    ''' <summary>
    ''' Cases as (typed, expected): 5 becomes 10, 5000 becomes 1440, "abc" becomes 60, and 30 stays.
    ''' The countdown follows as minutes times 60, so 30 gives 1800.
    ''' </summary>
    <Fact>
    Public Sub Einrichten_InaktivitaetWirdBeimVerlassenBegrenzt()
        For Each Fall In {({"5", "10"}), ({"5000", "1440"}), ({"abc", "60"}), ({"30", "30"})}
            F.TextBox_Inaktivitaet.Text = Fall(0)
            ' The box never really had focus, so the lost-focus handler is raised directly.
            Ausloesen(F.TextBox_Inaktivitaet, "OnLostFocus", EventArgs.Empty)
            Assert.Equal(Fall(1), F.TextBox_Inaktivitaet.Text)
            Assert.Equal(CInt(Fall(1)) * 60, F.CountDownRegelmaessig)
        Next
    End Sub

    ''' <summary>
    ''' Reload rereads the stored settings, so the asserts prove the values were saved and not just
    ''' held in memory. Only the picker's time, "21:30", is expected, and this combination of
    ''' checked boxes is expected to give BackupArt 5.
    ''' </summary>
    <Fact>
    Public Sub Einrichten_EinstellungenSpeichernBehaeltAlles()
        F.Textbox_Quellpfad.Text = Quelle
        F.Textbox_Quellpfad2.Text = Quelle2
        F.TextBox_Datenordner.Text = Ziel
        F.TextBox_Inaktivitaet.Text = "45"
        F.DateTimePicker1.Value = New Date(2025, 1, 1, 21, 30, 0)
        F.CheckBox1.Checked = True
        F.CheckBox3.Checked = True
        F.CheckBox_ausschließen.Checked = True
        F.EinstellungenSpeichern()
        S.Reload()
        Assert.Equal({Quelle, Quelle2, Ziel, "21:30"}, {S.FlexX_Datenverzeichnis, S.FlexX_Datenverzeichnis2, S.BackupOrdner, S.BackupZeit})
        Assert.Equal(45, S.BackupInaktivitaetsMinuten)
        Assert.Equal(5, S.BackupArt)
        Assert.True(S.DateienAusschliessen)
    End Sub

    ''' <summary>
    ''' Three folders must be refused: the root "/", and folders merely named Windows or Program
    ''' Files under the test root. Each refusal must show a "Datenordner wählen" dialog and leave
    ''' both stored sources untouched.
    ''' </summary>
    <Fact>
    Public Sub Einrichten_QuellpfadeVerweigernLaufwerkUndSystemordner()
        For Each Fall In {({F.Btn_quellpfad, "/"}), ({F.Btn_quellpfad, Path.Combine(Wurzel, "Windows")}), ({F.Btn_quellpfad2, Path.Combine(Wurzel, "Program Files")})}
            ' Cleared on each pass, so the caption must come from this click.
            DialogTitel.Clear()
            F.FolderBrowserDialog1.SelectedPath = Fall(1)
            Ausloesen(Fall(0), "OnClick", EventArgs.Empty)
            Assert.Contains("Datenordner wählen", DialogTitel)
            Assert.Equal(Quelle, S.FlexX_Datenverzeichnis)
            Assert.Equal("", S.FlexX_Datenverzeichnis2)
        Next
        ' An accepted folder is expected to be stored with a trailing backslash and to switch the
        ' exclusion option on, which is why it is unchecked first.
        F.CheckBox_ausschließen.Checked = False
        F.FolderBrowserDialog1.SelectedPath = Path.Combine(Wurzel, "Hotel", "FlexX")
        Ausloesen(F.Btn_quellpfad, "OnClick", EventArgs.Empty)
        Assert.Equal(Path.Combine(Wurzel, "Hotel", "FlexX") & "\", S.FlexX_Datenverzeichnis)
        Assert.True(F.CheckBox_ausschließen.Checked)
    End Sub

    ''' <summary>
    ''' A target on drive C must be refused with an "Ordner nicht zulässig" dialog and leave the box
    ''' unchanged; another folder is then taken as given, with no separator added.
    ''' </summary>
    <Fact>
    Public Sub Einrichten_ZielpfadAufCVerweigert()
        F.TextBox_Datenordner.Text = Ziel
        F.FolderBrowserDialog1.SelectedPath = "C:\Sicherung"
        Ausloesen(F.Btn_Pfadaendern, "OnClick", EventArgs.Empty)
        Assert.Contains("Ordner nicht zulässig", DialogTitel)
        Assert.Equal(Ziel, F.TextBox_Datenordner.Text)
        F.FolderBrowserDialog1.SelectedPath = Quelle2
        Ausloesen(F.Btn_Pfadaendern, "OnClick", EventArgs.Empty)
        Assert.Equal(Quelle2, F.TextBox_Datenordner.Text)
    End Sub

    ''' <summary>
    ''' With both sources set and exclusion on, the test expects one zip per source, only the two
    ''' kept files in the first, an info file in the first source holding target and date, and two
    ''' completion lines in the log.
    ''' </summary>
    <Fact>
    Public Sub Sichern_JetztSichernSchreibtEinZipJeQuelle()
        F.Textbox_Quellpfad.Text = Quelle
        F.Textbox_Quellpfad2.Text = Quelle2
        F.TextBox_Datenordner.Text = Ziel
        F.CheckBox_ausschließen.Checked = True
        ' Relative file in the working directory; the Integer month is joined without a leading
        ' zero, so month 3 gives "_3_". It is created empty so the count sees only this run's
        ' lines.
        Dim Protokoll = Now.Year & "_" & Now.Month & "_EventLog.txt"
        File.WriteAllText(Protokoll, "")
        Try
            Ausloesen(F.Btn_sicherung, "OnClick", EventArgs.Empty)
            Assert.Equal({"Sub/kunde.txt", "daten.db"}, Eintraege(ZipName("FlexX_Sicherung")))
            Assert.Equal({"tse.dat"}, Eintraege(ZipName("1.Sicherung")))
            Assert.Equal({Ziel, Now.ToString("dd.MM.yyyy")}, File.ReadAllLines(Path.Combine(Quelle, "sicherungsinfos.dat")))
            Assert.Equal(2, File.ReadAllLines(Protokoll).Count(Function(z) z.Contains("abgeschlossen!")))
        Finally
            File.Delete(Protokoll)
        End Try
    End Sub

    ''' <summary>
    ''' The target's parent "fehlt" does not exist; the balloon must report the failure and no info
    ''' file may be written into the source.
    ''' </summary>
    <Fact>
    Public Sub Sichern_ZielNichtBeschreibbarMeldetFehlschlag()
        S.BackupOrdner = Path.Combine(Wurzel, "fehlt", "Ziel")
        F.SicherungDurchfuehren()
        Assert.StartsWith("Sicherung fehlgeschlagen!", F.NotifyIcon1.BalloonTipText)
        Assert.False(File.Exists(Path.Combine(Quelle, "sicherungsinfos.dat")))
    End Sub

    ''' <summary>
    ''' Under en-US the short date contains slashes, which the expected name replaces with hyphens.
    ''' A source path ending in a separator must still yield the same relative entry names.
    ''' </summary>
    <Fact>
    Public Sub Sichern_DatumMitSchraegstrichenUndQuellpfadMitTrennzeichen()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        S.FlexX_Datenverzeichnis = Quelle & Path.DirectorySeparatorChar
        F.CheckBox_ausschließen.Checked = True
        F.SicherungDurchfuehren()
        Assert.Equal({"Sub/kunde.txt", "daten.db"}, Eintraege(Path.Combine(Ziel, "FlexX_Sicherung_" & Environment.MachineName & "_" & Now.ToShortDateString.Replace("/", "-") & ".zip")))
    End Sub

    ''' <summary>
    ''' Starting from 2, the first tick must not back up and the second must. The countdown is then
    ''' expected at 15 minutes times 60, that is 900.
    ''' </summary>
    <Fact>
    Public Sub Planen_Timer1SichertWennDerCountdownAbgelaufenIst()
        S.BackupInaktivitaetsMinuten = 15
        F.CheckBox3.Checked = True
        F.CountDownRegelmaessig = 2
        Ausloesen(F.Timer1, "OnTick", EventArgs.Empty)
        Assert.Empty(Directory.GetFiles(Ziel))
        Ausloesen(F.Timer1, "OnTick", EventArgs.Empty)
        Assert.True(File.Exists(ZipName("FlexX_Sicherung")))
        Assert.Equal(900, F.CountDownRegelmaessig)
    End Sub

    ''' <summary>
    ''' With the daily time set to the current minute, the first tick backs up. After the zip is
    ''' deleted, a second tick in the same minute must not back up again.
    ''' </summary>
    <Fact>
    Public Sub Planen_TaeglicheUhrzeitSichertEinmal()
        F.CheckBox1.Checked = True
        S.BackupZeit = Now.ToShortTimeString
        Ausloesen(F.Timer1, "OnTick", EventArgs.Empty)
        Assert.True(File.Exists(ZipName("FlexX_Sicherung")))
        File.Delete(ZipName("FlexX_Sicherung"))
        Ausloesen(F.Timer1, "OnTick", EventArgs.Empty)
        Assert.Empty(Directory.GetFiles(Ziel))
        Assert.Equal(599, F.CountDown)
    End Sub

    ''' <summary>
    ''' A left click on the tray icon must fill the balloon with both paths and both schedules, each
    ''' line ending in CRLF. Restoring via the menu must bring back the taskbar entry, hide the icon
    ''' and set Normal state.
    ''' </summary>
    <Fact>
    Public Sub Tray_KlickZeigtBalloonPlanenStelltHerBeendenFragt()
        S.BackupArt = 5
        S.BackupInaktivitaetsMinuten = 30
        S.BackupZeit = "20:00"
        Ausloesen(F, "NotifyIcon1_MouseClick", Nothing, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal("Quellpfad: " & Quelle & vbCrLf & "Zielpfad: " & Ziel & vbCrLf & vbCrLf & "* Sicherung alle 30 Minuten" & vbCrLf &
                     "* Sicherung Täglich um 20:00 Uhr" & vbCrLf, F.NotifyIcon1.BalloonTipText)

        ' Set to False first, so the test can see the menu item turn it back on.
        F.ShowInTaskbar = False
        F.SicherungenPlanenToolStripMenuItem.PerformClick()
        Assert.True(F.ShowInTaskbar)
        Assert.False(F.NotifyIcon1.Visible)
        Assert.Equal(FormWindowState.Normal, F.WindowState)

        ' With "No" the closing prompt must cancel the close.
        Antwort = "No"
        Dim Schliessen As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Ausloesen(F, "Frm_Sicherungsdienst_FormClosing", Nothing, Schliessen)
        Assert.Contains("Sicherungsdienst beenden", DialogTitel)
        Assert.True(Schliessen.Cancel)
        Antwort = "Yes"
        F.TextBox_Datenordner.Text = Quelle2
        ' New event args are needed because the previous ones already have Cancel set. With "Yes"
        ' the close goes ahead and the target box's text must reach the stored settings.
        Schliessen = New FormClosingEventArgs(CloseReason.UserClosing, False)
        Ausloesen(F, "Frm_Sicherungsdienst_FormClosing", Nothing, Schliessen)
        Assert.False(Schliessen.Cancel)
        Assert.Equal(Quelle2, S.BackupOrdner)
    End Sub

    ''' <summary>
    ''' Showing the form with BackupArt 6 is expected to back up once during load, and DoEvents lets
    ''' pending messages run. Restoring from the tray afterwards must neither back up again nor
    ''' reset the countdown the test set to 5.
    ''' </summary>
    <Fact>
    Public Sub Tray_WiederherstellenLaedtNichtNochEinmal()
        S.BackupArt = 6
        S.BackupInaktivitaetsMinuten = 30
        F.Show()
        Application.DoEvents()
        Assert.True(File.Exists(ZipName("FlexX_Sicherung")))
        File.Delete(ZipName("FlexX_Sicherung"))
        F.CountDownRegelmaessig = 5
        F.SicherungenPlanenToolStripMenuItem.PerformClick()
        Application.DoEvents()
        Assert.Equal(FormWindowState.Normal, F.WindowState)
        Assert.Empty(Directory.GetFiles(Ziel))
        Assert.Equal(5, F.CountDownRegelmaessig)
    End Sub
End Class
