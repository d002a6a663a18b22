' Declares one part of a partial Windows Forms class: its panels, buttons, labels, text boxes,
' combo boxes, check boxes, month calendars, list view and menu items as Friend WithEvents fields,
' and one private Boolean flag, under the designer-generated attribute.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_buchung
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets methods in any part of this partial class bind to its control's
    ''' events with a Handles clause, and assigning a new control to the field moves those bindings
    ''' to the new instance.
    ''' </summary>
    Friend WithEvents Panel_EinstellungenTitel As Panel
    Friend WithEvents Button_Rechnungsvorschau As Button
    Friend WithEvents Button_GruppenBuchung As Button
    Friend WithEvents Button_Leistungen As Button
    Friend WithEvents Button_Grunddaten As Button
    Friend WithEvents Label_BuchungTitel As Label
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents Label_Titel1 As Label
    Friend WithEvents Label_BuchungUnterTitel As Label
    Friend WithEvents Panel_RundUmBuchungsPositionen As Panel
    ''' <summary>
    ''' Friend access makes these controls reachable from any code in the same assembly, not only
    ''' from code inside this form.
    ''' </summary>
    Friend WithEvents ListView_Buchungspositionen As ListView
    Friend WithEvents Panel_Grunddaten As Panel
    Friend WithEvents Panel_Zusammenfassung As Panel
    Friend WithEvents Label_Buchungsinformationen As Label
    Friend WithEvents Panel_Leistungen As Panel
    Friend WithEvents Panel_Sonstiges As Panel
    Friend WithEvents Panel_Rechnungsvorschau As Panel
    Friend WithEvents Label124 As Label
    Friend WithEvents ComboBox_Buchungsstatus As ComboBox
    Friend WithEvents Button_Speichern As Button
    Friend WithEvents ComboBox_Zimmernummer As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label_bis As Label
    Friend WithEvents Label_von As Label
    Friend WithEvents MonthCalendarBis As MonthCalendar
    Friend WithEvents MonthCalendarVon As MonthCalendar
    Friend WithEvents CheckBox_Zimmerfix As CheckBox
    Friend WithEvents Button_GastAdressSuche As Button
    Friend WithEvents TextBox_Gastadresse As TextBox
    Friend WithEvents Button_Gastauswaehlen As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBox_GastAdressfeld As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents ComboBox_Zimmerpreisgestaltung As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Panel_Zimmerpreisgestaltung As Panel
    Friend WithEvents CheckBox_earlyCheckin As CheckBox
    Friend WithEvents CheckBox_barrierefrei As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents CheckBox_keineOrtstaxe As CheckBox
    Friend WithEvents TextBox_IndividuelleInformationen As TextBox
    Friend WithEvents Button_RechnungsAdressSuche As Button
    Friend WithEvents TextBox_Rechnungsadresse As TextBox
    Friend WithEvents Button_RechnungsadresseAuswaehlen As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox_RechnungsAdressfeld As TextBox
    ''' <summary>
    ''' The menu items are declared WithEvents like the controls above, so their Click events can be
    ''' bound with Handles clauses in the same way.
    ''' </summary>
    Friend WithEvents MarketingcodeHinzufügenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MarketingcodeLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label18 As Label
    Friend WithEvents ComboBox_Verpflegung As ComboBox

    ''' <summary>
    ''' This field starts as False for every new form instance and keeps that value until code
    ''' assigns it; unlike the fields above, it holds no control and raises no events.
    ''' </summary>
    Private BuchungBereitsGeladen As Boolean
End Class
