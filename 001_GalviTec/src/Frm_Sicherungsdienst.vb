''' <summary>
''' Runs as a tray-resident backup service that zips one or two source folders into a target folder,
''' on demand, at startup, at a daily time or at a fixed interval. The form holds the configuration
''' controls, and My.Settings keeps them between runs: Load copies settings into the controls, and
''' EinstellungenSpeichern writes them back. The backup mode is a bit mask: 1 is the daily time, 2
''' is at start, 4 is the interval. Timer1_Tick drives the scheduled runs. SicherungDurchfuehren
''' builds the archive, optionally through a filtered temporary copy, and then chains into
''' SicherungDurchfuehren2 for the second source. Minimizing the form hides it in the tray, and the
''' tray menu, the balloon click or a button restores it.
''' </summary>
Public Class Frm_Sicherungsdienst

    ''' <summary>
    ''' Fallback folder that both source-folder buttons put back when the folder dialog returns an
    ''' empty path.
    ''' </summary>
    Public OldDatenPfad As String
    ''' <summary>
    ''' Ticks left during which the daily-time check is blocked; set to 600 after each daily run so
    ''' the same matching minute does not start a second backup.
    ''' </summary>
    Public CountDown As Int32 = 0
    ''' <summary>
    ''' Ticks left until the next interval backup; the label and the minutes*60 setup treat each
    ''' tick as one second, so 15 minutes start at 900.
    ''' </summary>
    Public CountDownRegelmaessig As Integer = 0
    Private Geladen As Boolean

    Private Sub Farbverlauf_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim Rect As New Drawing.Rectangle
        Rect.X = 0
        Rect.Y = 0
        ' Width and height are reduced by one so the one-pixel gray border drawn below stays
        ' inside the client area.
        Rect.Width = CType(sender, Control).Width - 1
        Rect.Height = CType(sender, Control).Height - 1
        ' The gradient runs over twice the form width, so the right edge only gets halfway from
        ' BackColor to white.
        Using Verlauf As New Drawing.Drawing2D.LinearGradientBrush(New Point(Rect.X, Rect.Y), New Point(Rect.X + (Rect.Width * 2), Rect.Y), CType(sender, Control).BackColor, Color.White)
            e.Graphics.FillRectangle(Verlauf, Rect.X, Rect.Y, Rect.Width, Rect.Height)
        End Using
        Using Rahmen As New Pen(Color.Gray, 1)
            e.Graphics.DrawRectangle(Rahmen, New Rectangle(Rect.X, Rect.Y, Rect.Width, Rect.Height))
        End Using
    End Sub


    ''' <summary>
    ''' Saves before minimizing; the minimize goes through the Resize handler, which hides the form
    ''' into the tray only if both source and target are set.
    ''' </summary>
    Private Sub Btn_schließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_schließen.Click
        EinstellungenSpeichern()
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Restores the window from the tray: taskbar button back, tray icon hidden, normal size.
    ''' </summary>
    Private Sub SicherungenPlanenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SicherungenPlanenToolStripMenuItem.Click
        Me.ShowInTaskbar = True
        NotifyIcon1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        Me.ShowInTaskbar = True
        NotifyIcon1.Visible = False
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Only the left button refreshes and shows the status balloon, with a 30000 ms timeout.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            AendereNotify()
            NotifyIcon1.ShowBalloonTip(30000)
        End If

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' Only a close by the user asks for confirmation and saves; other close reasons such as
    ''' Application.Exit skip both and only hide the icon.
    ''' </summary>
    Private Sub Frm_Sicherungsdienst_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Dim Abfrage As Object = MessageBox.Show("Möchten Sie den Sicherungsdienst wirklich beenden?", "Sicherungsdienst beenden", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' MessageBox returns a DialogResult, which is compared with MsgBoxResult.No; both
            ' enums give No the same numeric value.
            If Abfrage = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            Else
                EinstellungenSpeichern()
            End If
        End If
        ' Hides the tray icon so it does not stay in the notification area after the process ends.
        NotifyIcon1.Visible = False
    End Sub


    Private Sub Frm_Sicherungsdienst_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        ' A key with KeyValue 191 ends the process at once through End, which raises no
        ' FormClosing, so there is no prompt and nothing is saved.
        If e.KeyValue = 191 Then
            End
        End If


    End Sub

    Private Sub Frm_Sicherungsdienst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Mono raises Load again each time a change of ShowInTaskbar recreates the window; its work runs once.
        If Geladen Then Exit Sub
        Geladen = True

        ' Exits if another copy is already running, before any settings are loaded or a backup can
        ' start.
        If Anwendung_läuft(System.Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName) = True Then
            NotifyIcon1.Visible = False
            System.Windows.Forms.Application.Exit()
            NotifyIcon1.Visible = False
            End
        End If

        ' Minimizing here raises Resize, which either sends the form to the tray or, while a
        ' folder setting is empty, forces it back to normal so it can be filled in.
        Me.WindowState = FormWindowState.Minimized


        TextBox_Inaktivitaet.Text = My.Settings.BackupInaktivitaetsMinuten.ToString
        TextBox_Datenordner.Text = My.Settings.BackupOrdner
        DateTimePicker1.Value = DateTime.Parse(My.Settings.BackupZeit)
        Dim BackupArt = My.Settings.BackupArt
        ' Decodes the BackupArt bit mask, from the highest bit down, into the three check boxes;
        ' for example 5 checks CheckBox3 (4) and CheckBox1 (1) and leaves CheckBox2 clear.
        If BackupArt >= 4 Then
            CheckBox3.Checked = True
            BackupArt = BackupArt - 4
        End If
        If BackupArt >= 2 Then
            CheckBox2.Checked = True
            BackupArt = BackupArt - 2
        End If
        If BackupArt >= 1 Then
            CheckBox1.Checked = True
        End If
        CheckBox_ausschließen.Checked = My.Settings.DateienAusschliessen

        ' Starts the interval countdown from the saved minutes, counted in seconds: 60 minutes
        ' give 3600.
        CountDownRegelmaessig = My.Settings.BackupInaktivitaetsMinuten * 60


        Textbox_Quellpfad.Text = My.Settings.FlexX_Datenverzeichnis
        ' With no saved source, the program's own folder becomes the source, exclusion is switched
        ' on and both are saved at once, so the Resize check does not see an empty source.
        If Textbox_Quellpfad.Text = "" Then
            Textbox_Quellpfad.Text = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
            CheckBox_ausschließen.Checked = True
            My.Settings.DateienAusschliessen = True
            My.Settings.FlexX_Datenverzeichnis = Textbox_Quellpfad.Text
            My.Settings.Save()
        End If

        Textbox_Quellpfad2.Text = My.Settings.FlexX_Datenverzeichnis2

        AendereNotify()
        NotifyIcon1.ShowBalloonTip(30000)


        If CheckBox2.Checked Then
            SicherungDurchfuehren()
        End If

    End Sub

    ''' <summary>
    ''' Runs on every size or state change and reads the saved settings, not the text boxes, so a
    ''' typed but unsaved path still counts as missing.
    ''' </summary>
    Private Sub Frm_Sicherungsdienst_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' While a folder setting is empty, the form is forced back to normal and the field is
        ' marked, which keeps the window from disappearing into the tray unconfigured.
        If My.Settings.FlexX_Datenverzeichnis = "" Then
            Me.WindowState = FormWindowState.Normal
            Textbox_Quellpfad.BackColor = Color.LightSalmon
            Exit Sub
        Else
            Textbox_Quellpfad.BackColor = Color.White
        End If

        If My.Settings.BackupOrdner = "" Then
            Me.WindowState = FormWindowState.Normal
            TextBox_Datenordner.BackColor = Color.LightSalmon
            Exit Sub
        Else
            TextBox_Datenordner.BackColor = Color.White
        End If

        ' The form is minimized again after the taskbar change is queued, and the tray icon takes
        ' over showing the current schedule.
        If Me.WindowState = FormWindowState.Minimized Then
            ' When minimized, the form is left only as the tray icon. The taskbar change recreates
            ' the window, so it waits until the form is shown: on Mono, doing it inside Load hangs.
            Me.BeginInvoke(Sub() Me.ShowInTaskbar = False)

            Me.WindowState = FormWindowState.Minimized
            NotifyIcon1.Visible = True
            AendereNotify()
            NotifyIcon1.ShowBalloonTip(30000)


        End If

    End Sub

    ''' <summary>
    ''' Restores the window first, then runs the backup button's handler, which saves the settings
    ''' and minimizes again before backing up.
    ''' </summary>
    Private Sub JetztDatenSichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JetztDatenSichernToolStripMenuItem.Click
        Me.ShowInTaskbar = True
        NotifyIcon1.Visible = False
        Me.WindowState = FormWindowState.Normal
        Btn_sicherung.PerformClick()

    End Sub

    ''' <summary>
    ''' Returns True when more than one process matches the given module name; the calling process
    ''' is itself one of the matches, hence the threshold of 1.
    ''' </summary>
    Function Anwendung_läuft(ByVal Dateiname As String) As Boolean
        Try
            ' Counts processes whose name is the file name without extension, for example "App"
            ' for "App.exe".
            Dim Anzahl = Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(Dateiname)).Length
            ' Under Mono the other copies bear the runtime's name; their command line names the program.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then
                ' Reads each runtime process's /proc/<id>/cmdline and counts those that contain
                ' the module name, this process included.
                Anzahl += Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(Process.GetCurrentProcess.MainModule.FileName)).Count(Function(p) IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(Dateiname))
            End If
            If Anzahl > 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any failure, such as an unreadable /proc entry or process access being denied, is
            ' treated as no other copy running.
            Return False
        End Try
    End Function

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick the target folder; a rejected or empty choice restores the value the box
    ''' had before.
    ''' </summary>
    Private Sub Btn_Pfadaendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Pfadaendern.Click


        Dim SicherungsPfadOK As String
        SicherungsPfadOK = TextBox_Datenordner.Text

        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer

        FolderBrowserDialog1.ShowDialog()
        Dim Selpath = FolderBrowserDialog1.SelectedPath
        ' The check is a case-insensitive substring test anywhere in the path, so "C:\Sicherung"
        ' and "c:\x" are both rejected and the box is emptied, which the step below undoes.
        If Selpath.ToLower.Contains("c:") Then
            MessageBox.Show("Achtung, Sie müssen die Sicherung auf einen anderen Datenträger als das interne Laufwerk C: konfigurieren." &
                            vbNewLine & vbNewLine & "Wählen Sie einen Ordner auf einem externen Datenträger!", "Ordner nicht zulässig",
                             MessageBoxButtons.OK, MessageBoxIcon.Error)
            TextBox_Datenordner.Text = ""
        Else
            TextBox_Datenordner.Text = FolderBrowserDialog1.SelectedPath
            If TextBox_Datenordner.Text <> "" Then
                TextBox_Datenordner.BackColor = Color.White
            End If
        End If

        ' Empty here means a rejected or empty selection; the previous target is put back so a
        ' cancel does not lose it.
        If TextBox_Datenordner.Text = "" Then
            TextBox_Datenordner.Text = SicherungsPfadOK
        End If

    End Sub

    Private Sub Btn_sicherung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_sicherung.Click

        ' Saves first so the checks below and the backup use what is currently in the controls.
        EinstellungenSpeichern()

        If My.Settings.FlexX_Datenverzeichnis = "" Or My.Settings.BackupOrdner = "" Then
            MessageBox.Show("Sie müssen zuerst Quell- und Zielordner angeben! Ersten Quellordner zuerst befüllen!", "Informationen fehlen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            ' Minimizing first sends the form to the tray, through Resize, while the backup runs.
            Me.WindowState = FormWindowState.Minimized
            SicherungDurchfuehren()
        End If

    End Sub

    ''' <summary>
    ''' Copies every configuration control into My.Settings and persists it, then rebuilds the
    ''' balloon text so the tray shows the new schedule.
    ''' </summary>
    Sub EinstellungenSpeichern()

        ' The leading "0" turns an empty box into 0 on the implicit numeric conversion; "15"
        ' becomes "015", which is 15.
        My.Settings.BackupInaktivitaetsMinuten = "0" + TextBox_Inaktivitaet.Text
        My.Settings.BackupOrdner = TextBox_Datenordner.Text
        My.Settings.BackupZeit = DateTimePicker1.Value.ToShortTimeString
        My.Settings.FlexX_Datenverzeichnis = Textbox_Quellpfad.Text
        My.Settings.FlexX_Datenverzeichnis2 = Textbox_Quellpfad2.Text
        My.Settings.DateienAusschliessen = CheckBox_ausschließen.Checked
        ' Packs the three check boxes into the BackupArt bit mask read back by Load and
        ' AendereNotify: daily plus interval gives 1 + 4 = 5.
        Dim newBackupArt = 0
        If CheckBox1.Checked Then
            newBackupArt = newBackupArt + 1
        End If
        If CheckBox2.Checked Then
            newBackupArt = newBackupArt + 2
        End If
        If CheckBox3.Checked Then
            newBackupArt = newBackupArt + 4
        End If
        My.Settings.BackupArt = newBackupArt
        My.Settings.Save()
        AendereNotify()
    End Sub

    ''' <summary>
    ''' Picks the first source folder, checks it and saves it straight to the settings, apart from
    ''' the general save.
    ''' </summary>
    Private Sub Btn_quellpfad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_quellpfad.Click


        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer

        FolderBrowserDialog1.ShowDialog()
        Textbox_Quellpfad.Text = FolderBrowserDialog1.SelectedPath
        ' An empty dialog result falls back to OldDatenPfad, and if that is empty too, nothing
        ' changes.
        If Textbox_Quellpfad.Text = "" Then
            Textbox_Quellpfad.Text = OldDatenPfad
        End If

        If Textbox_Quellpfad.Text = "" Then
            Exit Sub
        End If

        ' Paths shorter than four characters, such as a drive root "D:\" with three, are refused.
        If Textbox_Quellpfad.Text.Length < 4 Then
            MessageBox.Show("Sie müssen den korrekten Datenordner wählen.", "Datenordner wählen", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            ' Refuses paths by their last five characters, for example anything ending in "Files"
            ' or "(x86)"; the refused path stays in the text box and is not written to the
            ' settings here.
            If Strings.Right(Textbox_Quellpfad.Text, 5) = "ndows" Or Strings.Right(Textbox_Quellpfad.Text, 5) = "ramme" Or Strings.Right(Textbox_Quellpfad.Text, 5) = "(x86)" Or Strings.Right(Textbox_Quellpfad.Text, 5) = "Files" Then
                MessageBox.Show("Sie müssen den TorleVia FlexX Datenordner wählen. Systemordner sind nicht möglich.", "Datenordner wählen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                My.Settings.FlexX_Datenverzeichnis = Textbox_Quellpfad.Text
                ' The saved path always ends in a backslash, while the text box keeps the path
                ' without it.
                If Strings.Right(My.Settings.FlexX_Datenverzeichnis, 1) <> "\" Then
                    My.Settings.FlexX_Datenverzeichnis += "\"
                End If
                My.Settings.Save()

                If Textbox_Quellpfad.Text <> "" Then
                    Textbox_Quellpfad.BackColor = Color.White
                End If

                ' A path containing this marker, matched case-insensitively, switches exclusion on
                ' automatically.
                If InStr(UCase(Textbox_Quellpfad.Text), "FLEXX") <> 0 Then
                    CheckBox_ausschließen.Checked = True
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Backs up the first source folder into a zip in the target folder, then continues with the
    ''' second source; both saved folders must be non-empty or nothing happens.
    ''' </summary>
    Sub SicherungDurchfuehren()
        If My.Settings.FlexX_Datenverzeichnis = "" Then
            Exit Sub
        End If

        If My.Settings.BackupOrdner = "" Then
            Exit Sub
        End If


        NotifyIcon1.Text = "TorleVia Sicherungsdienst sichert gerade ..."
        ' The form stays disabled for the whole run; each exit path, failure or success, enables
        ' it again.
        Enabled = False

        Dim ZielDatei As String
        ' The first matching substring of the lowercased source path picks the zip prefix; the
        ' longer marker is tested before the shorter one it contains, otherwise it could never
        ' match.
        If InStr(LCase(My.Settings.FlexX_Datenverzeichnis), "flexxpro") Then
            ZielDatei = "FlexX_PRO_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"

        ElseIf InStr(LCase(My.Settings.FlexX_Datenverzeichnis), "flexx") Then
            ZielDatei = "FlexX_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"

        ElseIf InStr(LCase(My.Settings.FlexX_Datenverzeichnis), "easy") Then
            ZielDatei = "HotelEasy_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"

        ElseIf InStr(LCase(My.Settings.FlexX_Datenverzeichnis), "auftrag") Then
            ZielDatei = "Auftrag_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"
        Else
            ZielDatei = "1.Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"
        End If

        ' Short dates using "/" would put directory separators into the file name, so they become
        ' "-"; one name per machine and day means a later run on the same day targets the same
        ' file.
        ZielDatei = ZielDatei.Replace("/", "-")
        NotifyIcon1.BalloonTipText = "Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " wird durchgeführt ..."
        ' The tray tooltip is cut to its first 63 characters, while the balloon keeps the full
        ' text.
        NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)

        NotifyIcon1.ShowBalloonTip(30000)

        Dim QuellOrdner = ""
        If CheckBox_ausschließen.Checked = True Then


            ' With exclusion on, the filtered files are staged in a fixed folder under the temp
            ' directory, which is then zipped instead of the source.
            QuellOrdner = IO.Path.Combine(IO.Path.GetTempPath(), "FlexXSicherung")

            ' Removes what an earlier run left behind; a failure, such as the folder not existing,
            ' is ignored, and the folder is created afresh below.
            Try
                IO.Directory.Delete(QuellOrdner, True)
            Catch ex As Exception

            End Try
            If IO.Directory.Exists(QuellOrdner) = False Then
                IO.Directory.CreateDirectory(QuellOrdner)
            End If

            Try
            ' Lists every file in all subfolders at once; an error here or in any copy aborts the
            ' whole run through the Catch below.
            Dim AllFiles = IO.Directory.GetFiles(My.Settings.FlexX_Datenverzeichnis, "*.*", IO.SearchOption.AllDirectories)
            Dim File As String = ""
            Dim FileRelative As String = ""
            Dim Dateiname As String = ""
            Dim Pfad As String = ""
            For Each File In AllFiles
                ' This keeps what follows the root, without the separators in between. With the
                ' root "D:\Daten\" or "D:\Daten", "D:\Daten\sub\a.db" gives "sub\a.db".
                FileRelative = Strings.Mid(File, Len(My.Settings.FlexX_Datenverzeichnis) + 1).TrimStart("\"c, IO.Path.DirectorySeparatorChar) 'relativen Pfad herausfischen
                ' Separators are turned into "\" so the fragment tests below also match on systems
                ' that use "/".
                Dim DateiPfad = File.Replace(IO.Path.DirectorySeparatorChar, "\"c)
                ' Each fragment is a substring test on the full path, source root included;
                ' "\Hand" has no trailing separator, so it also drops folders or files whose names
                ' start with "Hand", and ".exe" matches anywhere, such as "a.exe.bak".
                If InStr(DateiPfad, "\Download\") = 0 And InStr(DateiPfad, "\Hand") = 0 And InStr(DateiPfad, "\PDF\") = 0 And InStr(DateiPfad, "\Mobile\") = 0 And InStr(DateiPfad, "\Temp\") = 0 And InStr(DateiPfad, ".exe") = 0 And InStr(DateiPfad, ".ico") = 0 And InStr(DateiPfad, ".tmp") = 0 And InStr(DateiPfad, ".dll") = 0 Then
                    'Dateien kopieren
                    Dateiname = IO.Path.GetFileName(FileRelative)

                    ' Strips the file name off the relative path: "sub\a.db" minus "a.db" leaves
                    ' "sub\", and a top-level file gives "", which combines to the staging root.
                    Pfad = Strings.Left(FileRelative, Len(FileRelative) - Len(Dateiname))
                    If IO.Directory.Exists(IO.Path.Combine(QuellOrdner, Pfad)) = False Then
                        IO.Directory.CreateDirectory(IO.Path.Combine(QuellOrdner, Pfad))
                    End If

                    ' Copies into the same relative position under the staging folder, whose
                    ' subfolder was created just above.
                    FileCopy(File, IO.Path.Combine(QuellOrdner, FileRelative))


                End If
            Next
            Catch
                ' A failure reports through the balloon, the tooltip and the log, re-enables the
                ' form and returns, so the zip step and the second source are skipped.
                NotifyIcon1.BalloonTipText = "Sicherung fehlgeschlagen!" & vbCrLf & Err.Description
                NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
                NotifyIcon1.ShowBalloonTip(30000)
                ErrorLog("Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " fehlgeschlagen!" & vbCrLf & Err.Description)
                Enabled = True
                Exit Sub
            End Try

        Else
            ' Without exclusion, the source folder is zipped as it is, including every file type.
            QuellOrdner = My.Settings.FlexX_Datenverzeichnis
        End If

        Try
            ' Entry names are relative to the folder (base directory not included) and are encoded
            ' with code page 850.
            System.IO.Compression.ZipFile.CreateFromDirectory(QuellOrdner, IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei), IO.Compression.CompressionLevel.Optimal, False, System.Text.Encoding.GetEncoding(850))
        Catch
            ' CreateFromDirectory fails if the zip already exists, for example from an earlier run
            ' on the same day; the old file is deleted and the zip rebuilt once, and a second
            ' failure ends the run.
            Try
                IO.File.Delete(IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei))
                System.IO.Compression.ZipFile.CreateFromDirectory(QuellOrdner, IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei), IO.Compression.CompressionLevel.Optimal, False, System.Text.Encoding.GetEncoding(850))
            Catch
                NotifyIcon1.BalloonTipText = "Sicherung fehlgeschlagen!" & vbCrLf & Err.Description
                NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
                NotifyIcon1.ShowBalloonTip(30000)
                ErrorLog("Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " fehlgeschlagen!" & vbCrLf & Err.Description)
                Enabled = True
                Exit Sub
            End Try
        End Try


        NotifyIcon1.BalloonTipText = "Sicherung abgeschlossen!"
        NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
        NotifyIcon1.ShowBalloonTip(30000)
        Enabled = True

        'Protokoll erstellen
        ErrorLog("Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " abgeschlossen!")

        'Sicherungsinfos in Datei ablegen
        Dim sicherungsinfos As String = IO.Path.Combine(My.Settings.FlexX_Datenverzeichnis, "sicherungsinfos.dat")
        ' Writes two lines into the first source folder: the target folder and the run's date as
        ' dd.MM.yyyy.
        Dim schreibenDaten(1) As String
        schreibenDaten(0) = My.Settings.BackupOrdner
        schreibenDaten(1) = Now.ToString("dd.MM.yyyy")

        System.IO.File.WriteAllLines(sicherungsinfos, schreibenDaten)


        ' The second source is only backed up after the first one succeeded, since every failure
        ' above returns before this call.
        SicherungDurchfuehren2()

    End Sub

    ''' <summary>
    ''' Does the same for the second source folder, with the same target, naming, exclusion filter
    ''' and staging folder, but writes no info file and chains nothing further.
    ''' </summary>
    Sub SicherungDurchfuehren2()
        If My.Settings.FlexX_Datenverzeichnis2 = "" Then
            Exit Sub
        End If

        If My.Settings.BackupOrdner = "" Then
            Exit Sub
        End If


        NotifyIcon1.Text = "TorleVia Sicherungsdienst sichert gerade ..."
        Enabled = False

        Dim ZielDatei As String
        If InStr(LCase(My.Settings.FlexX_Datenverzeichnis2), "flexxpro") Then
            ZielDatei = "FlexX_PRO_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"

        ElseIf InStr(LCase(My.Settings.FlexX_Datenverzeichnis2), "flexx") Then
            ZielDatei = "FlexX_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"


        ElseIf InStr(LCase(My.Settings.FlexX_Datenverzeichnis2), "easy") Then
            ZielDatei = "HotelEasy_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"

        ElseIf InStr(LCase(My.Settings.FlexX_Datenverzeichnis2), "auftrag") Then
            ZielDatei = "Auftrag_Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"
        Else
            ZielDatei = "1.Sicherung_" & System.Environment.MachineName & "_" & Now.ToShortDateString & ".zip"
        End If

        ZielDatei = ZielDatei.Replace("/", "-")
        NotifyIcon1.BalloonTipText = "Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " wird durchgeführt ..."
        NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
        NotifyIcon1.ShowBalloonTip(30000)

        Dim QuellOrdner = ""
        If CheckBox_ausschließen.Checked = True Then


            QuellOrdner = IO.Path.Combine(IO.Path.GetTempPath(), "FlexXSicherung")

            Try
                IO.Directory.Delete(QuellOrdner, True)
            Catch ex As Exception

            End Try
            If IO.Directory.Exists(QuellOrdner) = False Then
                IO.Directory.CreateDirectory(QuellOrdner)
            End If

            Try
            Dim AllFiles = IO.Directory.GetFiles(My.Settings.FlexX_Datenverzeichnis2, "*.*", IO.SearchOption.AllDirectories)
            Dim File As String = ""
            Dim FileRelative As String = ""
            Dim Dateiname As String = ""
            Dim Pfad As String = ""
            For Each File In AllFiles
                FileRelative = Strings.Mid(File, Len(My.Settings.FlexX_Datenverzeichnis2) + 1).TrimStart("\"c, IO.Path.DirectorySeparatorChar) 'relativen Pfad herausfischen
                Dim DateiPfad = File.Replace(IO.Path.DirectorySeparatorChar, "\"c)
                If InStr(DateiPfad, "\Download\") = 0 And InStr(DateiPfad, "\Hand") = 0 And InStr(DateiPfad, "\PDF\") = 0 And InStr(DateiPfad, "\Mobile\") = 0 And InStr(DateiPfad, "\Temp\") = 0 And InStr(DateiPfad, ".exe") = 0 And InStr(DateiPfad, ".ico") = 0 And InStr(DateiPfad, ".tmp") = 0 And InStr(DateiPfad, ".dll") = 0 Then
                    'Dateien kopieren
                    Dateiname = IO.Path.GetFileName(FileRelative)

                    Pfad = Strings.Left(FileRelative, Len(FileRelative) - Len(Dateiname))
                    If IO.Directory.Exists(IO.Path.Combine(QuellOrdner, Pfad)) = False Then
                        IO.Directory.CreateDirectory(IO.Path.Combine(QuellOrdner, Pfad))
                    End If

                    FileCopy(File, IO.Path.Combine(QuellOrdner, FileRelative))


                End If
            Next
            Catch
                NotifyIcon1.BalloonTipText = "Sicherung fehlgeschlagen!" & vbCrLf & Err.Description
                NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
                NotifyIcon1.ShowBalloonTip(30000)
                ErrorLog("Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " fehlgeschlagen!" & vbCrLf & Err.Description)
                Enabled = True
                Exit Sub
            End Try

        Else
            QuellOrdner = My.Settings.FlexX_Datenverzeichnis2
        End If

        Try
            System.IO.Compression.ZipFile.CreateFromDirectory(QuellOrdner, IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei), IO.Compression.CompressionLevel.Optimal, False, System.Text.Encoding.GetEncoding(850))
        Catch
            Try
                IO.File.Delete(IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei))
                System.IO.Compression.ZipFile.CreateFromDirectory(QuellOrdner, IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei), IO.Compression.CompressionLevel.Optimal, False, System.Text.Encoding.GetEncoding(850))
            Catch
                NotifyIcon1.BalloonTipText = "Sicherung fehlgeschlagen!" & vbCrLf & Err.Description
                NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
                NotifyIcon1.ShowBalloonTip(30000)
                ErrorLog("Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " fehlgeschlagen!" & vbCrLf & Err.Description)
                Enabled = True
                Exit Sub
            End Try
        End Try


        ' Unlike the first source, the success balloon here names the archive's full path.
        NotifyIcon1.BalloonTipText = "Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " abgeschlossen!"
        NotifyIcon1.Text = Strings.Left(NotifyIcon1.BalloonTipText, 63)
        NotifyIcon1.ShowBalloonTip(30000)
        Enabled = True

        'Protokoll erstellen
        ErrorLog("Sicherung in " & IO.Path.Combine(My.Settings.BackupOrdner, ZielDatei) & " abgeschlossen!")



    End Sub
    ''' <summary>
    ''' Rebuilds the balloon text from the saved settings, not the controls, listing one line per
    ''' set bit of BackupArt; callers decide when to show it.
    ''' </summary>
    Sub AendereNotify()
        NotifyIcon1.BalloonTipText = "Quellpfad: " & My.Settings.FlexX_Datenverzeichnis & vbCrLf &
            "Zielpfad: " & My.Settings.BackupOrdner & vbCrLf & vbCrLf
        Dim BackupArt = My.Settings.BackupArt
        ' Same top-down bit decoding as Load: 6 lists the interval and the start-up backup but not
        ' the daily time.
        If BackupArt >= 4 Then
            NotifyIcon1.BalloonTipText += "* Sicherung alle " & My.Settings.BackupInaktivitaetsMinuten.ToString & " Minuten" & vbCrLf
            BackupArt = BackupArt - 4
        End If
        If BackupArt >= 2 Then
            NotifyIcon1.BalloonTipText += "* Sicherung sofort beim Start des Dienstes" & vbCrLf
            BackupArt = BackupArt - 2
        End If
        If BackupArt >= 1 Then
            NotifyIcon1.BalloonTipText += "* Sicherung Täglich um " & My.Settings.BackupZeit & " Uhr" & vbCrLf
        End If

    End Sub

    ''' <summary>
    ''' Each tick advances the interval countdown when it is enabled and then either counts down the
    ''' daily-run block or checks whether the current time equals the saved daily time.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The interval schedule follows the check box on the form directly, so unchecking it stops
        ' the countdown even before saving.
        If CheckBox3.Checked = True Then

            CountDownRegelmaessig -= 1

            Dim Minuten As Long
            If CountDownRegelmaessig > 0 Then
                Minuten = CountDownRegelmaessig / 60
            End If
            lbl_counter.Text = "Nächste Sicherung in " & CountDownRegelmaessig & " Sekunden"

            ' The backup only fires when the countdown lands exactly on 0, and the counter is
            ' reset from the saved minutes afterwards.
            If CountDownRegelmaessig = 0 Then
                Timer1.Enabled = False
                SicherungDurchfuehren()
                ' Reloading from the settings means a value typed but not saved only applies once
                ' the text box loses focus.
                CountDownRegelmaessig = My.Settings.BackupInaktivitaetsMinuten * 60
                Timer1.Enabled = True
            End If
        End If

        ' While the block is active, this label text replaces the interval text written above on
        ' the same tick.
        If CountDown > 0 Then
            CountDown -= 1
            lbl_counter.Text = "Keine Sicherung für " & CountDown & " Sekunden"
        Else
            'jetzt die Uhrzeit checken
            If Now.ToShortTimeString = My.Settings.BackupZeit And CheckBox1.Checked = True Then
                ' Both formats come from ToShortTimeString, so they compare as equal text; the
                ' match stays true for a whole minute, and CountDown is set before the backup so
                ' the following ticks are blocked.
                Timer1.Enabled = False
                CountDown = 600
                SicherungDurchfuehren()
                Timer1.Enabled = True
            End If
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub CheckBox_ausschließen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ausschließen.CheckedChanged

    End Sub

    ''' <summary>
    ''' Normalizes the interval box when it loses focus and restarts the interval countdown from the
    ''' new value.
    ''' </summary>
    Private Sub TextBox_Inaktivitaet_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Inaktivitaet.LostFocus
        ' Non-numeric text such as "abc" or "" falls back to 60 minutes.
        If Not IsNumeric(TextBox_Inaktivitaet.Text) Then
            TextBox_Inaktivitaet.Text = "60"
        End If


        ' Rewrites the text as a whole number, so "015" becomes "15".
        TextBox_Inaktivitaet.Text = CInt(TextBox_Inaktivitaet.Text).ToString

        ' Clamps to 10 through 1440 minutes: 5 becomes 10 and 2000 becomes 1440.
        If CInt(TextBox_Inaktivitaet.Text) < 10 Then
            TextBox_Inaktivitaet.Text = "10"
        End If

        If CInt(TextBox_Inaktivitaet.Text) > 1440 Then
            TextBox_Inaktivitaet.Text = "1440"
        End If

        ' Restarts the countdown from the box value, for example 90 minutes giving 5400.
        CountDownRegelmaessig = CInt(TextBox_Inaktivitaet.Text) * 60

    End Sub


    ''' <summary>
    ''' Same selection, checks and trailing-backslash saving as the first source button, applied to
    ''' the second source setting.
    ''' </summary>
    Private Sub Btn_quellpfad2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_quellpfad2.Click
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer

        FolderBrowserDialog1.ShowDialog()
        Textbox_Quellpfad2.Text = FolderBrowserDialog1.SelectedPath
        ' As with the first source, an empty dialog result falls back to OldDatenPfad, and if that
        ' is empty too, nothing changes.
        If Textbox_Quellpfad2.Text = "" Then
            Textbox_Quellpfad2.Text = OldDatenPfad
        End If

        If Textbox_Quellpfad2.Text = "" Then
            Exit Sub
        End If

        If Textbox_Quellpfad2.Text.Length < 4 Then
            MessageBox.Show("Sie müssen den korrekten Datenordner wählen.", "Datenordner wählen", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else
            If Strings.Right(Textbox_Quellpfad2.Text, 5) = "ndows" Or Strings.Right(Textbox_Quellpfad2.Text, 5) = "ramme" Or Strings.Right(Textbox_Quellpfad2.Text, 5) = "(x86)" Or Strings.Right(Textbox_Quellpfad2.Text, 5) = "Files" Then
                MessageBox.Show("Sie müssen den TorleVia FlexX oder Hotel Easy Datenordner wählen. Systemordner sind nicht möglich.", "Datenordner wählen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                My.Settings.FlexX_Datenverzeichnis2 = Textbox_Quellpfad2.Text
                If Strings.Right(My.Settings.FlexX_Datenverzeichnis2, 1) <> "\" Then
                    My.Settings.FlexX_Datenverzeichnis2 += "\"
                End If
                My.Settings.Save()

                If Textbox_Quellpfad2.Text <> "" Then
                    Textbox_Quellpfad2.BackColor = Color.White
                End If

                If InStr(UCase(Textbox_Quellpfad2.Text), "FLEXX") <> 0 Then
                    CheckBox_ausschließen.Checked = True
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a timestamped line to a monthly log file, but only if that file already exists, so
    ''' creating the file is what turns logging on.
    ''' </summary>
    Sub ErrorLog(ByVal Logeintrag As String)


        Dim Dateiname As String
        Dim ZaehlerEventLog As Integer

        ' The name is relative, so it resolves against the current working directory, and the
        ' month has no leading zero: "_3_", not "_03_".
        Dateiname = Now.Year.ToString & "_" & Now.Month.ToString & "_EventLog.txt"
        ' Logging is skipped entirely when the file for the current month does not exist.
        If IO.File.Exists(Dateiname) = False Then
            'Protokolldatei nicht anlegen
            Exit Sub
        End If

        ' FreeFile gives an unused file number for the VB file functions below.
        ZaehlerEventLog = FreeFile()

        Try
            ' Opens for appending and locks out other writers; if the file is busy or the write
            ' fails, the entry is dropped silently.
            FileOpen(ZaehlerEventLog, Dateiname, OpenMode.Append, OpenAccess.Write, OpenShare.LockWrite)

            PrintLine(ZaehlerEventLog, Now.ToString & " | " & Logeintrag)
            FileClose(ZaehlerEventLog)
        Catch
            'andere Anwendung schreibt gerade auch hinein, aber wir gehen weiter
        End Try

    End Sub

End Class
