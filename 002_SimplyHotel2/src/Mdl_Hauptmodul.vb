Option Explicit On
Option Strict Off
''' <summary>
''' Holds the application-wide state as public fields and fixed-size arrays of record structures,
''' and runs startup through Main. Field initializers run in declaration order, so each Max* count
''' is set before the arrays sized from it further down. Changing a Max* value later does not resize
''' an array that has already been created.
''' </summary>
Module Mdl_Hauptmodul

    ''' <summary>
    ''' PruefeVersion parses the last 10 characters of this string as a date under the de-DE culture
    ''' set in Main, so the string must keep ending with a dd.MM.yyyy date.
    ''' </summary>
    Public VariableProduktVersion As String = "Version 09.01.2025"
    ''' <summary>
    ''' Main assigns this after setting the culture, and PruefeDongle compares it with Now. Until
    ''' Main sets it, it holds the default Date value.
    ''' </summary>
    Public AblaufDatum As Date
    Public DatenbankPasswort As String = "<DATENBANK_PASSWORT>"
    ''' <summary>
    ''' Stays at its default of 0 unless other code assigns it.
    ''' </summary>
    Public LastFormState As Integer
    Public CtrlIsDown As Boolean
    Public TempScrollbereich As Integer
    Public TempScrollWert As Integer
    Public Rasterx As Integer
    Public RasterY As Integer
    Public SH2_Datenordner As String                 ' Dieser Ordner wird für Kalender, Rechnungen, Menukarten oder Bilder verwendet!!

    Public Buchungsansicht_Zeilenhoehe As Integer = 16
    Public Buchungsansicht_Zeilenbreite As Integer = 44
    Public ZoomFaktor As Integer = 4
    Public GrundFontSize As Single = 7

    ''' <summary>
    ''' These counters are declared without initial values, so each starts at 0 until a load routine
    ''' sets it.
    ''' </summary>
    Public MaxReservierungengeladen As Integer
    Public AngezeigteTageAbStartTag As Integer
    Public ArbeiteMitDemoDaten As Boolean
    Public ProgrammTrotzdemStarten As Boolean
    Public AusgeblendeteBuchungenAnzeigen As Boolean

    Public KontextMenueIndex As Integer
    Public AktuellgewaehlterKalenderTag As Date

    Public TempRechteck As Rectangle
    Public TempRechteckVorher As Rectangle
    Public GruppeVorher As String

    Public LetzterReservierungsIndexMouseOver As Integer
    Public AktuelleReservierungInBearbeitung As String
    Public BenutzerNeuAnmelden As Boolean
    Public ZimmerBelegtDurchGlobalMessage As String
    Public GlobalRegistUrl As String
    Public Feiertageberechnetfuer As Integer
    Public Gesamt_Preis As Double
    Public Gesamt_Preis_Selected As Double
    Public Gesamt_Zahlungen As Double
    Public Zahlbelegdrucken As Boolean
    Public GlobalMessage As String
    Public GlobaleSuchUebergabe As String
    Public GlobaleAdresssnummer As String
    Public GlobalPDFViewerTitel As String
    Public SpringeDirektZurRechnung As Boolean
    Public KontextZimmerNummer As Integer
    Public FuerAuslastungVerfuegbareZimmer As Integer
    ''' <summary>
    ''' Set to True only by PruefeAufTerminalServer. When it is True, PruefeDongle returns demo mode
    ''' before any license module is queried.
    ''' </summary>
    Public IstTerminalserver As Boolean = False
    ''' <summary>
    ''' Receives the raw SESSIONNAME environment value in PruefeAufTerminalServer. It stays an empty
    ''' string until that method runs.
    ''' </summary>
    Public RemoteKennung As String = ""
    Public istInGruppenBuchungsListViewAufbau As Boolean
    Public MaxGruppenBuchungenGefunden As Integer
    Public SammelRechnungsPositionsID As Integer
    Public ImAnAb As Integer
    Public IstInRestaurantVerarbeitung As Boolean
    Public Nachdrucksrechnung As String
    Public GleichZBericht As Boolean
    Public MaxRechnungenGeladen As Integer
    Public ZuWartendeDownloadDatei As String
    Public EtwasFuerAppWurdeGeaendert As Boolean
    Public EtwasFuerCMWurdeGeaendert As Boolean
    ''' <summary>
    ''' These single structure variables hold no data from this module. Main passes them to the
    ''' database-creation calls, one of the matching type for each file.
    ''' </summary>
    Public CMResStructure As CMRes_struct
    Public MaxCMLokalUnbearbeitet As Integer
    Public ZBerichtsStructure As Z_Bericht_struct
    Public LetzteZBerichtsNummer As Integer
    Public BerichtsArt As String
    Public Programmseriennummer As SeriennumStruct
    Public MaxBuchungenFuerSammelRechnungenGeladen As Integer
    ''' <summary>
    ''' Main overwrites this with the result of PruefeDongle, where True means demo mode.
    ''' PruefeAufTerminalServer also sets it to True for remote sessions.
    ''' </summary>
    Public DemoModus As Boolean = False
    ''' <summary>
    ''' Read in PruefeDongle after the online extension dialog closes. OnlineVerlaengertWievielJahre
    ''' gives the number of 365-day steps used to move the stored activation date.
    ''' </summary>
    Public OnlineVerlaengert As Boolean = False
    Public OnlineAktiviert As Boolean = False
    Public OnlineVerlaengertWievielJahre As Integer = 0
    Public MaxGastGeladen As Integer
    Public Gaststructure As Gast_struct
    Public MaxBeherbergunggeladen As Integer
    Public RechnungsStructure As Rechnung_struct
    Public EmailVorlagenStructure As EmailVorlagen_Struct
    Public EmailKontoStructure As EmailKonto_Struct
    Public RechnungsPositionenStructure As RechnungPos_Structure
    Public MaxRechnungsBerichtsPositionenGeladen As Integer
    Public BuchungsPositionenStructur As BuchungsPositionen_struct
    Public Restauranttructure As RestPositionen_struct
    Public ZahlungenStructur As Zahlungen_struct
    Public ReservierungenStructure As Res_struct
    Public ReservierungenDetailsStructure As ResDetails_struct
    Public KalenderStructure As Kalender_struct

    Public AnzahlAktuellerButtons As Integer
    Public AktuellerReservierungsIndexMouseOver As Integer

    Public LetzterAngezeigterPopupPanel As Integer

    ''' <summary>
    ''' Declared with upper bounds of 1 in both dimensions. Any larger use needs a ReDim elsewhere.
    ''' </summary>
    Public ZimmerFreiArray(1, 1) As String
    Public ZimmerFreiArrayEndPreis(1, 1) As Double

    ''' <summary>
    ''' In VB the value is an upper bound, not a count. Every room array sized from it therefore has
    ''' 502 elements, indices 0 to 501.
    ''' </summary>
    Public MaxZimmerAnzahl As Integer = 501
    Public ZimmerButtons(MaxZimmerAnzahl) As Button
    Public ZimmerLabels(MaxZimmerAnzahl) As Label
    Public ZimmerLabels1(MaxZimmerAnzahl) As Label
    Public ZimmerLabels2(MaxZimmerAnzahl) As Label

    ''' <summary>
    ''' Both weekday arrays have indices 0 to 7. Main fills only 1 to 7, with 1 = Sunday, and leaves
    ''' index 0 as Nothing.
    ''' </summary>
    Public WochentageKurz(7) As String
    Public Wochentage(7) As String
    Public scrollSchritte As Integer = 20

    Public Button_Farbverlauf As Boolean = True
    Public Button_Rahmen As Boolean = True

    ''' <summary>
    ''' This sizes Koordinaten and Reservierungen further down, giving 32010 slots each.
    ''' MaxReservierungengeladenFuerApp starts at the same value, but nothing in this module ties
    ''' the two together.
    ''' </summary>
    Public MaxReservierungen As Integer = 32009
    Public MaxReservierungengeladenFuerApp As Integer = 32009
    Public VerfuegbareZimmer(MaxZimmerAnzahl) As Boolean
    ''' <summary>
    ''' Fixed at 1001 slots, indices 0 to 1000. Nothing in this module resizes it.
    ''' </summary>
    Public ListeAllerOffenenGruppenbuchungen(1000) As String


