' Declares the controls of a Windows Forms window for reports. Buttons and panels choose a report
' area, check boxes and radio buttons pick report contents, and calendars, a date picker and combo
' boxes set the period. List views, a progress bar and a chart show results. The OleDb import lets
' OLE DB types be named without their namespace in this class.
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Frm_Berichte
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is a Friend WithEvents field, so code anywhere in the assembly can reach it.
    ''' Any method with a Handles clause naming the field is attached to whatever instance the field
    ''' holds. Assigning a new control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Panel_BerichteTitel As Panel
    Friend WithEvents Button_Statistiken As Button
    Friend WithEvents Button_Housekeeping As Button
    Friend WithEvents Button_Tourismusstatistik As Button
    Friend WithEvents Button_Berichte As Button
    Friend WithEvents Label_BerichtsTitel As Label
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents Label_Titel1 As Label
    Friend WithEvents Label_BerichtsUnterTitel As Label
    Friend WithEvents Panel_Berichtsvorschau As Panel
    Friend WithEvents ComboBox_Ausgabe As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_BerichtAusgeben As Button
    Friend WithEvents Panel_RundUmBericht As Panel
    Friend WithEvents Panel_Berichte As Panel
    Friend WithEvents PictureBox17 As PictureBox
    Friend WithEvents Label109 As Label
    Friend WithEvents Panel_Tourismus As Panel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel_Housekeeping As Panel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel_Statistiken As Panel
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Button_ZBerichtArchiv As Button
    ''' <summary>
    ''' A MonthCalendar exposes its chosen dates through SelectionRange. That range can span several
    ''' days, so a report period can be taken from its start and end.
    ''' </summary>
    Friend WithEvents MonthCalendar_Bericht As MonthCalendar
    Friend WithEvents Panel_ZBerichtArchiv As Panel
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Button_ZBericht As Button
    Friend WithEvents Label22 As Label
    Friend WithEvents Panel_RundUmZBericht As Panel
    Friend WithEvents ListView_ZBerichte As ListView
    Friend WithEvents Button_XBericht As Button
    Friend WithEvents Button_TMJBerichtErstellen As Button
    Friend WithEvents Label_Berichtszeitraum As Label
    Friend WithEvents Label27 As Label
    ''' <summary>
    ''' Windows Forms lets at most one radio button be checked among those that share a parent
    ''' container. A choice between the three B options therefore needs them placed in the same
    ''' container.
    ''' </summary>
    Friend WithEvents RadioButton_B3 As RadioButton
    Friend WithEvents RadioButton_B2 As RadioButton
    Friend WithEvents RadioButton_B1 As RadioButton
    Friend WithEvents CheckBox_B_Zahlungseingaenge As CheckBox
    Friend WithEvents CheckBox_B_Mitarbeiterumsaetze As CheckBox
    Friend WithEvents CheckBox_B_Stornouebersicht As CheckBox
    Friend WithEvents CheckBox_B_Umsatzbericht As CheckBox
    ''' <summary>
    ''' ProgressBar values must stay between its Minimum and Maximum. Setting Value outside that
    ''' range throws an ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents CheckBox_B_Rechnungsdetails As CheckBox
    Friend WithEvents CheckBox_B_Artikeldetails As CheckBox
    Friend WithEvents CheckBox_B_Fiskaldaten As CheckBox
    Friend WithEvents Label_Hinweis As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents MonthCalendar_Housekeeping As MonthCalendar
    Friend WithEvents Button_HC_Bericht As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents CheckBox_HC_Reinigungsstatus As CheckBox
    Friend WithEvents CheckBox_HC_BleiberHeute As CheckBox
    Friend WithEvents CheckBox_HC_AbreisenHeute As CheckBox
    Friend WithEvents CheckBox_HC_AnreisenHeute As CheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CheckBox_Personenanzahl As CheckBox
    Friend WithEvents DateTimePicker_TS As DateTimePicker
    Friend WithEvents Label_TS_Monat As Label
    Friend WithEvents Button_TS_vorigerMonat As Button
    Friend WithEvents Button_TS_aktuellerMonat As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBox_TS_Art As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents TextBox_TSGemeinde As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents Label_TS_Land As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Button_TS_Erstellen As Button
    Friend WithEvents TextBox_TS_Adresse As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lbl_UmsatzstatistikUnterTitel As Label
    Friend WithEvents lbl_jahre As Label
    ''' <summary>
    ''' While nothing is selected, a ComboBox reports SelectedIndex as -1 and SelectedItem as
    ''' Nothing. Code reading the year count or end year has to handle that case.
    ''' </summary>
    Friend WithEvents ComboBox_FUE_AnzahlJahre As ComboBox
    Friend WithEvents lbl_bisjahr As Label
    Friend WithEvents ComboBox_FUE_Jahr As ComboBox
    Friend WithEvents Panel_UmUmsatzstatistiklistview As Panel
    Friend WithEvents ListView_Hotelauslastung As ListView
    ''' <summary>
    ''' The chart type comes from System.Windows.Forms.DataVisualization.Charting, so that assembly
    ''' must be referenced for the form to build.
    ''' </summary>
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents BTN_ChartsAktualisieren As Button
    Friend WithEvents Label_Statistik As Label
    Friend WithEvents CheckBox_B_Marketingcodes As CheckBox
    Friend WithEvents Label14 As Label
    Friend WithEvents CheckBox_Geburtstagsliste As CheckBox

#Region "Declarations"
    ''' <summary>
    ''' Declared with empty parentheses and no bounds, this array is Nothing until an array is
    ''' assigned or ReDim runs. Reading Auslastung.Length before then throws a
    ''' NullReferenceException. Being Public, it can also be replaced from outside the form.
    ''' </summary>
    Public Auslastung() As Double
    ''' <summary>
    ''' Dim at class level makes this field Private to the form. It stays Nothing until code assigns
    ''' a title.
    ''' </summary>
    Dim Dokumenttitel As String
#End Region
End Class
