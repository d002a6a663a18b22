' Sends mail for the application, either directly over SMTP with the Limilabs Mail library or by
' opening a prepared draft in Outlook. The account data comes from EmailKonto(1). NeueEmailSenden
' falls back to Outlook when the sender, host or password is empty, while EmailMitVorlageVersenden
' picks the path from the account's Outlook flag. Results go back through the shared GlobalMessage
' string rather than return values, and a caller detects failure by the word "Fehler" in it.
' Attachment arrays are read only at indexes 1 to 9.
Imports Limilabs.Mail
Imports Limilabs.Mail.Headers

Module mdl_Email

    Public Sub NeueEmailSenden(ByVal an As String, ByVal cc As String, ByVal bcc As String, ByVal betreff As String, ByVal inhalt As String, ByVal anhang() As String)
        ' This fallback leaves GlobalMessage at a text without "Fehler", so
        ' EmailMitVorlageVersenden shows no error for it; the Outlook path reports its own failure
        ' by message box.
        If EmailKonto(1).vonEmail = "" Or EmailKonto(1).Host = "" Or EmailKonto(1).passwort = "" Then
            GlobalMessage = "Email-Konto noch nicht konfiguriert!"
            ' Versuch wenigstens mit Outlook zu versenden, falls dort bereits ein Konto angemeldet ist:
            NeueEmailMitOutlookVersenden(an, cc, bcc, betreff, inhalt, anhang)
            Exit Sub
        End If

        ' The work below runs on the UI thread, so each DoEvents lets the progress form repaint
        ' its new caption before the next blocking step.
        Frm_EmailVersandInProgress.Show()
        Frm_EmailVersandInProgress.Label_Titel.Text = "Email wird vorbereitet ..."
        Application.DoEvents()

        ' Cleared so that only the outcome of this send remains for the caller to inspect.
        GlobalMessage = ""
        ' get a builder
        Dim builder As New MailBuilder()
        ' basic settings
        Dim email As IMail

        Try
            builder.From.Add(New MailBox(EmailKonto(1).vonEmail, EmailKonto(1).vonName))
            'An
            Dim empfaengerA() As String
            Dim An_Standard As String = an
            An_Standard = Trim(An_Standard)
            If An_Standard.EndsWith(";") Then An_Standard = Left(An_Standard, An_Standard.Length - 1)
            An_Standard = Replace(An_Standard, ",", ";")
            An_Standard = Replace(An_Standard, " ", "")
            empfaengerA = An_Standard.Split(";"c)
            For index = 0 To empfaengerA.Count - 1
                builder.To.Add(New MailBox(empfaengerA(index), ""))
            Next

            'CC
            If Trim(cc) <> "" Then
                Dim ccA() As String
                Dim CC_Standard As String = cc
                CC_Standard = Trim(CC_Standard)
                If CC_Standard.EndsWith(";") Then CC_Standard = Left(CC_Standard, CC_Standard.Length - 1)
                CC_Standard = Replace(CC_Standard, ",", ";")
                CC_Standard = Replace(CC_Standard, " ", "")
                ccA = CC_Standard.Split(";"c)
                For index = 0 To ccA.Count - 1
                    builder.Cc.Add(New MailBox(ccA(index), ""))
                Next
            End If

            'BCC
            If Trim(bcc) <> "" Then
                Dim bccA() As String
                Dim BCC_Standard As String = bcc
                BCC_Standard = Trim(BCC_Standard)
                If BCC_Standard.EndsWith(";") Then BCC_Standard = Left(BCC_Standard, BCC_Standard.Length - 1)
                BCC_Standard = Replace(BCC_Standard, ",", ";")
                BCC_Standard = Replace(BCC_Standard, " ", "")
                bccA = BCC_Standard.Split(";"c)
                For index = 0 To bccA.Count - 1
                    builder.Bcc.Add(New MailBox(bccA(index), ""))
                Next
            End If

            'Betreff
            builder.Subject = betreff

            'Text
            builder.Html = inhalt.Replace(vbNewLine, "<br>")

            'Anhang  -  Hier die Attachments einfügen:
            Frm_EmailVersandInProgress.Label_Titel.Text = "Anhänge werden komprimiert ..."
            Application.DoEvents()
            ' Slots 1 to 9 are read and slot 0 is ignored, so the array needs at least 10
            ' elements. A path that does not exist is skipped silently instead of failing the
            ' mail.
            For index = 1 To 9
                If anhang(index) <> "" Then
                    If System.IO.File.Exists(anhang(index)) Then
                        builder.AddAttachment(anhang(index))
                    End If
                End If
            Next

            ' Create the Mail Object
            email = builder.Create()

        Catch ex As Exception
            ' A failure while building the mail ends the send before any connection is made. The
            ' full exception is shown only while the e-mail settings panel is visible, so other
            ' callers see just GlobalMessage.
            GlobalMessage = "Es ist ein Fehler Email verfassen aufgetreten!"
            If Frm_Einstellungen.Panel_Email.Visible Then MsgBox(ex.ToString)
            Frm_EmailVersandInProgress.Hide()
            Exit Sub
        End Try

        Frm_EmailVersandInProgress.Label_Titel.Text = "Verbindungsaufbau " & EmailKonto(1).Host & ":" & EmailKonto(1).port.ToString
        Application.DoEvents()

        Using smtp As New Limilabs.Client.SMTP.Smtp()
            Try
                ' The ssl flag selects a connection that is encrypted from the start; otherwise
                ' encryption can only come from STARTTLS below.
                smtp.Connect(EmailKonto(1).Host, EmailKonto(1).port, EmailKonto(1).ssl)

                ' The connection is only upgraded when the server advertises STARTTLS; the login
                ' follows, so that the credentials go over the upgraded connection.
                Dim secure As Boolean = smtp.SupportedExtensions().Contains(Limilabs.Client.SMTP.SmtpExtension.StartTLS)
                If secure Then
                    smtp.StartTLS()
                End If

                ' Authenticates with the account's separate login name, which need not match the
                ' sender address; UseBestLogin chooses among the methods the server offers.
                smtp.UseBestLogin(EmailKonto(1).login, EmailKonto(1).passwort)

                Frm_EmailVersandInProgress.Label_Titel.Text = "Email wird übertragen ..."
                Application.DoEvents()
                Dim result As Limilabs.Client.SMTP.ISendMessageResult = smtp.SendMessage(email)
                ' A non-success status without an exception still counts as a failure for the
                ' caller.
                If result.Status = Limilabs.Client.SMTP.SendMessageStatus.Success Then
                    GlobalMessage = "Die Email wurde erfolgreich versendet!"
                Else
                    GlobalMessage = "Es ist ein Fehler beim Emailversand aufgetreten!"
                End If
                smtp.Close()

            Catch exp As Exception
                ' Connection, login and send errors all land here. As with building errors,
                ' details appear only while the e-mail settings panel is visible.
                If Frm_Einstellungen.Panel_Email.Visible Then MessageBox.Show("Fehler beim Versenden der Email " & Err.Number.ToString & ": " & exp.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                GlobalMessage = "Es ist ein Fehler beim Emailversand aufgetreten!"
                smtp.Close()
            End Try
        End Using
        ' Reached after both SMTP outcomes, so the progress form closes whether or not the
        ' transfer worked.
        Frm_EmailVersandInProgress.Hide()
    End Sub

    Public Sub NeueEmailMitOutlookVersenden(ByVal an As String, ByVal cc As String, ByVal bcc As String, ByVal betreff As String, ByVal inhalt As String, ByVal anhang() As String)
        Try
            'Outlook einbinden
            Dim oApp, OutMail As Object ' Application
            ' Late binding through CreateObject needs no Outlook reference at build time. If
            ' Outlook cannot be created, the exception lands in the Catch, which shows only a
            ' message box.
            oApp = CreateObject("Outlook.application")

            OutMail = oApp.createitem(0) ' 0 = olMailItem
            With OutMail
                .Subject = betreff
                .To = an
                .cc = cc
                .bcc = bcc
                ' An empty body is not assigned, so Outlook's own default body stays.
                If inhalt <> "" Then
                    .HTMLbody = inhalt.Replace(vbNewLine, "<br>")
                End If
                ' Unlike the SMTP path, paths are added without checking that the file exists.
                For index = 1 To 9
                    If anhang(index) <> "" Then
                        .Attachments.Add(anhang(index))
                    End If
                Next
                ' The draft is opened for the user to review and send. Nothing is sent from here,
                ' and GlobalMessage is not changed.
                .display
            End With
            oApp = Nothing
            OutMail = Nothing
        Catch ex As Exception
            MessageBox.Show("Es scheint kein kompatibler Outlook Mailclient auf Ihrem Computer installiert zu sein.", "Microsoft Outlook nicht gefunden", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub EmailMitVorlageVersenden(ByVal an As String, ByVal cc As String, ByVal bcc As String, ByVal betreff As String, ByVal inhalt As String, ByVal Anhang As String)

        ' ShowDialog is modal and returns only after the user closes the form, so the
        ' GlobalMessage check at the end sees what happened in the dialog.
        If EmailKonto(1).mitOutlookVersenden = False Then
            With Frm_Emailversand
                .Textbox_An.Text = an
                .Textbox_cc.Text = cc
                .Textbox_bcc.Text = bcc
                .Textbox_betreff.Text = betreff
                .Textbox_Anlage1.Text = Anhang
                ' The second attachment always comes from the stored setting and is preselected
                ' only when that setting is not empty.
                .Textbox_Anlage2.Text = My.Settings.EmailAnlage2
                .CheckBox_Anlage1.Checked = True
                GlobalMessage = ""
                If My.Settings.EmailAnlage2 <> "" Then
                    .CheckBox_Anlage2.Checked = True
                Else
                    .CheckBox_Anlage2.Checked = False
                End If
                .ShowDialog()
            End With
        End If

        If EmailKonto(1).mitOutlookVersenden = True Then
            GlobalMessage = ""
            ' Eleven slots (0 to 10) cover the indexes 1 to 9 that NeueEmailMitOutlookVersenden
            ' reads; only slot 1 is filled.
            Dim anhangA(10) As String
            anhangA(1) = Anhang
            NeueEmailMitOutlookVersenden(an, cc, bcc, betreff, inhalt, anhangA)
        End If

        ' Failure is detected by text, so every error message written to GlobalMessage must
        ' contain "Fehler".
        If InStr(GlobalMessage, "Fehler") <> 0 Then
            MessageBox.Show("Die Email konnte leider nicht gesendet werden." & vbNewLine & vbNewLine & GlobalMessage, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

End Module
