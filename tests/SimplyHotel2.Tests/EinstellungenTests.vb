' Settings window (Frm_Einstellungen): customer import, master data saved on closing, APP users, joined settings.
<Collection("Programmzustand")>
Public Class EinstellungenTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder for each test instance, so every test starts with an empty guest database.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "sh2_einstellungen_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        IO.Directory.CreateDirectory(Ordner)
        SH2_Datenordner = Ordner
        ' Only the guest database is created. The other loads run against this otherwise empty
        ' folder, and the tests rely on what they yield then: tax rate "20" and a first CM
        ' category of 7 rooms.
        ErstelleDatenbank(IO.Path.Combine(Ordner, "gast.sh2"), Gaststructure, "gast")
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
        LadeBenutzer()
        LadeAPPBenutzer()
        ' Zero reductions make the CM list start at "7(7)", and the fiscal settings are switched
        ' off, since other tests may have left them changed.
        DemoModus = False
        Global.Simply_Hotel_2.My.Settings.CM_ReduktionProzent = 0
        Global.Simply_Hotel_2.My.Settings.CM_ReduktionAbsolut = 0
        Global.Simply_Hotel_2.My.Settings.EFSTA_Aktiv = False
        Global.Simply_Hotel_2.My.Settings.EFSTA_Land = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            IO.Directory.Delete(Ordner, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Writes UTF-8 without a byte-order mark unless another encoding is given, and returns the
    ''' full path.
    ''' </summary>
    Private Function Datei(Name As String, Inhalt As String, Optional Kodierung As Text.Encoding = Nothing) As String
        Dim Pfad As String = IO.Path.Combine(Ordner, Name)
        IO.File.WriteAllText(Pfad, Inhalt, If(Kodierung, New Text.UTF8Encoding(False)))
        Return Pfad
    End Function

    Private Function Oeffne() As Frm_Einstellungen
        Dim F As New Frm_Einstellungen
        F.Show()
        Return F
    End Function

    ''' <summary>
    ''' An empty search term loads all guests. Take(MaxGastGeladen + 1) covers indices 0 to
    ''' MaxGastGeladen, and Single throws if the surname is missing or appears twice.
    ''' </summary>
    Private Function Gast(Nachname As String) As Gast_struct
        LadeGastdatenSuche("")
        Return Gaeste.Take(MaxGastGeladen + 1).Single(Function(G) G.nachname = Nachname)
    End Function

    <Fact>
    Public Sub ImportMitSemikolonLegtNeueKundenMitNeuenNummernAn()
        ' An existing guest with number 100007 is saved first. The imported guests must get 100008
        ' and 100009, the next free numbers, and not the numbers 1 and 2 given in the file.
        AktuellerGast(1) = New Gast_struct With {.Kundennummer = "100007", .nachname = "Vorhanden", .geburtsdatum = #1/1/1980#}
        SpeichereGastDaten("100007")
        ' Windows-1252 file with umlauts, a blank line, an unknown column and a quoted field
        ' containing a semicolon. Expected: 2 data rows, all 9 columns, the quoted value kept as
        ' one field, 03.04.1980 read as 3 April, and a missing birth date stored as 1 January
        ' 1800.
        Dim Pfad As String = Datei("kunden.csv", "Anrede;Vorname;Nachname;E-Mail;PLZ;Ort;Geburtsdatum;Kundennummer;Unbekannt" & vbCrLf &
                                                 "Frau;Änne;Müller;a@b.example;1010;Wien;03.04.1980;1;x" & vbCrLf &
                                                 vbCrLf &
                                                 "Herr;""Karl; Heinz"";Huber;;8010;Graz;;2;" & vbCrLf, Text.Encoding.GetEncoding(1252))
        Dim F As Frm_Einstellungen = Oeffne()

        Assert.Equal("", F.LeseImportDatei(Pfad, "auto"))
        Assert.Equal(2, F.GesamtImportZeilen)
        Assert.Equal(9, F.GesamtImportSpalten)
        Assert.Equal(2, F.ImportiereKundenDaten())

        Dim Mueller As Gast_struct = Gast("Müller")
        Assert.Equal("100008", Mueller.Kundennummer)
        Assert.Equal("Änne", Mueller.vorname)
        Assert.Equal("a@b.example", Mueller.email)
        Assert.Equal("Wien", Mueller.ort)
        Assert.Equal(#4/3/1980#, Mueller.geburtsdatum)
        Dim Huber As Gast_struct = Gast("Huber")
        Assert.Equal("100009", Huber.Kundennummer)
        Assert.Equal("Karl; Heinz", Huber.vorname)
        Assert.Equal(#1/1/1800#, Huber.geburtsdatum)
        Assert.Contains("2 Kunden importiert", F.Label_Importstatus.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub LeereDateiUndDateiOhneKopfzeileWerdenAbgelehnt()
        Dim F As Frm_Einstellungen = Oeffne()
        ' Rejected inputs: an empty file, a file whose first line is data (even with ";" forced as
        ' the separator), and a header with no data rows. No guest may be saved by any of them.
        Assert.NotEqual("", F.LeseImportDatei(Datei("leer.csv", ""), "auto"))
        Assert.NotEqual("", F.LeseImportDatei(Datei("ohnekopf.csv", "Müller;Anna;Wien" & vbCrLf & "Huber;Karl;Graz" & vbCrLf), ";"))
        Assert.NotEqual("", F.LeseImportDatei(Datei("nurkopf.csv", "Vorname;Nachname" & vbCrLf), "auto"))
        LadeGastdatenSuche("")
        Assert.Equal(0, MaxGastGeladen)
        F.Close()
    End Sub

    <Fact>
    Public Sub GeaenderterSteuersatzGiltNachNeustart()
        ' The values are entered and the form is closed. Firmendaten(1) is then reset to an empty
        ' struct before reloading, so the asserted values must come from storage, written when the
        ' window closed. "19,5" is parsed with the de-DE decimal comma.
        Dim F As Frm_Einstellungen = Oeffne()
        Assert.Equal("20", F.TextBox_Steuersatz1.Text)
        F.TextBox_Steuersatz1.Text = "19,5"
        F.TextBox_SteuersatzBeherbergung.Text = "7"
        F.Button_EinstellungenSystem.PerformClick()
        F.Button_LandDeutschland.PerformClick()
        F.TextBox_AuftragbezogenOben.Text = "Neuer Text oben"
        F.Close()

        Firmendaten(1) = New Firmendaten_struct
        LadeFirmendaten()
        LadeAuftragsarten()
        Assert.Equal(19.5, Firmendaten(1).Steuersatz1)
        Assert.Equal(7.0, Firmendaten(1).SteuersatzFuerLogis)
        Assert.Equal("Deutschland", Firmendaten(1).Einsatzland)
        Assert.Equal("Rechnung", Auftragsarten(1).Bezeichnung)
        Assert.Equal("Neuer Text oben", Auftragsarten(1).TextOberhalb)
    End Sub

    Private Function AppZeile(F As Frm_Einstellungen, Name As String) As Windows.Forms.ListViewItem
        ' Returns Nothing when no row has that text, which the deletion check relies on.
        Return F.ListView_AppRechte.Items.Cast(Of Windows.Forms.ListViewItem).FirstOrDefault(Function(L) L.Text = Name)
    End Function

    <Fact>
    Public Sub AppBenutzerNeuSpeichernLoeschenBleibtGespeichert()
        Dim F As Frm_Einstellungen = Oeffne()
        F.Button_EinstellungenWebBuchung.PerformClick()
        ' "Neu" adds a placeholder row that must be selected before the fields are filled. The
        ' ReDim before each reload empties the array, so the checks see only what was stored.
        F.Button_APPRechteNeu.PerformClick()
        AppZeile(F, "### Neuer Benutzer ###").Selected = True
        F.TextBox_AppRechteName.Text = "Anna"
        F.TextBox_AppRechtePasswort.Text = "geheim1"
        F.ComboBox_APPUser.SelectedIndex = 1
        F.Button_APPRechteSpeichern.PerformClick()

        ReDim APPBenutzer(MaxBenutzer)
        LadeAPPBenutzer()
        Dim Anna As Benutzer_struct = APPBenutzer.Single(Function(B) B.Name = "Anna")
        Assert.Equal("geheim1", Anna.Code)
        Assert.Equal(1, Anna.Berechtigungen)
        Assert.DoesNotContain(APPBenutzer, Function(B) B.Name = "### Neuer Benutzer ###")

        F.Button_APPRechteNeu.PerformClick()
        AppZeile(F, "### Neuer Benutzer ###").Selected = True
        F.TextBox_AppRechteName.Text = "Anna"
        F.TextBox_AppRechtePasswort.Text = "anders1"
        ' Saving a second user with the same name must show "Name vorhanden" and leave the stored
        ' password unchanged.
        Assert.Equal("Name vorhanden", StartTests.MeldungBeimKlick(Sub() F.Button_APPRechteSpeichern.PerformClick()))
        Assert.Equal("geheim1", APPBenutzer.Single(Function(B) B.Name = "Anna").Code)

        AppZeile(F, "Anna").Selected = True
        ' Deleting must remove the user both from storage and from the list view.
        F.Button_APPRechteLoeschen.PerformClick()
        ReDim APPBenutzer(MaxBenutzer)
        LadeAPPBenutzer()
        Assert.DoesNotContain(APPBenutzer, Function(B) B.Name = "Anna")
        Assert.Null(AppZeile(F, "Anna"))
        F.Close()
    End Sub

    <Fact>
    Public Sub VerbundeneEinstellungenAendernMySettings()
        Dim F As Frm_Einstellungen = Oeffne()
        ' The settings change as soon as a control changes, without closing the window. The
        ' bracketed count drops from 7 to 6 with an absolute reduction of 1, and to 2 once 50
        ' percent is added.
        Assert.Equal("7(7)", F.ListView_CMKat.Items(0).SubItems(2).Text)
        F.NumericUpDown_ReduktionAbsolut.Value = 1
        Assert.Equal(1, Global.Simply_Hotel_2.My.Settings.CM_ReduktionAbsolut)
        Assert.Equal("7(6)", F.ListView_CMKat.Items(0).SubItems(2).Text)
        F.NumericUpDown_ReduktionProzent.Value = 50
        Assert.Equal(50.0, Global.Simply_Hotel_2.My.Settings.CM_ReduktionProzent)
        Assert.Equal("7(2)", F.ListView_CMKat.Items(0).SubItems(2).Text)

        F.Button_EinstellungenChannelManager.PerformClick()
        F.RadioButton_CM_IntervallManuell.PerformClick()
        ' The manual interval is stored as 2.
        Assert.Equal(2, Global.Simply_Hotel_2.My.Settings.CM_Intervall)

        F.CheckBox_RestaurantDurchlaeufer.Checked = Not Global.Simply_Hotel_2.My.Settings.HS3Steuerfrei
        Assert.Equal(F.CheckBox_RestaurantDurchlaeufer.Checked, Global.Simply_Hotel_2.My.Settings.HS3Steuerfrei)

        ' Index 2 enables the KassenSichV panel and disables the RKSV panel.
        F.ComboBox_Fiskalland.SelectedIndex = 2
        Assert.True(F.Panel_KassenSichV.Enabled)
        Assert.False(F.Panel_RKSV.Enabled)

        ' Entering this activation code must set the licence label to "Modulaktivierung bis …" and
        ' disable the APP checkbox.
        F.TextBox_AppsModulaktivierung.Text = "BQQ0000001234567"
        Assert.StartsWith("Modulaktivierung bis", F.Label_APPLizenzdauer.Text)
        Assert.False(F.CheckBox_AppsVerwenden.Enabled)

        ' A section button shows its own panel, hides the other panels and marks itself LimeGreen
        ' while the other buttons turn white.
        F.Button_EinstellungenFiskal.PerformClick()
        Assert.True(F.Panel_Fiscal.Visible)
        Assert.False(F.Panel_ChannelManager.Visible)
        Assert.Equal(Drawing.Color.LimeGreen, F.Button_EinstellungenFiskal.BackColor)
        Assert.Equal(Drawing.Color.White, F.Button_EinstellungenChannelManager.BackColor)

        ' The reductions are set back because the settings are shared with other test classes.
        Global.Simply_Hotel_2.My.Settings.CM_ReduktionProzent = 0
        Global.Simply_Hotel_2.My.Settings.CM_ReduktionAbsolut = 0
        F.Close()
    End Sub

End Class
