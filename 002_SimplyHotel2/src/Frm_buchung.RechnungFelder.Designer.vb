Partial Class Frm_buchung
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_RundUmVPEDokument As System.Windows.Forms.Panel
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button_Prozenthinzufuegen As System.Windows.Forms.Button
    Friend WithEvents Label_Ueberbelegung As System.Windows.Forms.Label
    Friend WithEvents TextBox_Balkentext As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Gruppenreservierungsnummer As System.Windows.Forms.TextBox
    Friend WithEvents Label_hinterPositionen As System.Windows.Forms.Label
    Friend WithEvents Button_PositionDown As System.Windows.Forms.Button
    Friend WithEvents Button_PositionUp As System.Windows.Forms.Button
    Friend WithEvents Button_LeistungenSucheResetGruppe As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button_RechnungErstellen As System.Windows.Forms.Button
    Friend WithEvents ComboBox_Ausgabe As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Rechnungsnachdruck As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Panel_Rabatt As System.Windows.Forms.Panel
    Friend WithEvents Panel_RechnungErstellen As System.Windows.Forms.Panel
    Friend WithEvents Button_DepositFreigeben As System.Windows.Forms.Button
    Friend WithEvents Button_PositionTeilen As System.Windows.Forms.Button
    Friend WithEvents Panel_PreisPro As System.Windows.Forms.Panel
    Friend WithEvents Label_PreisGiltFuer As System.Windows.Forms.Label
    Friend WithEvents Button_Listeaktualisieren As System.Windows.Forms.Button
    Friend WithEvents Button_Zahlungeingeben As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown_Preis As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_DepositBetrag As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1_LeistungenPreis As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown_Rabatt As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton_Prozent As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_fix As System.Windows.Forms.RadioButton
    Friend WithEvents Panel_Deposit As System.Windows.Forms.Panel
    Friend WithEvents Button_RechnungsAdresseLoeschen As System.Windows.Forms.Button
    Friend WithEvents Button_ButtonTextLoeschen As System.Windows.Forms.Button
    Friend WithEvents Button_BuchungAbbrechen As System.Windows.Forms.Button
    Friend WithEvents Button_RechnungNachdrucken As System.Windows.Forms.Button
    Friend WithEvents Button_NachdruckBeenden As System.Windows.Forms.Button
    Friend WithEvents Label_KeineLeistungenVorhanden As System.Windows.Forms.Label
    Friend WithEvents CheckBox_automatischzurmitte As System.Windows.Forms.CheckBox
    Friend WithEvents Label_KeineZimmerFuerGruppe As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar_GruppenBuchung As System.Windows.Forms.ProgressBar
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label_GruppeZimmer As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label_GruppenPersonen As System.Windows.Forms.Label
    Friend WithEvents Button_Status_Bestaetigt As System.Windows.Forms.Button
    Friend WithEvents Button_Status_Checkin As System.Windows.Forms.Button
    Friend WithEvents Button_GruppenlisteErstellen As System.Windows.Forms.Button

    Friend WithEvents ComboBox_Marketingcode As System.Windows.Forms.ComboBox
    Friend WithEvents ContextMenuStrip_Marketingcodes As System.Windows.Forms.ContextMenuStrip
End Class