#Region "ChannelManager"

    ''' <summary>
    ''' Serializable like most structures here. All fields are value types or strings, so a default
    ''' instance is all Nothing or zero.
    ''' </summary>
    <Serializable()> Structure CMRes_struct
        '1 Channelmanager beinhaltet Buchungen aus dem Internet über Channelmanager Buchungstool
        Dim UniqueID As String
        Dim Start As Date
        Dim Ende As Date
        Dim CreateDateTime As Date
        Dim RoomCount As Integer
        Dim RoomTypeCode As String
        Dim Kategorie As Integer
        Dim RoomTypeName As String
        Dim AmmountAfterTaxPerRoom As Double
        Dim AmmountAfterTaxPerTotal As Double
        Dim ResGuestRPH As String
        Dim CompanyName As String
        Dim Vorname As String
        Dim Nachname As String
        Dim Telefon As String
        Dim Email As String
        Dim StrasseNummer As String
        Dim Stadt As String
        Dim Postleitzahl As String
        Dim LaenderCode As String
        Dim ReservierungsnummerInSH As String
        Dim StornoGrund As String
        Dim StornoType As String
    End Structure
    ''' <summary>
    ''' MaxCMResMoeglich is the hard upper bound for both arrays below. MaxCMRes starts lower, and
    ''' nothing here links it to the array size.
    ''' </summary>
    Public MaxCMResMoeglich As Integer = 20000
    Public MaxCMRes As Integer = 1000
    Public CMRes(MaxCMResMoeglich) As CMRes_struct
    Public CMResFormDatabase(MaxCMResMoeglich) As CMRes_struct

    ''' <summary>
    ''' Holds field/value string pairs in 101 slots, using the same shape as TSECfg_struct.
    ''' </summary>
    Public CMHotelinfo(100) As Hotelinfo_struct

    Structure Hotelinfo_struct
        Dim Feld As String
        Dim Wert As String
    End Structure

#End Region

#Region "TSE"
    Public MaxTSECfg As Integer = 500
    ''' <summary>
    ''' Sized from MaxTSECfg, giving 501 slots. ZBerichte below gets 4001 slots from MaxZBerichte.
    ''' </summary>
    Public TSECfg(MaxTSECfg) As TSECfg_struct
    Public MaxZBerichte As Integer = 4000
    Public ZBerichte(MaxZBerichte) As Z_Bericht_struct

    Structure TSECfg_struct
        Dim Feld As String
        Dim Wert As String
    End Structure
#End Region

#Region "Sammelrechnungen"

    ''' <summary>
    ''' Fixed sizes of 1001 and 101 slots. Neither array depends on a Max* field.
    ''' </summary>
    Public SammelRechnungsBuchungsListe(1000) As SammelRechnungsBuchungsListe_Struct
    Public RechnungenZurBuchung(100) As RechnungenZurBuchung_Struct

    Structure SammelRechnungsBuchungsListe_Struct
        Dim Reservierungsnummer As String
        Dim Zimmernummer As Integer
        Dim Buttonbezeichnung As String
        Dim von As Date
        Dim bis As Date
        Dim status As Integer
    End Structure

    Public Structure RechnungenZurBuchung_Struct
        Dim Rechnungsnummer As String
        Dim Datum As String
        Dim Betrag As Double
        Dim Formular As String
    End Structure

#End Region

#Region "Gast"
    Public MaxGast As Integer = 30000
    ''' <summary>
    ''' Gaeste has 30001 slots from MaxGast. AktuellerGast has 3 slots, indices 0 to 2.
    ''' </summary>
    Public Gaeste(MaxGast) As Gast_struct
    Public AktuellerGast(2) As Gast_struct
    <Serializable()> Structure Gast_struct
        Dim Kundennummer As String
        Dim anrede As String
        Dim titel As String
        Dim briefanrede As String
        Dim vorname As String
        Dim nachname As String
        Dim firma As String
        Dim uid As String
        Dim adresse As String
        Dim plz As String
        Dim ort As String
        Dim land As String

        Dim herkunft As String
        Dim telefon As String
        Dim email As String

        Dim dokumentennummer As String
        Dim vorteilskartennummer As String
        Dim geburtsdatum As Date
        Dim beruf As String
        Dim kreditkarte As String
        Dim bankverbindung As String
        Dim barrierefrei As Boolean
        Dim vipstatus As Integer

        Dim sonstiges_Memo As String

    End Structure
#End Region


#Region "Postleitzahlendaten"

    Public MaxPLZ As Integer = 22293
    ''' <summary>
    ''' Sized from MaxPLZ, giving 22294 entries. LadePLZDatenbank is called in Main to fill it.
    ''' </summary>
    Public Postleitzahl(MaxPLZ) As PLZStruct

    <Serializable()> Structure PLZStruct
        Dim PLZ As String
        Dim Ort As String
        Dim Land As String
        Dim Bundesland As String
    End Structure

#End Region

#Region "TourismusInfo"

    Public MaxBeherbergung As Integer = 100
    ''' <summary>
    ''' 101 slots. Main fills it through LadeBeherbergung with a country code chosen from
    ''' Firmendaten(1).Einsatzland.
    ''' </summary>
    Public Beherbergung(MaxBeherbergung) As BeherbergungStruct

    <Serializable()> Structure BeherbergungStruct
        Dim Herkunftsland As String
        Dim Kontinent As String
        Dim LaenderCode As Integer
        Dim Laufendenummer As Integer
        Dim Uebernachtungen As Integer
        Dim Ankuenfte As Integer
    End Structure

#End Region

#Region "Rechnungswesen"

    ''' <summary>
    ''' Several arrays here have an upper bound of 1. That suits code that uses a single record at
    ''' index 1, as Main does with Firmendaten(1).
    ''' </summary>
    Public Rechnung(1) As Rechnung_struct
    Public MaxRechnungenInListe As Integer = 100000
    ''' <summary>
    ''' Sized from MaxRechnungenInListe, giving 100001 records.
    ''' </summary>
    Public RechnungenEinesKunden(MaxRechnungenInListe) As Rechnung_struct
    Public MaxEmailVorlagen As Integer = 100
    Public EmailVorlagen(MaxEmailVorlagen) As EmailVorlagen_Struct
    Public EmailKonto(1) As EmailKonto_Struct

    <Serializable()> Structure Rechnung_struct
        Dim Formular As String
        Dim Rechnungsnummer_NODB As String
        Dim Reservierungsnummer As String
        Dim Rechnungsdatum As Date
        Dim Bearbeiter As String
        Dim Kundennummer_Rechnung As String
        Dim Kundennummer_Gast As String

        Dim AdressFeldGast_Memo As String
        Dim AdressFeldRechnung_Memo As String

        Dim UID_Rechnung As String
        Dim Telefon_Rechnung As String
        Dim Email_Rechnung As String

        Dim IndividuellerText As String


        Dim Nettobetrag As Double
        Dim Bruttobetrag As Double
        Dim NettoA As Double
        Dim NettoB As Double
        Dim NettoC As Double
        Dim NettoD As Double
        Dim NettoE As Double
        Dim RezeptionSammelRechnung As Integer

        Dim Fiskalnummer_Memo As String
        Dim FiskalLabel_Memo As String

        Dim Kassenstation As String
    End Structure

    <Serializable()> Structure EmailVorlagen_Struct
        Dim Betreff As String
        Dim Inhalt As String
    End Structure

    <Serializable()> Structure EmailKonto_Struct
        Dim vonEmail As String
        Dim vonName As String
        Dim fixCC As String
        Dim fixBCC As String
        Dim Host As String
        Dim port As Integer
        Dim ssl As Boolean
        Dim login As String
        Dim passwort As String
        Dim mitOutlookVersenden As Boolean
    End Structure

    <Serializable()> Structure RechnungPos_Structure
        ''' <summary>
        ''' Unlike the other structures, which use String for invoice numbers, this one stores the
        ''' invoice number as Long.
        ''' </summary>
        Dim Rechnungsnummer As Long
        Dim Menge As Double
        Dim Preis As Double
        Dim Steuer As Double
        Dim ArtderPosition As Integer
        Dim Artikelbezeichnung As String
    End Structure
    ''' <summary>
    ''' RechnungsPositionen gets 201 slots from MaxRechnungsPosAnzeige.
    ''' ArtikelPositionenAusRechnungen starts at upper bound 1, and MaxArtikelPositionenFuerBericht
    ''' is not used to size anything here.
    ''' </summary>
    Public MaxRechnungsPosAnzeige As Integer = 200
    Public RechnungsPositionen(MaxRechnungsPosAnzeige) As RechnungPos_Structure
    Public MaxArtikelPositionenFuerBericht As Integer = 200000
    Public ArtikelPositionenAusRechnungen(1) As RechnungPos_Structure

    Public Rechnungsformular(1) As Formularstruct

    <Serializable()> Structure Formularstruct
        Dim Kopfzentrieren As Boolean
        Dim Kopfzeile1 As String
        Dim Kopfzeile2 As String
        Dim Kopfzeile3 As String
        Dim Logooben As String
        Dim Absender As String
        Dim Logorechts As String
        Dim KundeUID As Boolean
        Dim KundeTelefon As Boolean
        Dim KundeEmail As Boolean
        Dim Reservierungsnummer As Boolean
        Dim Bearbeiter As Boolean
        Dim Kundennummer As Boolean
        Dim Artikelzusatztext As Boolean
        Dim NureinElementInFusszeile As Boolean
        Dim Fusszeile1 As String
        Dim Fusszeile2 As String
        Dim Fusszeile3 As String
        Dim LogoBreite As Double
        Dim LogoOberhalb As Boolean
        Dim Einzelpreise As Boolean

    End Structure


    <Serializable()> Public Structure Z_Bericht_struct
        Dim ZNummer_NODB As Long
        Dim BerichtsDatum As Date
        Dim vonDatum As Date
        Dim bisDatum As Date
        Dim vonBeleg As Long
        Dim bisBeleg As Long
        Dim Benutzer As String
        Dim Summe As Double


        Dim Fiscal_SN As String
        Dim FiscalCode_Memo As String
        Dim Fiscal_Z As String
    End Structure

    <Serializable()> Structure AuftragsArten_Struct
        Dim Bezeichnung As String
        Dim aktiv As Boolean
        Dim TextOberhalb As String
        Dim TextUnterhalb As String
    End Structure

    ''' <summary>
    ''' Six slots, indices 0 to 5.
    ''' </summary>
    Public Auftragsarten(5) As AuftragsArten_Struct

