' Booking window (Frm_buchung): new booking, season prices, room taken, positions, group booking.
<Collection("Programmzustand")>
Public Class BuchungTests
    Implements IDisposable

    ''' <summary>
    ''' A per-instance folder gives each test empty databases, since xUnit builds a new instance for
    ''' each test.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_buchung_" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' Creates the empty databases and loads the master data. It then overwrites the shared state
    ''' the tests rely on: status labels "Status 0" to "Status 7", blank meal plans, and the room,
    ''' category and tourist-tax figures below.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(Ordner)
        SH2_Datenordner = Ordner
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungen.sh2"), ReservierungenStructure, "reservierungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungendetails.sh2"), ReservierungenDetailsStructure, "reservierungendetails")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "buchungspositionen.sh2"), BuchungsPositionenStructur, "buchungspositionen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "zahlungen.sh2"), ZahlungenStructur, "zahlungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsStructure, "rechnungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "gast.sh2"), Gaststructure, "gast")
        LadeFirmendaten()
        LadeKategorien()
        LadeSaisonPreise()
        LadeZimmerInfos()
        LadeBenutzer()
        For i = 0 To 7
            Buchungsbalken(i).Bezeichnung = "Status " & i.ToString
        Next
        For i = 0 To 9
            Verpflegungsarten(i) = ""
        Next
        ' Room 3: a double room of category 1 at 100 per room and night; tourist tax 2 per person and night.
        Kategorien(1).Grundpreisbrutto = 100
        Kategorien(1).PreiseGeltenProPerson = False
        Zimmer(3).KategorieId = 1
        Zimmer(3).Betten = 2
        Firmendaten(1).SteuersatzFuerLogis = 10
        Firmendaten(1).OrtstaxeAutomatisch = True
        Firmendaten(1).OrtstaxeNull = False
        Firmendaten(1).Ortstaxe = 2
    End Sub

    ''' <summary>
    ''' Errors while deleting are swallowed, so cleanup cannot fail a test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    ''' <summary>Opens the booking window on ReservierungenDetails(1) as the calendar does.</summary>
    Private Function OeffneBuchung() As Frm_buchung
        Dim F As New Frm_buchung
        ' Showing the form runs its load code, which builds the positions that some tests check
        ' right after opening.
        F.Show()
        Return F
    End Function

    ''' <summary>
    ''' A new booking (empty number) for room 3 covers 3 nights. It gets a logis line of 3 × 100 at
    ''' the 10 % lodging rate, then tourist tax of 3 nights × 2 adults = 6 at 2.
    ''' </summary>
    <Fact>
    Public Sub NeueBuchungWirdMitLogisUndPreisGespeichert()
        LadeReservierungsDetails("", 3, #3/10/2030#, #3/13/2030#)
        ' Number assigned to the new booking, used to reload it after saving.
        Dim Nr As String = AktuelleReservierungInBearbeitung
        Dim F As Frm_buchung = OeffneBuchung()
        F.Button_Speichern.PerformClick()
        ' A successful save is expected to hide the window.
        Assert.False(F.Visible)

        LadeReservierungsDetails(Nr)
        Assert.Equal(3, ReservierungenDetails(1).zimmernummer)
        Assert.Equal(#3/13/2030#, ReservierungenDetails(1).bis)
        LadeBuchungsPositionen(Nr)
        Assert.Equal(2, MaxPositionengeladen)
        Assert.Equal(0, BuchungsPositionen(1).ArtDerPosition)
        Assert.Equal(3.0, BuchungsPositionen(1).Menge)
        Assert.Equal(100.0, BuchungsPositionen(1).Preis)
        Assert.Equal(10.0, BuchungsPositionen(1).Steuersatz)
        Assert.Contains("(3 Nächte | 10.03.2030 - 13.03.2030 | 2 Erwachsene)", BuchungsPositionen(1).Artikelbezeichnung)
        Assert.Equal(1, BuchungsPositionen(2).ArtDerPosition)
        Assert.Equal(6.0, BuchungsPositionen(2).Menge)
        Assert.Equal(2.0, BuchungsPositionen(2).Preis)

        ' A meal plan stored as a fraction under German number format.
        LadeReservierungsDetails(Nr)
        ' 1.5 must survive a save and reload under de-DE, where the decimal separator is a comma.
        ReservierungenDetails(1).ReserveDBL = 1.5
        SpeichereReservierungKomplett()
        LadeReservierungsDetails(Nr)
        Assert.Equal(1.5, ReservierungenDetails(1).ReserveDBL)
    End Sub

    ''' <summary>
    ''' The summer price of 150 starts on 1 July. The stay splits into 3 nights at 100 (the 28th,
    ''' 29th and 30th of June) and 2 at 150, each line with its own date range. Tourist tax is 5
    ''' nights × 2 = 10.
    ''' </summary>
    <Fact>
    Public Sub SaisonwechselWirdJeNachtBepreist()
        Saisonpreise(1).KategorieId = 1
        Saisonpreise(1).Bezeichnung = "Sommer"
        Saisonpreise(1).Saisonpreis = 150
        Saisonpreise(1).giltvon = #7/1/2030#
        Saisonpreise(1).giltbis = #8/31/2030#
        LadeReservierungsDetails("", 3, #6/28/2030#, #7/3/2030#)
        Dim F As Frm_buchung = OeffneBuchung()

        Assert.Equal(3.0, BuchungsPositionen(1).Menge)
        Assert.Equal(100.0, BuchungsPositionen(1).Preis)
        Assert.Contains("28.06.2030 - 01.07.2030", BuchungsPositionen(1).Artikelbezeichnung)
        Assert.Equal(2.0, BuchungsPositionen(2).Menge)
        Assert.Equal(150.0, BuchungsPositionen(2).Preis)
        Assert.Contains("01.07.2030 - 03.07.2030", BuchungsPositionen(2).Artikelbezeichnung)
        Assert.Equal(10.0, BuchungsPositionen(3).Menge)
        ' Closed without saving.
        F.Close()
    End Sub

    ''' <summary>
    ''' Room 3 is first booked from the 10th to the 14th. A second booking from the 12th to the 16th
    ''' overlaps on two nights and must be refused, leaving the window and its info label visible
    ''' and only one stored booking.
    ''' </summary>
    <Fact>
    Public Sub BelegtesZimmerWirdNichtGespeichert()
        LadeReservierungsDetails("", 3, #4/10/2030#, #4/14/2030#)
        OeffneBuchung().Button_Speichern.PerformClick()
        ' Puts more than a second between creating the two new bookings.
        Threading.Thread.Sleep(1100)

        LadeReservierungsDetails("", 3, #4/12/2030#, #4/16/2030#)
        Dim F As Frm_buchung = OeffneBuchung()
        F.Button_Speichern.PerformClick()

        Assert.True(F.Visible)
        Assert.True(F.Label_Buchungsinformationen.Visible)
        LadeBuchungenMitSQLString("SELECT * FROM reservierungen WHERE zimmernummer=3")
        Assert.Equal(1, MaxReservierungengeladen)
        Assert.Equal(#4/10/2030#, Reservierungen(1).von)
        F.Close()

        ' The first booking, stretched over the next one, is refused as well.
        Dim Erste As String = Reservierungen(1).reservierungsnummer
        ' A booking from the 14th to the 18th starts on the first booking's departure day and is
        ' saved. Stretching the first booking from the 9th to the 16th then overlaps it and must
        ' be refused, so its end stays at the 14th.
        Threading.Thread.Sleep(1100)
        LadeReservierungsDetails("", 3, #4/14/2030#, #4/18/2030#)
        OeffneBuchung().Button_Speichern.PerformClick()
        LadeReservierungsDetails(Erste)
        ' Set to the first booking's number so the window opens on that booking.
        AktuelleReservierungInBearbeitung = Erste
        F = OeffneBuchung()
        F.MonthCalendarVon.SetDate(#4/9/2030#)
        F.MonthCalendarBis.SetDate(#4/16/2030#)
        F.Button_Speichern.PerformClick()
        Assert.True(F.Visible)
        LadeReservierungsDetails(Erste)
        Assert.Equal(#4/14/2030#, ReservierungenDetails(1).bis)
        F.Close()
    End Sub

    ''' <summary>
    ''' Empties the positions array and fills the first entries as open positions (no invoice
    ''' number) of 4 × 10, numbered from 1; MaxPositionengeladen holds their count.
    ''' </summary>
    Private Sub ErstellePositionen(ParamArray Bezeichnungen() As String)
        ReDim BuchungsPositionen(MaxBuchungsPositionen)
        For i = 1 To Bezeichnungen.Length
            BuchungsPositionen(i).Artikelbezeichnung = Bezeichnungen(i - 1)
            BuchungsPositionen(i).PositionsNummer = i
            BuchungsPositionen(i).Menge = 4
            BuchungsPositionen(i).Preis = 10
            BuchungsPositionen(i).Rechnungsnummer = ""
        Next
        MaxPositionengeladen = Bezeichnungen.Length
    End Sub

    ''' <summary>
    ''' A, B and C, with A invoiced. Moving 2 down swaps B and C, renumbers them and returns 3.
    ''' Moving 2 up would pass the invoiced A, so the position is expected to stay at 2.
    ''' </summary>
    <Fact>
    Public Sub PositionWirdVerschobenAberNichtUeberRechnung()
        ErstellePositionen("A", "B", "C")
        BuchungsPositionen(1).Rechnungsnummer = "7"
        Assert.Equal(3, VerschiebeBuchungsPosition(2, 1))
        Assert.Equal("C", BuchungsPositionen(2).Artikelbezeichnung)
        Assert.Equal("B", BuchungsPositionen(3).Artikelbezeichnung)
        Assert.Equal(3, BuchungsPositionen(3).PositionsNummer)
        Assert.Equal(2, VerschiebeBuchungsPosition(2, -1))
        Assert.Equal("A", BuchungsPositionen(1).Artikelbezeichnung)
    End Sub

    ''' <summary>
    ''' The invoiced A must survive the delete call, while the open B is cleared.
    ''' </summary>
    <Fact>
    Public Sub NurOffenePositionWirdGeloescht()
        ErstellePositionen("A", "B")
        BuchungsPositionen(1).Rechnungsnummer = "7"
        LoescheBuchungsPosition(1)
        LoescheBuchungsPosition(2)
        Assert.Equal("A", BuchungsPositionen(1).Artikelbezeichnung)
        Assert.Equal("", BuchungsPositionen(2).Artikelbezeichnung)
    End Sub

    ''' <summary>
    ''' Splitting 1 off A's 4 leaves 3 and inserts a new A of 1 as position 2, pushing B to 3.
    ''' Splitting 3 off the remaining 3 would leave nothing and must return False.
    ''' </summary>
    <Fact>
    Public Sub PositionWirdGeteilt()
        ErstellePositionen("A", "B")
        Assert.True(TeileBuchungsPosition(1, 1))
        Assert.Equal(3.0, BuchungsPositionen(1).Menge)
        Assert.Equal("A", BuchungsPositionen(2).Artikelbezeichnung)
        Assert.Equal(1.0, BuchungsPositionen(2).Menge)
        Assert.Equal("B", BuchungsPositionen(3).Artikelbezeichnung)
        Assert.False(TeileBuchungsPosition(1, 3))
    End Sub

    ''' <summary>
    ''' The main booking plus two checked suggestions give three bookings that share the main number
    ''' as group number. Each is in its own room with a 2-night logis position first.
    ''' </summary>
    <Fact>
    Public Sub GruppenbuchungLegtJeZimmerEineBuchungAn()
        LadeReservierungsDetails("", 3, #5/10/2030#, #5/12/2030#)
        Dim Nr As String = AktuelleReservierungInBearbeitung
        Dim F As Frm_buchung = OeffneBuchung()
        F.Button_GruppenBuchung.PerformClick()
        Assert.True(F.ListView_Gruppenvorschlag.Items.Count >= 2)
        F.ListView_Gruppenvorschlag.Items(0).Checked = True
        F.ListView_Gruppenvorschlag.Items(1).Checked = True
        F.Button_GruppeBuchen.PerformClick()
        F.Button_Speichern.PerformClick()

        LadeBuchungenMitSQLString("SELECT * FROM reservierungen WHERE GruppenReservierungsnummer=?", Nr)
        Assert.Equal(3, MaxReservierungengeladen)
        Dim Zimmernummern As New HashSet(Of Integer)
        ' Arrays are reference types, so Gruppe refers to the same array as Reservierungen.
        Dim Gruppe() As Res_struct = Reservierungen
        For i = 1 To 3
            Zimmernummern.Add(Gruppe(i).zimmernummer)
            LadeBuchungsPositionen(Gruppe(i).reservierungsnummer)
            Assert.Equal(0, BuchungsPositionen(1).ArtDerPosition)
            Assert.Equal(2.0, BuchungsPositionen(1).Menge)
        Next
        Assert.Equal(3, Zimmernummern.Count)
    End Sub

    ''' <summary>
    ''' Leistungen is shared state, so its first entry is reset in Finally.
    ''' </summary>
    <Fact>
    Public Sub KlickAufLeistungUndTasteInKategorieZeigenDieAuswahl()
        Leistungen(1).Bezeichnung = "Frühstück"
        Leistungen(1).Preis = 12.5
        Leistungen(1).Steuersatz = 13
        Try
            LadeReservierungsDetails("", 3, #6/10/2030#, #6/12/2030#)
            Dim F As Frm_buchung = OeffneBuchung()
            F.Button_Leistungen.PerformClick()
            F.ListView_Leistungen.Items(0).Selected = True
            F.TextBox_LeistungenBezeichnung.Text = ""
            F.NumericUpDown1_LeistungenPreis.Value = 0
            ' OnMouseClick is protected on Control; invoking it through reflection raises the
            ' click on the list, which must refill the cleared name and price from the selected
            ' service.
            GetType(Windows.Forms.Control).GetMethod("OnMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ListView_Leistungen, {New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.Left, 1, 5, 5, 0)})
            Assert.Equal("Frühstück", F.TextBox_LeistungenBezeichnung.Text)
            Assert.Equal(12.5D, F.NumericUpDown1_LeistungenPreis.Value)

            F.Button_GruppenBuchung.PerformClick()
            Dim Vorschlag As Integer = F.ListView_Gruppenvorschlag.Items.Count
            Assert.True(Vorschlag >= 2)
            ' The list is emptied, so the key-up on the category box must rebuild it with the same
            ' number of suggestions.
            F.ListView_Gruppenvorschlag.Items.Clear()
            GetType(Windows.Forms.Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.ComboBox_ZimmerKategorieInGruppenRes, {New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.Down)})
            Assert.Equal(Vorschlag, F.ListView_Gruppenvorschlag.Items.Count)
        Finally
            Leistungen(1) = New Leistungen_struct
        End Try
    End Sub

End Class
