Partial Class Frm_Einstellungen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Einstellungen))
        Me.Panel_EinstellungenTitel = New System.Windows.Forms.Panel()
        Me.Button_EinstellungenFiskal = New System.Windows.Forms.Button()
        Me.Button_EinstellungenWebBuchung = New System.Windows.Forms.Button()
        Me.Button_EinstellungenChannelManager = New System.Windows.Forms.Button()
        Me.Button_EinstellungenSonstiges = New System.Windows.Forms.Button()
        Me.Button_EinstellungenLeistungen = New System.Windows.Forms.Button()
        Me.Button_EinstellungenSystem = New System.Windows.Forms.Button()
        Me.Button_EinstellungenFormulare = New System.Windows.Forms.Button()
        Me.Button_EinstellungenZimmer = New System.Windows.Forms.Button()
        Me.Button_EinstellungenKategorien = New System.Windows.Forms.Button()
        Me.Button_EinstellungenGrunddaten = New System.Windows.Forms.Button()
        Me.Label_EinstellungenTitel = New System.Windows.Forms.Label()
        Me.Label_Titel3 = New System.Windows.Forms.Label()
        Me.Label_Titel2 = New System.Windows.Forms.Label()
        Me.Label_Titel1 = New System.Windows.Forms.Label()
        Me.Label_EinstellungenUnterTitel = New System.Windows.Forms.Label()
        Me.Panel_Grunddaten = New System.Windows.Forms.Panel()
        Me.Panel_Datenimport = New System.Windows.Forms.Panel()
        Me.ProgressBar_Import = New System.Windows.Forms.ProgressBar()
        Me.Label194 = New System.Windows.Forms.Label()
        Me.ComboBox_Trennzeichen = New System.Windows.Forms.ComboBox()
        Me.Label_ImportLangtext = New System.Windows.Forms.Label()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button_KundenDatenImport = New System.Windows.Forms.Button()
        Me.Label_Importstatus = New System.Windows.Forms.Label()
        Me.Panel_BenutzerUndRechte = New System.Windows.Forms.Panel()
        Me.TextBox_BenutzerPasswort = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ComboBox_BenutzerRechte = New System.Windows.Forms.ComboBox()
        Me.TextBox_Benutzername = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Button_BenutzerNeu = New System.Windows.Forms.Button()
        Me.Button_BenutzerLoeschen = New System.Windows.Forms.Button()
        Me.Button_BenutzerSpeichern = New System.Windows.Forms.Button()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.Panel_rundumBenutzer = New System.Windows.Forms.Panel()
        Me.ListView_Benutzer = New System.Windows.Forms.ListView()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.CheckBox_AnmeldungErforderlich = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel_Restaurantschnittstelle = New System.Windows.Forms.Panel()
        Me.CheckBox_RestaurantDurchlaeufer = New System.Windows.Forms.CheckBox()
        Me.Button_RestaurantKassenPfadLoeschen = New System.Windows.Forms.Button()
        Me.CheckBox_RestaurantleistungenZusatzoptionen = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_RestaurantKassenPfadAendern = New System.Windows.Forms.Button()
        Me.TextBox_RestaurantKassenPfad = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel_Lizenzierung = New System.Windows.Forms.Panel()
        Me.Panel_Lizenzmodul = New System.Windows.Forms.Panel()
        Me.Label_LizenzModulNichtGefunden = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label_ModulGesteckt = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbl_DongleNummer = New System.Windows.Forms.Label()
        Me.Label183 = New System.Windows.Forms.Label()
        Me.Lbl_SN_Titel = New System.Windows.Forms.Label()
        Me.lbl_SNVersionsnummer = New System.Windows.Forms.Label()
        Me.btn_Lizenzverlaengern = New System.Windows.Forms.Button()
        Me.Label192 = New System.Windows.Forms.Label()
        Me.lbl_SNGueltigkeitsdauer = New System.Windows.Forms.Label()
        Me.Label190 = New System.Windows.Forms.Label()
        Me.lbl_SNSN = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.btn_LizenzAktivieren = New System.Windows.Forms.Button()
        Me.btn_Demoverwenden = New System.Windows.Forms.Button()
        Me.TextBox_SNTeil3 = New System.Windows.Forms.TextBox()
        Me.TextBox_SNTeil2 = New System.Windows.Forms.TextBox()
        Me.TextBox_SNTeil1 = New System.Windows.Forms.TextBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Panel_Datenpfad = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.btn_NetzwerkpfadAendern = New System.Windows.Forms.Button()
        Me.TextBox_NetzwerkPfad = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Panel_FunktionX = New System.Windows.Forms.Panel()
        Me.ComboBox_OrtsTaxeBezeichnung = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox_KurtaxeNull = New System.Windows.Forms.CheckBox()
        Me.TextBox_KurtaxePreis = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.CheckBox_Kurtaxeautomatisch = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboBox_KatPreiseGeltenPro = New System.Windows.Forms.ComboBox()
        Me.Textbox_Kategorienbezeichnung = New System.Windows.Forms.TextBox()
        Me.Btn_Kategoriespeichern = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel_Kategorien = New System.Windows.Forms.Panel()
        Me.Panel_KategorienPreise = New System.Windows.Forms.Panel()
        Me.Button_Kategorienspiegel = New System.Windows.Forms.Button()
        Me.TextBox_SaisonBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox_SaisonPreis = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button_SaisonLoeschen = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.MonthCalendarSaisonBis = New System.Windows.Forms.MonthCalendar()
        Me.MonthCalendarSaisonVon = New System.Windows.Forms.MonthCalendar()
        Me.Panel_RundUmKategorienPreise = New System.Windows.Forms.Panel()
        Me.ListView_Saisonpreise = New System.Windows.Forms.ListView()
        Me.Button_NeueSaison = New System.Windows.Forms.Button()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.Label_SaisonPreistitel = New System.Windows.Forms.Label()
        Me.Label_SaisonPreiseSubtitel = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button_Saisonspeichern = New System.Windows.Forms.Button()
        Me.Panel_KategorienListe = New System.Windows.Forms.Panel()
        Me.Textbox_KategoriePropertyID = New System.Windows.Forms.TextBox()
        Me.Label_IVCode = New System.Windows.Forms.Label()
        Me.Button_Kategorieloeschen = New System.Windows.Forms.Button()
        Me.Textbox_KategorieGrundpreis = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel_RundUmKategorienListeListbox = New System.Windows.Forms.Panel()
        Me.ListView_Kategorienliste = New System.Windows.Forms.ListView()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel_Zimmer = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerUnterPanel = New System.Windows.Forms.Panel()
        Me.TextBox_ZimmerRechnungstext = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox_Zimmeranzahl = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Button_AnzahlZimmerAendern = New System.Windows.Forms.Button()
        Me.Label_ZimmerInformationTitel = New System.Windows.Forms.Label()
        Me.Panel_ZimmerFarbe6 = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerFarbe5 = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerFarbe4 = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerFarbe3 = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerFarbe2 = New System.Windows.Forms.Panel()
        Me.Panel_ZimmerFarbe1 = New System.Windows.Forms.Panel()
        Me.CheckBox_ZimmerIstBlindzimmer = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ZimmerOnlineFreigeben = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ZimmerIstLabel = New System.Windows.Forms.CheckBox()
        Me.Label_ZimmernummerEintrag = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox_ZimmerBetten = New System.Windows.Forms.TextBox()
        Me.Panel_ZimmerFarbmarkierung = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.TextBox_Zimmer_Grundpreis = New System.Windows.Forms.TextBox()
        Me.Button_ZimmerLoeschen = New System.Windows.Forms.Button()
        Me.ComboBox_ZimmerKategorie = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox_AusstattungLokal = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Panel_RundUmZimmer = New System.Windows.Forms.Panel()
        Me.ListView_Zimmerliste = New System.Windows.Forms.ListView()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.ComboBox_ZimmerPreiseGeltenPro = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox_ZimmerBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Button_ZimmerSpeichern = New System.Windows.Forms.Button()
        Me.Panel_Formular = New System.Windows.Forms.Panel()
        Me.Panel_Formular4 = New System.Windows.Forms.Panel()
        Me.TextBox_AuftragbezogenUnten = New System.Windows.Forms.TextBox()
        Me.TextBox_AuftragbezogenOben = New System.Windows.Forms.TextBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.CheckBox_BelegtypAktiv = New System.Windows.Forms.CheckBox()
        Me.ComboBox_BelegTypen = New System.Windows.Forms.ComboBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Panel_Formular5 = New System.Windows.Forms.Panel()
        Me.textbox_RL_Fusszeile1 = New System.Windows.Forms.TextBox()
        Me.Label165 = New System.Windows.Forms.Label()
        Me.Label163 = New System.Windows.Forms.Label()
        Me.textbox_RL_Fusszeile3 = New System.Windows.Forms.TextBox()
        Me.textbox_RL_Fusszeile2 = New System.Windows.Forms.TextBox()
        Me.CheckBox_RL_NureinElementInFusszeile = New System.Windows.Forms.CheckBox()
        Me.Panel_Formular1 = New System.Windows.Forms.Panel()
        Me.PictureBox_LoescheOberesLogo = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Checkbox_RLLogoOberhalb = New System.Windows.Forms.CheckBox()
        Me.Textbox_RLEigeneBreite = New System.Windows.Forms.TextBox()
        Me.Checkbox_RLEigeneBreite = New System.Windows.Forms.CheckBox()
        Me.Label161 = New System.Windows.Forms.Label()
        Me.textbox_RL_Zeile3 = New System.Windows.Forms.TextBox()
        Me.Label160 = New System.Windows.Forms.Label()
        Me.textbox_RL_Zeile2 = New System.Windows.Forms.TextBox()
        Me.Label159 = New System.Windows.Forms.Label()
        Me.textbox_RL_Zeile1 = New System.Windows.Forms.TextBox()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.textbox_RL_Absender = New System.Windows.Forms.TextBox()
        Me.Label157 = New System.Windows.Forms.Label()
        Me.Btn_RL_Logooben = New System.Windows.Forms.Button()
        Me.PictureBox_RL_Logooben = New System.Windows.Forms.PictureBox()
        Me.textbox_RL_Logooben = New System.Windows.Forms.TextBox()
        Me.Label156 = New System.Windows.Forms.Label()
        Me.Checkbox_RLBriefkopfzentrieren = New System.Windows.Forms.CheckBox()
        Me.Panel_Formular2 = New System.Windows.Forms.Panel()
        Me.PictureBox_LoescheRechtesLogo = New System.Windows.Forms.PictureBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.CheckBox_RL_Kundennummer = New System.Windows.Forms.CheckBox()
        Me.CheckBox_RL_Bearbeiter = New System.Windows.Forms.CheckBox()
        Me.Label162 = New System.Windows.Forms.Label()
        Me.Btn_RL_Logorechts = New System.Windows.Forms.Button()
        Me.CheckBox_RL_Reservierungsnummer = New System.Windows.Forms.CheckBox()
        Me.PictureBox_RL_Logorechts = New System.Windows.Forms.PictureBox()
        Me.textbox_RL_Logorechts = New System.Windows.Forms.TextBox()
        Me.Label153 = New System.Windows.Forms.Label()
        Me.CheckBox_RL_UID = New System.Windows.Forms.CheckBox()
        Me.CheckBox_RL_Email = New System.Windows.Forms.CheckBox()
        Me.CheckBox_RL_Telefon = New System.Windows.Forms.CheckBox()
        Me.Panel_Formular3 = New System.Windows.Forms.Panel()
        Me.CheckBox_RL_EinzelpreiseZeigen = New System.Windows.Forms.CheckBox()
        Me.Label164 = New System.Windows.Forms.Label()
        Me.Btn_RL_PDFVorschau = New System.Windows.Forms.Button()
        Me.Panel_System = New System.Windows.Forms.Panel()
        Me.Panel_Zweitwaehrung = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CheckBox_fuenfrappenrundung = New System.Windows.Forms.CheckBox()
        Me.TextBox_Umrechnungsfaktor = New System.Windows.Forms.TextBox()
        Me.Label_Umrechnungsfaktor = New System.Windows.Forms.Label()
        Me.TextBox_ZweitWaehrungskuerzel = New System.Windows.Forms.TextBox()
        Me.Label_WaehrungsKuerzelZweitwaehrung = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.ComboBox_Waehrung = New System.Windows.Forms.ComboBox()
        Me.Panel_Einsatzland = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_SteuersatzBeherbergung = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox_Steuersatz3 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBox_Steuersatz4 = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TextBox_Steuersatz1 = New System.Windows.Forms.TextBox()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.TextBox_Steuersatz2 = New System.Windows.Forms.TextBox()
        Me.Label171 = New System.Windows.Forms.Label()
        Me.ButtonLandSchweiz = New System.Windows.Forms.Button()
        Me.Button_LandDeutschland = New System.Windows.Forms.Button()
        Me.Button_LandOesterreich = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Panel_Systemreset = New System.Windows.Forms.Panel()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Button_AllesLoeschen = New System.Windows.Forms.Button()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.Button_Systemreset = New System.Windows.Forms.Button()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.Button_Archivieren = New System.Windows.Forms.Button()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Panel_Datenbankwartung = New System.Windows.Forms.Panel()
        Me.TextBox_Datenbanken1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Datenbanken = New System.Windows.Forms.TextBox()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Button_DatenbankOptimieren = New System.Windows.Forms.Button()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Panel_System1 = New System.Windows.Forms.Panel()
        Me.CheckBox_StandardZimmerPreisGestaltung = New System.Windows.Forms.CheckBox()
        Me.Panel_Systemkapazitaet = New System.Windows.Forms.Panel()
        Me.Label_Systemkapazitaeten = New System.Windows.Forms.Label()
        Me.Label170 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label114 = New System.Windows.Forms.Label()
        Me.CheckBox_NeueBuchungNachfragen = New System.Windows.Forms.CheckBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Panel_Leistungen = New System.Windows.Forms.Panel()
        Me.Panel_Arrangement = New System.Windows.Forms.Panel()
        Me.CheckBox_ArrangementsIstOrtstaxe = New System.Windows.Forms.CheckBox()
        Me.Button_ArrangementWeniger = New System.Windows.Forms.Button()
        Me.Button_ArrangementMehr = New System.Windows.Forms.Button()
        Me.Button_ArrangementPosLoeschen = New System.Windows.Forms.Button()
        Me.CheckBox_ArrangementImPaketpreisEnthalten = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label_ArrangementsHinweis = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.ComboBox_ArrangementsSteuer = New System.Windows.Forms.ComboBox()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.TextBox_ArrangementsPreis = New System.Windows.Forms.TextBox()
        Me.Button_ArrangementsNeu = New System.Windows.Forms.Button()
        Me.TextBox_ArrangementsBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.Button_ArrangementsSpeichern = New System.Windows.Forms.Button()
        Me.Panel_RundUmListviewArrangements = New System.Windows.Forms.Panel()
        Me.ListView_Arrangements = New System.Windows.Forms.ListView()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Panel_Leistungen1 = New System.Windows.Forms.Panel()
        Me.CheckBox_LeistungenistOrtstaxe = New System.Windows.Forms.CheckBox()
        Me.ComboBox_LeistungenGruppe = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button_LeistungenSucheReset = New System.Windows.Forms.Button()
        Me.CheckBox_LeistungenIstHauptleistung = New System.Windows.Forms.CheckBox()
        Me.ComboBox_LeistungenSteuer = New System.Windows.Forms.ComboBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TextBox_LeistungenPreis = New System.Windows.Forms.TextBox()
        Me.Button_LeistungenNeu = New System.Windows.Forms.Button()
        Me.Button_LeistungenLoeschen = New System.Windows.Forms.Button()
        Me.TextBox_LeistungenBezeichnung = New System.Windows.Forms.TextBox()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Button_LeistungenSpeichern = New System.Windows.Forms.Button()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TextBox_LeistungenSuche = New System.Windows.Forms.TextBox()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Panel_RundumListViewLeistungen = New System.Windows.Forms.Panel()
        Me.ListView_Leistungen = New System.Windows.Forms.ListView()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Panel_ChannelManager = New System.Windows.Forms.Panel()
        Me.Panel_Channelmanager1 = New System.Windows.Forms.Panel()
        Me.NumericUpDown_Mindestaufenthalt = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.CheckBox_CMLogging = New System.Windows.Forms.CheckBox()
        Me.Button_CM_AlleBuchungenAbrufen = New System.Windows.Forms.Button()
        Me.ComboBox_AbrufIntervall = New System.Windows.Forms.ComboBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Button_CM_NeueBuchungenAbrufen = New System.Windows.Forms.Button()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CM_Y2 = New System.Windows.Forms.NumericUpDown()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CM_X2 = New System.Windows.Forms.NumericUpDown()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CM_Y1 = New System.Windows.Forms.NumericUpDown()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.NumericUpDown_CM_X1 = New System.Windows.Forms.NumericUpDown()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.LinkLabel_CM = New System.Windows.Forms.LinkLabel()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel_RundUmHotelInfos = New System.Windows.Forms.Panel()
        Me.ListView_CM_Hotelinfos = New System.Windows.Forms.ListView()
        Me.Button_CM_Hotelinfos = New System.Windows.Forms.Button()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton_CM_IntervallManuell = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CM_IntervallBuchung = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.Panel_RundUmCMKat = New System.Windows.Forms.Panel()
        Me.ListView_CMKat = New System.Windows.Forms.ListView()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.RadioButton_CM_SH2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CM_CM = New System.Windows.Forms.RadioButton()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.NumericUpDown_ReduktionAbsolut = New System.Windows.Forms.NumericUpDown()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.NumericUpDown_ReduktionProzent = New System.Windows.Forms.NumericUpDown()
        Me.TextBox_CM_Modulaktivierung = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox_CM_PropertyID = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Button_CM_Preishochladen = New System.Windows.Forms.Button()
        Me.Button_CM_VerfuegbarkeitenHochladen = New System.Windows.Forms.Button()
        Me.Button_Preisvorschau = New System.Windows.Forms.Button()
        Me.Button_OTA_HotelSearchRQ = New System.Windows.Forms.Button()
        Me.Button_OTA_HotelAvailRQ = New System.Windows.Forms.Button()
        Me.Button_OTA_CancelRQ = New System.Windows.Forms.Button()
        Me.Panel_Webbuchung = New System.Windows.Forms.Panel()
        Me.Button_CMBrowseraktualisieren = New System.Windows.Forms.Button()
        Me.Panel_CMBrowser = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Panel_HousekeepingApp = New System.Windows.Forms.Panel()
        Me.Label_APPLizenzdauer = New System.Windows.Forms.Label()
        Me.RadioButton_APP_IntervallManuell = New System.Windows.Forms.RadioButton()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.RadioButton_APP_IntervallEreignis = New System.Windows.Forms.RadioButton()
        Me.CheckBox_AppsVerwenden = New System.Windows.Forms.CheckBox()
        Me.RadioButton_APP_Intervall30 = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox_AppsModulaktivierung = New System.Windows.Forms.TextBox()
        Me.TextBox_AppsHotelbezeichnung = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Panel_APPZugang = New System.Windows.Forms.Panel()
        Me.Button_APPUpload = New System.Windows.Forms.Button()
        Me.Label_AppPasswort = New System.Windows.Forms.Label()
        Me.LinkLabel_AppPortal = New System.Windows.Forms.LinkLabel()
        Me.Label_AppLogin = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Panel_RundUmAPPRechte = New System.Windows.Forms.Panel()
        Me.ListView_AppRechte = New System.Windows.Forms.ListView()
        Me.TextBox_AppRechtePasswort = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ComboBox_APPUser = New System.Windows.Forms.ComboBox()
        Me.TextBox_AppRechteName = New System.Windows.Forms.TextBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Button_APPRechteNeu = New System.Windows.Forms.Button()
        Me.Button_APPRechteSpeichern = New System.Windows.Forms.Button()
        Me.Button_APPRechteLoeschen = New System.Windows.Forms.Button()
        Me.Panel_Sonstiges = New System.Windows.Forms.Panel()
        Me.Panel_Emailvorlagen = New System.Windows.Forms.Panel()
        Me.TextBox_EmailVorlageInhalt = New System.Windows.Forms.TextBox()
        Me.Button_VorlageSpeichern = New System.Windows.Forms.Button()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.Button_VorlageLoeschen = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboBox_EmailVorlagen = New System.Windows.Forms.ComboBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Panel_Email = New System.Windows.Forms.Panel()
        Me.Label_EmailSendeStatus = New System.Windows.Forms.Label()
        Me.Panel_EmailEnabledDisabled = New System.Windows.Forms.Panel()
        Me.textbox_EmailBCC = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.textbox_EmailCC = New System.Windows.Forms.TextBox()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.textbox_EmailSMTPPort = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.CheckBox_EmailSMTPSSLErforderlich = New System.Windows.Forms.CheckBox()
        Me.textbox_EmailPassword = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.textbox_EmailLogin = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.textbox_EmailSMTPServer = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.textbox_EmailAdresse = New System.Windows.Forms.TextBox()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.textbox_EmailName = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.CheckBox_Outlook = New System.Windows.Forms.CheckBox()
        Me.Btn_KontoSpeichern = New System.Windows.Forms.Button()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label179 = New System.Windows.Forms.Label()
        Me.TextBox_Admin = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel_KassenSichV = New System.Windows.Forms.Panel()
        Me.Button_Installationsprotokoll = New System.Windows.Forms.Button()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.LinkLabel_Efsta_cfg = New System.Windows.Forms.LinkLabel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button_EFSTAD_CFGInfo = New System.Windows.Forms.Button()
        Me.Label_KassenIDDE = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Panel_RundUMTSELog = New System.Windows.Forms.Panel()
        Me.RichTextBox_EFSTAD = New System.Windows.Forms.RichTextBox()
        Me.Panel_Belegvorschau = New System.Windows.Forms.Panel()
        Me.RichTextBox_TSEBelegvorschau = New System.Windows.Forms.RichTextBox()
        Me.TextBox_KassennummerTL = New System.Windows.Forms.TextBox()
        Me.Button_EFSTAD_TSEInfos = New System.Windows.Forms.Button()
        Me.PictureBox_DNTSE = New System.Windows.Forms.PictureBox()
        Me.CheckBox_EFSTAD_QR = New System.Windows.Forms.CheckBox()
        Me.Button_DSFINvK_Export = New System.Windows.Forms.Button()
        Me.Button_FinanzexportD = New System.Windows.Forms.Button()
        Me.Button_EFSTAD_Test = New System.Windows.Forms.Button()
        Me.Button_KassenID_D_Speichern = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox_KassennummerTT = New System.Windows.Forms.TextBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel_FiscalTop = New System.Windows.Forms.Panel()
        Me.Label_Warnung = New System.Windows.Forms.Label()
        Me.Button_EFSTARegisterPruefen = New System.Windows.Forms.Button()
        Me.CheckBox_EFSTA_Statusfenster = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBox_Fiskalland = New System.Windows.Forms.ComboBox()
        Me.CheckBox_EFSTAverwenden = New System.Windows.Forms.CheckBox()
        Me.LinkLabel_EFSTADienst = New System.Windows.Forms.LinkLabel()
        Me.TextBox_EFSTA_IP = New System.Windows.Forms.TextBox()
        Me.Panel_Fiscal = New System.Windows.Forms.Panel()
        Me.Panel_RKSV = New System.Windows.Forms.Panel()
        Me.Button_EFSTABelegeNachdrucken = New System.Windows.Forms.Button()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Button_EFSTADEPExport = New System.Windows.Forms.Button()
        Me.Button_EFRBACKUP = New System.Windows.Forms.Button()
        Me.Button_Finanzexport = New System.Windows.Forms.Button()
        Me.Button_Nullbeleg = New System.Windows.Forms.Button()
        Me.Label151 = New System.Windows.Forms.Label()
        Me.TextBox_Kassennummer = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel_EinstellungenTitel.SuspendLayout()
        Me.Panel_Grunddaten.SuspendLayout()
        Me.Panel_Datenimport.SuspendLayout()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_BenutzerUndRechte.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_rundumBenutzer.SuspendLayout()
        Me.Panel_Restaurantschnittstelle.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Lizenzierung.SuspendLayout()
        Me.Panel_Lizenzmodul.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Datenpfad.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_FunktionX.SuspendLayout()
        Me.Panel_Kategorien.SuspendLayout()
        Me.Panel_KategorienPreise.SuspendLayout()
        Me.Panel_RundUmKategorienPreise.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_KategorienListe.SuspendLayout()
        Me.Panel_RundUmKategorienListeListbox.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Zimmer.SuspendLayout()
        Me.Panel_ZimmerUnterPanel.SuspendLayout()
        Me.Panel_RundUmZimmer.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Formular.SuspendLayout()
        Me.Panel_Formular4.SuspendLayout()
        Me.Panel_Formular5.SuspendLayout()
        Me.Panel_Formular1.SuspendLayout()
        CType(Me.PictureBox_LoescheOberesLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_RL_Logooben, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Formular2.SuspendLayout()
        CType(Me.PictureBox_LoescheRechtesLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_RL_Logorechts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Formular3.SuspendLayout()
        Me.Panel_System.SuspendLayout()
        Me.Panel_Zweitwaehrung.SuspendLayout()
        Me.Panel_Einsatzland.SuspendLayout()
        Me.Panel_Systemreset.SuspendLayout()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Datenbankwartung.SuspendLayout()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_System1.SuspendLayout()
        Me.Panel_Systemkapazitaet.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Leistungen.SuspendLayout()
        Me.Panel_Arrangement.SuspendLayout()
        Me.Panel_RundUmListviewArrangements.SuspendLayout()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Leistungen1.SuspendLayout()
        Me.Panel_RundumListViewLeistungen.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_ChannelManager.SuspendLayout()
        Me.Panel_Channelmanager1.SuspendLayout()
        CType(Me.NumericUpDown_Mindestaufenthalt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CM_Y2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CM_X2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CM_Y1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_CM_X1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_RundUmHotelInfos.SuspendLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_RundUmCMKat.SuspendLayout()
        CType(Me.NumericUpDown_ReduktionAbsolut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown_ReduktionProzent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Webbuchung.SuspendLayout()
        Me.Panel_CMBrowser.SuspendLayout()
        Me.Panel_HousekeepingApp.SuspendLayout()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_APPZugang.SuspendLayout()
        Me.Panel_RundUmAPPRechte.SuspendLayout()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Sonstiges.SuspendLayout()
        Me.Panel_Emailvorlagen.SuspendLayout()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Email.SuspendLayout()
        Me.Panel_EmailEnabledDisabled.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_KassenSichV.SuspendLayout()
        Me.Panel_RundUMTSELog.SuspendLayout()
        Me.Panel_Belegvorschau.SuspendLayout()
        CType(Me.PictureBox_DNTSE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_FiscalTop.SuspendLayout()
        Me.Panel_Fiscal.SuspendLayout()
        Me.Panel_RKSV.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_EinstellungenTitel
        '
        Me.Panel_EinstellungenTitel.BackColor = System.Drawing.Color.White
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenFiskal)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenWebBuchung)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenChannelManager)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenSonstiges)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenLeistungen)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenSystem)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenFormulare)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenZimmer)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenKategorien)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Button_EinstellungenGrunddaten)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_EinstellungenTitel)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Titel3)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Titel2)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_Titel1)
        Me.Panel_EinstellungenTitel.Controls.Add(Me.Label_EinstellungenUnterTitel)
        Me.Panel_EinstellungenTitel.Location = New System.Drawing.Point(-1, -1)
        Me.Panel_EinstellungenTitel.Name = "Panel_EinstellungenTitel"
        Me.Panel_EinstellungenTitel.Size = New System.Drawing.Size(1266, 84)
        Me.Panel_EinstellungenTitel.TabIndex = 74
        '
        'Button_EinstellungenFiskal
        '
        Me.Button_EinstellungenFiskal.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenFiskal.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenFiskal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenFiskal.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenFiskal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenFiskal.Location = New System.Drawing.Point(1010, 61)
        Me.Button_EinstellungenFiskal.Name = "Button_EinstellungenFiskal"
        Me.Button_EinstellungenFiskal.Size = New System.Drawing.Size(80, 23)
        Me.Button_EinstellungenFiskal.TabIndex = 94
        Me.Button_EinstellungenFiskal.TabStop = False
        Me.Button_EinstellungenFiskal.Text = "Fiskal"
        Me.Button_EinstellungenFiskal.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenWebBuchung
        '
        Me.Button_EinstellungenWebBuchung.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenWebBuchung.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenWebBuchung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenWebBuchung.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenWebBuchung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenWebBuchung.Location = New System.Drawing.Point(882, 61)
        Me.Button_EinstellungenWebBuchung.Name = "Button_EinstellungenWebBuchung"
        Me.Button_EinstellungenWebBuchung.Size = New System.Drawing.Size(129, 23)
        Me.Button_EinstellungenWebBuchung.TabIndex = 92
        Me.Button_EinstellungenWebBuchung.TabStop = False
        Me.Button_EinstellungenWebBuchung.Text = "Web Applications"
        Me.Button_EinstellungenWebBuchung.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenChannelManager
        '
        Me.Button_EinstellungenChannelManager.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenChannelManager.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenChannelManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenChannelManager.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenChannelManager.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenChannelManager.Location = New System.Drawing.Point(740, 61)
        Me.Button_EinstellungenChannelManager.Name = "Button_EinstellungenChannelManager"
        Me.Button_EinstellungenChannelManager.Size = New System.Drawing.Size(143, 23)
        Me.Button_EinstellungenChannelManager.TabIndex = 91
        Me.Button_EinstellungenChannelManager.TabStop = False
        Me.Button_EinstellungenChannelManager.Text = "Channel Manager"
        Me.Button_EinstellungenChannelManager.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenSonstiges
        '
        Me.Button_EinstellungenSonstiges.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenSonstiges.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenSonstiges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenSonstiges.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenSonstiges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenSonstiges.Location = New System.Drawing.Point(1088, 61)
        Me.Button_EinstellungenSonstiges.Name = "Button_EinstellungenSonstiges"
        Me.Button_EinstellungenSonstiges.Size = New System.Drawing.Size(177, 23)
        Me.Button_EinstellungenSonstiges.TabIndex = 90
        Me.Button_EinstellungenSonstiges.TabStop = False
        Me.Button_EinstellungenSonstiges.Text = "Email && Sonstiges"
        Me.Button_EinstellungenSonstiges.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenLeistungen
        '
        Me.Button_EinstellungenLeistungen.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenLeistungen.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenLeistungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenLeistungen.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenLeistungen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenLeistungen.Location = New System.Drawing.Point(613, 61)
        Me.Button_EinstellungenLeistungen.Name = "Button_EinstellungenLeistungen"
        Me.Button_EinstellungenLeistungen.Size = New System.Drawing.Size(128, 23)
        Me.Button_EinstellungenLeistungen.TabIndex = 89
        Me.Button_EinstellungenLeistungen.TabStop = False
        Me.Button_EinstellungenLeistungen.Text = "Leistungen / Pakete"
        Me.Button_EinstellungenLeistungen.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenSystem
        '
        Me.Button_EinstellungenSystem.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenSystem.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenSystem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenSystem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenSystem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenSystem.Location = New System.Drawing.Point(106, 61)
        Me.Button_EinstellungenSystem.Name = "Button_EinstellungenSystem"
        Me.Button_EinstellungenSystem.Size = New System.Drawing.Size(204, 23)
        Me.Button_EinstellungenSystem.TabIndex = 88
        Me.Button_EinstellungenSystem.TabStop = False
        Me.Button_EinstellungenSystem.Text = "System / Steuersätze / Datenbank"
        Me.Button_EinstellungenSystem.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenFormulare
        '
        Me.Button_EinstellungenFormulare.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenFormulare.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenFormulare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenFormulare.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenFormulare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenFormulare.Location = New System.Drawing.Point(503, 61)
        Me.Button_EinstellungenFormulare.Name = "Button_EinstellungenFormulare"
        Me.Button_EinstellungenFormulare.Size = New System.Drawing.Size(111, 23)
        Me.Button_EinstellungenFormulare.TabIndex = 87
        Me.Button_EinstellungenFormulare.TabStop = False
        Me.Button_EinstellungenFormulare.Text = "Formularlayout"
        Me.Button_EinstellungenFormulare.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenZimmer
        '
        Me.Button_EinstellungenZimmer.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenZimmer.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenZimmer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenZimmer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenZimmer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenZimmer.Location = New System.Drawing.Point(418, 61)
        Me.Button_EinstellungenZimmer.Name = "Button_EinstellungenZimmer"
        Me.Button_EinstellungenZimmer.Size = New System.Drawing.Size(86, 23)
        Me.Button_EinstellungenZimmer.TabIndex = 85
        Me.Button_EinstellungenZimmer.TabStop = False
        Me.Button_EinstellungenZimmer.Text = "Zimmer"
        Me.Button_EinstellungenZimmer.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenKategorien
        '
        Me.Button_EinstellungenKategorien.BackColor = System.Drawing.Color.White
        Me.Button_EinstellungenKategorien.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenKategorien.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenKategorien.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenKategorien.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenKategorien.Location = New System.Drawing.Point(309, 61)
        Me.Button_EinstellungenKategorien.Name = "Button_EinstellungenKategorien"
        Me.Button_EinstellungenKategorien.Size = New System.Drawing.Size(110, 23)
        Me.Button_EinstellungenKategorien.TabIndex = 84
        Me.Button_EinstellungenKategorien.TabStop = False
        Me.Button_EinstellungenKategorien.Text = "Kategorien"
        Me.Button_EinstellungenKategorien.UseVisualStyleBackColor = False
        '
        'Button_EinstellungenGrunddaten
        '
        Me.Button_EinstellungenGrunddaten.BackColor = System.Drawing.Color.LimeGreen
        Me.Button_EinstellungenGrunddaten.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_EinstellungenGrunddaten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_EinstellungenGrunddaten.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Button_EinstellungenGrunddaten.ForeColor = System.Drawing.Color.White
        Me.Button_EinstellungenGrunddaten.Location = New System.Drawing.Point(1, 61)
        Me.Button_EinstellungenGrunddaten.Name = "Button_EinstellungenGrunddaten"
        Me.Button_EinstellungenGrunddaten.Size = New System.Drawing.Size(106, 23)
        Me.Button_EinstellungenGrunddaten.TabIndex = 83
        Me.Button_EinstellungenGrunddaten.TabStop = False
        Me.Button_EinstellungenGrunddaten.Text = "Grunddaten"
        Me.Button_EinstellungenGrunddaten.UseVisualStyleBackColor = False
        '
        'Label_EinstellungenTitel
        '
        Me.Label_EinstellungenTitel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_EinstellungenTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_EinstellungenTitel.Location = New System.Drawing.Point(721, 9)
        Me.Label_EinstellungenTitel.Name = "Label_EinstellungenTitel"
        Me.Label_EinstellungenTitel.Size = New System.Drawing.Size(524, 30)
        Me.Label_EinstellungenTitel.TabIndex = 73
        Me.Label_EinstellungenTitel.Text = "Grunddaten"
        Me.Label_EinstellungenTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label_Titel3
        '
        Me.Label_Titel3.AutoSize = True
        Me.Label_Titel3.Font = New System.Drawing.Font("Microsoft YaHei", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel3.Location = New System.Drawing.Point(78, 31)
        Me.Label_Titel3.Name = "Label_Titel3"
        Me.Label_Titel3.Size = New System.Drawing.Size(115, 16)
        Me.Label_Titel3.TabIndex = 68
        Me.Label_Titel3.Text = "simple and powerful"
        '
        'Label_Titel2
        '
        Me.Label_Titel2.AutoSize = True
        Me.Label_Titel2.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel2.ForeColor = System.Drawing.Color.LimeGreen
        Me.Label_Titel2.Location = New System.Drawing.Point(83, 10)
        Me.Label_Titel2.Name = "Label_Titel2"
        Me.Label_Titel2.Size = New System.Drawing.Size(65, 26)
        Me.Label_Titel2.TabIndex = 72
        Me.Label_Titel2.Text = "Hotel"
        '
        'Label_Titel1
        '
        Me.Label_Titel1.AutoSize = True
        Me.Label_Titel1.Font = New System.Drawing.Font("Microsoft YaHei", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Titel1.Location = New System.Drawing.Point(12, 10)
        Me.Label_Titel1.Name = "Label_Titel1"
        Me.Label_Titel1.Size = New System.Drawing.Size(155, 26)
        Me.Label_Titel1.TabIndex = 67
        Me.Label_Titel1.Text = "Simply Hotel 2"
        '
        'Label_EinstellungenUnterTitel
        '
        Me.Label_EinstellungenUnterTitel.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label_EinstellungenUnterTitel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_EinstellungenUnterTitel.Location = New System.Drawing.Point(514, 35)
        Me.Label_EinstellungenUnterTitel.Name = "Label_EinstellungenUnterTitel"
        Me.Label_EinstellungenUnterTitel.Size = New System.Drawing.Size(731, 18)
        Me.Label_EinstellungenUnterTitel.TabIndex = 95
        Me.Label_EinstellungenUnterTitel.Text = "In der Demoversion sind nicht alle Funktionen freigeschalten"
        Me.Label_EinstellungenUnterTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel_Grunddaten
        '
        Me.Panel_Grunddaten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_Datenimport)
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_BenutzerUndRechte)
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_Restaurantschnittstelle)
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_Lizenzierung)
        Me.Panel_Grunddaten.Controls.Add(Me.Panel_Datenpfad)
        Me.Panel_Grunddaten.Location = New System.Drawing.Point(509, 99)
        Me.Panel_Grunddaten.Name = "Panel_Grunddaten"
        Me.Panel_Grunddaten.Size = New System.Drawing.Size(802, 680)
        Me.Panel_Grunddaten.TabIndex = 75
        Me.Panel_Grunddaten.Visible = False
        '
        'Panel_Datenimport
        '
        Me.Panel_Datenimport.BackColor = System.Drawing.Color.White
        Me.Panel_Datenimport.Controls.Add(Me.ProgressBar_Import)
        Me.Panel_Datenimport.Controls.Add(Me.Label194)
        Me.Panel_Datenimport.Controls.Add(Me.ComboBox_Trennzeichen)
        Me.Panel_Datenimport.Controls.Add(Me.Label_ImportLangtext)
        Me.Panel_Datenimport.Controls.Add(Me.PictureBox24)
        Me.Panel_Datenimport.Controls.Add(Me.Label3)
        Me.Panel_Datenimport.Controls.Add(Me.Button_KundenDatenImport)
        Me.Panel_Datenimport.Controls.Add(Me.Label_Importstatus)
        Me.Panel_Datenimport.Location = New System.Drawing.Point(656, 223)
        Me.Panel_Datenimport.Name = "Panel_Datenimport"
        Me.Panel_Datenimport.Size = New System.Drawing.Size(588, 185)
        Me.Panel_Datenimport.TabIndex = 262
        '
        'ProgressBar_Import
        '
        Me.ProgressBar_Import.Location = New System.Drawing.Point(18, 111)
        Me.ProgressBar_Import.Name = "ProgressBar_Import"
        Me.ProgressBar_Import.Size = New System.Drawing.Size(547, 4)
        Me.ProgressBar_Import.TabIndex = 353
        Me.ProgressBar_Import.Visible = False
        '
        'Label194
        '
        Me.Label194.AutoSize = True
        Me.Label194.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label194.ForeColor = System.Drawing.Color.Gray
        Me.Label194.Location = New System.Drawing.Point(406, 91)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(75, 13)
        Me.Label194.TabIndex = 352
        Me.Label194.Text = "Trennzeichen:"
        '
        'ComboBox_Trennzeichen
        '
        Me.ComboBox_Trennzeichen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ComboBox_Trennzeichen.FormattingEnabled = True
        Me.ComboBox_Trennzeichen.Items.AddRange(New Object() {"auto", ";", ",", "TAB"})
        Me.ComboBox_Trennzeichen.Location = New System.Drawing.Point(487, 86)
        Me.ComboBox_Trennzeichen.MaxLength = 255
        Me.ComboBox_Trennzeichen.Name = "ComboBox_Trennzeichen"
        Me.ComboBox_Trennzeichen.Size = New System.Drawing.Size(77, 21)
        Me.ComboBox_Trennzeichen.TabIndex = 351
        Me.ComboBox_Trennzeichen.Text = "auto"
        '
        'Label_ImportLangtext
        '
        Me.Label_ImportLangtext.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ImportLangtext.ForeColor = System.Drawing.Color.Gray
        Me.Label_ImportLangtext.Location = New System.Drawing.Point(15, 127)
        Me.Label_ImportLangtext.Name = "Label_ImportLangtext"
        Me.Label_ImportLangtext.Size = New System.Drawing.Size(549, 46)
        Me.Label_ImportLangtext.TabIndex = 292
        Me.Label_ImportLangtext.Text = resources.GetString("Label_ImportLangtext.Text")
        '
        'PictureBox24
        '
        Me.PictureBox24.Image = My.Resources.Resources.Format
        Me.PictureBox24.Location = New System.Drawing.Point(19, 16)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(20, 21)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox24.TabIndex = 291
        Me.PictureBox24.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(49, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 37)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Datenimport"
        '
        'Button_KundenDatenImport
        '
        Me.Button_KundenDatenImport.BackColor = System.Drawing.Color.White
        Me.Button_KundenDatenImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KundenDatenImport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_KundenDatenImport.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_KundenDatenImport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_KundenDatenImport.Location = New System.Drawing.Point(18, 80)
        Me.Button_KundenDatenImport.Name = "Button_KundenDatenImport"
        Me.Button_KundenDatenImport.Size = New System.Drawing.Size(258, 26)
        Me.Button_KundenDatenImport.TabIndex = 283
        Me.Button_KundenDatenImport.Text = "Kundendaten aus CSV importieren"
        Me.Button_KundenDatenImport.UseVisualStyleBackColor = False
        '
        'Label_Importstatus
        '
        Me.Label_Importstatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Importstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Importstatus.Location = New System.Drawing.Point(16, 51)
        Me.Label_Importstatus.Name = "Label_Importstatus"
        Me.Label_Importstatus.Size = New System.Drawing.Size(470, 20)
        Me.Label_Importstatus.TabIndex = 15
        Me.Label_Importstatus.Text = "Kundendaten aus einer CSV-Datei importieren"
        '
        'Panel_BenutzerUndRechte
        '
        Me.Panel_BenutzerUndRechte.BackColor = System.Drawing.Color.White
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.TextBox_BenutzerPasswort)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.Label66)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.ComboBox_BenutzerRechte)
        Me.Panel_BenutzerUndRechte.Controls.Add(Me.TextBox_Benutzername)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
