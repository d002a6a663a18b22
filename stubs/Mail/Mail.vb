' Stand-in for Limilabs Mail.dll (MailBuilder, MailBox, Smtp): the mail built here goes through
' System.Net.Mail.SmtpClient to the SMTP server named in Smtp.Connect.

Namespace Limilabs.Mail.Headers
    Public Class MailBox
        Friend ReadOnly Adresse As System.Net.Mail.MailAddress

        Public Sub New(ByVal address As String, ByVal name As String)
            Adresse = New System.Net.Mail.MailAddress(address, name)
        End Sub
    End Class
End Namespace

Namespace Limilabs.Mail
    Public Interface IMail
    End Interface

    Friend Class ErstellteMail
        Implements IMail
        Friend ReadOnly Nachricht As New System.Net.Mail.MailMessage()
    End Class

    Public Class MailBuilder
        Public ReadOnly Property From As New List(Of Headers.MailBox)
        Public ReadOnly Property [To] As New List(Of Headers.MailBox)
        Public ReadOnly Property Cc As New List(Of Headers.MailBox)
        Public ReadOnly Property Bcc As New List(Of Headers.MailBox)
        Public Property Subject As String = ""
        Public Property Html As String = ""
        Private ReadOnly Anhaenge As New List(Of String)

        Public Sub AddAttachment(ByVal pfad As String)
            Anhaenge.Add(pfad)
        End Sub

        Public Function Create() As IMail
            Dim mail As New ErstellteMail()
            With mail.Nachricht
                For Each b In From
                    .From = b.Adresse
                Next
                For Each b In [To]
                    .To.Add(b.Adresse)
                Next
                For Each b In Cc
                    .CC.Add(b.Adresse)
                Next
                For Each b In Bcc
                    .Bcc.Add(b.Adresse)
                Next
                .Subject = Subject
                .SubjectEncoding = System.Text.Encoding.UTF8
                .Body = Html
                .BodyEncoding = New System.Text.UTF8Encoding(False)
                .IsBodyHtml = True
                For Each pfad In Anhaenge
                    .Attachments.Add(New System.Net.Mail.Attachment(pfad))
                Next
            End With
            Return mail
        End Function
    End Class
End Namespace

Namespace Limilabs.Client.SMTP
    Public Enum SmtpExtension
        StartTLS
    End Enum

    Public Enum SendMessageStatus
        Success
    End Enum

    Public Interface ISendMessageResult
        ReadOnly Property Status As SendMessageStatus
    End Interface

    Friend Class SendeErgebnis
        Implements ISendMessageResult
        Public ReadOnly Property Status As SendMessageStatus = SendMessageStatus.Success Implements ISendMessageResult.Status
    End Class

    Public Class Smtp
        Implements IDisposable
        Private Client As System.Net.Mail.SmtpClient
        Private ReadOnly Erweiterungen As New List(Of SmtpExtension)

        ' Asks the server for its extensions (EHLO) on a short connection of its own; the mail
        ' itself goes out through SmtpClient in SendMessage.
        Public Sub Connect(ByVal host As String, ByVal port As Integer, ByVal ssl As Boolean)
            Using tcp As New System.Net.Sockets.TcpClient(host, port)
                tcp.ReceiveTimeout = 30000
                Dim leser As New IO.StreamReader(tcp.GetStream(), System.Text.Encoding.ASCII)
                Dim schreiber As New IO.StreamWriter(tcp.GetStream(), System.Text.Encoding.ASCII) With {.AutoFlush = True, .NewLine = vbCrLf}
                Dim begruessung = LeseAntwort(leser)
                If Not begruessung(0).StartsWith("2") Then Throw New System.Net.Mail.SmtpException(String.Join(" ", begruessung))
                schreiber.WriteLine("EHLO " & Environment.MachineName)
                For Each zeile In LeseAntwort(leser)
                    If zeile.StartsWith("250") AndAlso zeile.Substring(4).Trim().ToUpperInvariant() = "STARTTLS" Then Erweiterungen.Add(SmtpExtension.StartTLS)
                Next
                schreiber.WriteLine("QUIT")
            End Using
            Client = New System.Net.Mail.SmtpClient(host, port) With {.EnableSsl = ssl}
        End Sub

        Private Shared Function LeseAntwort(ByVal leser As IO.StreamReader) As List(Of String)
            Dim zeilen As New List(Of String)
            Do
                Dim zeile = leser.ReadLine()
                If zeile Is Nothing Then Throw New System.Net.Mail.SmtpException("Verbindung vom Server getrennt")
                zeilen.Add(zeile)
                If zeile.Length < 4 OrElse zeile(3) <> "-"c Then Return zeilen
            Loop
        End Function

        ''' <summary>
        ''' In this stub the credentials are only stored for the later send, and an empty user name
        ''' stores none, unlike Mail.dll, which logs in to the server here and throws if the login
        ''' fails.
        ''' </summary>
        Public Sub UseBestLogin(ByVal user As String, ByVal password As String)
            If user <> "" Then Client.Credentials = New System.Net.NetworkCredential(user, password)
        End Sub

        Public Function SupportedExtensions() As List(Of SmtpExtension)
            Return Erweiterungen
        End Function

        ''' <summary>
        ''' This stub only switches SmtpClient to TLS for the later send, unlike Mail.dll, which
        ''' upgrades the open connection at once.
        ''' </summary>
        Public Sub StartTLS()
            Client.EnableSsl = True
        End Sub

        Public Function SendMessage(ByVal email As Limilabs.Mail.IMail) As ISendMessageResult
            Using nachricht = DirectCast(email, Limilabs.Mail.ErstellteMail).Nachricht
                Client.Send(nachricht)
            End Using
            Return New SendeErgebnis()
        End Function

        Public Sub Close()
            If Client IsNot Nothing Then Client.Dispose()
            Client = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
