' Keeps the note panel in step with notiz.txt in the data folder, opens a group booking list and
' toggles the fiscal log box. Both note handlers turn off FileSystemWatcherNotiz while writing the
' file and turn it back on afterwards, so the form's own save is not picked up as an outside
' change. The group list works from the reservation under the mouse: it reloads the bookings,
' builds the list, then loads the full bookings again.
Imports System.Data.SqlClient
Imports IDEALSoftware.Vpe
Imports System.IO
Imports Simply_Hotel_2.Mdl_Datenbank

Partial Public Class Frm_Hauptform
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.

    Private Sub PictureBox_NotizSchliessen_Click(sender As Object, e As System.EventArgs) Handles PictureBox_NotizSchliessen.Click
        ' Stop watching before the write, otherwise saving the note would raise a change event for
        ' this form's own write.
        FileSystemWatcherNotiz.EnableRaisingEvents = False
        My.Computer.FileSystem.WriteAllText(System.IO.Path.Combine(SH2_Datenordner, "notiz.txt"), TextBox_Notiz.Text, False)

        ' Closing is handed to the note menu item's handler, and watching resumes only after it
        ' has run.
        NotizToolStripMenuItem_Click(sender, e)
        FileSystemWatcherNotiz.EnableRaisingEvents = True
    End Sub

    Private Sub PictureBox_Notiz_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox_Notiz.Click
        ' Text and panel position are saved only when the note is currently shown, that is, when
        ' this click hides it.
        If My.Settings.NotizZeigen Then
            FileSystemWatcherNotiz.EnableRaisingEvents = False
            My.Computer.FileSystem.WriteAllText(System.IO.Path.Combine(SH2_Datenordner, "notiz.txt"), TextBox_Notiz.Text, False)
            My.Settings.Nachricht_left = Me.Panel_Nachricht.Left
            My.Settings.Nachricht_top = Me.Panel_Nachricht.Top
            FileSystemWatcherNotiz.EnableRaisingEvents = True
        End If
        My.Settings.NotizZeigen = Not (My.Settings.NotizZeigen)
        ZeigeNotiz()

    End Sub


    Private Sub TextBox_Notiz_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_Notiz.TextChanged

    End Sub

    Private Sub ContextMenuStrip_EinAusChecken_Erscheint(sender As System.Object, e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub ToolStripMenuItemGruppenBuchungsliste_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItemGruppenBuchungsliste.Click
        ' An index of 0 counts as no reservation under the mouse.
        If Mdl_Hauptmodul.AktuellerReservierungsIndexMouseOver = 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' Single quotes in the group number are doubled so the value stays inside the SQL string
        ' literal.
        Mdl_Datenbank.LadeBuchungenMitSQLString("SELECT * FROM reservierungen WHERE GruppenReservierungsNummer='" & Replace(Reservierungen(AktuellerReservierungsIndexMouseOver).GruppenReservierungsnummer, "'", "''") & "' ORDER BY Zimmernummer")
        ' Details come from the first loaded reservation, at index 1.
        Mdl_Datenbank.LadeReservierungsDetails(Reservierungen(1).reservierungsnummer, 0, Date.MinValue, Date.MinValue)
        ErstelleGruppenListe()
        Cursor = Cursors.Default
        LadeBuchungenUndRefresh()
    End Sub

    Private Sub Label_FiscalLog_Click(sender As Object, e As EventArgs) Handles Label_FiscalLog.Click
        If RichTextBox_FiscalLog.Visible Then
            RichTextBox_FiscalLog.Visible = False
            Exit Sub
        End If
        RichTextBox_FiscalLog.Width = 400
        RichTextBox_FiscalLog.Height = 400
        ' With a bottom panel 1200 wide, Left becomes 800, so the box lines up with the panel's
        ' right edge and sits just above it.
        RichTextBox_FiscalLog.Left = Panel_ganzunten.Width - RichTextBox_FiscalLog.Width
        RichTextBox_FiscalLog.Top = Panel_ganzunten.Top - RichTextBox_FiscalLog.Height
        RichTextBox_FiscalLog.Visible = True
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When called from the finalizer (disposing False), the managed components are left
            ' alone; Finally still runs the base Dispose if they throw.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
