Partial Public Class Frm_Hauptform

    ' Channel manager (Timer_CM) and housekeeping APP (Timer_APP) synchronisation.
    Private CMLetzterAbruf As Date
    ''' <summary>
    ''' Both timestamps start at Date.MinValue, so the first tick after load finds every interval
    ''' elapsed and fetches at once.
    ''' </summary>
    Private CMLetzterUpload As Date
    Private APPLetzterSync As Date
    ''' <summary>
    ''' Day of the last successful app upload; in mode 1 a sync on a later day uploads even without
    ''' local changes.
    ''' </summary>
    Private APPLetzterUploadTag As Date

    ''' <summary>
    ''' The indicators start hidden; each timer's first tick shows them according to the current
    ''' settings.
    ''' </summary>
    Private Sub Frm_Hauptform_Load_Synchronisation(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox_Timer1.Visible = False
        Label_TimerAPP.Visible = False
        PictureBox_Timer2.Visible = False
        Label_TimmerCM.Visible = False
        Timer_CM.Start()
        Timer_APP.Start()
    End Sub

    Private Sub PreisvorschauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreisvorschauToolStripMenuItem.Click
        Frm_Channelmanager.ShowDialog()
    End Sub

    ' The timers wait while a dialog is open, so they don't change a booking that is being edited.
    Private Function DialogOffen() As Boolean
        For Each Fenster As Form In Application.OpenForms
            ' Any modal form other than the main form counts, for example Frm_Channelmanager or
            ' Frm_Zahlung opened with ShowDialog.
            If Fenster.Modal AndAlso Fenster IsNot Me Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' With a Property-ID: new reservations every CM_BuchungenAbholenIntervall minutes; availability
    ''' upload by CM_Intervall (0 every 30 minutes, 1 after changes, 2 only by hand).
    ''' </summary>
    Private Sub Timer_CM_Tick(sender As Object, e As EventArgs) Handles Timer_CM.Tick
        ' The indicator follows the Property-ID even while an open dialog makes the tick return
        ' early.
        PictureBox_Timer2.Visible = My.Settings.CM_PropertyID <> ""
        Label_TimmerCM.Visible = PictureBox_Timer2.Visible
        If My.Settings.CM_PropertyID = "" OrElse DialogOffen() Then Exit Sub

        ' The fetch interval is clamped to at least one minute; e.g. interval 5 with the last
        ' fetch at 10:00 fetches on the first tick at or after 10:05.
        Dim Abrufen As Boolean = Now >= CMLetzterAbruf.AddMinutes(Math.Max(1, My.Settings.CM_BuchungenAbholenIntervall))
        ' Mode 2 matches neither branch, so this timer never uploads in that mode.
        Dim Hochladen As Boolean = (My.Settings.CM_Intervall = 0 And Now >= CMLetzterUpload.AddMinutes(30)) Or (My.Settings.CM_Intervall = 1 And EtwasFuerCMWurdeGeaendert)
        If Not Abrufen And Not Hochladen Then Exit Sub

        ' The timer stays stopped until both requests finish; Refresh paints the blue busy colour
        ' before they start.
        Timer_CM.Stop()
        Label_TimmerCM.ForeColor = Color.RoyalBlue
        Label_TimmerCM.Refresh()
        Dim Fehler As String = ""
        If Abrufen Then
            ' The time is taken before the request, so a failed fetch waits a full interval too.
            CMLetzterAbruf = Now
            Dim Antwort As String = Modul_OTA_ReadRQ(False)
            ' A NOTPROCESSED answer, in any letter case, counts as an error: nothing is evaluated
            ' or reloaded and the upload below is skipped.
            If InStr(UCase(Antwort), "NOTPROCESSED") <> 0 Then
                Fehler = ErrorMeldungVorhanden(Antwort)
            Else
                NeueReservierungAuswerten(Antwort)
                LadeBuchungenUndRefresh()
                ' If the change flag is set by now, mode 1 uploads in this same run.
                If My.Settings.CM_Intervall = 1 And EtwasFuerCMWurdeGeaendert Then Hochladen = True
            End If
        End If
        ' CMLetzterUpload stays unchanged when skipped, so mode 0 tries again on the next tick.
        If Hochladen And Fehler = "" Then
            CMLetzterUpload = Now
            ' Cleared first and set again on failure, so mode 1 retries a failed upload on a later
            ' tick.
            EtwasFuerCMWurdeGeaendert = False
            ' Availability is computed for today through 366 days ahead before the inventory
            ' message is sent.
            GetFreieZimmerInZeitaum(Now, Now.AddDays(366), True)
            Dim Antwort As String = Modul_OTA_HotelInvCountNotifRQ()
            If InStr(UCase(Antwort), "NOTPROCESSED") <> 0 Then
                Fehler = ErrorMeldungVorhanden(Antwort)
                EtwasFuerCMWurdeGeaendert = True
            End If
        End If
        If Fehler <> "" Then ErrorLog("Channel Manager: " & Fehler)
        Label_TimmerCM.ForeColor = If(Fehler = "", Color.Green, Color.Red)
        Timer_CM.Start()
    End Sub

    ''' <summary>
    ''' With APPAktiv, by APPIntervall: 0 every 30 minutes; 1 every 60 seconds the app's changes, and
    ''' the upload when something changed here (or a new day began); 2 only by hand (Button_AppSync).
    ''' </summary>
    Private Sub Timer_APP_Tick(sender As Object, e As EventArgs) Handles Timer_APP.Tick
        ' The timer icon is hidden in manual mode 2; the label stays visible whenever apps are
        ' active.
        PictureBox_Timer1.Visible = My.Settings.APPAktiv And My.Settings.APPIntervall <> 2
        Label_TimerAPP.Visible = My.Settings.APPAktiv
        If Not My.Settings.APPAktiv OrElse DialogOffen() Then Exit Sub
        Select Case My.Settings.APPIntervall
            Case 0
                If Now >= APPLetzterSync.AddMinutes(30) Then APPSynchronisieren(True)
            Case 1
                ' Mode 1 uploads only after local changes or when today had no successful upload
                ' yet; mode 2 has no case and leaves syncing to the button.
                If Now >= APPLetzterSync.AddSeconds(60) Then APPSynchronisieren(EtwasFuerAppWurdeGeaendert Or APPLetzterUploadTag <> Today)
        End Select
    End Sub

    Private Sub Button_AppSync_Click(sender As Object, e As EventArgs) Handles Button_AppSync.Click
        If My.Settings.APPAktiv = False Then
            MessageBox.Show("'APPs verwenden' wurde nicht aktiviert!", "nicht aktiv", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Label_TimerAPP.Visible = True
        ' A manual sync requests an upload whatever the mode or change flag.
        APPSynchronisieren(True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub APPSynchronisieren(Hochladen As Boolean)
        Timer_APP.Stop()
        Label_TimerAPP.ForeColor = Color.RoyalBlue
        Label_TimerAPP.Refresh()
        ' Recorded before the download, so failed syncs also wait a full interval.
        APPLetzterSync = Now
        ' The upload only follows a successful download; a failed download turns the label red.
        Dim Ok As Boolean = LadeAPPCSV()
        If Ok And Hochladen Then
            EtwasFuerAppWurdeGeaendert = False
            Ok = ErstelleAppCSV()
            ' The upload day only advances on success; otherwise the change flag is restored so
            ' mode 1 retries.
            If Ok Then APPLetzterUploadTag = Today Else EtwasFuerAppWurdeGeaendert = True
        End If
        Label_TimerAPP.ForeColor = If(Ok, Color.Green, Color.Red)
        Timer_APP.Start()
    End Sub

End Class
