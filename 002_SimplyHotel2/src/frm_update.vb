Imports System.Net
Imports System.ComponentModel

''' <summary>
''' Downloads the installer into a fresh temp folder, starts it elevated and silent, then ends this
''' program so the setup can replace it.
''' </summary>
Public Class frm_update


    ''' <summary>
    ''' Ausgelöst, wenn sich der Ladefortschritt ändert.
    ''' </summary>
    Public Event DownloadProgressChanged As DownloadProgressChangedEventHandler

    ''' <summary>
    ''' Activated fires on every focus change, so this flag makes the download start only once per
    ''' load.
    ''' </summary>
    Dim SchonDagewesen As Boolean = False

    ' Pfad der heruntergeladenen Setup-Datei
    Dim UpdatePfad As String = Nothing

    ' Bei Aktivierung starteb wir den Update-Download
    Private Sub Frm_update_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If SchonDagewesen = True Then Exit Sub
        SchonDagewesen = True

        Warte(0.1)

        ' Dateiname festlegen
        Dim ordner As String = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp(), IO.Path.GetRandomFileName())
        ' The random folder name gives each run its own folder, while the setup file name inside
        ' it stays fixed.
        IO.Directory.CreateDirectory(ordner)
        Dim pfad As String = IO.Path.Combine(ordner, "_SH2Setup.exe")
        UpdatePfad = pfad

        Dim client As WebClient = New WebClient()

        ' Fortschritt Event definieren
        AddHandler client.DownloadProgressChanged, AddressOf Client_ProgressChanged
        ' The completion handler reads UpdatePfad, so it must be set before the download starts.
        AddHandler client.DownloadFileCompleted, AddressOf Client_DownloadCompleted

        ' Datei laden
        client.DownloadFileAsync(New Uri("https://www.vendor-updates.example/download/Simply Hotel 2 Setup.exe"), pfad)

    End Sub

    Private Sub Frm_update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SchonDagewesen = False
    End Sub

    ''' <summary>
    ''' Ladefortschritt beobachten und in Prozent ausgeben 
    ''' </summary>
    ''' <param name="sender">Objekt, das das Event auslöst.</param>
    ''' <param name="e">Argumente des Events.</param>
    Private Sub Client_ProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
        Dim bytesIn As Double = Double.Parse(e.BytesReceived.ToString())
        Dim totalBytes As Double = Double.Parse(e.TotalBytesToReceive.ToString())
        ' WebClient reports -1 when the server sends no length; the bar then stays put and no
        ' division by zero happens.
        If totalBytes <= 0 Then Exit Sub
        ' Example: 2,500,000 of 10,000,000 bytes gives 25.
        Dim percentage As Double = bytesIn / totalBytes * 100
        ProgressBar1.Value = Int32.Parse(Math.Truncate(percentage).ToString())
    End Sub

    ''' <summary>
    ''' Prüfen ob das Laden fertig ist 
    ''' </summary>
    ''' <param name="sender">Objekt, das das Event auslöst.</param>
    ''' <param name="e">Argumente des Events.</param>
    Private Sub Client_DownloadCompleted(sender As Object, e As AsyncCompletedEventArgs)
        ' Pfad festlegen
        Dim pfad As String = UpdatePfad

        'Datei prüfen
        If e.Error IsNot Nothing OrElse e.Cancelled OrElse String.IsNullOrEmpty(pfad) OrElse Not IO.File.Exists(pfad) Then

            MessageBox.Show("Die Update-Datei konnte nicht heruntergeladen werden!", "Downloadfehler")
            ' On failure the program keeps running and settings are not saved.
            Exit Sub

        End If

        ' If the UAC prompt is declined or the start fails, the same message appears, but the
        ' program still saves and ends below.
        Try
            ' Da wir als Administrator arbeiten können wir das Setup gleich als Administrator starten

            Dim myproc = New Process()
            With myproc.StartInfo
                .FileName = pfad
                .CreateNoWindow = False
                .Arguments = "/quiet"                           ' <== wichtig für stiller Modus

                .RedirectStandardInput = False
                .RedirectStandardOutput = False
                .RedirectStandardError = False
                ' The runas verb only works with shell execute, which in turn needs all
                ' redirection turned off.
                .UseShellExecute = True
                .Verb = "runas" ' als Administrator ausführen
            End With
            ' Datei bis zum Start gegen Veränderung sperren
            Using sperre As New IO.FileStream(pfad, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                ' Open with FileShare.Read so no other process can write to the file until Start
                ' returns.
                myproc.Start()
            End Using
        Catch
            MessageBox.Show("Die Update-Datei konnte nicht heruntergeladen werden!", "Downloadfehler")
        End Try

        ' Settings sichern
        My.Settings.Save()

        ' Programm beenden
        End

    End Sub

End Class
