' Berichtsfenster Frm_Berichte: X/Z-Bericht, Tagesbericht, Hotelauslastung, Tourismusstatistik, Housekeeping.
<Collection("Programmzustand")>
Public Class BerichteTests

    ''' <summary>
    ''' Points the data folder at a fresh temp directory and creates the database files. It also
    ''' resets shared program state that other tests in the collection may have changed: demo mode
    ''' off, Z-report counter 0, an Austrian company with rates 20 and 10, Anna as current user, and
    ''' ten counted rooms.
    ''' </summary>
    Private Shared Sub Vorbereiten()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        SH2_Datenordner = IO.Path.Combine(IO.Path.GetTempPath(), "sh2berichte_" & Guid.NewGuid().ToString("N"))
        ' PdfText looks in this pdf subfolder; a fresh folder per test keeps it down to the single
        ' file the test outputs.
        IO.Directory.CreateDirectory(IO.Path.Combine(SH2_Datenordner, "pdf"))
        Dim Datei = Function(Name As String) IO.Path.Combine(SH2_Datenordner, Name)
        ' rechnungen.sh2 holds three tables: the first is created with the file and the other two
        ' are added to it.
        ErstelleDatenbank(Datei("rechnungen.sh2"), RechnungsStructure, "rechnungen")
        ErstelleDatenbankTabelle(Datei("rechnungen.sh2"), RechnungsPositionenStructure, "positionen")
        ErstelleDatenbankTabelle(Datei("rechnungen.sh2"), ZBerichtsStructure, "zberichte")
        ErstelleDatenbank(Datei("zahlungen.sh2"), ZahlungenStructur, "zahlungen")
        ErstelleDatenbank(Datei("reservierungen.sh2"), ReservierungenStructure, "reservierungen")
        ErstelleDatenbank(Datei("reservierungendetails.sh2"), ReservierungenDetailsStructure, "reservierungendetails")

        ' Ein anderer Test kann ein Fenster samt dem gemeinsamen VPEReport geschlossen haben.
        If VPEReport.IsDisposed Then VPEReport = New IDEALSoftware.VpeProfessional.VpeControl
        DemoModus = False
        LetzteZBerichtsNummer = 0
        Firmendaten(1).Einsatzland = "Österreich"
        Firmendaten(1).Steuersatz1 = 20
        Firmendaten(1).Steuersatz2 = 10
        Firmendaten(1).WaehrungsKuerzelHauptwaehrung = "EUR"
        Benutzer(1).Name = "Anna"
        AktuellerBenutzer = 1
        ' Rooms 1 to 10 get the labels 101 to 110.
        For i As Integer = 1 To 10
            Zimmer(i).Bezeichnung = (100 + i).ToString
            Zimmer(i).ZaehltAlsZimmer = True
        Next
        ' The total room count of 10 is stored on Zimmer(1) only.
        Zimmer(1).AnzahlZimmerGlobal = 10
    End Sub

    Private Shared Function ZeigeBerichte() As Frm_Berichte
        ' Showing the form runs its load code before any button is pressed; the tests hide it at
        ' the end.
        Dim f As New Frm_Berichte
        f.Show()
        Return f
    End Function

    Private Shared Sub SpeichereTestRechnung(Datum As Date, NettoA As Double, NettoB As Double)
        ' Gross applies 20 % to NettoA and 10 % to NettoB, so 100 and 20 give 120 + 22 = 142.
        Rechnung(1) = New Rechnung_struct With {.Formular = "Rechnung", .Rechnungsdatum = Datum, .Bearbeiter = "Anna",
            .NettoA = NettoA, .NettoB = NettoB, .Nettobetrag = NettoA + NettoB, .Bruttobetrag = NettoA * 1.2 + NettoB * 1.1}
        ' ReDim without Preserve empties the positions, so no leftovers from an earlier test are
        ' saved with the invoice.
        ReDim RechnungsPositionen(MaxRechnungsPosAnzeige)
        SpeichereRechnung()
    End Sub

    Private Shared Sub SpeichereTestBuchung(Nr As String, Zimmernummer As Integer, von As Date, bis As Date, Status As Integer, Optional Herkunft As String = "", Optional Erwachsene As Integer = 2, Optional Kinder As Integer = 0, Optional Verpflegung As Double = 0)
        ' The button label "Gast " & Nr is the guest text the housekeeping report is checked for;
        ' the meal-plan value goes into ReserveDBL.
        ReservierungenDetails(1) = New ResDetails_struct With {.reservierungsnummer = Nr, .zimmernummer = Zimmernummer, .von = von, .bis = bis,
            .status = Status, .buttonbezeichnung = "Gast " & Nr, .Herkunft = Herkunft, .Erwachsene = Erwachsene, .Kinder = Kinder, .ReserveDBL = Verpflegung}
        SpeichereReservierungKomplett()
    End Sub

    ' Gibt den gezeigten Bericht als PDF aus und liefert dessen Text.
    Private Shared Function PdfText(f As Frm_Berichte) As String
        f.ComboBox_Ausgabe.Text = "PDF"
        Try
            ' The click may throw after the file is written, when it tries to open it. The filter
            ' lets assertion failures through and swallows the rest.
            f.Button_BerichtAusgeben.PerformClick()
        Catch ex As Exception When Not TypeOf ex Is Xunit.Sdk.XunitException
            ' Process.Start öffnet die PDF-Datei; hier ohne Desktop
        End Try
        ' Single throws unless the folder holds exactly one PDF.
        Dim Pdf = IO.Directory.GetFiles(IO.Path.Combine(SH2_Datenordner, "pdf"), "*.pdf").Single()
        ' Code page 1252 maps each byte to one character, so the raw PDF operators can be matched
        ' as text.
        Dim Roh = IO.File.ReadAllText(Pdf, Text.Encoding.GetEncoding(1252))
        ' Takes the literal of each "(…) Tj" text operator, stopping at the first closing
        ' parenthesis not preceded by a backslash, then unescapes it, so "(\(30,00\)) Tj" yields
        ' "(30,00)". Joining with LF lets asserts check neighbouring texts.
        Return String.Join(vbLf, Text.RegularExpressions.Regex.Matches(Roh, "\((.*?)(?<!\\)\) Tj").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value.Replace("\(", "(").Replace("\)", ")")))
    End Function

    ''' <summary>
    ''' Three payments on receipts 1 to 3 sum to 20 + 30.5 + 50 = 100.5. The second Z report covers
    ''' only receipt 4 and starts at the first report's end. A third click with no new payments must
    ''' store nothing, so slot 3 stays empty. The list shows the newest report first.
    ''' </summary>
    <Fact>
    Public Sub ZBericht_speichert_die_Zahlungssumme_und_der_naechste_beginnt_nach_dem_letzten_Beleg()
        Vorbereiten()
        SpeichereZahlung("R1", Now.AddHours(-2), 20, "Bar", "Anna", "", "", "1", "", "")
        SpeichereZahlung("R1", Now.AddHours(-1), 30.5, "Bar", "Anna", "", "", "2", "", "")
        SpeichereZahlung("R2", Now.AddHours(-1), 50, "Karte", "Anna", "", "", "3", "", "")
        Dim f = ZeigeBerichte()
        f.Button_ZBerichtArchiv.PerformClick()

        f.Button_ZBericht.PerformClick()
        LadeZBerichte()
        Assert.Equal(100.5, ZBerichte(1).Summe, 2)
        Assert.Equal(1L, ZBerichte(1).vonBeleg)
        Assert.Equal(3L, ZBerichte(1).bisBeleg)
        Assert.Equal("Anna", ZBerichte(1).Benutzer)

        SpeichereZahlung("R3", Now, 12, "Bar", "Anna", "", "", "4", "", "")
        f.Button_ZBericht.PerformClick()
        f.Button_ZBericht.PerformClick()
        LadeZBerichte()
        Assert.Equal(4L, ZBerichte(2).vonBeleg)
        Assert.Equal(4L, ZBerichte(2).bisBeleg)
        Assert.Equal(12.0, ZBerichte(2).Summe, 2)
        Assert.Equal(ZBerichte(1).bisDatum, ZBerichte(2).vonDatum)
        Assert.Equal(0L, ZBerichte(3).ZNummer_NODB)
        Assert.Equal(2, f.ListView_ZBerichte.Items.Count)
        Assert.Equal("2", f.ListView_ZBerichte.Items(0).Text)
        f.Hide()
    End Sub

    ''' <summary>
    ''' Two invoices fall on the report day and one on the day before. Per rate, A is 100 + 50 = 150
    ''' with 20 % tax of 30, and B is 20 with 10 % tax of 2. The 999 invoice must not appear, and
    ''' the chosen output medium must be stored as "PDF".
    ''' </summary>
    <Fact>
    Public Sub Tagesbericht_summiert_je_Steuersatz_die_Rechnungen_des_Tages()
        Vorbereiten()
        Dim Tag As New Date(2023, 3, 15)
        SpeichereTestRechnung(Tag.AddHours(9), 100, 20)
        SpeichereTestRechnung(Tag.AddHours(15), 50, 0)
        SpeichereTestRechnung(Tag.AddDays(-1).AddHours(12), 999, 0)
        Dim f = ZeigeBerichte()
        f.RadioButton_B1.Checked = True
        f.MonthCalendar_Bericht.SetDate(Tag)
        Assert.Equal("15.03.2023", f.Label_Berichtszeitraum.Text)

        f.Button_TMJBerichtErstellen.PerformClick()
        Dim Text = PdfText(f)

        Assert.Contains("Umsatzbericht 15.03.2023", Text)
        Assert.Contains("Anzahl Rechnungen: 2 (1 - 2)", Text)
        Assert.Contains(vbLf & "150,00" & vbLf & "(30,00)", Text)
        Assert.Contains(vbLf & "20,00" & vbLf & "(2,00)", Text)
        Assert.DoesNotContain("999", Text)
        Assert.Equal("PDF", Simply_Hotel_2.My.MySettings.Default.AusgabeMedium)
        f.Hide()
    End Sub

    ''' <summary>
    ''' Room 10 is excluded, leaving 9 rooms. March has booking 1's nights of the 30th and 31st plus
    ''' booking 2's ten nights, so 12 of 9 × 31 = 279, or 4.30 %. April has booking 1's single
    ''' night, 1 of 270, or 0.37 %. The hidden booking and the room-10 booking must not count.
    ''' </summary>
    <Fact>
    Public Sub Auslastung_je_Monat_aus_den_gebuchten_Zimmernaechten()
        Vorbereiten()
        Zimmer(10).ZaehltAlsZimmer = False
        SpeichereTestBuchung("1", 1, New Date(2023, 3, 30), New Date(2023, 4, 2), BuchungsBalkenState.abgerechnet)
        SpeichereTestBuchung("2", 2, New Date(2023, 3, 1), New Date(2023, 3, 11), BuchungsBalkenState.bestaetigt)
        SpeichereTestBuchung("3", 3, New Date(2023, 3, 5), New Date(2023, 3, 10), BuchungsBalkenState.ausgeblendet)
        SpeichereTestBuchung("4", 10, New Date(2023, 3, 5), New Date(2023, 3, 10), BuchungsBalkenState.einchecheckt)
        Dim f = ZeigeBerichte()
        f.Button_Statistiken.PerformClick()
        f.ComboBox_FUE_Jahr.Text = "2023"
        f.ComboBox_FUE_AnzahlJahre.Text = "2"

        f.BTN_ChartsAktualisieren.PerformClick()

        Assert.Equal(Math.Round(12 / (9 * 31) * 100, 2), f.Auslastung(3))
        Assert.Equal(Math.Round(1 / (9 * 30) * 100, 2), f.Auslastung(4))
        ' Index 12 + 3 is March of the other year in the two-year range, which has no bookings.
        Assert.Equal(0.0, f.Auslastung(12 + 3))
        Assert.Equal(2, f.Chart1.Series.Count)
        Assert.Equal(26, f.ListView_Hotelauslastung.Items.Count)
        Assert.Contains("Hotelauslastung 2022 - 2023", PdfText(f))
        f.Hide()
    End Sub

    ''' <summary>
    ''' The report covers June with Austria as the company's country. Booking 1 arrived in May, so
    ''' it brings no arrival but 3 persons × 2 June nights = 6; the confirmed German booking must
    ''' not count. Italy has 2 arrivals and 2 × 2 = 4 nights. A blank origin falls under "Übriges
    ''' Ausland" with 1 arrival and 2 nights, giving totals of 3 and 12.
    ''' </summary>
    <Fact>
    Public Sub Tourismusstatistik_zaehlt_Ankuenfte_und_Naechtigungen_je_Herkunftsland()
        Vorbereiten()
        InstalliereLokaleDateien()
        SpeichereTestBuchung("1", 1, New Date(2023, 5, 30), New Date(2023, 6, 3), BuchungsBalkenState.ausgecheckt, "Deutschland", 2, 1)
        SpeichereTestBuchung("2", 2, New Date(2023, 6, 10), New Date(2023, 6, 12), BuchungsBalkenState.abgerechnet, "Italien", 2)
        SpeichereTestBuchung("3", 3, New Date(2023, 6, 20), New Date(2023, 6, 22), BuchungsBalkenState.einchecheckt, "", 1)
        SpeichereTestBuchung("4", 4, New Date(2023, 6, 15), New Date(2023, 6, 16), BuchungsBalkenState.bestaetigt, "Deutschland", 4)
        Dim f = ZeigeBerichte()
        f.Button_Tourismusstatistik.PerformClick()
        f.DateTimePicker_TS.Value = New Date(2023, 6, 15)

        f.Button_TS_Erstellen.PerformClick()

        Dim Land = Function(Name As String) Beherbergung.First(Function(b) b.Herkunftsland = Name)
        Assert.Equal(0, Land("Deutschland").Ankuenfte)
        Assert.Equal(6, Land("Deutschland").Uebernachtungen)
        Assert.Equal(2, Land("Italien").Ankuenfte)
        Assert.Equal(4, Land("Italien").Uebernachtungen)
        Assert.Equal(1, Land("Übriges Ausland").Ankuenfte)
        Assert.Equal(2, Land("Übriges Ausland").Uebernachtungen)
        Assert.Equal(3, Land("Insgesamt").Ankuenfte)
        Assert.Equal(12, Land("Insgesamt").Uebernachtungen)
        Assert.Contains("Tourismusstatistik", PdfText(f))
        f.Hide()
    End Sub

    ''' <summary>
    ''' Meal-plan values 2 and 3 show their own names, and 12, outside the named entries, is
    ''' expected under "Sonstige". Booking 3 leaves on the report day and must still be listed with
    ''' its plan.
    ''' </summary>
    <Fact>
    Public Sub Housekeeping_zeigt_je_Zimmer_die_eigene_Verpflegung()
        Vorbereiten()
        Verpflegungsarten(2) = "Halbpension"
        Verpflegungsarten(3) = "Vollpension"
        Verpflegungsarten(9) = "Sonstige"
        Dim Tag As New Date(2023, 8, 1)
        SpeichereTestBuchung("1", 1, Tag, Tag.AddDays(2), BuchungsBalkenState.bestaetigt, Verpflegung:=2)
        SpeichereTestBuchung("2", 2, Tag, Tag.AddDays(3), BuchungsBalkenState.bestaetigt, Verpflegung:=12)
        SpeichereTestBuchung("3", 3, Tag.AddDays(-2), Tag, BuchungsBalkenState.einchecheckt, Verpflegung:=3)
        Dim f = ZeigeBerichte()
        f.Button_Housekeeping.PerformClick()
        f.CheckBox_Personenanzahl.Checked = False
        f.MonthCalendar_Housekeeping.SetDate(Tag)

        f.Button_HC_Bericht.PerformClick()
        Dim Text = PdfText(f)

        Assert.Contains("# Halbpension" & vbLf & "Gast 1", Text)
        Assert.Contains("# Sonstige" & vbLf & "Gast 2", Text)
        Assert.Contains("# Vollpension" & vbLf & "Gast 3", Text)
        f.Hide()
    End Sub

End Class
