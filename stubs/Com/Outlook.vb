' Stand-in for Microsoft Outlook's automation object "Outlook.Application" (late bound by
' NeueEmailMitOutlookVersenden): Display writes the mail item as an unsent .eml into <data folder>/Outbox.

<System.Runtime.InteropServices.ProgId("Outlook.Application")>
Public Class OutlookAnwendung
    ''' <summary>
    ''' The item type is ignored, so every call returns a mail item. Outlook's CreateItem instead
    ''' returns appointments, contacts, tasks and other items for the other OlItemType values.
    ''' </summary>
    Public Function CreateItem(ByVal typ As Integer) As Object
        Return New OutlookMailItem()
    End Function
End Class

Public Class OutlookMailItem
    Public Property [To] As String = ""
    Public Property CC As String = ""
    Public Property BCC As String = ""
    Public Property Subject As String = ""
    Public Property HTMLBody As String = ""
    Public ReadOnly Property Attachments As New OutlookAttachments()

    Public Sub Display()
        Dim ordner As String = IO.Path.Combine(If(SH2_Datenordner, ""), "Outbox")
        IO.Directory.CreateDirectory(ordner)
        Using nachricht As New System.Net.Mail.MailMessage(), client As New System.Net.Mail.SmtpClient()
            nachricht.From = New System.Net.Mail.MailAddress(Environment.UserName & "@" & Environment.MachineName)
            Adressen(nachricht.To, [To])
            Adressen(nachricht.CC, CC)
            Adressen(nachricht.Bcc, BCC)
            If If(BCC, "").Trim() <> "" Then nachricht.Headers.Add("Bcc", BCC)
            nachricht.Headers.Add("X-Unsent", "1")
            nachricht.Subject = Subject
            nachricht.SubjectEncoding = System.Text.Encoding.UTF8
            nachricht.Body = HTMLBody
            nachricht.BodyEncoding = New System.Text.UTF8Encoding(False)
            nachricht.IsBodyHtml = True
            For Each pfad In Attachments.Pfade
                nachricht.Attachments.Add(New System.Net.Mail.Attachment(pfad))
            Next
            client.DeliveryMethod = System.Net.Mail.SmtpDeliveryMethod.SpecifiedPickupDirectory
            client.PickupDirectoryLocation = IO.Path.GetFullPath(ordner)
            client.Send(nachricht)
        End Using
    End Sub

    Private Shared Sub Adressen(ByVal liste As System.Net.Mail.MailAddressCollection, ByVal text As String)
        For Each adresse In If(text, "").Split(";"c, ","c)
            If adresse.Trim() <> "" Then liste.Add(adresse.Trim())
        Next
    End Sub
End Class

Public Class OutlookAttachments
    Friend ReadOnly Pfade As New List(Of String)

    Public Sub Add(ByVal pfad As String)
        Pfade.Add(pfad)
    End Sub
End Class
