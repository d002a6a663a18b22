' Prepares the booking edit form when it loads, using booking data already held in shared
' variables. It sets the status buttons from the Buchungsbalken entries, fills the meal-plan list,
' resets the totals and the guest array, and sizes the form and centres it over the main form. It
' then locks or unlocks the editing controls according to the status of ReservierungenDetails(1).
' Only after the marketing codes are loaded does ZeigeBuchungImFormular fill in the booking.
Imports System.Runtime.InteropServices.ComTypes


Partial Public Class Frm_buchung
    Inherits System.Windows.Forms.Form


    Private Sub Frm_buchung_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Button_Status_Checkin.BackColor = Buchungsbalken(3).Farbe
        Button_Status_Checkin.Text = Buchungsbalken(3).Bezeichnung

        Button_Status_Bestaetigt.BackColor = Buchungsbalken(5).Farbe
        Button_Status_Bestaetigt.Text = Buchungsbalken(5).Bezeichnung


        ' Clearing first avoids duplicate entries; the loop reads indices 0 to 9, so
        ' Verpflegungsarten needs at least ten elements.
        ComboBox_Verpflegung.Items.Clear()
        For i As Integer = 0 To 9
            ComboBox_Verpflegung.Items.Add(Verpflegungsarten(i))
        Next

        ' ReDim without Preserve drops any previous guest data and leaves three empty elements, 0
        ' to 2.
        ReDim AktuellerGast(2)

        Gesamt_Preis = 0.0
        Gesamt_Zahlungen = 0.0

        Me.Width = 1280
        Me.Height = 800

        ' Offsets by half the width difference, e.g. main Left 100, Width 1600: 100 + 800 - 640 =
        ' 260.
        Me.Left = Frm_Hauptform.Left + CInt((Frm_Hauptform.Width / 2) - (Me.Width / 2))
        Me.Top = Frm_Hauptform.Top + CInt((Frm_Hauptform.Height / 2) - (Me.Height / 2))

        Me.Text = "Simply Hotel 2 - ©" & Year(Now()).ToString() & " torlevia.at Software OG [" & VariableProduktVersion & "] - Buchung bearbeiten"

        Panel_Grunddaten.Visible = True

        Label_BuchungTitel.Text = "Buchung " & ReservierungenDetails(1).reservierungsnummer


        ' Set before ZeigeBuchungImFormular runs at the end of this method.
        BuchungBereitsGeladen = False

        '-----   Leistungen   -----------------------------------------------------------

        ListView_Buchungspositionen.Visible = False
        Textbox_Positionsbezeichnung.Enabled = False
        NumericUpDown_Preis.Enabled = False
        NumericUpDown_Menge.Enabled = False

        Label_KeineLeistungenVorhanden.Visible = False

        '-------------------------------------------------------------------------------

        CheckBox_automatischzurmitte.Checked = My.Settings.AutomatischZurMitte

        ' Each control is set explicitly in both branches, so the outcome never depends on its
        ' earlier Enabled state.
        If ReservierungenDetails(1).status = 5 Then

            MonthCalendarVon.Enabled = False
            MonthCalendarBis.Enabled = False

            ComboBox_Zimmerpreisgestaltung.Enabled = False

            NumericUpDown_Erwachsene.Enabled = False
            NumericUpDown_Kinder.Enabled = False

            Button_Zahlungeingeben.Enabled = False
            Button_Prozenthinzufuegen.Enabled = False

            Button_Leistungen.Enabled = False

            ListView_Zimmerpreisgestaltung.Enabled = False

        Else
            MonthCalendarVon.Enabled = True
            MonthCalendarBis.Enabled = True

            ComboBox_Zimmerpreisgestaltung.Enabled = True

            NumericUpDown_Erwachsene.Enabled = True
            NumericUpDown_Kinder.Enabled = True

            Button_Zahlungeingeben.Enabled = True
            Button_Prozenthinzufuegen.Enabled = True

            Button_Leistungen.Enabled = True

            ListView_Zimmerpreisgestaltung.Enabled = True

        End If

        '------------------------------------------------------------------

        LadeMarketingCodes()
        ' Codes are loaded before the combo is filled, and both happen before the booking is
        ' displayed.
        BefuelleComboMitMarketingCodes()

        ZeigeBuchungImFormular()

    End Sub

End Class
