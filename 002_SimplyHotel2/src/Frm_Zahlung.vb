''' <summary>
''' Records payments and lists the ones already loaded. A payment either belongs to the booking in
''' the global AktuelleReservierungInBearbeitung or, when that is empty, is a standalone till entry
''' that needs a reason. Each payment button passes a type label, a fiscal flag and its Tag string
''' to ZahlungDurchfuehren. That method checks the amount, may report the receipt to the EFSTA
''' interface depending on My.Settings.EFSTA_Land, stores it with SpeichereZahlung, reloads the
''' global Zahlungen array with LadeZahlungen and rebuilds the list with
''' ZeigeGeleisteteZahlungenListview. The totals Gesamt_Preis, Gesamt_Zahlungen and
''' Gesamt_Preis_Selected are global: they are read in booking mode and zeroed in till mode. A
''' selected list entry can be reprinted with DruckeBarbeleg.
''' </summary>
Public Class Frm_Zahlung

    ''' <summary>
    ''' Shared paint handler for three panels: it removes the standard border and draws a light grey
    ''' one-pixel frame. The rectangle is one pixel smaller than the panel because DrawRectangle
    ''' with a 1px pen covers width+1 pixels, so the right and bottom edges would otherwise be
    ''' clipped.
    ''' </summary>
    Private Sub PaintEventAllerPanelsFuerRahmenSilber(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel_Zahlungen.Paint, Panel_EinstellungenTitel.Paint, Panel_rundumgeleisteteZahlungen.Paint
        Dim Aktuellesform As Panel = CType(sender, Panel)
        Aktuellesform.BorderStyle = BorderStyle.None
        Dim rec As New Rectangle(0, 0, Aktuellesform.Width - 1, Aktuellesform.Height - 1)
        Using RahmenStift As New Pen(Color.FromArgb(224, 224, 224), 1)
            e.Graphics.DrawRectangle(RahmenStift, rec)
        End Using
    End Sub

    Private Sub FarbverlaufMitRahmen_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim Breite As Integer = CType(sender, Control).Width - 1
        Dim Hoehe As Integer = CType(sender, Control).Height - 1
        Dim Ax As Integer = 0
        Dim Ay As Integer = 0
        ' The gradient ends at twice the width, so only the first half of the blend from BackColor
        ' to white is visible. For example, a form 801 pixels wide gives Breite 800, the blend
        ' runs to x=1600, and the right edge shows the midpoint colour rather than pure white.
        Using Verlauf As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(Ax, Ay), New Point(Ax + Breite * 2, Ay), CType(sender, Control).BackColor, Color.White), RahmenStift As New Pen(Color.Gray, 1)
            e.Graphics.FillRectangle(Verlauf, Ax, Ay, Breite, Hoehe)
            e.Graphics.DrawRectangle(RahmenStift, New Rectangle(Ax, Ay, Breite, Hoehe))
        End Using
    End Sub

    ''' <summary>
    ''' Restores the remembered label for the custom payment type, sets up the mode-dependent
    ''' controls and the list, then puts focus on the amount field.
    ''' </summary>
    Private Sub Frm_Zahlung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TextBox_SonstigeZahlartBezeichnung.Text = My.Settings.SonstigeZahlung

        ZeigeGeleisteteZahlungenListview()

        NumericUpDown_Zahlbetrag.Focus()

    End Sub

    ''' <summary>
    ''' Only closes the form; each payment is already stored when its payment button is pressed.
    ''' </summary>
    Private Sub Button_Speichern_Click(sender As Object, e As EventArgs) Handles Button_Speichern.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Public so that it can be re-run after every payment: it resets all controls, applies either
    ''' till mode or booking mode, and rebuilds the list from the Zahlungen array.
    ''' </summary>
    Public Sub ZeigeGeleisteteZahlungenListview()

        ' Everything is switched back to enabled and visible first, so restrictions set on an
        ' earlier run do not carry over when the mode changes.
        TextBox_Zahlungsgrund.Visible = True
        TextBox_Zahlungsgrund.Text = ""
        Button_ZahlungBar.Enabled = True
        Button_ZahlungKreditkarte.Enabled = True
        Button_ZahlungEC.Enabled = True
        Button_ZahlungBank.Enabled = True
        Button_ZahlungAufRechnung.Enabled = True
        Button_ZahlungPlattform.Enabled = True
        Button_ZahlungSonstige.Enabled = True
        Label_EingangAusgang.Visible = True
        Label_Teilrechnungssumme.Visible = True

        ' An empty reservation number means till mode, which has no booking totals.
        If AktuelleReservierungInBearbeitung = "" Then
            'Kassenmodus
            Gesamt_Preis = 0
            Gesamt_Zahlungen = 0
            Gesamt_Preis_Selected = 0
            Label_BuchungTitel.Text = "Zahlbeleg erstellen / nachdrucken"
            Label_BuchungUnterTitel.Text = ""
            TextBox_NochOffen.Text = ""
            TextBox_NochOffen.Enabled = False
            NumericUpDown_Zahlbetrag.Value = 0
            Label_Teilrechnungssumme.Text = "Zahlungsgrund (erforderlich):"
            ' With EFSTA_Land 2, every payment button is disabled and the reason field is hidden,
            ' so in till mode the form can only reprint receipts.
            If My.Settings.EFSTA_Land = 2 Then
                'keine Barauszahlung möglich
                TextBox_Zahlungsgrund.Visible = 0
                TextBox_Zahlungsgrund.Text = ""
                Button_ZahlungBar.Enabled = False
                Button_ZahlungKreditkarte.Enabled = False
                Button_ZahlungEC.Enabled = False
                Button_ZahlungBank.Enabled = False
                Button_ZahlungAufRechnung.Enabled = False
                Button_ZahlungPlattform.Enabled = False
                Button_ZahlungSonstige.Enabled = False
                Label_BuchungTitel.Text = "Zahlbelege nachdrucken"
                Label_EingangAusgang.Visible = False
                Label_Teilrechnungssumme.Visible = False
            End If
            ' The amount was just reset to 0, so the label starts at EINGANG; the ValueChanged
            ' handler switches it for negative amounts.
            Label_EingangAusgang.Text = "EINGANG"
            Label_EingangAusgang.ForeColor = Color.Black
        Else
            'Zugehörig zu einer Buchung
            Label_BuchungTitel.Text = "Zahlung für Buchung " & AktuelleReservierungInBearbeitung & " eingeben"
            ' Example: Gesamt_Preis 300 and Gesamt_Zahlungen 120 give "bezahlt 120,00 | offen
            ' 180,00" (format depends on the current culture).
            Label_BuchungUnterTitel.Text = "gesamt: " & FormatNumber(Gesamt_Preis, 2) & " | bezahlt " & FormatNumber(Gesamt_Zahlungen, 2) & " | offen " & FormatNumber(Gesamt_Preis - Gesamt_Zahlungen, 2)
            TextBox_NochOffen.Text = FormatNumber(Gesamt_Preis - Gesamt_Zahlungen, 2)
            ' Prefills the amount with what is still owed on the selected partial invoice, or
            ' otherwise with the full open balance. With Preis 300 and paid 120: Selected 200
            ' gives 80; Selected 100 gives -20, which is not positive, so 180 is used.
            NumericUpDown_Zahlbetrag.Value = CDec(If(Gesamt_Preis_Selected - Gesamt_Zahlungen > 0, Gesamt_Preis_Selected - Gesamt_Zahlungen, Gesamt_Preis - Gesamt_Zahlungen))
            Label_Teilrechnungssumme.Text = "Summe aktuelle Teilrechnung: " & FormatNumber(Gesamt_Preis_Selected, 2)
            ' In booking mode the reservation number serves as the reference, so no free-text
            ' reason is asked for.
            TextBox_Zahlungsgrund.Visible = False
            TextBox_Zahlungsgrund.Text = ""
            Label_EingangAusgang.Visible = False

        End If
        ' The list is rebuilt from scratch on every call. Clear also removes the columns, so they
        ' are added again; BeginUpdate and EndUpdate suppress redrawing while the rows are filled.
        With ListView_GeleisteteZahlungen
            .BeginUpdate()
            .Left = 1
            .Top = 1
            .Width = Panel_rundumgeleisteteZahlungen.Width - 2
            .Height = Panel_rundumgeleisteteZahlungen.Height - 2
            .Clear()
            .Columns.Add("Beleg", 50, HorizontalAlignment.Center)
            .Columns.Add("Datum", 140, HorizontalAlignment.Left)
            .Columns.Add("Betrag", 70, HorizontalAlignment.Right)
            .Columns.Add("Zahlart", 100, HorizontalAlignment.Left)
            .Columns.Add("Referenz", 170, HorizontalAlignment.Left)
            .Columns.Add("Bearbeiter", 100, HorizontalAlignment.Left)
            .Columns.Add("Fiskal", 120, HorizontalAlignment.Left)
        End With
        ' Zahlungen is read from index 1 up to Maxzahlungen; slots with an empty Belegnummer are
        ' skipped.
        For j = 1 To Maxzahlungen
            If Zahlungen(j).Belegnummer <> "" Then
                Dim IT As ListViewItem = ListView_GeleisteteZahlungen.Items.Add(Zahlungen(j).Belegnummer)
                IT.UseItemStyleForSubItems = False
                IT.SubItems.Add(Zahlungen(j).Datum.ToLongDateString)
                IT.SubItems.Add(FormatNumber(Zahlungen(j).Betrag, 2))
                IT.SubItems.Add(Zahlungen(j).Zahlart)
                IT.SubItems.Add(Zahlungen(j).Reservierungsnummer)
                IT.SubItems.Add(Zahlungen(j).Bearbeiter)
                IT.SubItems.Add(Zahlungen(j).FiscalCodeMemo)
            End If
        Next j
        ListView_GeleisteteZahlungen.EndUpdate()

        NumericUpDown_Zahlbetrag.Focus()

        ' Rebuilding the list clears the selection, so reprinting stays disabled until an entry is
        ' clicked again.
        Button_ZahlbelegNachdrucken.Enabled = False
    End Sub

    ''' <summary>
    ''' Cash is refused in demo mode. The fiscal flag follows EFSTA_Aktiv, although
    ''' ZahlungDurchfuehren can override it.
    ''' </summary>
    Private Sub Button_ZahlungBar_Click(sender As Object, e As EventArgs) Handles Button_ZahlungBar.Click

        If DemoModus Then
            MessageBox.Show("Barzahlung ist ausschließlich mit einer aktiven Nutzungslizenz möglich!" & vbCrLf & "Wählen Sie für die Demoversion eine andere Zahlart.", "Demoversion", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ZahlungDurchfuehren("bar", My.Settings.EFSTA_Aktiv, CType(sender, Button).Tag.ToString)
    End Sub

    ''' <summary>
    ''' True when the amount is larger than the open balance Gesamt_Preis - Gesamt_Zahlungen. For
    ''' example, with 180 open, 200 is invalid and 180 is not; negative amounts are never invalid.
    ''' </summary>
    Function Zahlbetragungueltig() As Boolean
        If NumericUpDown_Zahlbetrag.Value > CDec(Gesamt_Preis - Gesamt_Zahlungen) Then Return True Else Return False
    End Function

    ''' <summary>
    ''' Zahlart is the label that is stored and printed. Fiscal asks for an EFSTA report. PayG is
    ''' the button's Tag, passed unchanged into the EFSTA payment line and into SpeichereZahlung.
    ''' </summary>
    Public Sub ZahlungDurchfuehren(Zahlart As String, Fiscal As Boolean, PayG As String)

        ' The caller's flag is overridden: it is cleared when EFSTA is inactive and forced on when
        ' EFSTA is active with EFSTA_STATE_Country "DE". So in that case platform, invoice and
        ' bank payments are reported as well.
        If My.Settings.EFSTA_Aktiv = False Then Fiscal = False
        If My.Settings.EFSTA_Aktiv Then If EFSTA_STATE_Country.ToUpper() = "DE" Then Fiscal = True

        ' The reason is checked before the cursor and panel are changed, so this exit has nothing
        ' to restore.
        If AktuelleReservierungInBearbeitung = "" Then
            If TextBox_Zahlungsgrund.Text = "" Then
                MessageBox.Show("Zahlungsgrund erforderlich!", "Zahlungsgrund erforderlich!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        Dim Zahlungsgrund As String = TextBox_Zahlungsgrund.Text

        ' From here on, each early exit must reset the cursor and re-enable Panel_Zahlungen, or
        ' the form stays locked.
        Me.Cursor = Cursors.WaitCursor
        Panel_Zahlungen.Enabled = False

        ' Zero is rejected, and amounts must lie within ±100000.
        If NumericUpDown_Zahlbetrag.Value = 0 Then

            Me.Cursor = Cursors.Default
            Panel_Zahlungen.Enabled = True
            MessageBox.Show("Betrag fehlt!", "Betrag fehlt.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If NumericUpDown_Zahlbetrag.Value > 100000 Then
            Me.Cursor = Cursors.Default
            Panel_Zahlungen.Enabled = True
            MessageBox.Show("Betrag zu hoch!", "Betrag zu hoch.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If NumericUpDown_Zahlbetrag.Value < -100000 Then
            Me.Cursor = Cursors.Default
            Panel_Zahlungen.Enabled = True
            MessageBox.Show("Betrag zu niedrig!", "Betrag zu niedrig.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' In till mode both totals are zero, so any positive amount counts as too high. That is
        ' why this check only blocks payments that belong to a booking.
        If Zahlbetragungueltig() Then
            If AktuelleReservierungInBearbeitung <> "" Then
                MessageBox.Show("Die Zahlsumme übersteigt die offene Rechnungssumme!", "Betrag zu hoch.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Cursor = Cursors.Default
                Panel_Zahlungen.Enabled = True
                Exit Sub
            End If
        End If

        Dim SecuritySchree As DialogResult

        ' Negative amounts need confirmation. Label_EingangAusgang is visible only in till mode,
        ' so a till entry gets a cash-out prompt showing the reason, and a booking gets a
        ' cancellation prompt.
        If NumericUpDown_Zahlbetrag.Value < 0 Then

            If Label_EingangAusgang.Visible Then

                SecuritySchree = MessageBox.Show("Möchten Sie wirklich einen Kassenausgang buchen für:" & vbCrLf & vbCrLf & TextBox_Zahlungsgrund.Text, "Zahlungsausgang buchen?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If SecuritySchree = DialogResult.No Then
                    Me.Cursor = Cursors.Default
                    Panel_Zahlungen.Enabled = True
                    Exit Sub
                End If

            Else

                SecuritySchree = MessageBox.Show("Möchten Sie wirklich eine negative Summe buchen (Storno)?", "Wirklich negativ?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If SecuritySchree = DialogResult.No Then
                    Me.Cursor = Cursors.Default
                    Panel_Zahlungen.Enabled = True
                    Exit Sub
                End If

            End If

        End If

        Dim BelegNummer As String
        Dim ZahlungsBetrag As Double
        Dim ZahlungsZeitpunkt As DateTime
        Dim Bemerkungstext As String

        ' The same receipt number is used in the fiscal message, the stored payment and the
        ' printed receipt.
        BelegNummer = GetNextZahlBelegNummer.ToString

        ZahlungsZeitpunkt = Now
        ZahlungsBetrag = NumericUpDown_Zahlbetrag.Value
        Bemerkungstext = ""

        ' The EFSTA result globals are cleared so that values from an earlier payment are not
        ' stored with this one when no EFSTA call is made.
        EFSTA_TRAC_ResultRC = ""
        EFSTA_TRAC_Link = ""
        EFSTA_TRAC_Code = ""
        EFSTA_TRAC_Label = ""
        EFSTA_TRAC_Warning = ""
        EFSTA_TRAC_UserMessage = ""

        ' EFSTA_Land 1: sends a single XML transaction, but only when this payment is fiscal.
        If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 1 And Fiscal = True Then

            Dim DATUMDESZAHLUNGSMODULES As String
            ' The timestamp is wrapped in single quotes because it is inserted directly as the D
            ' attribute value.
            DATUMDESZAHLUNGSMODULES = "'" & Format(ZahlungsZeitpunkt, "yyyy-MM-ddTHH:mm:ss") & "'"

            Dim TaxA As String
            ' Zero-rate tax block in which net and gross both equal the payment. Format "f"
            ' follows the current culture, so a decimal comma is replaced by a point, for example
            ' 12,50 becomes 12.50.
            TaxA = "<Tax Prc='0.00' Net='" & Replace(Format(ZahlungsBetrag, "f"), ",", ".") & "' TAmt='" & "0.00" & "' Amt='" & Replace(Format(ZahlungsBetrag, "f"), ",", ".") & "'/>"

            Dim EFSTAadresse As String = "<Tra><ESR D=" & DATUMDESZAHLUNGSMODULES & " TT='" & My.Settings.EFSTA_Kassennummer & "' TN='" & BelegNummer & "' T='" & Replace(Format(ZahlungsBetrag, "f"), ",", ".") & "'>" & "<TaxA>" & TaxA & "</TaxA>" & "</ESR></Tra>"

            ' A return value of "ERROR" stops the payment before anything is stored or printed.
            Dim EFSTARückgabe As String = SendEFSTA_V2(EFSTAadresse)
            If EFSTARückgabe = "ERROR" Then
                Me.Cursor = Cursors.Default
                Panel_Zahlungen.Enabled = True
                Exit Sub
            End If
        End If


        Dim EFSTA_D_Meldung_als_Agentur As String

        EFSTA_D_Meldung_als_Agentur = ""


        ' EFSTA_Land 2: fills the global ESR, PayA and Ctm arrays and then calls
        ' SendeZahlung_EFSTAD. This runs for every payment whenever EFSTA is active, whatever the
        ' Fiscal flag is.
        If My.Settings.EFSTA_Aktiv = True And My.Settings.EFSTA_Land = 2 Then

            ReDim EFSTA_D_ESR(1)
            EFSTA_D_ESR(1).Opr = AktuellerBenutzer
            EFSTA_D_ESR(1).OprN = Benutzer(AktuellerBenutzer).Name
            ' The transaction total is zero because the two payment lines below cancel each other
            ' out.
            EFSTA_D_ESR(1).T = 0.00
            EFSTA_D_ESR(1).TP = AktuelleReservierungInBearbeitung
            EFSTA_D_ESR(1).DT = "ZAHLBELEG"
            EFSTA_D_ESR(1).DN = BelegNummer


            ReDim EFSTA_D_PayA(Maxzahlungen)
            EFSTA_D_PayA(1).Dsc = "Offen"
            EFSTA_D_PayA(1).Amt = ZahlungsBetrag * -1
            EFSTA_D_PayA(1).PayG = "8"
            EFSTA_D_PayA(1).UID = ""
            EFSTA_D_PayA(2).Dsc = Zahlart
            EFSTA_D_PayA(2).Amt = ZahlungsBetrag
            EFSTA_D_PayA(2).PayG = PayG
            EFSTA_D_PayA(2).UID = BelegNummer
            ReDim EFSTA_D_Ctm(1)
            SendeZahlung_EFSTAD()
            ' The result is read from EFSTA_D_TRA(1) after the send call.
            EFSTA_TRAC_Code = EFSTA_D_TRA(1).Code
            EFSTA_D_Meldung_als_Agentur = "Kassen-ID: " & My.Settings.EFSTAD_KassennummerTL & "/" & My.Settings.EFSTAD_KassennummerTT & vbCrLf
            ' Starts with the till IDs and adds up to ten non-empty label/value pairs from the
            ' response; this text is stored and printed with the receipt.
            For Labelposition = 1 To 10
                If EFSTA_D_TRA(1).Tag_Label(Labelposition) <> "" Then EFSTA_D_Meldung_als_Agentur &= EFSTA_D_TRA(1).Tag_Label(Labelposition) & " " & EFSTA_D_TRA(1).Tag_Value(Labelposition) & vbCrLf
            Next Labelposition

        End If

        ' In till mode the reason is stored as the reference, otherwise the reservation number is.
        ' LadeZahlungen then reloads the array for the matching scope.
        If AktuelleReservierungInBearbeitung = "" Then
            SpeichereZahlung(TextBox_Zahlungsgrund.Text, ZahlungsZeitpunkt, ZahlungsBetrag, Zahlart, Benutzer(AktuellerBenutzer).Name, EFSTA_TRAC_Code, EFSTA_TRAC_Label, BelegNummer.ToString, PayG, EFSTA_D_Meldung_als_Agentur)
            LadeZahlungen("", 0) 'Datenbereich aktualisieren
        Else
            SpeichereZahlung(AktuelleReservierungInBearbeitung, ZahlungsZeitpunkt, ZahlungsBetrag, Zahlart, Benutzer(AktuellerBenutzer).Name, EFSTA_TRAC_Code, EFSTA_TRAC_Label, BelegNummer.ToString, PayG, EFSTA_D_Meldung_als_Agentur)
            LadeZahlungen(AktuelleReservierungInBearbeitung, 0) 'Datenbereich aktualisieren

        End If


        ' Rebuilds the list, which also resets the prefilled amount and the reason field.
        ZeigeGeleisteteZahlungenListview()

        'Barbeleg drucken
        If My.Settings.EFSTA_Land < 2 Then

            If AktuelleReservierungInBearbeitung <> "" Then
                If Zahlbelegdrucken Then DruckeBarbeleg(BelegNummer, "Zahlungsreferenz: " & AktuelleReservierungInBearbeitung, ZahlungsZeitpunkt, Zahlart, ZahlungsBetrag, EFSTA_TRAC_Code, EFSTA_TRAC_Label, Frm_PDFViewer.Panel_RundUmPDF, "")
            Else
                If Zahlbelegdrucken Then DruckeBarbeleg(BelegNummer, Zahlungsgrund, ZahlungsZeitpunkt, Zahlart, ZahlungsBetrag, EFSTA_TRAC_Code, EFSTA_TRAC_Label, Frm_PDFViewer.Panel_RundUmPDF, "")
            End If
        Else
            If Zahlbelegdrucken Then DruckeBarbeleg(BelegNummer, "Zahlungsreferenz: " & AktuelleReservierungInBearbeitung, ZahlungsZeitpunkt, Zahlart, ZahlungsBetrag, EFSTA_TRAC_Code, "", Frm_PDFViewer.Panel_RundUmPDF, EFSTA_D_Meldung_als_Agentur)
        End If


        ' Rounding to cents keeps small floating-point leftovers from stopping the form from
        ' closing once a booking is fully paid.
        If Math.Round(Gesamt_Preis - Gesamt_Zahlungen, 2) = 0 And AktuelleReservierungInBearbeitung <> "" Then Me.Close()


        TextBox_Zahlungsgrund.Text = ""

        Me.Cursor = Cursors.Default
        Panel_Zahlungen.Enabled = True


    End Sub

    Private Sub Button_ZahlungKreditkarte_Click(sender As Object, e As EventArgs) Handles Button_ZahlungKreditkarte.Click
        ZahlungDurchfuehren("Kreditkarte", My.Settings.EFSTA_Aktiv, CType(sender, Button).Tag.ToString)
    End Sub

    Private Sub Button_ZahlungEC_Click(sender As Object, e As EventArgs) Handles Button_ZahlungEC.Click
        ZahlungDurchfuehren("EC-Karte", My.Settings.EFSTA_Aktiv, CType(sender, Button).Tag.ToString)
    End Sub

    Private Sub Button_ZahlungPlattform_Click(sender As Object, e As EventArgs) Handles Button_ZahlungPlattform.Click
        ' Passes False as the fiscal flag, but the "DE" override in ZahlungDurchfuehren can still
        ' turn fiscal reporting on.
        ZahlungDurchfuehren("Buchungsplattform", False, CType(sender, Button).Tag.ToString)
    End Sub

    Private Sub Button_ZahlungAufRechnung_Click(sender As Object, e As EventArgs) Handles Button_ZahlungAufRechnung.Click
        ZahlungDurchfuehren("Auf Rechnung", False, CType(sender, Button).Tag.ToString)
    End Sub

    Private Sub Button_ZahlungSonstige_Click(sender As Object, e As EventArgs) Handles Button_ZahlungSonstige.Click
        ' The custom type needs a label, because the label is stored as Zahlart; this is checked
        ' before the demo check.
        If Trim(TextBox_SonstigeZahlartBezeichnung.Text) = "" Then
            MessageBox.Show("Bitte geben Sie eine Bezeichnung für diese Zahlart an!", "Bezeichnung fehlt", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If DemoModus Then
            MessageBox.Show("Diese Funktion ist ausschließlich mit einer aktiven Nutzungslizenz möglich!", "Demoversion", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ZahlungDurchfuehren(TextBox_SonstigeZahlartBezeichnung.Text, False, CType(sender, Button).Tag.ToString)

    End Sub

    ''' <summary>
    ''' Reprinting is enabled only while an entry is selected.
    ''' </summary>
    Private Sub ListView_GeleisteteZahlungen_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView_GeleisteteZahlungen.MouseClick
        If ListView_GeleisteteZahlungen.SelectedItems.Count = 0 Then Exit Sub
        Button_ZahlbelegNachdrucken.Enabled = True
    End Sub

    Private Sub Button_ZahlbelegNachdrucken_Click(sender As Object, e As EventArgs) Handles Button_ZahlbelegNachdrucken.Click

        If ListView_GeleisteteZahlungen.SelectedItems.Count = 0 Then Exit Sub

        If Trim(ListView_GeleisteteZahlungen.SelectedItems(0).SubItems(0).Text) = "" Then Exit Sub

        ' The list position is mapped to the 1-based array index by adding one.
        Dim EintragNummer As Integer = ListView_GeleisteteZahlungen.SelectedItems(0).Index + 1
        Dim BelegLabel As String = Zahlungen(EintragNummer).FiscalCodeLabel
        ' If the payment has a settlement date, the label shows its first ten characters instead
        ' of the fiscal label.
        If Zahlungen(EintragNummer).bezahltam <> "" Then BelegLabel = "Zahlung verbucht am " & Strings.Left(Zahlungen(EintragNummer).bezahltam, 10)

        DruckeBarbeleg(Zahlungen(EintragNummer).Belegnummer, Zahlungen(EintragNummer).Reservierungsnummer, Zahlungen(EintragNummer).Datum, Zahlungen(EintragNummer).Zahlart, Zahlungen(EintragNummer).Betrag, Zahlungen(EintragNummer).FiscalCodeMemo, BelegLabel, Frm_PDFViewer.Panel_RundUmPDF, Zahlungen(EintragNummer).FiscalCodeLabelDMemo)
    End Sub


    ''' <summary>
    ''' A double-click reprints straight away, using the same checks as the button.
    ''' </summary>
    Private Sub ListView_GeleisteteZahlungen_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView_GeleisteteZahlungen.MouseDoubleClick

        Button_ZahlbelegNachdrucken_Click(sender, e)

    End Sub

    Private Sub TextBox_SonstigeZahlartBezeichnung_TextChanged(sender As Object, e As EventArgs) Handles TextBox_SonstigeZahlartBezeichnung.TextChanged

    End Sub

    ''' <summary>
    ''' The custom label is saved to My.Settings when the field loses focus, and Load reads it back
    ''' next time.
    ''' </summary>
    Private Sub TextBox_SonstigeZahlartBezeichnung_LostFocus(sender As Object, e As EventArgs) Handles TextBox_SonstigeZahlartBezeichnung.LostFocus
        'Hier Bezeichnung speichern
        My.Settings.SonstigeZahlung = TextBox_SonstigeZahlartBezeichnung.Text
    End Sub


    Private Sub Button_ZahlungBank_Click(sender As Object, e As EventArgs) Handles Button_ZahlungBank.Click
        ZahlungDurchfuehren("Banküberweisung", False, CType(sender, Button).Tag.ToString)
    End Sub

    Private Sub ListView_GeleisteteZahlungen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_GeleisteteZahlungen.SelectedIndexChanged

    End Sub

    Private Sub Label_Teilrechnungssumme_Click(sender As Object, e As EventArgs) Handles Label_Teilrechnungssumme.Click

    End Sub

    Private Sub TextBox_NochOffen_TextChanged(sender As Object, e As EventArgs) Handles TextBox_NochOffen.TextChanged

    End Sub

    ''' <summary>
    ''' Negative amounts are shown in red as AUSGANG (cash out), all others in black as EINGANG
    ''' (cash in).
    ''' </summary>
    Private Sub NumericUpDown_Zahlbetrag_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_Zahlbetrag.ValueChanged

        If NumericUpDown_Zahlbetrag.Value < 0 Then
            Label_EingangAusgang.Text = "AUSGANG"
            Label_EingangAusgang.ForeColor = Color.Red
        Else
            Label_EingangAusgang.Text = "EINGANG"
            Label_EingangAusgang.ForeColor = Color.Black
        End If

    End Sub

    Private Sub TextBox_Zahlungsgrund_TextChanged(sender As Object, e As EventArgs) Handles TextBox_Zahlungsgrund.TextChanged

    End Sub
End Class
