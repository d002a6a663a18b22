''' <summary>
''' Loads the master-data tables of stammdaten.sh2 into their shared arrays and, on first start,
''' builds that file with demo content. Each loader hands LadeStammdaten one table name and the
''' array it fills. SchreibeAPPBenutzer and ErstelleStammdaten are the only subs here that write.
''' ErstelleStammdaten first creates the file and all its tables, then fills some arrays in place
''' and saves each table right after filling it, so the arrays already hold the demo data when it
''' returns. Those arrays must already be sized for the slots it writes: at least index 10 for
''' Zimmer, 5 for Leistungen and Auftragsarten, and 2 for Kategorien.
''' </summary>
Module Mdl_Stammdaten

    ' The tables of stammdaten.sh2; load and save go through LadeStammdaten/SpeichereStammdaten
    ' (Mdl_Datenbank), e.g. SpeichereStammdaten("zimmer", Zimmer) after a change.

    Sub LadeFirmendaten()
        LadeStammdaten("firmendaten", Firmendaten)
    End Sub

    Sub LadeKategorien()
        LadeStammdaten("kategorien", Kategorien)
    End Sub

    Sub LadeSaisonPreise()
        LadeStammdaten("saisonpreise", Saisonpreise)
    End Sub

    Sub LadeLeistungen()
        LadeStammdaten("leistungen", Leistungen)
    End Sub

    Sub LadeArrangements()
        LadeStammdaten("arrangements", Arrangements)
    End Sub

    ''' <summary>
    ''' Room number = array index. The room count is kept in Zimmer(1).AnzahlZimmerGlobal.
    ''' </summary>
    Sub LadeZimmerInfos()
        Dim iHoechsteZimmernummer As Integer = LadeStammdaten("zimmer", Zimmer)
        ' A stored non-zero count on room 1 wins. Only when that count is 0 does the Integer
        ' returned by LadeStammdaten for the zimmer table become the count.
        If Zimmer(1).AnzahlZimmerGlobal = 0 Then Zimmer(1).AnzahlZimmerGlobal = iHoechsteZimmernummer
    End Sub

    Sub LadeAuftragsarten()
        LadeStammdaten("auftragsarten", Auftragsarten)
    End Sub

    Sub LadeRechnungsformular()
        LadeStammdaten("rechnungsformular", Rechnungsformular)
    End Sub

    Sub LadeEmailKonfig()
        LadeStammdaten("emailkonto", EmailKonto)
    End Sub

    Sub LadeEmailVorlagen()
        LadeStammdaten("emailvorlagen", EmailVorlagen)
    End Sub

    Sub LadeBenutzer()
        LadeStammdaten("benutzer", Benutzer)
    End Sub

    Sub LadeAPPBenutzer()
        LadeStammdaten("appbenutzer", APPBenutzer)
    End Sub

    Sub SchreibeAPPBenutzer()
        SpeichereStammdaten("appbenutzer", APPBenutzer)
    End Sub

    Sub LadeMarketingCodes()
        LadeStammdaten("marketingcodes", MarketingCodes)
    End Sub

    ''' <summary>
    ''' First start: creates stammdaten.sh2 with a small demo hotel in Austria.
    ''' </summary>
    Sub ErstelleStammdaten()
        Dim sDatei As String = IO.Path.Combine(SH2_Datenordner, "stammdaten.sh2")
        ' ErstelleDatenbank runs once, before the twelve ErstelleDatenbankTabelle calls on the
        ' same file. It takes element 1 of Firmendaten, while every other table is created from
        ' element 0 of its array.
        ErstelleDatenbank(sDatei, Firmendaten(1), "firmendaten")
        ErstelleDatenbankTabelle(sDatei, Kategorien(0), "kategorien")
        ErstelleDatenbankTabelle(sDatei, Saisonpreise(0), "saisonpreise")
        ErstelleDatenbankTabelle(sDatei, Leistungen(0), "leistungen")
        ErstelleDatenbankTabelle(sDatei, Arrangements(0), "arrangements")
        ErstelleDatenbankTabelle(sDatei, Zimmer(0), "zimmer")
        ErstelleDatenbankTabelle(sDatei, Auftragsarten(0), "auftragsarten")
        ErstelleDatenbankTabelle(sDatei, Rechnungsformular(0), "rechnungsformular")
        ErstelleDatenbankTabelle(sDatei, EmailKonto(0), "emailkonto")
        ErstelleDatenbankTabelle(sDatei, EmailVorlagen(0), "emailvorlagen")
        ErstelleDatenbankTabelle(sDatei, Benutzer(0), "benutzer")
        ErstelleDatenbankTabelle(sDatei, APPBenutzer(0), "appbenutzer")
        ErstelleDatenbankTabelle(sDatei, MarketingCodes(0), "marketingcodes")

        ' Four tax rates are set. The lodging rate of 10 equals Steuersatz2, and the Ortstaxe
        ' amount of 2.5 equals the price of the Ortstaxe service created further down.
        With Firmendaten(1)
            .Einsatzland = "Österreich"
            .Steuersatz1 = 20
            .Steuersatz2 = 10
            .Steuersatz3 = 13
            .Steuersatz4 = 0
            .SteuersatzFuerLogis = 10
            .WaehrungsKuerzelHauptwaehrung = "EUR"
            .WaehrungsKuerzelZweitwaehrung = ""
            .Firmenbezeichnung = "Hotel Demo"
            .Ortstaxe = 2.5
            .OrtstaxeBezeichnung = "Ortstaxe"
            .OrtstaxeAutomatisch = True
        End With
        SpeichereStammdaten("firmendaten", Firmendaten)

        ' The rooms below refer to these categories by KategorieId 1 and 2, so these slot numbers
        ' must stay as they are.
        Kategorien(1).Bezeichnung = "Doppelzimmer"
        Kategorien(1).Grundpreisbrutto = 120
        Kategorien(1).InventoryCode = "DZ"
        Kategorien(2).Bezeichnung = "Einzelzimmer"
        Kategorien(2).Grundpreisbrutto = 80
        Kategorien(2).InventoryCode = "EZ"
        SpeichereStammdaten("kategorien", Kategorien)

        ' Rooms 101-105 and 201-205; the last three are single rooms.
        For i As Integer = 1 To 10
            With Zimmer(i)
                ' For i = 1 to 5 the name is 100 + i, giving 101 to 105. For i = 6 to 10 it is 195
                ' + i, so i = 6 gives 201 and i = 10 gives 205.
                .Bezeichnung = (If(i <= 5, 100, 195) + i).ToString
                .Rechnungstext = "Zimmer " & .Bezeichnung
                .ZaehltAlsZimmer = True
                .online = True
                ' Slots 1 to 7 (101 to 105, 201 and 202) are category 1 with 2 beds. Slots 8 to 10
                ' (203 to 205) are category 2 with 1 bed.
                .KategorieId = If(i <= 7, 1, 2)
                .Betten = If(i <= 7, 2, 1)
                .Ausstattung = "Dusche/WC, TV, WLAN"
                ' Every room gets the count of 10, but LadeZimmerInfos reads it only from
                ' Zimmer(1).
                .AnzahlZimmerGlobal = 10
            End With
        Next
        SpeichereStammdaten("zimmer", Zimmer)

        ' The four arrays are parallel and hold five entries each. Entry i - 1 describes service
        ' slot i, so Leistungen(3) gets "Parkplatz" at 10 with a 20 tax rate.
        Dim LeistungBezeichnung() As String = {"Frühstück", "Halbpension", "Parkplatz", "Sauna", "Ortstaxe"}
        Dim LeistungPreis() As Double = {15, 30, 10, 15, 2.5}
        Dim LeistungSteuersatz() As Double = {10, 10, 20, 20, 0}
        Dim LeistungGruppe() As String = {"Verpflegung", "Verpflegung", "Hotelleistungen", "Spa & Wellness", "Gebühren"}
        For i As Integer = 1 To 5
            Leistungen(i).ID = i
            Leistungen(i).Bezeichnung = LeistungBezeichnung(i - 1)
            Leistungen(i).Preis = LeistungPreis(i - 1)
            Leistungen(i).Steuersatz = LeistungSteuersatz(i - 1)
            Leistungen(i).Gruppe = LeistungGruppe(i - 1)
        Next
        ' Only slot 5 carries the Ortstaxe flag, and its tax rate of 0 matches Steuersatz4.
        Leistungen(5).IstOrtstaxe = True
        SpeichereStammdaten("leistungen", Leistungen)

        ' Mdl_VPE matches slots 1 to 4 by name; slot 0 is the fallback.
        Dim Belegart() As String = {"", "Rechnung", "Angebot", "Buchungsbestätigung", "Rechnungskorrektur", "Gutschrift"}
        ' Belegart(0) only pads the array so that Belegart(i) lines up with Auftragsarten(i).
        ' Because the loop starts at 1, Auftragsarten(0) keeps whatever it held. Slot 5 gets
        ' "Gutschrift" but no texts.
        For i As Integer = 1 To 5
            Auftragsarten(i).Bezeichnung = Belegart(i)
            Auftragsarten(i).aktiv = True
        Next
        Auftragsarten(1).TextUnterhalb = "Vielen Dank für Ihren Aufenthalt!"
        Auftragsarten(2).TextOberhalb = "Gerne unterbreiten wir Ihnen folgendes Angebot:"
        Auftragsarten(2).TextUnterhalb = "Wir freuen uns auf Ihre Buchung."
        Auftragsarten(3).TextOberhalb = "Wir bestätigen Ihre Buchung wie folgt:"
        Auftragsarten(3).TextUnterhalb = "Wir freuen uns auf Ihren Besuch."
        SpeichereStammdaten("auftragsarten", Auftragsarten)

        With Rechnungsformular(1)
            .Kopfzentrieren = True
            .Kopfzeile1 = "Hotel Demo"
            .Kopfzeile2 = "Hauptstraße 1, 1010 Wien"
            .Kopfzeile3 = "Tel. +43 1 234 567, info@hotel-demo.example"
            .Absender = "Hotel Demo, Hauptstraße 1, 1010 Wien"
            .Reservierungsnummer = True
            .Bearbeiter = True
            .Kundennummer = True
            .KundeUID = True
            ' vbNewLine splits each footer block into two lines.
            .Fusszeile1 = "Hotel Demo" & vbNewLine & "Hauptstraße 1, 1010 Wien"
            .Fusszeile2 = "Demobank" & vbNewLine & "IBAN AT00 0000 0000 0000 0000"
            .Fusszeile3 = "UID ATU00000000"
            .Einzelpreise = True
        End With
        SpeichereStammdaten("rechnungsformular", Rechnungsformular)

        ' Only the port is set. The rest of the e-mail account is saved exactly as the array held
        ' it.
        EmailKonto(1).port = 587
        SpeichereStammdaten("emailkonto", EmailKonto)

        ' This is the only user created. The tables for Saisonpreise, Arrangements, EmailVorlagen,
        ' APPBenutzer and MarketingCodes get no SpeichereStammdaten call here.
        Benutzer(1).Name = "Administrator"
        Benutzer(1).Code = "100"
        Benutzer(1).Berechtigungen = 2
        SpeichereStammdaten("benutzer", Benutzer)
    End Sub

End Module
