Public Class Probe
    <Fact>
    Public Sub Sonde()
        Global.GalviTec.My.MySettings.Default.FlexX_Datenverzeichnis = "/tmp/gt/quelle"
        Global.GalviTec.My.MySettings.Default.BackupOrdner = "/tmp/gt/ziel"
        Global.GalviTec.My.MySettings.Default.BackupArt = 3
        Dim f As New Frm_Sicherungsdienst
        AddHandler f.Resize, Sub() Console.WriteLine("RESIZE " & f.WindowState.ToString & " vis=" & f.Visible)
        f.Show()
        Dim t0 = Now
        While (Now - t0).TotalSeconds < 3
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Console.WriteLine("WS=" & f.WindowState.ToString & " Taskbar=" & f.ShowInTaskbar & " Visible=" & f.Visible & " Icon=" & f.NotifyIcon1.Visible)
        Console.WriteLine("BALLOON=" & f.NotifyIcon1.BalloonTipText & "| TEXT=" & f.NotifyIcon1.Text)
        f.Dispose()
    End Sub
End Class
