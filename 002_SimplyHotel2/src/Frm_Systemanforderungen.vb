''' <summary>
''' Lists each system requirement with a tick or a cross and lets the user start anyway or quit.
''' ProgrammTrotzdemStarten is reset on load and set only by the start-anyway button, so any other
''' close leaves it False.
''' </summary>
Public Class Frm_Systemanforderungen

    ' Dieselben Prüfungen wie in Sub Main; jede Zeile sagt, ob die Anforderung erfüllt ist.
    Private Sub Frm_Systemanforderungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProgrammTrotzdemStarten = False
        Dim OS As String = My.Computer.Info.OSFullName
        Dim Bildschirm As Rectangle = My.Computer.Screen.WorkingArea
        Dim Laufzeit As String = System.Runtime.InteropServices.RuntimeEnvironment.GetSystemVersion
        ' Bytes divided by 1048576 give whole megabytes, e.g. 4294967296 bytes become 4096 MB.
        Dim Speicher As Double = Math.Round(My.Computer.Info.TotalPhysicalMemory / 1048576, 0)
        Label_Anforderungen.Text = "Dieser Computer erfüllt nicht alle Systemanforderungen von Simply Hotel 2:" & vbNewLine & vbNewLine
        ' Both checks compare against the upper-cased OS name, so letter case does not matter.
        Zeile(UCase(OS).Contains("INDOWS 11") Or UCase(OS).Contains("WINDOWS 10"), "Betriebssystem Windows 10 oder 11", OS)
        Zeile(Bildschirm.Width >= 1280 And Bildschirm.Height >= 768, "Bildschirmfläche mindestens 1280 x 768", Bildschirm.Width & " x " & Bildschirm.Height)
        Zeile(UCase(Laufzeit).Contains("V4"), ".NET Laufzeitumgebung Version 4", Laufzeit)
        Zeile(Speicher >= 2900, "Arbeitsspeicher mindestens 2900 MB", Speicher & " MB")
    End Sub

    Private Sub Zeile(Erfuellt As Boolean, Anforderung As String, Vorhanden As String)
        Label_Anforderungen.Text &= If(Erfuellt, "✔ ", "✘ ") & Anforderung & " (vorhanden: " & Vorhanden & ")" & vbNewLine
    End Sub

    Private Sub Button_TrotzdemStarten_Click(sender As Object, e As EventArgs) Handles Button_TrotzdemStarten.Click
        ProgrammTrotzdemStarten = True
        Me.Close()
    End Sub

    Private Sub Button_Beenden_Click(sender As Object, e As EventArgs) Handles Button_Beenden.Click
        Me.Close()
    End Sub

End Class