#End Region

#Region "Buchungen"

#Region "Positionen"


    <Serializable()> Structure BuchungsPositionen_struct
        Dim Reservierungsnummer As String
        Dim ArtDerPosition As Integer
        Dim PositionsNummer As Integer
        Dim ArrangementID As Integer
        Dim ArrangementSubID As Integer
        Dim Artikelbezeichnung As String
        Dim Menge As Double
        Dim Preis As Double
        Dim Steuersatz As Double
        Dim Rechnungsnummer As String
        Dim Markierung_NoDB As String
    End Structure

    ''' <summary>
    ''' BuchungsPositionen is sized from MaxBuchungsPositionen (1001 slots). MaxPositionengeladen
    ''' starts at 0. Restaurantpositionen has a fixed 1001 slots.
    ''' </summary>
    Public MaxBuchungsPositionen As Integer = 1000
    Public MaxPositionengeladen As Integer = 0
    Public BuchungsPositionen(MaxBuchungsPositionen) As BuchungsPositionen_struct
    Public Restaurantpositionen(1000) As RestPositionen_struct
    <Serializable()> Structure RestPositionen_struct
        Dim EintragsDatum As Date
        Dim Reservierungsnummer As String
        Dim Rechnungsnummer As String
        Dim OriginalRechnungsdatum As String
        Dim Artikelbezeichnung As String
        Dim Menge As Double
        Dim Preis As Double
        Dim Steuersatz As Double
    End Structure

    ''' <summary>
    ''' The values run from 0 to 6. They are stored as plain Integer, so renumbering them would
    ''' change the meaning of values already saved.
    ''' </summary>
    Public Enum ArtDerLeistung ' ARRANGEMENTDATENSATZ wird nicht in DB gefüüllt da nur just in Time berechnet
        logis = 0
        isteinetaxe = 1
        isteinartikel = 2
        isteinarrangement = 3
        restaurantkonsumation = 4
        infozeile = 5
        rundungsdifferenz = 6
    End Enum

#End Region

    ''' <summary>
    ''' The three Zahlungseingaenge arrays share the same bound, 2001 slots. They are parallel: an
    ''' index refers to the same entry in all three.
    ''' </summary>
    Public Maxzahlungen As Integer = 5000
    Public Zahlungen(Maxzahlungen) As Zahlungen_struct
    Public MaxZahlungseingaenge As Integer = 2000
    Public ZahlungseingaengeZahlart(MaxZahlungseingaenge) As String
    Public ZahlungseingaengeSumme(MaxZahlungseingaenge) As Double
    Public ZahlungseingaengeMenge(MaxZahlungseingaenge) As Integer


    <Serializable()> Structure Zahlungen_struct
        Dim AutoID As Long
        Dim Reservierungsnummer As String
        Dim Datum As Date
        Dim Betrag As Double
        Dim Zahlart As String
        Dim Bearbeiter As String
        Dim FiscalCodeMemo As String
        Dim FiscalCodeLabelDMemo As String
        Dim FiscalCodeLabel As String
        Dim Belegnummer As String
        Dim bezahltam As String
        Dim PayG As String
    End Structure
#End Region


#Region "Benutzer"

    ' Berechtigungen
    ' 1 = Zimmerauslastungsbalken verändern


    Public MaxBenutzer As Integer = 100
    ''' <summary>
    ''' Both user arrays have 101 slots. Main searches Benutzer from index 1 upward, so index 0 is
    ''' not used as a user there.
    ''' </summary>
    Public Benutzer(MaxBenutzer) As Benutzer_struct
    Public APPBenutzer(MaxBenutzer) As Benutzer_struct
    ''' <summary>
    ''' Starts at index 1. Main replaces it only when the last signed-in user name is found in
    ''' Benutzer.
    ''' </summary>
    Public AktuellerBenutzer As Integer = 1
    <Serializable()> Structure Benutzer_struct
        Dim Name As String
        Dim Code As String
        Dim Berechtigungen As Integer
        Dim Summe As Double
    End Structure
#End Region

#Region "Kategorien"

    Public Kategorieberechnung(1) As KatBerechnung_struct
    <Serializable()> Structure KatBerechnung_struct
        Dim datum As Date
        Dim zimmer As Integer
        Dim normalpreis As Double
        Dim preis As Double
        Dim saison As String
        Dim PreisProPerson As Boolean
    End Structure

#End Region


#Region "Leistungen"

    Public MaxLeistungen As Integer = 1000
    Public Leistungen(MaxLeistungen) As Leistungen_struct
    Public MaxArrangements As Integer = 1000
    Public Arrangements(MaxArrangements) As Arrangement_struct
    <Serializable()> Structure Leistungen_struct
        Dim ID As Integer
        Dim Bezeichnung As String
        Dim Preis As Double
        Dim Steuersatz As Double
        Dim Gruppe As String
        Dim IstHauptleistung As Boolean
        Dim IstOrtstaxe As Boolean
    End Structure
    <Serializable()> Structure Arrangement_struct
        Dim ID As Integer
        Dim GruppenID As Integer
        Dim Menge As Double
        Dim Bezeichnung As String
        Dim Preis As Double
        Dim Standardpreis As Double
        Dim Steuersatz As Double
        Dim Standardsteuersatz As Double
        Dim IstHauptleistung As Boolean ' Muss immer falsch sein bei einem Arrangement!
        Dim IstOrtstaxe As Boolean
    End Structure
#End Region

    ''' <summary>
    ''' Koordinaten and Reservierungen share the bound MaxReservierungen. Each Koord_struct carries
    ''' a reservation number in Reservierung.
    ''' </summary>
    Public Koordinaten(MaxReservierungen) As Koord_struct
    Public Reservierungen(MaxReservierungen) As Res_struct
    Public ReservierungenfuerAPP(1) As Res_struct
    ''' <summary>
    ''' Three slots, indices 0 to 2. ReservierungenfuerAPP above has two.
    ''' </summary>
    Public ReservierungenDetails(2) As ResDetails_struct

    ''' <summary>
    ''' The first nine fields match Res_struct in order and type. ResDetails_struct extends that
    ''' core with guest, billing, pricing and flag fields.
    ''' </summary>
    <Serializable()> Structure ResDetails_struct
        Dim reservierungsnummer As String
        Dim von As Date
        Dim bis As Date
        Dim zimmernummer As Integer
        Dim status As Integer
        Dim buttonbezeichnung As String
        Dim bemerkungmemo As String
        Dim earlylate As Integer
        Dim gruppenreservierungsnummer As String  ' Default = ""

        Dim gastadresse As String
        Dim rechnungsadresse As String

        Dim Zimmerpreisgestaltung As Integer
        Dim Erwachsene As Integer
        Dim Kinder As Integer
        Dim PreisProPerson As Boolean
        Dim ZimmerFix As Boolean


        Dim barrierefrei As Boolean
        Dim Haustier As Boolean
        Dim KeineOrtstaxe As Boolean
        Dim Zustellbett As Boolean
        Dim Parkplatz As Boolean
        Dim Geburtstag As Boolean
        Dim Unvertraeglichkeit As Boolean

        Dim Marketingcode As String
        Dim Bearbeiter As String
        Dim KundenAdressememo As String
        Dim RechnungsAdressememo As String
        Dim Deposit As Double
        Dim Herkunft As String
        Dim CMUniqueID As String

        Dim ReserveDBL As Double

    End Structure

    ''' <summary>
    ''' Holds the compact subset of ResDetails_struct, kept in the large Reservierungen array.
    ''' </summary>
    <Serializable()> Structure Res_struct
        Dim reservierungsnummer As String
        Dim von As Date
        Dim bis As Date
        Dim zimmernummer As Integer
        Dim status As Integer
        Dim buttonbezeichnung As String
        Dim bemerkungmemo As String
        Dim EarlyLate As Integer
        Dim GruppenReservierungsnummer As String  ' Default = ""

    End Structure
    <Serializable()> Structure Koord_struct
        Dim Links As Integer
        Dim Breite As Integer
        Dim Oben As Integer
        Dim Hoehe As Integer
        Dim Reservierung As String
    End Structure

