''' <summary>
''' Passes the recipients, the subject and the paths of checked attachments, held in array slots 1
''' and 2, to NeueEmailSenden, then closes the form.
''' </summary>
Public Class Frm_Emailversand

    Private Sub Button_Senden_Click(sender As Object, e As EventArgs) Handles Button_Senden.Click
        Dim Anhang(10) As String
        If CheckBox_Anlage1.Checked Then Anhang(1) = Textbox_Anlage1.Text
        If CheckBox_Anlage2.Checked Then Anhang(2) = Textbox_Anlage2.Text
        NeueEmailSenden(Textbox_An.Text, Textbox_cc.Text, Textbox_bcc.Text, Textbox_betreff.Text, "", Anhang)
        Me.Close()
    End Sub

End Class
