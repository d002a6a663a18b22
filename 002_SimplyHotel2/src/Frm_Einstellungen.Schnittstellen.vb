' Backs the interface settings pages of the settings form: the fiscal service setup, the mobile
' app users and licence, the channel manager categories, and OTA test requests. Most handlers copy
' a control's value straight into My.Settings, and only some of them call My.Settings.Save. The
' app user editor works on the shared APPBenutzer array in a fixed cycle: change a slot, then
' SchreibeAPPBenutzer, LadeAPPBenutzer and ZeigeBenutzerListeAPP, so the list always shows the
' reloaded data. Selecting a user also builds the shared Logindaten query string, which the portal
' navigation handlers append to their address.
Imports System.Net.Mail
Imports System.Net.WebRequestMethods

Partial Public Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every keystroke, so the fiscal controls unlock as soon as the typed text equals the
    ''' fixed password and lock again on the next key that breaks the match.
    ''' </summary>
    Private Sub TextBox_Admin_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_Admin.KeyUp
        Dim Passwort As String = "***"
        If TextBox_Admin.Text = Passwort Then
            Panel_FiscalTop.Enabled = True
            CheckBox_EFSTAverwenden.Enabled = True
            CheckBox_EFSTA_Statusfenster.Enabled = True
            TextBox_Kassennummer.Enabled = True
            TextBox_KassennummerTT.Enabled = True
            TextBox_KassennummerTL.Enabled = True
            Button_KassenID_D_Speichern.Enabled = True
            LinkLabel_Efsta_cfg.Enabled = True
            Button_Installationsprotokoll.Enabled = True

            ' Re-runs the country handler so that controls which depend on the chosen fiscal
            ' country get their state again after the broad enabling above.
            ComboBox_Fiskalland_SelectedIndexChanged(sender, e)
        Else
            ' Disables only the panel, the three register number boxes, the config link and the
            ' log button. The two checkboxes and Button_KassenID_D_Speichern keep their current
            ' state.
            Panel_FiscalTop.Enabled = False

            TextBox_Kassennummer.Enabled = False
            TextBox_KassennummerTT.Enabled = False
            TextBox_KassennummerTL.Enabled = False

            LinkLabel_Efsta_cfg.Enabled = False

            Button_Installationsprotokoll.Enabled = False
        End If

    End Sub

    Private Sub TextBox_Kassennummer_LostFocus(sender As Object, e As EventArgs) Handles TextBox_Kassennummer.LostFocus
        ' Persisted right away on leaving the box, unlike the IP, which is only written to
        ' My.Settings on each key.
        My.Settings.EFSTA_Kassennummer = TextBox_Kassennummer.Text
        My.Settings.Save()
    End Sub

    Private Sub PictureBox10_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox10.MouseClick
        ' The register number box is enabled only when CTRLX.CtrlKeyDown is true and the fiscal
        ' panel is already unlocked.
        If CTRLX.CtrlKeyDown And Panel_FiscalTop.Enabled Then
            TextBox_Kassennummer.Enabled = True
        End If
    End Sub

    Private Sub TextBox_EFSTA_IP_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_EFSTA_IP.KeyUp
        ' Not saved here; the value reaches disk only when a later handler calls My.Settings.Save.
        My.Settings.EFSTA_IP = TextBox_EFSTA_IP.Text
        ' Both links are rebuilt from the typed text on every key, so they always point at the
        ' current host on the fixed port.
        LinkLabel_EFSTADienst.Text = "http://" & TextBox_EFSTA_IP.Text & ":5618/config"
        LinkLabel_Efsta_cfg.Text = "http://" & TextBox_EFSTA_IP.Text & ":5618/demo/cfg"
    End Sub

    Private Sub CheckBox_EFSTAverwenden_Click(sender As Object, e As EventArgs) Handles CheckBox_EFSTAverwenden.Click
        ' Compares against the stored country (2) from before this click, because EFSTA_Land is
        ' only updated further below. Both checks can fire on one click.
        If TextBox_KassennummerTT.Text = "" And My.Settings.EFSTA_Land = 2 Then
            CheckBox_EFSTAverwenden.Checked = False
            MessageBox.Show("Bitte zuerst Kassen-ID festlegen!", "Kassen-ID fehlt", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Index 0 means no country chosen. The box is unchecked, and that unchecked state is what
        ' gets saved.
        If ComboBox_Fiskalland.SelectedIndex = 0 Then
            CheckBox_EFSTAverwenden.Checked = False
            MessageBox.Show("Bitte zuerst Einsatzland festlegen!", "Einsatzland nicht definiert", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Stored even when the checks above rejected the click, so the country and the forced
        ' unchecked state are both persisted.
        My.Settings.EFSTA_Land = ComboBox_Fiskalland.SelectedIndex
        My.Settings.EFSTA_Aktiv = CheckBox_EFSTAverwenden.Checked
        My.Settings.Save()
    End Sub

    Private Sub CheckBox_EFSTA_Statusfenster_Click(sender As Object, e As EventArgs) Handles CheckBox_EFSTA_Statusfenster.Click
        My.Settings.EFSTA_StatusFensterAnzeigen = CheckBox_EFSTA_Statusfenster.Checked
        My.Settings.Save()
    End Sub

    Private Sub Button_EFSTADEPExport_Click(sender As Object, e As EventArgs) Handles Button_EFSTADEPExport.Click
        ' With Or both settings are tested; an empty register ID or an empty IP stops the export.
        If My.Settings.EFSTA_Kassennummer = "" Or My.Settings.EFSTA_IP = "" Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' An inactive service shows the same message as missing parameters.
        If My.Settings.EFSTA_Aktiv = False Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The dialog opens on the desktop each time instead of remembering the last folder.
        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            ' The success message follows as soon as EfstaDEPExport returns, since no result is
            ' checked here.
            EfstaDEPExport(FolderBrowserDialog1.SelectedPath)
            MessageBox.Show("Das Datenerfassungsprotokoll 'DEP.json' wurde unter " & FolderBrowserDialog1.SelectedPath & " im JSON Format gespeichert.", "DEP Export vollständig", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Button_EFRBACKUP_Click(sender As Object, e As EventArgs) Handles Button_EFRBACKUP.Click
        If My.Settings.EFSTA_Kassennummer = "" Or My.Settings.EFSTA_IP = "" Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If My.Settings.EFSTA_Aktiv = False Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The wait cursor is set before the folder dialog and reset only after the whole dialog
        ' and backup branch.
        Me.Cursor = Cursors.WaitCursor

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Desktop
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop
        If FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            ' EFSTABackupV2 returns a Boolean, and that value alone picks the success or the
            ' failure message.
            If EFSTABackupV2(FolderBrowserDialog1.SelectedPath) Then
                MessageBox.Show("Das EFR Backup wurde unter " & FolderBrowserDialog1.SelectedPath & " im gespeichert.", "EFR Backup vollständig", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Das EFR Backup konnte nicht erstellt werden!", "EFR Backup fehlgeschlagen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_Nullbeleg_Click(sender As Object, e As EventArgs) Handles Button_Nullbeleg.Click
        If My.Settings.EFSTA_Kassennummer = "" Or My.Settings.EFSTA_IP = "" Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If My.Settings.EFSTA_Aktiv = False Then
            MessageBox.Show("Sie müssen zuerst alle erforderlichen Parameter definieren: EFR-IP und Kassen-ID!", "Fehlende Informationen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The button is disabled while Nullbeleg runs so that a second click cannot start another
        ' receipt.
        Button_Nullbeleg.Enabled = False
        Nullbeleg()
        ' Once a zero receipt has been sent, the activation checkbox is locked for the rest of
        ' this form session.
        CheckBox_EFSTAverwenden.Enabled = False
        Button_Nullbeleg.Enabled = True
    End Sub

    ''' <summary>
    ''' Handles both Click and CheckedChanged. The loading guard keeps values set during form load
    ''' from being written back.
    ''' </summary>
    Private Sub CheckBox_RestaurantDurchlaeufer_Click(sender As Object, e As EventArgs) Handles CheckBox_RestaurantDurchlaeufer.Click, CheckBox_RestaurantDurchlaeufer.CheckedChanged
        If NochImLadeVorgang Then Exit Sub
        My.Settings.HS3Steuerfrei = CheckBox_RestaurantDurchlaeufer.Checked
    End Sub

    Private Sub CheckBox_RestaurantleistungenZusatzoptionen_Click(sender As Object, e As EventArgs) Handles CheckBox_RestaurantleistungenZusatzoptionen.Click
        ' Written to My.Settings without calling Save.
        My.Settings.HS3Zusatzoptionen = CheckBox_RestaurantleistungenZusatzoptionen.Checked
    End Sub

    Private Sub LinkLabel_EFSTADienst_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_EFSTADienst.LinkClicked
        Process.Start(LinkLabel_EFSTADienst.Text)
    End Sub

    Private Sub LinkLabel_AppPortal_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_AppPortal.LinkClicked
        ' Loads the portal into the embedded browser and also opens it in the default browser.
        ' Both use the Logindaten query from the last user selection, or an empty string if no
        ' user was selected yet.
        WebBrowser1.Navigate("https://portal.example/login.asp" & Logindaten)
        Process.Start("https://portal.example/login.asp" & Logindaten)

    End Sub

    ''' <summary>
    ''' Rebuilds the app user list from APPBenutzer slots 1 to MaxBenutzer. Slots with an empty name
    ''' are free and are skipped.
    ''' </summary>
    Public Sub ZeigeBenutzerListeAPP()
        ' Save and delete stay disabled until the selection handler enables them again.
        Button_APPRechteSpeichern.Enabled = False
        Button_APPRechteLoeschen.Enabled = False
        With ListView_AppRechte
            .BeginUpdate()
            .Left = 1
            .Top = 1
            .Width = Panel_RundUmAPPRechte.Width - 2
            .Height = Panel_RundUmAPPRechte.Height - 2
            ' Clear also removes the columns, which is why the three columns are added again on
            ' every rebuild.
            .Clear()
            .Columns.Add("Name", 250, HorizontalAlignment.Left)
            .Columns.Add("Passwort", 100, HorizontalAlignment.Center)
            .Columns.Add("Rechte", 100, HorizontalAlignment.Center)

        End With

        Dim Liste As ListViewItem
        For n = 1 To MaxBenutzer
            If APPBenutzer(n).Name <> "" Then
                Liste = ListView_AppRechte.Items.Add(APPBenutzer(n).Name)
                Liste.UseItemStyleForSubItems = False
                If APPBenutzer(n).Code = "" Then
                    Liste.SubItems.Add("")
                Else
                    ' The password is never shown; a row only tells whether one is set.
                    Liste.SubItems.Add("***")
                End If
                ' Only rights 0 and 1 get a label. Any other value leaves the row without a third
                ' sub-item.
                Select Case APPBenutzer(n).Berechtigungen
                    Case 0
                        Liste.SubItems.Add("Housekeeping")
                    Case 1
                        Liste.SubItems.Add("Manager")
                End Select
                ' The placeholder row made by Button_APPRechteNeu_Click is painted red across all
                ' three columns. This is possible because UseItemStyleForSubItems is False.
                If APPBenutzer(n).Name = "### Neuer Benutzer ###" Then
                    For t = 0 To 2
                        Liste.SubItems.Item(t).ForeColor = Color.Red
                    Next
                End If
                Liste = Nothing
            End If
        Next
        ListView_AppRechte.EndUpdate()
    End Sub

    Private Sub Button_APPUpload_Click(sender As Object, e As EventArgs) Handles Button_APPUpload.Click
        ' Settings are saved before the active check, so values changed earlier in the form are
        ' persisted even if the upload is refused.
        My.Settings.Save()
        If My.Settings.APPAktiv = False Then
            MessageBox.Show("'APPs verwenden' wurde nicht aktiviert!", "nicht aktiv", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Button_APPUpload.Enabled = False
        ' Lets the disabled button and the wait cursor paint before the blocking CSV work starts.
        Application.DoEvents()
        ' LadeAPPCSV runs before ErstelleAppCSV, and the browser is reloaded afterwards.
        LadeAPPCSV()
        ErstelleAppCSV()
        Button_APPUpload.Enabled = True

        Me.Cursor = Cursors.Default

        WebBrowser1.Navigate("https://portal.example/login.asp" & Logindaten)
    End Sub

    Private Sub Button_APPRechteSpeichern_Click(sender As Object, e As EventArgs) Handles Button_APPRechteSpeichern.Click
        If ListView_AppRechte.SelectedItems.Count = 0 Then Exit Sub

        If TextBox_AppRechteName.Text = "" Then Exit Sub

        Dim Index As Integer

        ' The password needs at least six characters, and a semicolon is refused outright; InStr
        ' returns a position, so any nonzero result counts as found.
        If TextBox_AppRechtePasswort.Text.Length < 6 Then
            MessageBox.Show("Das Passwort muss mindestens 6 Zeichen lang sein!", "Passwort zu kurz", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If InStr(TextBox_AppRechtePasswort.Text, ";") Then
            MessageBox.Show("Das Passwort darf kein Semikolon enthalten!", "Ungültiges Zeichen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Finds the slot by matching the selected row's name. If no name matches, Index stays 0.
        For n = 1 To MaxBenutzer
            If ListView_AppRechte.SelectedItems(0).SubItems.Item(0).Text = APPBenutzer(n).Name Then
                Index = n
                Exit For
            End If
        Next

        For n = 1 To MaxBenutzer
            ' The name goes through the same replacement used for storing, so the check compares
            ' stored forms. For example "Anna;B" becomes "Anna,B". The user's own slot is excluded
            ' so that a record can be saved without renaming it.
            If n <> Index And APPBenutzer(n).Name = Replace(Replace(TextBox_AppRechteName.Text, ";", ","), vbCrLf, " ") Then
                MessageBox.Show("Dieser Name ist bereits vergeben!", "Name vorhanden", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        Next

        APPBenutzer(Index).Name = Replace(Replace(TextBox_AppRechteName.Text, ";", ","), vbCrLf, " ")
        APPBenutzer(Index).Code = TextBox_AppRechtePasswort.Text
        APPBenutzer(Index).Berechtigungen = ComboBox_APPUser.SelectedIndex

        ' Writes, reloads and redraws, so the list shows what was actually stored.
        SchreibeAPPBenutzer()
        LadeAPPBenutzer()
        ZeigeBenutzerListeAPP()
    End Sub

    Private Sub ListView_AppRechte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_AppRechte.SelectedIndexChanged
        If ListView_AppRechte.SelectedItems.Count = 0 Then Exit Sub

        Dim Index As Integer

        ' Looks up the slot by name, as in the save handler, because list rows store no slot
        ' index.
        For n = 1 To MaxBenutzer
            If ListView_AppRechte.SelectedItems(0).SubItems.Item(0).Text = APPBenutzer(n).Name Then
                Index = n
                Exit For
            End If
        Next

        Button_APPRechteSpeichern.Enabled = True
        Button_APPRechteLoeschen.Enabled = True

        TextBox_AppRechteName.Text = APPBenutzer(Index).Name
        TextBox_AppRechtePasswort.Text = APPBenutzer(Index).Code
        ComboBox_APPUser.SelectedIndex = APPBenutzer(Index).Berechtigungen

        ' Both parts are escaped with Uri.EscapeDataString, so characters such as & or spaces in
        ' the login or password cannot split the query. The result is shared with every portal
        ' navigation.
        Logindaten = "?login=" & Uri.EscapeDataString(Label_AppLogin.Text) & "&passwort=" & Uri.EscapeDataString(APPBenutzer(Index).Code)
    End Sub

    Private Sub Button_APPRechteNeu_Click(sender As Object, e As EventArgs) Handles Button_APPRechteNeu.Click
        ' Only one placeholder may exist at a time; a second click does nothing while one is still
        ' unnamed.
        For n = 1 To MaxBenutzer
            If APPBenutzer(n).Name = "### Neuer Benutzer ###" Then Exit Sub
        Next

        ' Takes the first free slot. If every slot is used, no placeholder appears, but the write,
        ' reload and redraw still run.
        For n = 1 To MaxBenutzer
            If APPBenutzer(n).Name = "" Then
                APPBenutzer(n).Name = "### Neuer Benutzer ###"
                Exit For
            End If
        Next

        TextBox_AppRechteName.Text = ""
        TextBox_AppRechtePasswort.Text = ""
        ComboBox_APPUser.SelectedIndex = 0

        SchreibeAPPBenutzer()
        LadeAPPBenutzer()
        ZeigeBenutzerListeAPP()
    End Sub

    Private Sub Button_APPRechteLoeschen_Click(sender As Object, e As EventArgs) Handles Button_APPRechteLoeschen.Click
        If ListView_AppRechte.SelectedItems.Count = 0 Then Exit Sub
        Dim Index As Integer

        For n = 1 To MaxBenutzer
            If ListView_AppRechte.SelectedItems(0).SubItems.Item(0).Text = APPBenutzer(n).Name Then
                Index = n
                Exit For
            End If
        Next

        ' An emptied name turns the slot into a free slot, so the list skips it and
        ' Button_APPRechteNeu_Click can reuse it.
        APPBenutzer(Index).Name = ""
        APPBenutzer(Index).Code = ""
        APPBenutzer(Index).Berechtigungen = 0

        TextBox_AppRechteName.Text = ""
        TextBox_AppRechtePasswort.Text = ""
        ComboBox_APPUser.SelectedIndex = 0

        SchreibeAPPBenutzer()
        LadeAPPBenutzer()
        ZeigeBenutzerListeAPP()
    End Sub

    Private Sub CheckBox_AppsVerwenden_Click(sender As Object, e As EventArgs) Handles CheckBox_AppsVerwenden.Click
        ' Written without Save. The upload handler saves settings before it checks this flag.
        My.Settings.APPAktiv = CheckBox_AppsVerwenden.Checked
        If My.Settings.APPAktiv = False Then
            Button_APPUpload.Enabled = False
        Else
            Button_APPUpload.Enabled = True
        End If
    End Sub

    Private Sub RadioButton_APP_Intervall30_Click(sender As Object, e As EventArgs) Handles RadioButton_APP_Intervall30.Click
        ' The three interval options store 0, 1 and 2 in APPIntervall.
        My.Settings.APPIntervall = 0
    End Sub

    Private Sub RadioButton_APP_IntervallEreignis_Click(sender As Object, e As EventArgs) Handles RadioButton_APP_IntervallEreignis.Click
        My.Settings.APPIntervall = 1
    End Sub

    Private Sub RadioButton_APP_IntervallManuell_Click(sender As Object, e As EventArgs) Handles RadioButton_APP_IntervallManuell.Click
        My.Settings.APPIntervall = 2
    End Sub

    Private Sub TextBox_AppsHotelbezeichnung_LostFocus(sender As Object, e As EventArgs) Handles TextBox_AppsHotelbezeichnung.LostFocus
        ' Stored without Save.
        My.Settings.APPHotelname = TextBox_AppsHotelbezeichnung.Text
    End Sub

    Private Sub TextBox_AppsModulaktivierung_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox_AppsModulaktivierung.KeyUp
        ' Below 14 characters the module counts as not activated: upload is blocked and the apps
        ' checkbox is cleared and locked.
        If TextBox_AppsModulaktivierung.Text.Length < 14 Then
            Button_APPUpload.Enabled = False
            CheckBox_AppsVerwenden.Enabled = False
            CheckBox_AppsVerwenden.Checked = False
            Exit Sub
        End If

        ' In demo mode the box is cleared, so no key can be entered.
        If DemoModus Then
            TextBox_AppsModulaktivierung.Text = ""
            Exit Sub
        End If

        My.Settings.APPAktivierungskey = TextBox_AppsModulaktivierung.Text

        Dim Enkodiert As String = ""

        ' Only the first 14 characters are used, and each one is shifted down by one code point;
        ' for example "B" becomes "A".
        For n = 1 To 14
            Enkodiert = Enkodiert & Chr(Asc(Mid(TextBox_AppsModulaktivierung.Text, n, 1)) - 1)
        Next

        ' Decoded characters 1 to 3 must be "APP" and characters 4 to 8 must equal
        ' Programmseriennummer.Prefix5Stellig. On failure the stored key is cleared again after
        ' being written above.
        If Strings.Left(Enkodiert, 3) = "APP" And Mid(Enkodiert, 4, 5) = Programmseriennummer.Prefix5Stellig.ToString Then
            Button_APPUpload.Enabled = True
            CheckBox_AppsVerwenden.Enabled = True
            My.Settings.APPAktivierungskey = TextBox_AppsModulaktivierung.Text
        Else
            Button_APPUpload.Enabled = False
            CheckBox_AppsVerwenden.Enabled = False
            My.Settings.APPAktivierungskey = ""
        End If

        ' Decoded characters 9 to 14 are shown as three two-character groups joined by dots, for
        ' example "123456" gives "12.34.56". The label is set even when the check above failed.
        Label_APPLizenzdauer.Text = "Modulaktivierung bis " & Mid(Enkodiert, 9, 2) & "." & Mid(Enkodiert, 11, 2) & "." & Mid(Enkodiert, 13, 2)
    End Sub

    Public Sub ZeigeCMKatListview()
        With ListView_CMKat
            .BeginUpdate()
            .Left = 1
            .Top = 1
            .Width = Panel_RundUmCMKat.Width - 2
            .Height = Panel_RundUmCMKat.Height - 2
            .Clear()
            .Columns.Add("Kategorie", 130, HorizontalAlignment.Left)
            .Columns.Add("I-Code", 50, HorizontalAlignment.Center)
            .Columns.Add("Zimmer", 60, HorizontalAlignment.Center)

        End With

        Dim Liste As ListViewItem
        For n = 1 To MaxKategorien
            ' Only categories that have both a name and an inventory code are listed.
            If Kategorien(n).Bezeichnung <> "" And Kategorien(n).InventoryCode <> "" Then
                Liste = ListView_CMKat.Items.Add(Kategorien(n).Bezeichnung)
                Liste.UseItemStyleForSubItems = False
                Liste.SubItems.Add(Kategorien(n).InventoryCode)
                ' The room column shows RoomCount with OnlineFrei in brackets, for example 12 and
                ' 3 give "12(3)".
                Liste.SubItems.Add(Kategorien(n).RoomCount.ToString & "(" & Kategorien(n).OnlineFrei.ToString & ")")
                Liste = Nothing
            End If
        Next
        ListView_CMKat.EndUpdate()
    End Sub

    Private Sub Button_CMBrowseraktualisieren_Click(sender As Object, e As EventArgs) Handles Button_CMBrowseraktualisieren.Click
        WebBrowser1.Navigate("https://portal.example/login.asp" & Logindaten)
    End Sub

    Private Sub TextBox_CM_PropertyID_LostFocus(sender As Object, e As EventArgs) Handles TextBox_CM_PropertyID.LostFocus
        My.Settings.CM_PropertyID = TextBox_CM_PropertyID.Text
    End Sub

    Private Sub Button_OTA_HotelAvailRQ_Click(sender As Object, e As EventArgs) Handles Button_OTA_HotelAvailRQ.Click    'Pingtest
        ' Every OTA request below first sends a ping and carries on only if the reply contains
        ' "<Success/>".
        Dim ServerAntwort As String = Modul_OTA_PingRQ("Pingtest_SH2")

        If InStr(ServerAntwort, "<Success/>") = 0 Then
            MsgBox("Pingtest nicht ok")     'Keine Antwort oder Errormeldung
            Exit Sub
        End If

        ServerAntwort = Modul_OTA_HotelAvailRQ()
        ' The reply is upper-cased, so "error" in any letter case counts as a failure. A
        ' successful reply is not processed further here.
        If InStr(UCase(ServerAntwort), "ERROR") Then
            MessageBox.Show(ErrorMeldungVorhanden(ServerAntwort), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    Private Sub Button_OTA_HotelSearchRQ_Click(sender As Object, e As EventArgs) Handles Button_OTA_HotelSearchRQ.Click
        Dim ServerAntwort As String = Modul_OTA_PingRQ("Pingtest_SH2")

        If InStr(ServerAntwort, "<Success/>") = 0 Then
            MsgBox("Pingtest nicht ok")     'Keine Antwort oder Errormeldung
            Exit Sub
        End If

        ServerAntwort = Modul_OTA_HotelSearchRQ()
        ' This request counts as failed only when the reply contains "NOTPROCESSED", unlike the
        ' ERROR check used for availability and cancel.
        If InStr(UCase(ServerAntwort), "NOTPROCESSED") Then
            MessageBox.Show(ServerAntwort, "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

    Private Sub Button_CM_NeueBuchungenAbrufen_Click(sender As Object, e As EventArgs) Handles Button_CM_NeueBuchungenAbrufen.Click
        Me.Cursor = Cursors.WaitCursor

        Dim ServerAntwort As String = Modul_OTA_PingRQ("Pingtest_SH2")

        If InStr(ServerAntwort, "<Success/>") = 0 Then
            ' The cursor is reset on each early exit, because the wait cursor was set before the
            ' ping.
            MessageBox.Show(ServerAntwort, "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ServerAntwort = Modul_OTA_ReadRQ(False)
        If InStr(UCase(ServerAntwort), "NOTPROCESSED") Then
            MessageBox.Show(ErrorMeldungVorhanden(ServerAntwort), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' The reply is evaluated only after both the ping and the NOTPROCESSED check have passed.
        NeueReservierungAuswerten(ServerAntwort)

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button_OTA_CancelRQ_Click(sender As Object, e As EventArgs) Handles Button_OTA_CancelRQ.Click
        Dim ServerAntwort As String = Modul_OTA_PingRQ("Pingtest_SH2")

        If InStr(ServerAntwort, "<Success/>") = 0 Then
            MessageBox.Show(ServerAntwort, "Verbindungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Sends a cancellation with fixed arguments, so the button always sends the same request.
        ServerAntwort = Modul_OTA_CancelRQ("101010101", "canceling by guest", "1")
        If InStr(UCase(ServerAntwort), "ERROR") Then
            MessageBox.Show(ErrorMeldungVorhanden(ServerAntwort), "Empfangsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

    End Sub

End Class
