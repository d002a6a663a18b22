''' <summary>
''' Login dialog: on first activation it lists each non-empty name from Benutzer and preselects the
''' last saved user, then Enter in the password box or the button checks name and code, stores the
''' matched index in AktuellerBenutzer and the name in settings, and closes. A failed match shows an
''' error and keeps the form open.
''' </summary>
Public Class Frm_Benutzeranmeldung
    ''' <summary>
    ''' Cleared on Load and set after the first Activated, so the list is rebuilt only once per
    ''' load, not on every reactivation.
    ''' </summary>
    Dim schonangezeigt As Boolean
    Private Sub ComboBox_Benutzer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_Benutzer.SelectedIndexChanged
    End Sub
    Private Sub Frm_Benutzeranmeldung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        schonangezeigt = False
    End Sub

    Private Sub Textbox_Passwort_KeyUp(sender As Object, e As KeyEventArgs) Handles Textbox_Passwort.KeyUp
        If e.KeyCode = Keys.Enter Then
            Btn_SpeichereUserName_Click(sender, e)
        End If
    End Sub

    Private Sub Btn_SpeichereUserName_Click(sender As Object, e As EventArgs) Handles btn_SpeichereUserName.Click
        ' Slot 0 of Benutzer is never checked; the first non-empty entry matching both name and code
        ' becomes the current user.
        For i As Integer = 1 To MaxBenutzer
            If Benutzer(i).Name <> "" And Benutzer(i).Name = ComboBox_Benutzer.Text And Benutzer(i).Code = Textbox_Passwort.Text Then
                AktuellerBenutzer = i
                ' Saved so the next Activated preselects this name.
                My.Settings.ZuletztAngemeldeterBenutzer = Benutzer(AktuellerBenutzer).Name
                Me.Close()
                Exit Sub
            End If
        Next
        MessageBox.Show("Login oder Passwort falsch!",
                            "Zugangsdaten falsch", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Private Sub Btn_ArtikelLoeschen_Click(sender As Object, e As EventArgs) Handles Btn_ArtikelLoeschen.Click
        End
    End Sub

    Private Sub Frm_Benutzeranmeldung_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        If schonangezeigt = True Then Exit Sub

        ComboBox_Benutzer.Items.Clear()
        For i As Integer = 1 To MaxBenutzer
            If Benutzer(i).Name <> "" Then
                ComboBox_Benutzer.Items.Add(Benutzer(i).Name)
            End If
        Next

        ComboBox_Benutzer.Text = My.Settings.ZuletztAngemeldeterBenutzer
        Textbox_Passwort.Text = ""
        schonangezeigt = True
    End Sub
End Class
