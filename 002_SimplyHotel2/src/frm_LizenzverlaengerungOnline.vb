Imports System.Windows.Forms

Public Class frm_LizenzverlaengerungOnline
   ''' <summary>
   ''' Guards the Activated handler so the connection attempt starts only once, even though
   ''' Activated fires again each time the form regains focus.
   ''' </summary>
   Dim SchonEinmal As Boolean = False
   Private Sub Frm_LizenzverlaengerungOnline_Activated(sender As Object, e As EventArgs) Handles Me.Activated
      If SchonEinmal Then Exit Sub
      SchonEinmal = True

      Label11.Text = "Verbindung zum Lizenzserver wird hergestellt ..."

      Warte(2)

      ' The timer is the timeout: the first tick comes after 10 seconds, and the second, about 20
      ' seconds after start, gives up.
      Timer1.Interval = 10000
      Timer1.Enabled = True

      ' The serial number prefix is sent as a query parameter, and the server's answer comes back
      ' as the page body handled in DocumentCompleted.
      WebBrowser1.Navigate("https://www.torlevia.at/FlexXOnlineLizenzVerlaengerung.asp?sn=" & Programmseriennummer.Prefix5Stellig.ToString())

   End Sub

   Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

      ' The interval doubles as a state flag: 10000 means this is the first tick, and switching to
      ' 10001 marks that the slow-connection warning has already been shown.
      If Timer1.Interval = 10000 Then

         Timer1.Interval = 10001
         Label11.Text = "Der Verbindungsaufbau dauert etwas länger ..."

      Else

         Timer1.Enabled = False
         WebBrowser1.Stop()
            OnlineAktiviert = False
            Label11.Text = "Lizenzserver wurde nicht erreicht ..."
         Warte(5)
         Me.Close()
      End If

   End Sub

   Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
      ' The trimmed body text is the whole answer, so a body of " 3 " becomes "3" and means a
      ' three-year extension.
      Dim Antwort = Trim(WebBrowser1.Document.Body.InnerText)

      Select Case Antwort
         Case "1"
            OnlineVerlaengert = True
            OnlineVerlaengertWievielJahre = 1
            Label11.Text = "Lizenz wurde online um 1 Jahr verlängert ..."
         Case "2"
            OnlineVerlaengert = True
            OnlineVerlaengertWievielJahre = 2
            Label11.Text = "Lizenz wurde online um 2 Jahre verlängert ..."
         Case "3"
            OnlineVerlaengert = True
            OnlineVerlaengertWievielJahre = 3
            Label11.Text = "Lizenz wurde online um 3 Jahre verlängert ..."
         Case "4"
            OnlineVerlaengert = True
            OnlineVerlaengertWievielJahre = 4
            Label11.Text = "Lizenz wurde online um 4 Jahre verlängert ..."
         Case "5"
            OnlineVerlaengert = True
            OnlineVerlaengertWievielJahre = 5
            Label11.Text = "Lizenz wurde online um 5 Jahre verlängert ..."
         ' Any other answer, including an empty body or an error page, counts as no extension with
         ' zero years.
         Case Else
            OnlineVerlaengert = False
            OnlineVerlaengertWievielJahre = 0
            Label11.Text = "Lizenz wurde nicht verlängert ..."
      End Select

      Warte(4)
      On Error GoTo 0
      ' Stopping the timer before closing keeps a pending tick from running the timeout path on an
      ' already finished form.
      Timer1.Enabled = False
      Close()

   End Sub

   Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
   End Sub

   Private Sub Frm_LizenzverlaengerungOnline_Load(sender As Object, e As EventArgs) Handles MyBase.Load

   End Sub
End Class
