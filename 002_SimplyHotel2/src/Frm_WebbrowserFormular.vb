''' <summary>
''' Dieses WebbrowserFormular erscheint im 1.Popup Formular "Kunden_check_frueher_genutzt"
''' Es wird auf die Startadresse der Registrierungsseite gesetzt
''' Hat einen Timer damit auch registriert werden kann falls etwa schwacher Internetempfang ist
''' 
''' Ist für spätere Features interessant, etwa ein Formular im WebbrowserFormular als Datenübergabe an unsere website
''' </summary>
Public Class Frm_WebbrowserFormular

    ''' <summary>
    ''' A zero-sized window at the top left stays out of sight while the browser still loads the
    ''' page.
    ''' </summary>
    Private Sub Frm_WebbrowserFormular_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Formularabmessungen einstellen
        Me.Left = 0
        Me.Top = 0
        Me.Height = 0
        Me.Width = 0
    End Sub

    'Formular auf Webseite uz registrierungsseite setzen
    Private Sub Frm_WebbrowserFormular_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

        'Timer starten falls man sich registrieren möchte, dann kommt man direkt auf unsere Homepage
        Timer1.Interval = 10000
        ' This runs on every activation, so each refocus restarts the timer and the navigation.
        Timer1.Enabled = True
        WebBrowser2.Navigate(GlobalRegistUrl)

    End Sub

    'Wenn die Homepage fertig geladen ist das Formular beenden
    Private Sub WebBrowser2_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted

        'Timer beenden
        Timer1.Enabled = False

        'Formular Verlassen
        Me.Close()

    End Sub

    'Steuerelemente bei Ablauf des Timers einstellen
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        'Erster Durchgang der Timer verlängern
        If Timer1.Interval = 10000 Then
            ' The first tick only changes the interval by 1 ms as a marker, so the window closes
            ' on the second tick, about 20 seconds in.
            Timer1.Interval = 10001
            Exit Sub
        End If

        'aufs Ökonomische achten, wenn der Timer zweimal abgelaufen ist, ist es genug
        Timer1.Enabled = False
        Me.WebBrowser2.Stop()
        'Formular Verlassen
        Me.Close()

    End Sub
End Class