#Region "Verfügbarkeitsabfrage"

    ''' <summary>
    ''' Eleven slots. Main fills indices 0 to 7 and leaves 8 to 10 empty.
    ''' </summary>
    Public Buchungsbalken(10) As Balken_struct
    ''' <summary>
    ''' Each value is the Buchungsbalken index whose label and color Main assigns. Renumbering a
    ''' value would pair it with a different bar.
    ''' </summary>
    Public Enum BuchungsBalkenState
        reserviert = 0
        bestaetigt = 1
        nowshow = 2
        einchecheckt = 3
        ausgecheckt = 4
        abgerechnet = 5
        nichtverfuegbar = 6
        ausgeblendet = 7
    End Enum

    <Serializable()> Structure Balken_struct
        Dim Farbe As Color
        Dim Bezeichnung As String
    End Structure
#End Region

#Region "Kategorien"

    Public MaxKategorien As Integer = 40
    ''' <summary>
    ''' Sized from MaxKategorien, giving 41 slots.
    ''' </summary>
    Public Kategorien(MaxKategorien) As Kategorie_struct
    <Serializable()> Structure Kategorie_struct
        Dim Bezeichnung As String
        Dim PreiseGeltenProPerson As Boolean
        Dim Grundpreisbrutto As Double
        Dim OnlineFrei As Integer
        Dim ZimmerInDieserKategorieVerfuegbar As Integer
        Dim InventoryCode As String
        Dim RoomCount As Integer
    End Structure

    Public MaxSaisonPreise As Integer = 400
    ''' <summary>
    ''' Sized from MaxSaisonPreise, giving 401 slots. Each entry ties a price to a category id and a
    ''' validity range from giltvon to giltbis.
    ''' </summary>
    Public Saisonpreise(MaxSaisonPreise) As Saisonpreise_struct
    <Serializable()> Structure Saisonpreise_struct
        Dim SaisonID As Integer
        Dim KategorieId As Integer
        Dim Bezeichnung As String
        Dim Saisonpreis As Double
        Dim giltvon As Date
        Dim giltbis As Date
    End Structure

    ''' <summary>
    ''' Sized from MaxZimmerAnzahl like ZimmerButtons and the label arrays, so a room index fits all
    ''' of them.
    ''' </summary>
    Public Zimmer(MaxZimmerAnzahl) As Zimmer_struct
    <Serializable()> Structure Zimmer_struct
        Dim Farbe As Color
        Dim Bezeichnung As String
        Dim Rechnungstext As String
        Dim IstLabel As Boolean
        Dim ZaehltAlsZimmer As Boolean
        Dim online As Boolean
        Dim KategorieId As Integer
        Dim Status As Integer
        Dim Ausstattung As String
        Dim AnzahlZimmerGlobal As Integer
        Dim Betten As Integer
        Dim ReinigungsStatus As Integer

        Dim ReinigungsDatum As Date
    End Structure

#End Region

#Region "Kalender"

    ''' <summary>
    ''' 371 slots, enough for any day-of-year value up to 366 as an index.
    ''' </summary>
    Public Kalender(370) As Kalender_struct

    <Serializable()> Structure Kalender_struct
        Dim Inhalt_Memo As String
        Dim Jahr As Integer
        Dim Tag As Integer
    End Structure

#End Region


#Region "StatusLeisteZimmer"

    ''' <summary>
    ''' Eleven slots. Main fills indices 0 to 3.
    ''' </summary>
    Public ZimmerReinigungsstatus(10) As ZimmerReinigungsstatus_struct
    ''' <summary>
    ''' APPReinigung follows MaxZimmerAnzahl. MarketingCodes has a fixed 201 slots.
    ''' </summary>
    Public APPReinigung(MaxZimmerAnzahl) As APPReinigung_struct
    Public MarketingCodes(200) As MarketingCodes_struct

    Public Structure APPReinigung_struct

        Dim ZimmerBezeichnung As String
        Dim ReinigungsStatus As String
        Dim AlterReinigungsStatus As String
        Dim DatumDerAenderung As Date
    End Structure

    ''' <summary>
    ''' ZimmerReinigungsstatus_struct 3 ist nur für die Ziuordnung im Hintergrund und kann insofern ignoriert werden
    ''' </summary>
    <Serializable()> Structure ZimmerReinigungsstatus_struct
        Dim Bezeichnung As String
        Dim Farbe As Color
    End Structure

    <Serializable()> Public Structure MarketingCodes_struct
        Dim Bezeichnung As String
    End Structure

#End Region

    ''' <summary>
    ''' Only index 1 is read in Main. Both the country lookup and the fiscal-country check use
    ''' Firmendaten(1).
    ''' </summary>
    Public Firmendaten(1) As Firmendaten_struct
    <Serializable()> Structure Firmendaten_struct
        Dim Einsatzland As String
        Dim Steuersatz1 As Double
        Dim Steuersatz2 As Double
        Dim Steuersatz3 As Double
        Dim Steuersatz4 As Double
        Dim SteuersatzFuerLogis As Double
        Dim WaehrungsKuerzelHauptwaehrung As String
        Dim WaehrungsKuerzelZweitwaehrung As String
        Dim FuenfRappenRundung As Boolean
        Dim WaehrungsUmrechnungsfaktor As Double

        Dim Firmenbezeichnung As String
        Dim UID As String
        Dim Steuernummer As String

        Dim TSESeriennummer As String

        Dim EFSTA_A_aktiv As Boolean
        Dim EFSTA_D_aktiv As Boolean

        Dim Ortstaxe As Double
        Dim OrtstaxeBezeichnung As String
        Dim OrtstaxeAutomatisch As Boolean
        Dim OrtstaxeNull As Boolean
    End Structure

#Region "Lizenz"

    ''' <summary>
    ''' Filled by PruefeDongle from the stored serial number and from the license module. The day
    ''' counts are derived there from the activation date.
    ''' </summary>
    <Serializable()> Structure SeriennumStruct
        Dim Seriennummer As String
        Dim Prefix5Stellig As Integer
        Dim DongleSeriennummer As Integer
        Dim Pruefsumme As Integer
        Dim Erstaktivierung As Date
        Dim AnzahlBenutzterTage As Integer
        Dim AnzahlVerbleibenderTage As Integer
        Dim DongleSeriennummerAusHardware As Integer
        Dim GenerelleLizenzdauerInTagen As Integer
        Dim ZusatzinfoUeberLizenz As String
    End Structure

