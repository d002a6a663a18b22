' Invoices and payments from the booking window (Frm_buchung, Frm_Zahlung).
<Collection("Programmzustand")>
Public Class RechnungZahlungTests
    Implements IDisposable

    ''' <summary>
    ''' A private folder per test. The constructor also creates a "pdf" subfolder in it before the
    ''' window opens.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_rechnung_" & Guid.NewGuid().ToString("N"))
    Private Nr As String
    ''' <summary>
    ''' The booking window under test. The first invoice test replaces it with a new instance to
    ''' reopen the booking.
    ''' </summary>
    Private F As Frm_buchung

    ''' <summary>A saved booking of room 3 for 3 nights: 3 x 100 at 10 %, tourist tax 6 x 2 at 0 %, sauna 2 x 15 at 20 %.</summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(IO.Path.Combine(Ordner, "pdf"))
        SH2_Datenordner = Ordner
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungen.sh2"), ReservierungenStructure, "reservierungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "reservierungendetails.sh2"), ReservierungenDetailsStructure, "reservierungendetails")
        ' Unlike the main-window tests, this class needs booking positions, guests and payments.
        ' rechnungen.sh2 gets only the "positionen" table besides "rechnungen".
        ErstelleDatenbank(IO.Path.Combine(Ordner, "buchungspositionen.sh2"), BuchungsPositionenStructur, "buchungspositionen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "zahlungen.sh2"), ZahlungenStructur, "zahlungen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsStructure, "rechnungen")
        ErstelleDatenbankTabelle(IO.Path.Combine(Ordner, "rechnungen.sh2"), RechnungsPositionenStructure, "positionen")
        ErstelleDatenbank(IO.Path.Combine(Ordner, "gast.sh2"), Gaststructure, "gast")
        LadeFirmendaten()
        LadeKategorien()
        LadeSaisonPreise()
        LadeZimmerInfos()
        LadeBenutzer()
        LadeAuftragsarten()
        LadeRechnungsformular()
        ' VPEReport is shared between windows. If an earlier test disposed it, a new one is
        ' created so that the invoice preview has a control to show.
        If VPEReport.IsDisposed Then VPEReport = New IDEALSoftware.VpeProfessional.VpeControl
        DemoModus = False
        AktuellerBenutzer = 1
        For i = 0 To 7
            Buchungsbalken(i).Bezeichnung = "Status " & i.ToString
        Next
        For i = 0 To 9
            Verpflegungsarten(i) = ""
        Next
        ' Worked totals for the booking: 3 nights × 100 = 300, because prices are per room and not
        ' per person. Tourist tax is 2 beds × 3 nights = 6 × 2 = 12, and the sauna is 2 × 15 = 30,
        ' giving 342 in all. The overpayment test sees exactly that as the open amount.
        Kategorien(1).Grundpreisbrutto = 100
        Kategorien(1).PreiseGeltenProPerson = False
        Zimmer(3).KategorieId = 1
        Zimmer(3).Betten = 2
        Firmendaten(1).FuenfRappenRundung = False
        Firmendaten(1).OrtstaxeAutomatisch = True
        Firmendaten(1).OrtstaxeNull = False
        Firmendaten(1).Ortstaxe = 2

        ' An empty number prepares a new booking of room 3 for three nights. Its number is then
        ' read from AktuelleReservierungInBearbeitung.
        LadeReservierungsDetails("", 3, #3/10/2030#, #3/13/2030#)
        Nr = AktuelleReservierungInBearbeitung
        F = New Frm_buchung
        F.Show()
        ' The sauna line is added only in memory at slot 3, without an invoice number and marked
        ' with Markierung_NoDB "1". Raising MaxPositionengeladen to 3 makes the window count it.
        BuchungsPositionen(3) = New BuchungsPositionen_struct With {.Reservierungsnummer = Nr, .Artikelbezeichnung = "Sauna", .Menge = 2, .Preis = 15,
            .Steuersatz = 20, .ArtDerPosition = 2, .PositionsNummer = 3, .Rechnungsnummer = "", .Markierung_NoDB = "1"}
        MaxPositionengeladen = 3
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The window is closed through SchliesseBuchung, so that the shared VPEReport outlives
        ' every test.
        SchliesseBuchung()
        Try
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    ''' <summary>Closes the window without disposing the shared VPEReport in its preview panel.</summary>
    Private Sub SchliesseBuchung()
        ' FindForm returns the form that currently hosts the control. It is removed only if it
        ' sits in F, so that F.Close does not dispose it together with F's child controls.
        If VPEReport.FindForm() Is F Then VPEReport.Parent.Controls.Remove(VPEReport)
        F.Close()
    End Sub

    Private Function ErstelleRechnung() As String
        ' The preview is opened first, then the form is chosen as "Rechnung" and the output as
        ' "Drucker", and the invoice is created.
        F.Button_Rechnungsvorschau.PerformClick()
        F.ComboBox_Formular.Text = "Rechnung"
        F.ComboBox_Ausgabe.Text = "Drucker"
        F.Button_RechnungErstellen.PerformClick()
        LadeRechnungenZurBuchung(Nr)
        ' Slots are scanned from 99 down to 0, so the result is the non-empty invoice number in
        ' the highest slot. An empty string means no invoice was stored for the booking.
        For a = 99 To 0 Step -1
            If RechnungenZurBuchung(a).Rechnungsnummer <> "" Then Return RechnungenZurBuchung(a).Rechnungsnummer
        Next
        Return ""
    End Function

    Private Shared Function Position(Art As Integer) As BuchungsPositionen_struct
        ' Returns the first booking line of the given kind that has a name, and throws if there is
        ' none. Kinds used here are 1 for the tourist tax, 2 for the sauna and 6 for the rounding
        ' line.
        Return BuchungsPositionen.First(Function(p) p.ArtDerPosition = Art And p.Artikelbezeichnung <> "")
    End Function

    <Fact>
    Public Sub RechnungNimmtNurMarkierteOffenePositionen()
        ' The tourist tax is left out of the first invoice.
        Dim Taxe As Integer = Array.FindIndex(BuchungsPositionen, Function(p) p.ArtDerPosition = 1 And p.Artikelbezeichnung <> "")
        ' Clearing the mark of the tax line is what keeps it out of the invoice.
        BuchungsPositionen(Taxe).Markierung_NoDB = ""
        Dim Erste As String = ErstelleRechnung()

        Assert.NotEqual("", Erste)
        LadeRechnung(Erste, True)
        Assert.Equal("Rechnung", Rechnung(1).Formular)
        Assert.Equal(Nr, Rechnung(1).Reservierungsnummer)
        ' Room 300 at 10 % plus sauna 30 at 20 % gives 330 gross. NettoA is 30 / 1.2 = 25, NettoB
        ' is 300 / 1.1 = 272.727, rounded 272.73, and the 0 % bucket NettoD stays 0.
        Assert.Equal(330.0, Rechnung(1).Bruttobetrag, 2)
        Assert.Equal(25.0, Rechnung(1).NettoA, 2)
        Assert.Equal(272.73, Rechnung(1).NettoB, 2)
        Assert.Equal(0.0, Rechnung(1).NettoD, 2)
        ' After LadeRechnung, MaxPositionengeladen counts the invoice lines: room and sauna, so 2.
        Assert.Equal(2, MaxPositionengeladen)
        LadeBuchungsPositionen(Nr)
        ' After reloading, room and sauna carry the first invoice number, while the unmarked tax
        ' line stays open with "".
        Assert.Equal(Erste, Position(0).Rechnungsnummer)
        Assert.Equal(Erste, Position(2).Rechnungsnummer)
        Assert.Equal("", Position(1).Rechnungsnummer)

        ' Reopened, only the tax is still open and marked: the second invoice takes it alone.
        LadeReservierungsDetails(Nr)
        SchliesseBuchung()
        F = New Frm_buchung
        F.Show()
        Dim Zweite As String = ErstelleRechnung()
        ' Invoice numbers are compared as numbers, so a later invoice must get a higher number.
        Assert.True(CLng(Zweite) > CLng(Erste))
        LadeRechnung(Zweite, True)
        ' Only the tax line of 12 at 0 % is on this invoice: gross 12, NettoD 12, NettoB 0 and one
        ' line.
        Assert.Equal(12.0, Rechnung(1).Bruttobetrag, 2)
        Assert.Equal(12.0, Rechnung(1).NettoD, 2)
        Assert.Equal(0.0, Rechnung(1).NettoB, 2)
        Assert.Equal(1, MaxPositionengeladen)
        LadeBuchungsPositionen(Nr)
        Assert.Equal(Zweite, Position(1).Rechnungsnummer)
        Assert.Equal(Erste, Position(2).Rechnungsnummer)
    End Sub

    <Fact>
    Public Sub RundungAufFuenfCentKommtInDieRechnung()
        ' With rounding on and a sauna price of 15.02, the lines sum to 300 + 30.04 = 330.04. This
        ' is rounded up to 330.05, and the 0.01 difference becomes a third invoice line.
        Firmendaten(1).FuenfRappenRundung = True
        BuchungsPositionen(3).Preis = 15.02
        Dim Taxe As Integer = Array.FindIndex(BuchungsPositionen, Function(p) p.ArtDerPosition = 1 And p.Artikelbezeichnung <> "")
        BuchungsPositionen(Taxe).Markierung_NoDB = ""
        Dim Erste As String = ErstelleRechnung()

        LadeRechnung(Erste, True)
        Assert.Equal(330.05, Rechnung(1).Bruttobetrag, 2)
        Assert.Equal(3, MaxPositionengeladen)
        Assert.Equal("Rundung auf 5 Cents", RechnungsPositionen(3).Artikelbezeichnung)
        Assert.Equal(0.01, RechnungsPositionen(3).Preis, 2)
        LadeBuchungsPositionen(Nr)
        ' The rounding line is also stored as a booking line of kind 6 with the first invoice
        ' number. Booking lines then sum to 300 + 12 + 30.04 + 0.01 = 342.05.
        Assert.Equal(Erste, Position(6).Rechnungsnummer)
        Assert.Equal(342.05, BuchungsPositionen.Sum(Function(p) p.Menge * p.Preis), 2)
    End Sub

    ''' <summary>
    ''' Clicks Zahlung eingeben and works the payment window as a person would: each amount is
    ''' paid by credit card, the receipt viewer and message boxes are closed. Returns the message
    ''' box captions; MussteSchliessen tells whether the window was still open at the end.
    ''' </summary>
    Private Function Zahle(Betraege As Decimal(), ByRef MussteSchliessen As Boolean) As List(Of String)
        ' Amounts are paid in the order given. Each tick handles at most one message box or
        ' receipt viewer before it looks at the payment window.
        Dim Meldungen As New List(Of String)
        Dim Offen As New Queue(Of Decimal)(Betraege)
        Dim Beschaeftigt As Boolean
        Dim Geschlossen As Boolean
        Dim T As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler T.Tick, Sub()
                               For Each Fenster As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                   ' Message boxes are recognised by their type name, and their
                                   ' captions are kept in the order they appeared.
                                   If Fenster.Modal AndAlso Fenster.GetType().Name.Contains("MessageBox") Then
                                       Meldungen.Add(Fenster.Text)
                                       Fenster.Close()
                                       Exit Sub
                                   ElseIf TypeOf Fenster Is Frm_PDFViewer AndAlso Fenster.Visible Then
                                       Fenster.Close()
                                       Exit Sub
                                   End If
                               Next
                               For Each Fenster As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).ToList()
                                   Dim Z As Frm_Zahlung = TryCast(Fenster, Frm_Zahlung)
                                   ' While a posted click is still running, no further amount is
                                   ' entered.
                                   If Z Is Nothing OrElse Not Z.Visible OrElse Beschaeftigt Then Continue For
                                   ' Once all amounts are used, the window is closed here.
                                   ' Geschlossen therefore records that the window had not closed
                                   ' itself.
                                   If Offen.Count = 0 Then
                                       Geschlossen = True
                                       Z.Close()
                                   Else
                                       ' Posted, so the dialogs the click opens are not run inside this tick.
                                       Beschaeftigt = True
                                       Z.NumericUpDown_Zahlbetrag.Value = Offen.Dequeue()
                                       Z.BeginInvoke(New Action(Sub()
                                                                    Z.Button_ZahlungKreditkarte.PerformClick()
                                                                    Beschaeftigt = False
                                                                End Sub))
                                   End If
                               Next
                           End Sub
        T.Start()
        ' The click returns only after the payment window has closed, so every payment and message
        ' has been handled by then.
        F.Button_Zahlungeingeben.PerformClick()
        T.Stop()
        MussteSchliessen = Geschlossen
        Return Meldungen
    End Function

    Private Function OffenerBetragInDerListe() As String
        ' Finds the list row whose third column reads "Noch offener Zahlbetrag:" and returns its
        ' fifth column, formatted in German. It returns Nothing if there is no such row.
        For Each Zeile As Windows.Forms.ListViewItem In F.ListView_Buchungspositionen.Items
            If Zeile.SubItems(2).Text = "Noch offener Zahlbetrag:" Then Return Zeile.SubItems(4).Text
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub ZahlungenBekommenSteigendeBelegnummernBisNichtsMehrOffenIst()
        Dim MussteSchliessen As Boolean
        ' Paying 100 and then 50 raises no message. The window stays open because 192 is still
        ' due, so the timer has to close it.
        Dim Meldungen = Zahle({100D, 50D}, MussteSchliessen)
        Assert.Empty(Meldungen)
        Assert.True(MussteSchliessen)
        LadeZahlungen(Nr)
        ' Receipt numbers count up from "1", and every payment is taken as credit card. The open
        ' amount is 342 − 150 = 192,00.
        Assert.Equal("1", Zahlungen(1).Belegnummer)
        Assert.Equal(100.0, Zahlungen(1).Betrag)
        Assert.Equal("Kreditkarte", Zahlungen(1).Zahlart)
        Assert.Equal("2", Zahlungen(2).Belegnummer)
        Assert.Equal(150.0, Gesamt_Zahlungen)
        Assert.Equal("192,00", OffenerBetragInDerListe())

        ' Paying the rest closes the payment window by itself.
        Zahle({192D}, MussteSchliessen)
        ' Paying exactly the 192 still due closes the window by itself. Receipt number 3 continues
        ' the sequence, and nothing remains open.
        Assert.False(MussteSchliessen)
        LadeZahlungen(Nr)
        Assert.Equal("3", Zahlungen(3).Belegnummer)
        Assert.Equal("0,00", OffenerBetragInDerListe())
    End Sub

    <Fact>
    Public Sub UeberzahlungWirdAbgelehnt()
        Dim MussteSchliessen As Boolean
        ' 343 is 1 more than the 342 due. The only message is "Betrag zu hoch.", after which the
        ' timer closes the window with nothing paid.
        Dim Meldungen = Zahle({343D}, MussteSchliessen)
        Assert.Equal({"Betrag zu hoch."}, Meldungen)
        LadeZahlungen(Nr)
        ' No payment is stored, so slot 1 has an empty or Nothing receipt number, the total is 0
        ' and the full 342,00 is still open.
        Assert.Equal("", If(Zahlungen(1).Belegnummer, ""))
        Assert.Equal(0.0, Gesamt_Zahlungen)
        Assert.Equal("342,00", OffenerBetragInDerListe())
    End Sub

End Class
