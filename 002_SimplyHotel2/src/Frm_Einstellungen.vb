' Declares the controls and dialogs of a settings window as fields of a partial Form class, plus
' two public state fields. Every control field is Friend WithEvents. A handler anywhere in the
' class that names one of them in a Handles clause is attached when the field is assigned and
' detached when the field is replaced. Any event a control raises after its field is assigned
' already reaches those handlers. The imports bring in OLE DB data access, the zip compression
' namespace, and the Shared members of Frm_Hauptmenue so they can be used without qualification.
' Partial lets the layout declarations and the behaviour code share one class across separate
' files.
Imports System.Data.OleDb
Imports Simply_Hotel_2.Frm_Hauptmenue
Imports System.IO.Compression
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not controls so they can be released together when the form is
    ''' disposed. Like any reference field, it is Nothing until the setup code creates it, so
    ''' disposal code has to tolerate Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend scope lets any code in the same assembly that holds an instance of this form reach
    ''' these controls directly, not only code inside the class.
    ''' </summary>
    Friend WithEvents Panel_EinstellungenTitel As Panel
    Friend WithEvents Label_Titel3 As Label
    Friend WithEvents Label_Titel2 As Label
    Friend WithEvents Label_Titel1 As Label
    Friend WithEvents Label_EinstellungenTitel As Label
    ''' <summary>
    ''' Ten buttons are declared together here. A single handler may list several of them in its
    ''' Handles clause and tell them apart by the sender argument, so shared logic need not be
    ''' duplicated per button.
    ''' </summary>
    Friend WithEvents Button_EinstellungenSonstiges As Button
    Friend WithEvents Button_EinstellungenLeistungen As Button
    Friend WithEvents Button_EinstellungenSystem As Button
    Friend WithEvents Button_EinstellungenFormulare As Button
    Friend WithEvents Button_EinstellungenZimmer As Button
    Friend WithEvents Button_EinstellungenKategorien As Button
    Friend WithEvents Button_EinstellungenGrunddaten As Button
    Friend WithEvents Button_EinstellungenChannelManager As Button
    Friend WithEvents Button_EinstellungenFiskal As Button
    Friend WithEvents Button_EinstellungenWebBuchung As Button
    Friend WithEvents Label_EinstellungenUnterTitel As Label
    ''' <summary>
    ''' Panel fields are containers: hiding a panel also hides every control inside it. Switching
    ''' the Visible state of a few panels can therefore show or hide whole groups of settings at
    ''' once.
    ''' </summary>
    Friend WithEvents Panel_Grunddaten As Panel
    Friend WithEvents Panel_Kategorien As Panel
    Friend WithEvents Panel_Datenpfad As Panel
    ''' <summary>
    ''' Numbered labels carry no meaning in their names, so the number is the only way to tell them
    ''' apart. Renaming one means updating every Handles clause and every reference that uses the
    ''' old name.
    ''' </summary>
    Friend WithEvents Label85 As Label
    Friend WithEvents btn_NetzwerkpfadAendern As Button
    ''' <summary>
    ''' The control does no validation of its own. Its Text may be empty or may name a folder that
    ''' does not exist, and code reading it has to allow for both.
    ''' </summary>
    Friend WithEvents TextBox_NetzwerkPfad As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Panel_Restaurantschnittstelle As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Button_RestaurantKassenPfadAendern As Button
    Friend WithEvents TextBox_RestaurantKassenPfad As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Panel_Lizenzierung As Panel
    Friend WithEvents Lbl_SN_Titel As Label
    Friend WithEvents btn_Lizenzverlaengern As Button
    Friend WithEvents lbl_SNVersionsnummer As Label
    Friend WithEvents Label192 As Label
    Friend WithEvents lbl_SNGueltigkeitsdauer As Label
    Friend WithEvents Label190 As Label
    Friend WithEvents lbl_SNSN As Label
    Friend WithEvents Label143 As Label
    Friend WithEvents btn_LizenzAktivieren As Button
    Friend WithEvents btn_Demoverwenden As Button
    Friend WithEvents lbl_DongleNummer As Label
    ''' <summary>
    ''' Three separate TextBox fields, declared here from part 3 down to part 1. Nothing in these
    ''' declarations ties their Text values together, so any combined value is built by code that
    ''' reads all three.
    ''' </summary>
    Friend WithEvents TextBox_SNTeil3 As TextBox
    Friend WithEvents TextBox_SNTeil2 As TextBox
    Friend WithEvents TextBox_SNTeil1 As TextBox
    Friend WithEvents Label183 As Label
    Friend WithEvents Panel_BenutzerUndRechte As Panel
    Friend WithEvents Label30 As Label
    Friend WithEvents Panel_FunktionX As Panel
    Friend WithEvents Label22 As Label
    ''' <summary>
    ''' A ComboBox stores its items as Object values. SelectedIndex is -1 while nothing is chosen,
    ''' and SelectedItem is then Nothing, so reads before a selection need a guard.
    ''' </summary>
    Friend WithEvents ComboBox_KatPreiseGeltenPro As ComboBox
    Friend WithEvents Textbox_Kategorienbezeichnung As TextBox
    Friend WithEvents Btn_Kategoriespeichern As Button
    Friend WithEvents Label29 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Panel_rundumBenutzer As Panel
    ''' <summary>
    ''' SelectedItems on a ListView is empty when no row is selected. SubItems index 0 is the item's
    ''' own text, so extra columns start at index 1.
    ''' </summary>
    Friend WithEvents ListView_Benutzer As ListView
    Friend WithEvents Label35 As Label
    ''' <summary>
    ''' A CheckBox raises CheckedChanged whenever Checked changes, including when code sets it.
    ''' Filling these boxes from stored values therefore runs the same handlers as a user click,
    ''' which is what the loading flag at the end of the class exists to tell apart.
    ''' </summary>
    Friend WithEvents CheckBox_AnmeldungErforderlich As CheckBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Panel_KategorienListe As Panel
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Panel_RundUmKategorienListeListbox As Panel
    Friend WithEvents ListView_Kategorienliste As ListView
    Friend WithEvents Panel_KategorienPreise As Panel
    Friend WithEvents Panel_RundUmKategorienPreise As Panel
    Friend WithEvents ListView_Saisonpreise As ListView
    Friend WithEvents Button_NeueSaison As Button
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents Label_SaisonPreistitel As Label
    Friend WithEvents Label_SaisonPreiseSubtitel As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Button_Saisonspeichern As Button
    Friend WithEvents Label38 As Label
    ''' <summary>
    ''' Each MonthCalendar exposes SelectionStart and SelectionEnd. The two calendars are
    ''' independent, so the controls themselves do not keep the start date at or before the end
    ''' date.
    ''' </summary>
    Friend WithEvents MonthCalendarSaisonBis As MonthCalendar
    Friend WithEvents MonthCalendarSaisonVon As MonthCalendar
    ''' <summary>
    ''' Prices are entered as text. If parsed with the current culture, the decimal separator
    ''' follows the machine's regional settings; for example, "12,50" reads as 12.5 under a German
    ''' culture.
    ''' </summary>
    Friend WithEvents TextBox_SaisonPreis As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents Button_SaisonLoeschen As Button
    Friend WithEvents Textbox_KategorieGrundpreis As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents TextBox_SaisonBezeichnung As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Panel_Zimmer As Panel
    Friend WithEvents Panel_ZimmerUnterPanel As Panel
    Friend WithEvents TextBox_AusstattungLokal As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents Panel_RundUmZimmer As Panel
    Friend WithEvents ListView_Zimmerliste As ListView
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents ComboBox_ZimmerPreiseGeltenPro As ComboBox
    Friend WithEvents Label48 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents TextBox_ZimmerBezeichnung As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Button_ZimmerSpeichern As Button
    Friend WithEvents ComboBox_ZimmerKategorie As ComboBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Button_ZimmerLoeschen As Button
    Friend WithEvents Label58 As Label
    Friend WithEvents TextBox_Zimmer_Grundpreis As TextBox
    ''' <summary>
    ''' Panel used as a colour swatch. Its BackColor is the only state it carries, so reading the
    ''' chosen colour means reading BackColor.
    ''' </summary>
    Friend WithEvents Panel_ZimmerFarbmarkierung As Panel
    Friend WithEvents Label57 As Label
    Friend WithEvents CheckBox_ZimmerIstLabel As CheckBox
    Friend WithEvents Label_ZimmernummerEintrag As Label
    Friend WithEvents TextBox_ZimmerBetten As TextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents CheckBox_ZimmerIstBlindzimmer As CheckBox
    Friend WithEvents CheckBox_ZimmerOnlineFreigeben As CheckBox
    ''' <summary>
    ''' Six swatch panels numbered 1 to 6, declared here from 6 down to 1. Each can have its own
    ''' Click handler, or one handler can list all six and read the BackColor of the sender.
    ''' </summary>
    Friend WithEvents Panel_ZimmerFarbe6 As Panel
    Friend WithEvents Panel_ZimmerFarbe5 As Panel
    Friend WithEvents Panel_ZimmerFarbe4 As Panel
    Friend WithEvents Panel_ZimmerFarbe3 As Panel
    Friend WithEvents Panel_ZimmerFarbe2 As Panel
    Friend WithEvents Panel_ZimmerFarbe1 As Panel
    Friend WithEvents Label_ZimmerInformationTitel As Label
    Friend WithEvents TextBox_BenutzerPasswort As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents ComboBox_BenutzerRechte As ComboBox
    Friend WithEvents TextBox_Benutzername As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Button_BenutzerNeu As Button
    Friend WithEvents Button_BenutzerLoeschen As Button
    Friend WithEvents Button_BenutzerSpeichern As Button
    Friend WithEvents CheckBox_KurtaxeNull As CheckBox
    Friend WithEvents TextBox_KurtaxePreis As TextBox
    Friend WithEvents Label67 As Label
    Friend WithEvents CheckBox_Kurtaxeautomatisch As CheckBox
    Friend WithEvents Panel_Formular As Panel
    Friend WithEvents PictureBox14 As PictureBox
    Friend WithEvents Btn_RL_PDFVorschau As Button
    Friend WithEvents Panel_Formular5 As Panel
    Friend WithEvents textbox_RL_Fusszeile1 As TextBox
    Friend WithEvents Label165 As Label
    Friend WithEvents Label163 As Label
    Friend WithEvents textbox_RL_Fusszeile3 As TextBox
    Friend WithEvents textbox_RL_Fusszeile2 As TextBox
    Friend WithEvents CheckBox_RL_NureinElementInFusszeile As CheckBox
    Friend WithEvents Panel_Formular1 As Panel
    Friend WithEvents Checkbox_RLLogoOberhalb As CheckBox
    Friend WithEvents Textbox_RLEigeneBreite As TextBox
    Friend WithEvents Checkbox_RLEigeneBreite As CheckBox
    Friend WithEvents Label161 As Label
    Friend WithEvents textbox_RL_Zeile3 As TextBox
    Friend WithEvents Label160 As Label
    Friend WithEvents textbox_RL_Zeile2 As TextBox
    Friend WithEvents Label159 As Label
    Friend WithEvents textbox_RL_Zeile1 As TextBox
    Friend WithEvents Label158 As Label
    Friend WithEvents textbox_RL_Absender As TextBox
    Friend WithEvents Label157 As Label
    Friend WithEvents Btn_RL_Logooben As Button
    ''' <summary>
    ''' A PictureBox shows whatever Image is assigned to it. Clearing the image needs Image set to
    ''' Nothing; emptying the neighbouring path TextBox alone leaves the picture on screen.
    ''' </summary>
    Friend WithEvents PictureBox_RL_Logooben As PictureBox
    Friend WithEvents textbox_RL_Logooben As TextBox
    Friend WithEvents Label156 As Label
    Friend WithEvents Checkbox_RLBriefkopfzentrieren As CheckBox
    Friend WithEvents Panel_Formular2 As Panel
    Friend WithEvents CheckBox_RL_Kundennummer As CheckBox
    Friend WithEvents CheckBox_RL_Bearbeiter As CheckBox
    Friend WithEvents Label162 As Label
    Friend WithEvents Btn_RL_Logorechts As Button
    Friend WithEvents CheckBox_RL_Reservierungsnummer As CheckBox
    Friend WithEvents PictureBox_RL_Logorechts As PictureBox
    Friend WithEvents textbox_RL_Logorechts As TextBox
    Friend WithEvents Label153 As Label
    Friend WithEvents CheckBox_RL_UID As CheckBox
    Friend WithEvents CheckBox_RL_Email As CheckBox
    Friend WithEvents CheckBox_RL_Telefon As CheckBox
    Friend WithEvents Panel_Formular3 As Panel
    Friend WithEvents CheckBox_RL_EinzelpreiseZeigen As CheckBox
    Friend WithEvents Label164 As Label
    Friend WithEvents Panel_Formular4 As Panel
    Friend WithEvents CheckBox_BelegtypAktiv As CheckBox
    Friend WithEvents ComboBox_BelegTypen As ComboBox
    Friend WithEvents TextBox_AuftragbezogenOben As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents Label92 As Label
    Friend WithEvents Panel_System As Panel
    Friend WithEvents Panel_System1 As Panel
    Friend WithEvents PictureBox15 As PictureBox
    Friend WithEvents Label113 As Label
    Friend WithEvents Label114 As Label
    Friend WithEvents Panel_Leistungen As Panel
    Friend WithEvents Panel_Leistungen1 As Panel
    Friend WithEvents PictureBox13 As PictureBox
    Friend WithEvents Label105 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents Panel_ChannelManager As Panel
    Friend WithEvents Panel_Channelmanager1 As Panel
    Friend WithEvents PictureBox16 As PictureBox
    Friend WithEvents Label107 As Label
    Friend WithEvents Panel_Webbuchung As Panel
    Friend WithEvents Panel_Sonstiges As Panel
    Friend WithEvents Panel_Email As Panel
    Friend WithEvents PictureBox18 As PictureBox
    Friend WithEvents Label111 As Label
    Friend WithEvents Panel_Arrangement As Panel
    Friend WithEvents PictureBox19 As PictureBox
    Friend WithEvents Label115 As Label
    Friend WithEvents Label116 As Label
    Friend WithEvents Label118 As Label
    Friend WithEvents TextBox_LeistungenSuche As TextBox
    Friend WithEvents Label117 As Label
    Friend WithEvents Panel_RundumListViewLeistungen As Panel
    Friend WithEvents ListView_Leistungen As ListView
    Friend WithEvents ComboBox_LeistungenSteuer As ComboBox
    Friend WithEvents Label123 As Label
    Friend WithEvents TextBox_LeistungenPreis As TextBox
    Friend WithEvents Button_LeistungenNeu As Button
    Friend WithEvents Button_LeistungenLoeschen As Button
    Friend WithEvents TextBox_LeistungenBezeichnung As TextBox
    Friend WithEvents Label121 As Label
    Friend WithEvents Label122 As Label
    Friend WithEvents Button_LeistungenSpeichern As Button
    Friend WithEvents CheckBox_LeistungenIstHauptleistung As CheckBox
    Friend WithEvents Button_LeistungenSucheReset As Button
    Friend WithEvents Label_ArrangementsHinweis As Label
    Friend WithEvents Label119 As Label
    Friend WithEvents ComboBox_ArrangementsSteuer As ComboBox
    Friend WithEvents Label124 As Label
    Friend WithEvents TextBox_ArrangementsPreis As TextBox
    Friend WithEvents Button_ArrangementsNeu As Button
    Friend WithEvents TextBox_ArrangementsBezeichnung As TextBox
    Friend WithEvents Label125 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Button_ArrangementsSpeichern As Button
    Friend WithEvents Panel_RundUmListviewArrangements As Panel
    Friend WithEvents ListView_Arrangements As ListView
    Friend WithEvents Button_Archivieren As Button
    Friend WithEvents Button_DatenbankOptimieren As Button
    Friend WithEvents Panel_Systemreset As Panel
    Friend WithEvents Button_Systemreset As Button
    Friend WithEvents PictureBox23 As PictureBox
    Friend WithEvents Label133 As Label
    Friend WithEvents Label142 As Label
    Friend WithEvents Panel_Datenbankwartung As Panel
    Friend WithEvents PictureBox22 As PictureBox
    Friend WithEvents Label112 As Label
    Friend WithEvents Label130 As Label
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents Button_AllesLoeschen As Button
    Friend WithEvents Button_Kategorieloeschen As Button
    ''' <summary>
    ''' A single ColorDialog instance shared by all swatches. ShowDialog returns DialogResult.OK
    ''' only when a colour is accepted, and Color keeps the last choice between calls, so a reopened
    ''' dialog starts on the previous pick.
    ''' </summary>
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents TextBox_Zimmeranzahl As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Button_AnzahlZimmerAendern As Button
    Friend WithEvents Button_Kategorienspiegel As Button
    Friend WithEvents ComboBox_LeistungenGruppe As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Button_ArrangementPosLoeschen As Button
    Friend WithEvents CheckBox_ArrangementImPaketpreisEnthalten As CheckBox
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox_ZimmerRechnungstext As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents Panel_Einsatzland As Panel
    Friend WithEvents ButtonLandSchweiz As Button
    Friend WithEvents Button_LandDeutschland As Button
    Friend WithEvents Button_LandOesterreich As Button
    Friend WithEvents Label69 As Label
    ''' <summary>
    ''' The four numbered tax-rate boxes are declared out of numeric order (3, 4, 1, 2). Declaration
    ''' order has no effect on layout or tab order, which come from Location and TabIndex.
    ''' </summary>
    Friend WithEvents TextBox_Steuersatz3 As TextBox
    Friend WithEvents Label63 As Label
    Friend WithEvents TextBox_Steuersatz4 As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents TextBox_Steuersatz1 As TextBox
    Friend WithEvents Label148 As Label
    Friend WithEvents TextBox_Steuersatz2 As TextBox
    Friend WithEvents Label171 As Label
    Friend WithEvents CheckBox_fuenfrappenrundung As CheckBox
    Friend WithEvents TextBox_Umrechnungsfaktor As TextBox
    Friend WithEvents Label_Umrechnungsfaktor As Label
    Friend WithEvents TextBox_ZweitWaehrungskuerzel As TextBox
    Friend WithEvents Label_WaehrungsKuerzelZweitwaehrung As Label
    Friend WithEvents Label145 As Label
    Friend WithEvents ComboBox_Waehrung As ComboBox
    ''' <summary>
    ''' Another rate held as text. A value such as "10" must be converted to a number, and a
    ''' fraction such as 0.10 derived from it, before it can be used in a calculation.
    ''' </summary>
    Friend WithEvents TextBox_SteuersatzBeherbergung As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents Label_Systemkapazitaeten As Label
    Friend WithEvents Label170 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Button_ArrangementWeniger As Button
    Friend WithEvents Button_ArrangementMehr As Button
    Friend WithEvents CheckBox_ArrangementsIstOrtstaxe As CheckBox
    Friend WithEvents CheckBox_LeistungenistOrtstaxe As CheckBox
    Friend WithEvents CheckBox_NeueBuchungNachfragen As CheckBox
    Friend WithEvents Label127 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox_AuftragbezogenUnten As TextBox
    ''' <summary>
    ''' One OpenFileDialog shared by every file-picking action. Filter, FileName and
    ''' InitialDirectory persist between ShowDialog calls unless reset, so one use can carry its
    ''' settings into the next.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents PictureBox_LoescheOberesLogo As PictureBox
    Friend WithEvents PictureBox_LoescheRechtesLogo As PictureBox
    Friend WithEvents ComboBox_EmailVorlagen As ComboBox
    Friend WithEvents Label86 As Label
    Friend WithEvents textbox_EmailBCC As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents Label83 As Label
    Friend WithEvents textbox_EmailCC As TextBox
    Friend WithEvents Label84 As Label
    Friend WithEvents Btn_KontoSpeichern As Button
    ''' <summary>
    ''' The port arrives as text. A TCP port is a whole number from 1 to 65535, so non-numeric or
    ''' out-of-range text cannot be used as a port without conversion and a range check.
    ''' </summary>
    Friend WithEvents textbox_EmailSMTPPort As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents CheckBox_EmailSMTPSSLErforderlich As CheckBox
    Friend WithEvents textbox_EmailPassword As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents textbox_EmailLogin As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents textbox_EmailSMTPServer As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents textbox_EmailAdresse As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents Label80 As Label
    Friend WithEvents textbox_EmailName As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents Button_VorlageSpeichern As Button
    Friend WithEvents Button_VorlageLoeschen As Button
    Friend WithEvents TextBox_EmailVorlageInhalt As TextBox
    Friend WithEvents CheckBox_Outlook As CheckBox
    Friend WithEvents Panel_EmailEnabledDisabled As Panel
    Friend WithEvents CheckBox_RestaurantleistungenZusatzoptionen As CheckBox
    Friend WithEvents PictureBox11 As PictureBox
    ''' <summary>
    ''' After ShowDialog returns OK, SelectedPath holds the chosen folder. The value stays set for
    ''' the next call, so a second browse starts from the last folder picked.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Label9 As Label
    Friend WithEvents ComboBox_OrtsTaxeBezeichnung As ComboBox
    Friend WithEvents Button_RestaurantKassenPfadLoeschen As Button
    Friend WithEvents Panel_Lizenzmodul As Panel
    Friend WithEvents Label_ModulGesteckt As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label_LizenzModulNichtGefunden As Label
    Friend WithEvents TextBox_Datenbanken As TextBox
    Friend WithEvents TextBox_Datenbanken1 As TextBox
    Friend WithEvents Panel_Emailvorlagen As Panel
    Friend WithEvents PictureBox21 As PictureBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label_EmailSendeStatus As Label
    Friend WithEvents Panel_Systemkapazitaet As Panel
    Friend WithEvents Panel_Datenimport As Panel
    Friend WithEvents Label_ImportLangtext As Label
    Friend WithEvents PictureBox24 As PictureBox
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' RadioButtons inside the same parent container are mutually exclusive. Checking one unchecks
    ''' the other, and CheckedChanged fires on both, so a handler shared by the pair runs twice for
    ''' one click.
    ''' </summary>
    Friend WithEvents RadioButton_CM_SH2 As RadioButton
    Friend WithEvents RadioButton_CM_CM As RadioButton
    Friend WithEvents Panel_RundUmCMKat As Panel
    Friend WithEvents ListView_CMKat As ListView
    ''' <summary>
    ''' Navigation in a WebBrowser is asynchronous. Page content is available only once
    ''' DocumentCompleted has fired, not right after Navigate returns.
    ''' </summary>
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents Panel_CMBrowser As Panel
    Friend WithEvents Button_CMBrowseraktualisieren As Button
    Friend WithEvents RadioButton_CM_IntervallManuell As RadioButton
    Friend WithEvents Label24 As Label
    Friend WithEvents RadioButton_CM_IntervallBuchung As RadioButton
    Friend WithEvents PictureBox27 As PictureBox
    Friend WithEvents Button_OTA_HotelAvailRQ As Button
    Friend WithEvents Button_OTA_HotelSearchRQ As Button
    Friend WithEvents Button_OTA_CancelRQ As Button
    Friend WithEvents Button_CM_NeueBuchungenAbrufen As Button
    Friend WithEvents Button_CM_Hotelinfos As Button
    Friend WithEvents Panel_RundUmHotelInfos As Panel
    Friend WithEvents ListView_CM_Hotelinfos As ListView
    Friend WithEvents Label97 As Label
    Friend WithEvents Label60 As Label
    ''' <summary>
    ''' A LinkLabel reports activation of its link text through LinkClicked. A plain Click handler
    ''' would also fire for clicks outside the link area.
    ''' </summary>
    Friend WithEvents LinkLabel_CM As LinkLabel
    Friend WithEvents Label102 As Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal that must lie within Minimum and Maximum. Assigning a value
    ''' outside that range throws ArgumentOutOfRangeException, so stored coordinates are best
    ''' clamped before being loaded.
    ''' </summary>
    Friend WithEvents NumericUpDown_CM_Y2 As NumericUpDown
    Friend WithEvents Label103 As Label
    Friend WithEvents NumericUpDown_CM_X2 As NumericUpDown
    Friend WithEvents Label104 As Label
    Friend WithEvents Label101 As Label
    Friend WithEvents NumericUpDown_CM_Y1 As NumericUpDown
    Friend WithEvents Label99 As Label
    Friend WithEvents NumericUpDown_CM_X1 As NumericUpDown
    Friend WithEvents Label98 As Label
    Friend WithEvents Label100 As Label
    Friend WithEvents Button_CM_AlleBuchungenAbrufen As Button
    Friend WithEvents Button_CM_Preishochladen As Button
    Friend WithEvents Label94 As Label
    Friend WithEvents ComboBox_AbrufIntervall As ComboBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button_Preisvorschau As Button
    Friend WithEvents CheckBox_CMLogging As CheckBox
    Friend WithEvents Label93 As Label
    Friend WithEvents Label179 As Label
    Friend WithEvents TextBox_Admin As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Panel_KassenSichV As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox_KassennummerTT As TextBox
    Friend WithEvents PictureBox_DNTSE As PictureBox
    Friend WithEvents PictureBox12 As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Panel_FiscalTop As Panel
    Friend WithEvents Label_Warnung As Label
    Friend WithEvents Button_EFSTARegisterPruefen As Button
    Friend WithEvents CheckBox_EFSTA_Statusfenster As CheckBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents ComboBox_Fiskalland As ComboBox
    Friend WithEvents CheckBox_EFSTAverwenden As CheckBox
    Friend WithEvents LinkLabel_EFSTADienst As LinkLabel
    Friend WithEvents TextBox_EFSTA_IP As TextBox
    Friend WithEvents Panel_Fiscal As Panel
    Friend WithEvents Label_APPLizenzdauer As Label
    Friend WithEvents Button_KassenID_D_Speichern As Button
    ''' <summary>
    ''' Assigning Text to a RichTextBox replaces all existing content, while AppendText keeps it and
    ''' adds to the end. A running log shown here grows unless Text is reset.
    ''' </summary>
    Friend WithEvents RichTextBox_EFSTAD As RichTextBox
    Friend WithEvents Button_EFSTAD_Test As Button
    Friend WithEvents Button_DSFINvK_Export As Button
    Friend WithEvents Button_FinanzexportD As Button
    Friend WithEvents CheckBox_EFSTAD_QR As CheckBox
    Friend WithEvents Button_EFSTAD_TSEInfos As Button
    Friend WithEvents Panel_Belegvorschau As Panel
    Friend WithEvents TextBox_KassennummerTL As TextBox
    Friend WithEvents Panel_RundUMTSELog As Panel
    Friend WithEvents RichTextBox_TSEBelegvorschau As RichTextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label_KassenIDDE As Label
    Friend WithEvents Button_EFSTAD_CFGInfo As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents LinkLabel_Efsta_cfg As LinkLabel
    Friend WithEvents Label95 As Label
    Friend WithEvents Button_Installationsprotokoll As Button
    Friend WithEvents Panel_RKSV As Panel
    Friend WithEvents Button_EFSTABelegeNachdrucken As Button
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents Button_EFSTADEPExport As Button
    Friend WithEvents Button_EFRBACKUP As Button
    Friend WithEvents Button_Finanzexport As Button
    Friend WithEvents Button_Nullbeleg As Button
    Friend WithEvents Label151 As Label
    Friend WithEvents TextBox_Kassennummer As TextBox
    Friend WithEvents Label13 As Label
    ''' <summary>
    ''' Unless the setup code changes them, a NumericUpDown has Minimum 0 and Maximum 100. A stored
    ''' minimum stay above the Maximum cannot be assigned without raising an exception.
    ''' </summary>
    Friend WithEvents NumericUpDown_Mindestaufenthalt As NumericUpDown
    Friend WithEvents Label16 As Label
    ''' <summary>
    ''' Last control field; as with the other checkboxes, setting Checked from code during loading
    ''' raises CheckedChanged.
    ''' </summary>
    Friend WithEvents CheckBox_StandardZimmerPreisGestaltung As CheckBox


    ''' <summary>
    ''' Like any String field, this is Nothing until assigned. Being Public, code that creates this
    ''' form can set it before the form is shown.
    ''' </summary>
    Public Logindaten As String
    ''' <summary>
    ''' As a Boolean field this starts as False when the form object is created. Handlers that test
    ''' it treat every change as user input until some code sets it to True.
    ''' </summary>
    Public NochImLadeVorgang As Boolean ' solange die form lädt stehen die checkboxen auf false und beim aktivieren der checkbox läuft der code ab... sonst gibt es probleme beim aufruf der form


End Class