#End Region

    ''' <summary>
    ''' FeiertagA has 367 slots. Verpflegungsarten has 11; Main sets 0 to 9 and leaves index 10 as
    ''' Nothing.
    ''' </summary>
    Public FeiertagA(366) As String
    Public Verpflegungsarten(10) As String

    ''' <summary>
    ''' Startup runs in a strict order. The splash form is shown and the culture is fixed, then the
    ''' process checks for a second instance and the system requirements. After that it resolves the
    ''' data folder, checks the license and version, and loads master data. Missing database files
    ''' are created before the login and main-form loop.
    ''' </summary>
    Public Sub Main()
        Frm_AboutMini.Show()
        ' Indices 0, 8 and 9 are set to empty strings. Index 10 is never set here.
        Verpflegungsarten(0) = ""
        Verpflegungsarten(1) = "Frühstück"
        Verpflegungsarten(2) = "Halbpension"
        Verpflegungsarten(3) = "Vollpension"
        Verpflegungsarten(4) = "All inclusive"
        Verpflegungsarten(5) = "Sonder 1"
        Verpflegungsarten(6) = "Sonder 2"
        Verpflegungsarten(7) = "Sonder 3"
        Verpflegungsarten(8) = ""
        Verpflegungsarten(9) = ""

        ' Must come before any Date.Parse in this method or in PruefeVersion. Those parse
        ' dd.MM.yyyy strings, which depend on the German culture.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("de-DE")

        ' Parsed after the culture is set, so the dotted day-month-year text is read correctly.
        AblaufDatum = Date.Parse("31.12.2030")


        ' GetProcessesByName also returns the current process, so a count above 1 means another
        ' copy with the same assembly name is already running.
        If Process.GetProcessesByName _
            (Reflection.Assembly.GetExecutingAssembly().GetName.Name).Length > 1 Then

            MessageBox.Show("Anwendung läuft bereits!", "Anwendung läuft bereits!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End

        Else

            Application.EnableVisualStyles()
            Frm_AboutMini.Label_Statustext.Text = "Prüfe Betriebssystemversion ..."
            Frm_AboutMini.Label_Statustext.Refresh()

            ' Each condition here forces the requirements dialog. The uppercased OS name must
            ' contain one of the two version substrings. The working area must be at least
            ' 1280×768 and the runtime version string must contain "V4". Memory is compared in MB:
            ' 4294967296 bytes divided by 1048576 is 4096, which passes, while 2147483648 bytes
            ' gives 2048, which fails against 2900.
            If (Not UCase(My.Computer.Info.OSFullName).Contains("INDOWS 11") And Not UCase(My.Computer.Info.OSFullName).Contains("WINDOWS 10")) Or (My.Computer.Screen.WorkingArea.Width < 1280 Or My.Computer.Screen.WorkingArea.Height < 768) Or Not UCase(System.Runtime.InteropServices.RuntimeEnvironment.GetSystemVersion).Contains("V4") Or Math.Round(My.Computer.Info.TotalPhysicalMemory / 1048576, 0) < 2900 Then
                Frm_Systemanforderungen.ShowDialog()
                ' The dialog is modal, so this flag is read only after it closes. Startup
                ' continues only if it was set to True.
                If ProgrammTrotzdemStarten = False Then
                    End
                End If
            End If

            Frm_AboutMini.Label_Statustext.Text = "Prüfe Datenordner ..."
            Frm_AboutMini.Label_Statustext.Refresh()

            ' An empty setting falls back to a fixed default path on drive C.
            SH2_Datenordner = My.Settings.SH2_Datenordner
            If SH2_Datenordner = "" Then
                SH2_Datenordner = "C:\Simply Hotel 2"
            End If


            ' If the folder cannot be created or reached, the program shows the path and ends.
            ' Later steps all assume the folder exists.
            Try
                If Not IO.Directory.Exists(SH2_Datenordner) Then
                    IO.Directory.CreateDirectory(SH2_Datenordner)
                End If
            Catch
                MessageBox.Show("Der Datenpfad zu den Simply Hotel 2 Daten ist nicht erreichbar:" & vbNewLine & vbNewLine & SH2_Datenordner, "Pfad nicht erreichbar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try

            ImportSettings(SH2_Datenordner)
            ' Written back after ImportSettings has run, so the setting keeps the folder actually
            ' in use whatever the import set.
            My.Settings.SH2_Datenordner = SH2_Datenordner

            Frm_AboutMini.Label_Statustext.Text = "Prüfe Hilfsdateien ..."
            Frm_AboutMini.Label_Statustext.Refresh()
            Mdl_Allgemein.InstalliereLokaleDateien()

            Frm_AboutMini.Label_Statustext.Text = "Prüfe Lizenzmodul ..."
            Frm_AboutMini.Label_Statustext.Refresh()
            ' True from PruefeDongle means demo mode. That method can also end the process or show
            ' the online extension dialog.
            DemoModus = PruefeDongle()

            ' Needs SH2_Datenordner and the culture already set. It may end the process to run an
            ' update.
            PruefeVersion()


            Frm_AboutMini.Label_Statustext.Text = "Lade Datensätze ..."
            Frm_AboutMini.Label_Statustext.Refresh()

            ' Firmendaten is loaded first among these, because the Select below reads
            ' Firmendaten(1).Einsatzland. The remaining loaders fill their arrays before the main
            ' form is shown.
            LadeFirmendaten()
            LadeKategorien()
            LadeSaisonPreise()
            LadeLeistungen()
            LadeArrangements()
            LadeZimmerInfos()
            LadeAuftragsarten()
            LadeRechnungsformular()
            LadeEmailKonfig()
            LadeEmailVorlagen()
            LadePLZDatenbank()
            LadeBenutzer()
            LadeAPPBenutzer()

            ' ToUpper under de-DE turns a lowercase ö into Ö, so "Österreich" matches. Any country
            ' other than the two listed loads with an empty code.
            Select Case Firmendaten(1).Einsatzland.ToUpper
                Case "ÖSTERREICH"
                    LadeBeherbergung("AT")
                Case "DEUTSCHLAND"
                    LadeBeherbergung("DE")
                Case Else
                    LadeBeherbergung("")
            End Select

            ' These display settings replace the module defaults of 4, True and True.
            ZoomFaktor = My.Settings.Zoomfaktor
            Button_Farbverlauf = My.Settings.Button_Farbverlauf
            Button_Rahmen = My.Settings.Button_Rahmen

            Frm_AboutMini.Label_Statustext.Text = "Initialisiere Variablen ..."
            Frm_AboutMini.Label_Statustext.Refresh()

            ' Index 1 is Sunday, which matches the 1-based Sunday-first numbering of VB's Weekday
            ' function. A value from Weekday can therefore index these arrays directly.
            WochentageKurz(1) = "So"
            WochentageKurz(2) = "Mo"
            WochentageKurz(3) = "Di"
            WochentageKurz(4) = "Mi"
            WochentageKurz(5) = "Do"
            WochentageKurz(6) = "Fr"
            WochentageKurz(7) = "Sa"

            Wochentage(1) = "Sonntag"
            Wochentage(2) = "Montag"
            Wochentage(3) = "Dienstag"
            Wochentage(4) = "Mittwoch"
            Wochentage(5) = "Donnerstag"
            Wochentage(6) = "Freitag"
            Wochentage(7) = "Samstag"

            ' Index order must match BuchungsBalkenState: 0 requested, 1 confirmed, and so on up
            ' to 7 hidden.
            Buchungsbalken(0).Bezeichnung = "angefragt"
            Buchungsbalken(0).Farbe = Color.LightYellow

            Buchungsbalken(1).Bezeichnung = "bestätigt"
            Buchungsbalken(1).Farbe = Color.LightBlue

            Buchungsbalken(2).Bezeichnung = "NoShow"
            Buchungsbalken(2).Farbe = Color.OrangeRed

            Buchungsbalken(3).Bezeichnung = "eingecheckt"
            Buchungsbalken(3).Farbe = Color.LimeGreen

            Buchungsbalken(4).Bezeichnung = "ausgecheckt"
            Buchungsbalken(4).Farbe = Color.WhiteSmoke

            Buchungsbalken(5).Bezeichnung = "abgerechnet"
            Buchungsbalken(5).Farbe = Color.White

            Buchungsbalken(6).Bezeichnung = "nicht verfügbar"
            Buchungsbalken(6).Farbe = Color.DarkSlateGray

            Buchungsbalken(7).Bezeichnung = "ausgeblendet"
            Buchungsbalken(7).Farbe = Color.Yellow

            ' Cleaning states 0 to 3 are indexed the same way a room's status value is read.
            ZimmerReinigungsstatus(0).Bezeichnung = "sauber"
            ZimmerReinigungsstatus(0).Farbe = Color.White

            ZimmerReinigungsstatus(1).Bezeichnung = "zu reinigen"
            ZimmerReinigungsstatus(1).Farbe = Color.LawnGreen

            ZimmerReinigungsstatus(2).Bezeichnung = "endreinigen"
            ZimmerReinigungsstatus(2).Farbe = Color.OrangeRed

            ZimmerReinigungsstatus(3).Bezeichnung = "technisches Problem"
            ZimmerReinigungsstatus(3).Farbe = Color.Blue
            ' Farbe wird bei Funktion Zimmerauslastung angezeigt - zimmer als unvermietbar gemeldet

            If Not IO.Directory.Exists(IO.Path.Combine(SH2_Datenordner, "pdf")) Then
                ' Creates the pdf subfolder under the data folder only when it is missing.
                IO.Directory.CreateDirectory(IO.Path.Combine(SH2_Datenordner, "pdf"))
            End If

            ' The LOG subfolder gets the same create-if-missing treatment as pdf.
            If Not IO.Directory.Exists(IO.Path.Combine(SH2_Datenordner, "LOG")) Then
                IO.Directory.CreateDirectory(IO.Path.Combine(SH2_Datenordner, "LOG"))
            End If
            ' Both labels are cleared because the steps below build the status text by appending
            ' with &=.
            Frm_about.Label_StatusAusgabe.Text = ""
            Frm_about.Label_Einzelstatus.Text = ""

            Dim strWeg As String = ""
            ' Each database file below is created only when its .sh2 file does not exist.
            ' Frm_about appears only when at least one file has to be created. DoEvents after each
            ' appended label lets the form repaint before the next blocking call.
            strWeg = IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2")
            If IO.File.Exists(strWeg) = False Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Rechnungen Datenbank ..."
                Warte(0.1)
                ' Three tables share this one file: rechnungen is created with the file, then
                ' positionen and zberichte are added to it.
                Mdl_Datenbank.ErstelleDatenbank(strWeg, RechnungsStructure, "rechnungen")
                Mdl_Datenbank.ErstelleDatenbankTabelle(strWeg, RechnungsPositionenStructure, "positionen")
                Mdl_Datenbank.ErstelleDatenbankTabelle(strWeg, ZBerichtsStructure, "zberichte")
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "gast.sh2")
            If IO.File.Exists(strWeg) = False Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Gast Datenbank ..."
                Warte(0.1)
                ' A new guest file is followed at once by demo guest data. The same demo call also
                ' follows the creation of the kalender and cm files.
                ErstelleDatenbank(strWeg, Gaststructure, "gast")
                Mdl_Datenbank.ErstelleDemoGastDaten()
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "kalender.sh2")
            If IO.File.Exists(strWeg) = False Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Kalender Datenbank ..."
                Warte(0.1)
                ErstelleDatenbank(strWeg, KalenderStructure, "kalender")
                Mdl_Datenbank.ErstelleDemoGastDaten()
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "restaurant.sh2")
            If IO.File.Exists(strWeg) = False Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Restaurant Datenbank ..."
                Warte(0.1)
                Mdl_Datenbank.ErstelleDatenbank(strWeg, Restauranttructure, "restaurant")
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "zahlungen.sh2")
            If IO.File.Exists(strWeg) = False Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Zahlungen Datenbank ..."
                Warte(0.1)
                Mdl_Datenbank.ErstelleDatenbank(strWeg, ZahlungenStructur, "zahlungen")
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "reservierungendetails.sh2")
            If (IO.File.Exists(strWeg) = False) Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Buchungsdetails Datenbank ..."
                Warte(0.1)
                Mdl_Datenbank.ErstelleDatenbank(strWeg, ReservierungenDetailsStructure, "reservierungendetails")
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "buchungspositionen.sh2")
            If (IO.File.Exists(strWeg) = False) Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Buchungspositionen Datenbank ..."
                Warte(0.1)
                Mdl_Datenbank.ErstelleDatenbank(strWeg, BuchungsPositionenStructur, "buchungspositionen")
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2")
            If (IO.File.Exists(strWeg) = False) Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle Buchungsdatenbank ..."
                Warte(0.1)
                ' Creating the reservations file is the only point where the user is offered demo
                ' bookings.
                Mdl_Datenbank.ErstelleDatenbank(strWeg, ReservierungenStructure, "reservierungen")
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()

                ' The empty Then branch means the demo steps run only when the user answers Yes.
                If Not MessageBox.Show("Sollen Demobuchungen erstellt werden?", "Demobuchungen erstellen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Else
                    Frm_about.Label_StatusAusgabe.Text &= "Berechne Demobuchungen ..."
                    Warte(0.1)
                    ' Demo reservations are computed with the range arguments -60 and 90. The
                    ' three save calls then run in order: reservations, details, positions.
                    Mdl_Datenbank.ErstelleDemoReservierungen(-60, 90)
                    Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                    Application.DoEvents()

                    Frm_about.Label_StatusAusgabe.Text &= "Speichere Demoreservierungen ..."
                    Warte(0.1)
                    Mdl_Datenbank.SpeichereDemoReservierungen()
                    Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                    Application.DoEvents()

                    Frm_about.Label_StatusAusgabe.Text &= "Speichere Demoreservierungen Details ..."
                    Warte(0.1)
                    Mdl_Datenbank.SpeichereDemoReservierungenDetails()
                    Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                    Application.DoEvents()

                    Frm_about.Label_StatusAusgabe.Text &= "Speichere Demoreservierungen Positionen ..."
                    Warte(0.1)
                    Mdl_Datenbank.SpeichereDemoReservierungenPositionen()
                    Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                    Application.DoEvents()
                End If
            End If

            strWeg = IO.Path.Combine(SH2_Datenordner, "cm.sh2")
            If IO.File.Exists(strWeg) = False Then
                Frm_about.Show()
                Application.DoEvents()
                Frm_about.Label_StatusAusgabe.Text &= "Erstelle ChannelManager Datenbank ..."
                Warte(0.1)
                Mdl_Datenbank.ErstelleDatenbank(strWeg, CMResStructure, "cm")
                Mdl_Datenbank.ErstelleDemoGastDaten()
                Frm_about.Label_StatusAusgabe.Text &= " ✔" & vbNewLine
                Application.DoEvents()
            End If

            ' The fiscal check runs only when its setting is enabled. It compares the configured
            ' operating country with the country code reported after GetEFSTA_STATE_V2.
            If My.Settings.EFSTA_Aktiv Then
                Frm_about.Label_Einzelstatus.Text = "Initialisiere EFSTA Fiskalfunktionen ..."
                Application.DoEvents()
                GetEFSTA_STATE_V2()

                ' A mismatch only produces a warning and startup continues. Germany must report
                ' "DE" and Austria "AT"; any other Einsatzland never triggers the message.
                If (Firmendaten(1).Einsatzland.ToUpper() = "DEUTSCHLAND" And EFSTA_STATE_Country.ToUpper() <> "DE") Or (Firmendaten(1).Einsatzland.ToUpper() = "ÖSTERREICH" And EFSTA_STATE_Country.ToUpper() <> "AT") Then
                    MessageBox.Show("Die EFSTA Fiskal- und Ländereinstellungen sind falsch konfiguriert. Bitte unbedingt berichtigen!" & vbNewLine & vbNewLine & "Einsatzland laut Steuereinstellung: " & Firmendaten(1).Einsatzland & vbNewLine & "EFSTA EFR-Dienst Länderversion: " & EFSTA_STATE_Country, "EFSTA Konfiguration falsch!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If


            Frm_about.Label_Einzelstatus.Text = "Überprüfe Lizenzstatus ..."
            Frm_AboutMini.Label_Statustext.Text = "Prüfe Lizenzsstatus ..."
            Frm_AboutMini.Label_Statustext.Refresh()
            Application.DoEvents()
            ' UebermittleAPILizenzdaten is called twice in a row, each time under its own status
            ' text.
            UebermittleAPILizenzdaten()

            Frm_about.Label_Einzelstatus.Text = "Gleiche Lizenzdaten ab ...."
            Frm_about.Label_Einzelstatus.Refresh()
            UebermittleAPILizenzdaten()

            Frm_AboutMini.Label_Statustext.Text = "Starte Buchungsoberfläche ..."
            Frm_AboutMini.Label_Statustext.Refresh()
            ' Loads holidays for the current calendar year only.
            GetAlleFeiertag(Now.Year)
            Frm_about.Label_Einzelstatus.Text = ""


            ' Both splash forms are closed before the login dialog and the main form appear.
            Frm_about.Close()
            Frm_AboutMini.Close()
            ' An empty saved user name leaves index 1. Otherwise the first Benutzer entry from
            ' index 1 whose Name equals the saved name becomes current. If no entry matches,
            ' AktuellerBenutzer keeps its previous value.
            If My.Settings.ZuletztAngemeldeterBenutzer = "" Then
                AktuellerBenutzer = 1
            End If
            For i = 1 To MaxBenutzer
                If Benutzer(i).Name = My.Settings.ZuletztAngemeldeterBenutzer And Not My.Settings.ZuletztAngemeldeterBenutzer = "" Then
                    AktuellerBenutzer = i
                    Exit For
                End If
            Next

' Jump target for signing in again. It is reached after the main form closes with
' BenutzerNeuAnmelden set.
lodfg:      ' Hier hinspringen nach der Benutzerneuanmeldung.

            ' The login dialog appears either when signing in again was requested or when the
            ' setting requires a login at every start.
            If BenutzerNeuAnmelden = True Or My.Settings.BenutzerAnmeldungErforderlich Then
                Frm_Benutzeranmeldung.ShowDialog()
            End If

            ' Reset before the main form opens, so only a new request made while that form is
            ' shown loops back to the login.
            BenutzerNeuAnmelden = False
            Frm_Hauptform.ShowDialog()

            If BenutzerNeuAnmelden = True Then
                GoTo lodfg
            End If

            ' Reached only when the main form closes without a request to sign in again. The
            ' settings are then exported to the data folder.
            ExportSettings(SH2_Datenordner)


        End If
    End Sub


    ''' <summary>
    ''' Returns True for demo mode and False only for a fully matched, unexpired license. Several
    ''' paths return True early: a remote session, an empty serial, prefix 11111, a bad checksum, or
    ''' a module that cannot be opened or read. Prüfung starts True and becomes False only when the
    ''' hardware serial matches, so every later failure leaves demo mode in place.
    ''' </summary>
    Public Function PruefeDongle() As Boolean
        ' When the version is past AblaufDatum, a message and the update dialog are shown, but the
        ' license check continues afterwards.
        If Now() > AblaufDatum Then
            MessageBox.Show("Ihre Programmversion ist veraltet. " & vbNewLine & vbNewLine & "Bitte machen Sie ein kostenloses Update um von den neuesten Funktionen zu profitieren und weiterhin finanzkonform zu arbeiten.", "Versionsprüfung ergab: Out of Date", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            frm_update.ShowDialog()
        End If

        PruefeAufTerminalServer()

        ' Remote sessions skip the hardware module entirely and always run in demo mode.
        If IstTerminalserver = True Then
            Return True ' Nur Demomodus erlaubt bei Verwendung von Terminalserver Windows
        End If

        Const LC_SUCCESS As Integer = &H0
        Dim ret As Integer
        Dim Dongledevice As Integer
        Dim Dongle_Handle As Integer
        Programmseriennummer.Seriennummer = My.Settings.Programmseriennummer

        If Programmseriennummer.Seriennummer = "" Then
            Return True ' Keine Lizenznummer eingegeben angegeben, somit im Demomodus starten!
        End If

        ' Serial numbers equal to any of the listed values end the program after a message.
        If Programmseriennummer.Seriennummer = "xxx" Or Programmseriennummer.Seriennummer = "xxx" Or Programmseriennummer.Seriennummer = "xxx" Or Programmseriennummer.Seriennummer = "xxx" Then
            MsgBox("Diese Lizenznummer ist gesperrt!")
            End
        End If

        Programmseriennummer.ZusatzinfoUeberLizenz = "Demoversion"
        Programmseriennummer.DongleSeriennummerAusHardware = 0
        ' The serial is split by character position: 5 prefix characters, then 8 characters from
        ' position 7, then 2 checksum characters from position 16. Option Strict Off converts each
        ' piece to Integer implicitly.
        Programmseriennummer.Prefix5Stellig = Left(Programmseriennummer.Seriennummer, 5)
        Programmseriennummer.DongleSeriennummer = Mid(Programmseriennummer.Seriennummer, 7, 8)
        Programmseriennummer.Pruefsumme = Mid(Programmseriennummer.Seriennummer, 16, 2)

        ' The checksum is the last two digits of the dongle serial modulo the prefix. For example,
        ' 12345678 Mod 85000 = 20678, so the checksum must be 78. A remainder below 10 keeps a
        ' single digit.
        Dim PrefixTest As Integer = Right((Programmseriennummer.DongleSeriennummer Mod Programmseriennummer.Prefix5Stellig), 2)
        ' Prefix 11111 returns demo mode before the checksum is compared.
        If Programmseriennummer.Prefix5Stellig = 11111 Then
            Return True ' Demoschlüssel
        End If

        If Not PrefixTest = Programmseriennummer.Pruefsumme Then
            ' Wenn Prüfung zu True dann weitermachen sonst beim Startdialog abbrechen,dass Seriennummer falsch sein muss
            Return True ' Fehlerhafte Seriennummer
        End If

        Dongledevice = 0
        ' Scans module slots 0 to 9. Each slot is opened, its hardware serial is compared with the
        ' serial number, and the handle is closed. The loop does not stop at a match, so the last
        ' matching slot wins; with no match, slot 0 is used below.
        For i = 0 To 9
            ret = LC_open(960901444, i, Dongle_Handle)
            If ret = LC_SUCCESS Then
                Dim Dongle_Info As New LC_hardware_info()
                ret = LC_get_hardware_info(Dongle_Handle, Dongle_Info)
                If Programmseriennummer.DongleSeriennummer = CInt(System.Text.Encoding.Default.GetString(Dongle_Info.serialNumber)) Then
                    Dongledevice = i
                    ret = LC_close(Dongle_Handle)
                Else
                    ret = LC_close(Dongle_Handle)
                End If
            End If
        Next

        Dim Prüfung As Boolean = True
        Dim Dongle_Informationen As New LC_hardware_info
        Dim Dongle_Handle_Daten As Integer
        ' The chosen slot is reopened with its own handle for the reads and writes that follow.
        ' This handle is closed at the end of the method.
        ret = LC_open(960901444, Dongledevice, Dongle_Handle_Daten)
        If ret <> LC_SUCCESS Then
            ' The missing-module message is skipped for prefixes 0 and 11111, but demo mode is
            ' returned either way.
            If Not Programmseriennummer.Prefix5Stellig = 0 And Not Programmseriennummer.Prefix5Stellig = 11111 Then
                MessageBox.Show("USB Lizenzmodul wurde nicht gefunden. Simply Hotel 2 wird im Demomodus gestartet!", "USB Lizenzmodul nicht gefunden!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

            Return True

        End If

        ret = LC_get_hardware_info(Dongle_Handle_Daten, Dongle_Informationen)
        If ret = LC_SUCCESS Then
            Programmseriennummer.DongleSeriennummerAusHardware = CInt(System.Text.Encoding.Default.GetString(Dongle_Informationen.serialNumber))
            ' Only a matching hardware serial clears Prüfung. A mismatch shows a warning and
            ' continues with Prüfung still True.
            If Programmseriennummer.DongleSeriennummer = Programmseriennummer.DongleSeriennummerAusHardware Then
                Prüfung = False
            Else
                MessageBox.Show("USB Lizenzmodul passt nicht zur hinterlegten Lizenznummer. Simply Hotel 2 wird im Demomodus gestartet!", "Falsches USB Lizenzmodul!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            Return True
        End If

        ' Prefixes 82000 to 84999 give 365 days and 85000 to 89999 give 10000 days. Other prefixes
        ' leave the duration field as it was.
        If Programmseriennummer.Prefix5Stellig > 81999 And Programmseriennummer.Prefix5Stellig < 85000 Then ' 1 Jahres Lizenz
            Programmseriennummer.GenerelleLizenzdauerInTagen = 365
            Programmseriennummer.ZusatzinfoUeberLizenz = "1 Jahres Lizenz"
        End If

        If Programmseriennummer.Prefix5Stellig > 84999 And Programmseriennummer.Prefix5Stellig < 90000 Then ' unlimited Lizenz
            Programmseriennummer.GenerelleLizenzdauerInTagen = 10000
            Programmseriennummer.ZusatzinfoUeberLizenz = "Unlimited"
        End If
        ' A failed password step ends in demo mode. When Prüfung is still True, the stored data is
        ' not read at all.
        ret = LC_passwd(Dongle_Handle_Daten, 1, "<DONGLE_PASSWORT>")
        If ret = LC_SUCCESS Then
            If Prüfung Then
                ' Keine Passwortabfrage wenns nicht stimmt, soll nämlich kein Programmstart ermöglicht werden
            Else
                Dim ZuVerarbeitenderText As String = LeseDatenVonDongle(Dongle_Handle_Daten)

                ' Stored data starts with the marker "#FlexX", followed by a 10-character
                ' activation date at positions 7 to 16. That date is parsed under the current
                ' culture.
                If Left(ZuVerarbeitenderText, 6) = "#FlexX" Then
                    Programmseriennummer.Erstaktivierung = Mid(ZuVerarbeitenderText, 7, 10)
                    Programmseriennummer.AnzahlBenutzterTage = DateDiff(DateInterval.Day, Programmseriennummer.Erstaktivierung, Now())
                    ' Example: a 365-day license activated 380 days ago gives 380 used days and
                    ' -15 remaining.
                    Programmseriennummer.AnzahlVerbleibenderTage = Programmseriennummer.GenerelleLizenzdauerInTagen - Programmseriennummer.AnzahlBenutzterTage
                    ' More than 30 days past expiry switches to demo mode. Being exactly at -30 is
                    ' handled in the dialog branch below.
                    If Programmseriennummer.AnzahlVerbleibenderTage < -30 Then 'Lizenz ist schon um mehr als 30 Tage - die Onlineverlängerung- abgelaufen,dann deaktiviere Lizenz
                        Prüfung = True
                    End If

                    ' The extension dialog is shown only when the license has expired and neither
                    ' the main form nor the settings form is visible.
                    If Programmseriennummer.AnzahlVerbleibenderTage < 0 And Programmseriennummer.DongleSeriennummerAusHardware = Programmseriennummer.DongleSeriennummer And Frm_Hauptform.Visible = False And Frm_Einstellungen.Visible = False Then
                        frm_LizenzverlaengerungOnline.ShowDialog()
                        If OnlineVerlaengert = True Then
                            ' The activation date is moved forward by 365 days per purchased year.
                            ' For example, 400 used days of 365 become 35 used days after a
                            ' one-year extension. The process then ends so that the new date is
                            ' read on the next start.
                            SchreibeDatenAufDongle("#FlexX" & Programmseriennummer.Erstaktivierung.AddDays(OnlineVerlaengertWievielJahre * 365).ToShortDateString, Dongle_Handle_Daten)
                            If OnlineVerlaengertWievielJahre > 1 Then
                                MsgBox("Die Lizenz Ihrer Simply Hotel 2 wurde online um " & OnlineVerlaengertWievielJahre.ToString & " Jahre verlängert. Bitte starten Sie Simply Hotel 2 neu um die Änderungen anzuwenden!", MsgBoxStyle.Information, "Lizenz wurde erneuert")
                            Else
                                MsgBox("Die Lizenz Ihre Simply Hotel 2 wurde online um 1 Jahr ab " & Programmseriennummer.Erstaktivierung.AddDays(365).ToShortDateString & " verlängert. Bitte starten Sie Simply Hotel 2 neu um die Änderungen anzuwenden!", MsgBoxStyle.Information, "Lizenz wurde erneuert")
                            End If
                            End
                        Else
                            ' Grace days left equal 30 plus the (negative) remaining days. For
                            ' example, -12 gives 18 days. At exactly -30 or below, the Else branch
                            ' switches to demo mode.
                            Dim TempRestzeit As Integer = 30 + Programmseriennummer.AnzahlVerbleibenderTage
                            If Programmseriennummer.AnzahlVerbleibenderTage > -30 Then
                                MessageBox.Show("Die Gültigkeitsdauer Ihrer Lizenz ist vor einigen Tagen abgelaufen." & vbNewLine &
                "Erwerben Sie bitte bei Ihrem Händler eine Lizenzverlängerung!" & vbNewLine & vbNewLine & "Um einen unterbrechungsfreien Betrieb zu gewährleisten, haben wir das erste Monat der Verlängerung für Sie bereits aktiviert." & vbNewLine & vbNewLine & "Sie haben noch " & TempRestzeit.ToString & " Tage Zeit die Lizenzverlängerung bei Ihrem Händler zu bestellen und zu aktivieren!", "Lizenz abgelaufen", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Else
                                Prüfung = True
                                MessageBox.Show("Die Gültigkeitsdauer Ihrer Lizenz und unsere 30 Tage Reserverlaufzeit sind bereits abgelaufen." & vbNewLine &
                "Erwerben Sie bitte bei Ihrem Händler eine Lizenzverlängerung!" & vbNewLine & "Sie können die Software nur noch als Demoversion verwenden!", "Lizenz abgelaufen", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    End If
                Else

                    ' If no marker is found, today's short date is written with the marker, which
                    ' records it as the first activation.
                    SchreibeDatenAufDongle("#FlexX" & Now.ToShortDateString, Dongle_Handle_Daten)
                End If
            End If
        Else
            MsgBox("Dongle Userpasswort inkorrekt! ERROR CODE : " & Str(ret))
            Prüfung = True
        End If
        ' The data handle is closed on every path that reaches here, and Prüfung is returned. The
        ' early Return paths above exit before this close.
        ret = LC_close(Dongle_Handle_Daten)
        Return Prüfung

    End Function

    ''' <summary>
    ''' Converts the text with the shared helper and writes it through the module handle. Any
    ''' nonzero status is reported in a message; nothing else happens on failure.
    ''' </summary>
    Public Sub SchreibeDatenAufDongle(ByVal Daten As String, ByVal Handle As Integer)
        Dim ret As Integer
        Dim ByteArray As Byte() = Mdl_Allgemein.TextStringToByteArray(Daten)
        ' Uses the same 0 argument as LeseDatenVonDongle, so the data written here is what that
        ' method reads back.
        ret = LC_write(Handle, 0, ByteArray(0))
        If Not ret = 0 Then
            MsgBox("USB Lizenzmodul konnte nicht beschrieben werden! ERROR CODE : " & Str(ret))

        End If
    End Sub

    ''' <summary>
    ''' Reads into a 512-byte buffer and converts it back to text. On a nonzero status it shows the
    ''' error code and returns the literal "ERROR" instead of data.
    ''' </summary>
    Public Function LeseDatenVonDongle(ByVal Handle As Integer) As String
        Dim Intwert As Integer
        Dim rtbuf(511) As Byte
        Intwert = LC_read(Handle, 0, rtbuf(0))
        If Intwert = 0 Then
            Return Mdl_Allgemein.ByteArrayToTextString(rtbuf)
        Else
            MsgBox("Vom USB Lizenzmodul konnte nicht gelesen werden! ERROR CODE : " & Str(Intwert))
            Return "ERROR"
        End If
    End Function

    ''' <summary>
    ''' Treats a session as remote when SESSIONNAME contains "RDP" and does not end in "#0". For
    ''' example, "RDP-Tcp#3" counts as remote, while "Console" does not. An unset variable makes
    ''' InStr return 0, so it is not treated as remote. A remote session sets both flags and shows a
    ''' maintenance-mode warning.
    ''' </summary>
    Public Sub PruefeAufTerminalServer()
        ' SESSIONNAME=RDP-Tcp             bei Verbindung über Terminalserver
        RemoteKennung = System.Environment.GetEnvironmentVariable("SESSIONNAME")
        If InStr(RemoteKennung, "RDP") <> 0 And Right(RemoteKennung, 2) <> "#0" Then
            IstTerminalserver = True
            DemoModus = True
            MessageBox.Show("ACHTUNG WARTUNGSMODUS - Produktivbetrieb nicht möglich!" & vbNewLine & vbNewLine & "Das USB-Lizenzmodul wird bei Zugriff über 'Remote Desktop' oder 'Terminalserver' aus Lizenzgründen nicht abgefragt!" & vbNewLine & vbNewLine & "Verwenden Sie für die Fernsteuerung Ihrer Kasse externe Programme wie z.B. 'Teamviewer', 'VNC' oder ähnliche!", "Betriebsmodus 'Windows Remotedesktop' verhindert Produktivbetrieb", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If


    End Sub

    ''' <summary>
    ''' Uses version.sh2 in the shared data folder to hold the newest version string seen. If
    ''' another installation recorded a newer date, this copy replaces itself from updatefile.sh2
    ''' through a batch file and ends. If the recorded date is older, this executable publishes
    ''' itself as updatefile.sh2. In both cases the file is then rewritten with this build's
    ''' version.
    ''' </summary>
    Public Sub PruefeVersion()

        Dim strVersionWeg As String = IO.Path.Combine(SH2_Datenordner, "version.sh2")
        Dim Installedversion As String = ""
        If IO.File.Exists(strVersionWeg) Then
            Dim MyFile As System.IO.StreamReader
            MyFile = My.Computer.FileSystem.OpenTextFileReader(strVersionWeg)
            Installedversion = MyFile.ReadLine()
            MyFile.Close()
        End If

        Dim strPfad1 As String = IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory(), "Simply Hotel 2.exe")
        Dim strPfad2 As String = IO.Path.Combine(SH2_Datenordner, "updatefile.sh2")

        If Installedversion <> "" Then
            ' Only the last 10 characters of each version string are compared, parsed as dates
            ' under the de-DE culture that Main sets beforehand.
            If Date.Parse(Right(Installedversion, 10)) > Date.Parse(Right(VariableProduktVersion, 10)) Then
                MessageBox.Show("Sie verwenden eine ältere Version als ein anderer Benutzer im Netzwerk. Es wird die neue Programmdatei automatisch installiert.", "Veraltete Programmversion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' If the update file is missing, no update runs. Startup continues, and the
                ' version file is then rewritten with this build's version string.
                If IO.File.Exists(strPfad2) Then

                    Dim Freifile As New Integer
                    Freifile = FreeFile()

                    Try
                        ' The batch file is written with a relative name into the current working
                        ' directory, and Process.Start below starts it from there.
                        FileOpen(Freifile, "update.bat", OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                        ' The pauses give this process time to end and release the executable
                        ' before xcopy overwrites it. The empty quoted argument to START is taken
                        ' as the window title, so the quoted program path is run rather than used
                        ' as the title.
                        PrintLine(Freifile, "TIMEOUT 2")
                        PrintLine(Freifile, "xcopy " & Chr(34) & strPfad2 & Chr(34) & " " & Chr(34) & strPfad1 & Chr(34) & " /y")
                        PrintLine(Freifile, "TIMEOUT 2")
                        PrintLine(Freifile, "START " & Chr(34) & Chr(34) & " " & Chr(34) & strPfad1 & Chr(34))
                        PrintLine(Freifile, "EXIT")
                        FileClose(Freifile)
                        ' Schließe die Datei
                    Catch
                        ' Toubleshooting/Errorhandling, falls es denn nötig sein sollte
                        FileClose(Freifile)
                        MessageBox.Show("Die Updatedatei konnte nicht erstellt werden. Die neue Programmdatei wurde nicht installiert.", "Update nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End Try

                    ' The batch file is started and this process ends at once, so the executable
                    ' can be replaced.
                    System.Diagnostics.Process.Start("update.bat")
                    End
                End If
            End If
            ' Running a newer build than the one recorded copies this executable over any existing
            ' updatefile.sh2. Installations that start later can then update from it.
            If Date.Parse(Right(Installedversion, 10)) < Date.Parse(Right(VariableProduktVersion, 10)) Then
                If IO.File.Exists(strPfad2) Then
                    IO.File.Delete(strPfad2)
                End If
                IO.File.Copy(strPfad1, strPfad2)
            End If
        End If
        Dim MyFile2 As System.IO.StreamWriter
        ' StreamWriter schreibt in die Datei
        MyFile2 = My.Computer.FileSystem.OpenTextFileWriter(IO.Path.Combine(SH2_Datenordner, "version.sh2"), False)
        ' False bedeutet Überschreiben. Mit True kann angehängt werden.
        MyFile2.WriteLine(VariableProduktVersion)
        ' The file is opened in overwrite mode, so version.sh2 always holds this build's string
        ' after any start that gets this far.
        MyFile2.Close()

    End Sub


End Module
