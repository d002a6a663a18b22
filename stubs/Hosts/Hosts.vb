' Stand-in for the servers Simply Hotel 2 talks to, served on 127.0.0.1 only:
' the EFSTA fiscal register service (EFR, port 5618), the channel manager's OTA endpoint (5620, Ota.vb) and the
' housekeeping APP exchange (5621, App.vb). One Sub per service, started in Main.
' Start: mono Hosts.exe [data folder, default ./hostsdata] [country AT|DE, default from <data>/efsta/cfg.xml or AT]

Module Mdl_Hosts
    Private Datenordner As String
    Private LandVorgabe As String = ""
    Private ReadOnly Inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Sub Main(ByVal args As String())
        Datenordner = Path.GetFullPath(If(args.Length > 0, args(0), "hostsdata"))
        If args.Length > 1 Then LandVorgabe = args(1).ToUpperInvariant()
        Directory.CreateDirectory(Datenordner)
        Console.WriteLine("Daten: " & Datenordner)
        Starte("http://127.0.0.1:5618/", AddressOf EFSTA)
        Starte("http://127.0.0.1:5620/", AddressOf ChannelManager)
        Starte("http://127.0.0.1:5621/", AddressOf APP)
    End Sub

    ' Each service gets its own listener thread; the service Sub answers one request.
    Private Sub Starte(ByVal prefix As String, ByVal dienst As Action(Of HttpListenerContext))
        Dim listener As New HttpListener()
        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Lausche auf " & prefix)
        Dim schleife As New Threading.Thread(
            Sub()
                Do
                    Dim ctx = listener.GetContext()
                    Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.PathAndQuery)
                    Try
                        dienst(ctx)
                    Catch ex As Exception
                        Console.WriteLine(ex.ToString())
                        Try
                            Antworte(ctx, 500, "text/plain", ex.Message)
                        Catch
                        End Try
                    End Try
                Loop
            End Sub)
        schleife.Start()
    End Sub

    Private Sub Antworte(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal typ As String, ByVal text As String, Optional ByVal dateiname As String = "")
        Antworte(ctx, status, typ, System.Text.Encoding.UTF8.GetBytes(text), dateiname)
    End Sub

    Private Sub Antworte(ByVal ctx As HttpListenerContext, ByVal status As Integer, ByVal typ As String, ByVal daten As Byte(), Optional ByVal dateiname As String = "")
        ctx.Response.StatusCode = status
        ctx.Response.ContentType = typ
        If dateiname <> "" Then ctx.Response.AddHeader("Content-Disposition", "attachment;filename=" & dateiname)
        ctx.Response.ContentLength64 = daten.Length
        ctx.Response.OutputStream.Write(daten, 0, daten.Length)
        ctx.Response.Close()
    End Sub

#Region "EFSTA"

    ' Layout of <data>/efsta: cfg.xml (POST /cfg), schluessel.bin (signing key, TSE serial = its
    ' SHA-256), SQ.txt + letzte_signatur.txt (signature counter and chain), neustart.log (POST
    ' /shutdown), and per register (TT, or TL_TT) a folder with TID.txt, TN.txt, ZI.txt,
    ' offen/<TID>.txt and journal.txt. While a file "ausgefallen" lies in <data>/efsta, the signature
    ' device counts as failed: receipts are recorded but not signed.
    Private Sub EFSTA(ByVal ctx As HttpListenerContext)
        Dim anfrage = ctx.Request
        Dim efr = Path.Combine(Datenordner, "efsta")
        Directory.CreateDirectory(efr)
        Dim kasse = Kassenname(anfrage.QueryString("RN"))
        Dim kassenordner = Path.Combine(efr, kasse)
        Dim inhalt = New StreamReader(anfrage.InputStream, System.Text.Encoding.UTF8).ReadToEnd()
        Dim xml = "application/xml"

        Select Case anfrage.HttpMethod & " " & anfrage.Url.AbsolutePath.ToLowerInvariant()
            Case "GET /state"
                Dim kassen = Directory.GetDirectories(efr).Select(Function(d) Path.GetFileName(d))
                Antworte(ctx, 200, xml, New XElement("State",
                    New XElement("version", "Hosts " & Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString()),
                    New XElement("SC", TSESeriennummer()),
                    New XElement("Recorder", efr),
                    New XElement("Online", ""),
                    New XElement("Company", Konfiguration().Element("Company")?.Value),
                    New XElement("RN", "def " & String.Join(" ", kassen)),
                    New XElement("EFR", ""),
                    New XElement("Country", Land())).ToString())
            Case "POST /register"
                Antworte(ctx, 200, xml, Registriere(inhalt))
            Case "GET /control/tse"
                Antworte(ctx, 200, xml, New XElement("tse", New XElement("serial", TSESeriennummer())).ToString())
            Case "GET /cfg"
                Antworte(ctx, 200, xml, Konfiguration().ToString())
            Case "POST /cfg"
                XElement.Parse(inhalt).Save(Path.Combine(efr, "cfg.xml"))
                Antworte(ctx, 200, xml, Konfiguration().ToString())
            Case "POST /shutdown"
                Console.WriteLine("EFR-Neustart angefordert (alle Daten liegen auf der Platte)")
                File.AppendAllText(Path.Combine(efr, "neustart.log"), Date.Now.ToString("yyyy-MM-ddTHH:mm:ss", Inv) & vbLf)
                Antworte(ctx, 200, "text/plain", "OK")
            Case "GET /control/export", "GET /control/exportdsfinvk", "GET /backup"
                If kasse = "" OrElse Not Directory.Exists(kassenordner) Then
                    Antworte(ctx, 404, "text/plain", "Kasse unbekannt: " & anfrage.QueryString("RN"))
                ElseIf anfrage.Url.AbsolutePath.ToLowerInvariant() = "/backup" Then
                    Dim zip = Path.GetTempFileName()
                    File.Delete(zip)
                    IO.Compression.ZipFile.CreateFromDirectory(kassenordner, zip)
                    Antworte(ctx, 200, "application/zip", File.ReadAllBytes(zip), kasse & "_Backup.zip")
                    File.Delete(zip)
                Else
                    Dim von = Date.MinValue
                    If anfrage.QueryString("from") <> "" Then von = Date.ParseExact(anfrage.QueryString("from"), "dd.MM.yyyy", Inv)
                    Dim zeilen = Journal(kassenordner).Where(Function(z) Date.Parse(z(0), Inv) >= von).ToList()
                    If anfrage.Url.AbsolutePath.ToLowerInvariant() = "/control/export" Then
                        ' The RKSV DEP export carries the signing certificate in
                        ' Signaturzertifikat and each receipt as a JWS compact string. Here the
                        ' first holds the hex serial and each entry is the journal's code field.
                        Antworte(ctx, 200, "application/json", "{""Belege-Gruppe"":[{""Signaturzertifikat"":" & Json(TSESeriennummer()) &
                                 ",""Zertifizierungsstellen"":[],""Belege-kompakt"":[" & String.Join(",", zeilen.Select(Function(z) Json(z(9)))) & "]}]}",
                                 "DEP_" & kasse & ".json")
                    Else
                        ' A DSFinV-K export is a set of CSV tables described by an index.xml in
                        ' one archive. This service answers with a single semicolon table built
                        ' from the journal.
                        Dim csv = "Z_KASSE_ID;BON_NR;TSE_TANR;TSE_SIG_ZAEHLER;BON_TYP;BELEG;UMS_BRUTTO;TSE_TA_START;TSE_TA_ENDE;TSE_TA_SIG;QR_CODE" & vbCrLf &
                                  String.Concat(zeilen.Select(Function(z) kasse & ";" & String.Join(";", z.Skip(1).Take(6)) & ";" & z(7) & ";" & z(0) & ";" & z(8) & ";""" & z(9) & """" & vbCrLf))
                        Antworte(ctx, 200, "application/csv", csv, "DSFinVK_" & kasse & ".csv")
                    End If
                End If
            Case Else
                Antworte(ctx, 404, "text/plain", "Unbekannt: " & anfrage.Url.AbsolutePath)
        End Select
    End Sub

    ' TraS starts a transaction (new TID); Tra finishes and signs it. Answers in the shape the
    ' program reads: TraSC/Fis@StartD,TID; TraC@SQ, ESR@TN, Result@RC, Fis@TID with Code, D and
    ' (DE) Tag Label/Value pairs, ZI after a daily closing (NFS="Z").
    Private Function Registriere(ByVal inhalt As String) As String
        Dim tra As XElement
        Try
            tra = XElement.Parse(inhalt)
        Catch ex As Xml.XmlException
            Return Fehler("Anfrage ist kein gültiges XML: " & ex.Message)
        End Try
        Dim esr = tra.Element("ESR")
        If esr Is Nothing Then Return Fehler("Element ESR fehlt")
        Dim kasse = Kassenname(If(esr.@TL <> "", esr.@TL & "_", "") & esr.@TT)
        If kasse = "" Then Return Fehler("Kassen-ID (TT) fehlt")
        Dim efr = Path.Combine(Datenordner, "efsta")
        Dim ordner = Path.Combine(efr, kasse)
        Directory.CreateDirectory(Path.Combine(ordner, "offen"))
        Dim jetzt = Date.Now.ToString("yyyy-MM-ddTHH:mm:ss", Inv)

        If tra.Name = "TraS" Then
            Dim neueTid = Weiter(Path.Combine(ordner, "TID.txt")).ToString()
            File.WriteAllText(Path.Combine(ordner, "offen", neueTid & ".txt"), jetzt)
            Return New XElement("TraSC", New XElement("Fis", New XAttribute("StartD", jetzt), New XAttribute("TID", neueTid))).ToString()
        End If

        Dim tid = Kassenname(esr.@TID)
        If tid = "" Then tid = Weiter(Path.Combine(ordner, "TID.txt")).ToString()
        Dim offen = Path.Combine(ordner, "offen", tid & ".txt")
        Dim start = If(File.Exists(offen), File.ReadAllText(offen), jetzt)
        File.Delete(offen)
        Dim tn = Weiter(Path.Combine(ordner, "TN.txt"))
        Dim sq = Weiter(Path.Combine(efr, "SQ.txt"))
        Dim kette = Path.Combine(efr, "letzte_signatur.txt")
        Dim vorige = If(File.Exists(kette), File.ReadAllText(kette), "")
        Dim signatur As String
        Dim ausgefallen = File.Exists(Path.Combine(efr, "ausgefallen"))
        If ausgefallen Then
            ' As the RKSV prints it: the signature field carries the failure text in Base64.
            signatur = Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(Ausfalltext))
        Else
            ' The signature is an HMAC-SHA256 under a random local key. A TSE or an RKSV signature
            ' device signs with an ECDSA private key whose certificate lets others verify the
            ' result, which an HMAC does not allow.
            Using hmac As New Security.Cryptography.HMACSHA256(Schluessel())
                signatur = Convert.ToBase64String(hmac.ComputeHash(System.Text.Encoding.UTF8.GetBytes(String.Join("|", vorige, kasse, tid, sq, start, jetzt, tra.ToString(SaveOptions.DisableFormatting)))))
            End Using
            File.WriteAllText(kette, signatur)
        End If

        Dim fis As New XElement("Fis", New XAttribute("TID", tid))
        Dim code As String
        If Land() = "DE" Then
            Dim zahlungen = String.Join("_", esr.Descendants("Pay").Select(Function(p) p.@Amt & ":" & p.@Dsc))
            ' The DSFinV-K QR code also has a log-time format field and ends with the TSE public
            ' key. This string has no format field and puts the serial where the public key goes.
            code = String.Join(";", "V0", kasse, "Kassenbeleg-V1", "Beleg^" & esr.@T & "^" & zahlungen, tid, sq, start, jetzt, "HMAC-SHA256", signatur, TSESeriennummer())
            fis.Add(New XElement("Code", code), New XElement("D", jetzt),
                    Tag("TSE :", TSESeriennummer()), Tag("TSE-Transaktion :", tid), Tag("TSE-Start :", start),
                    Tag("TSE-Ende :", jetzt), Tag("TSE-Signaturzähler :", sq.ToString()), Tag("TSE-Signatur :", signatur))
        Else
            ' The RKSV machine-readable code also carries the amounts per tax rate, the encrypted
            ' turnover counter, and the chain value of the previous signature. This string holds
            ' only the register, receipt number, date, total, the first 16 characters of the
            ' serial and the signature.
            code = String.Join("_", "", "R1-AT0", kasse, esr.@TN, esr.@D, esr.@T, TSESeriennummer().Substring(0, 16), signatur)
            fis.Add(New XElement("Code", code), New XElement("D", jetzt))
            If ausgefallen Then fis.Add(New XElement("Tag", Ausfalltext))
        End If

        Dim ergebnis As New XElement("Result", New XAttribute("RC", "OK"))
        If ausgefallen Then ergebnis.Add(New XElement("Warning", Ausfalltext))
        Dim antwort As New XElement("TraC", New XAttribute("SQ", sq), New XElement("ESR", New XAttribute("TN", tn)), ergebnis, fis)
        If esr.@NFS = "Z" Then antwort.Add(New XElement("ZI", Weiter(Path.Combine(ordner, "ZI.txt"))))
        File.AppendAllText(Path.Combine(ordner, "journal.txt"),
                           String.Join(vbTab, jetzt, tn, tid, sq, esr.@NFS, If(esr.@TN <> "", esr.@TN, esr.@DN), esr.@T, start, signatur, code) & vbLf)
        Return antwort.ToString()
    End Function

    Private Const Ausfalltext As String = "Sicherheitseinrichtung ausgefallen"

    Private Function Fehler(ByVal text As String) As String
        Return New XElement("TraC", New XElement("Result", New XAttribute("RC", "ERROR"),
                            New XElement("ErrorCode", "E400"), New XElement("UserMessage", text))).ToString()
    End Function

    Private Function Tag(ByVal label As String, ByVal wert As String) As XElement
        Return New XElement("Tag", New XAttribute("Label", label), New XAttribute("Value", wert))
    End Function

    ' Fields: 0 time, 1 TN, 2 TID, 3 SQ, 4 NFS, 5 receipt no. of the program, 6 total, 7 start, 8 signature, 9 code.
    Private Function Journal(ByVal ordner As String) As IEnumerable(Of String())
        Dim datei = Path.Combine(ordner, "journal.txt")
        If Not File.Exists(datei) Then Return New List(Of String())
        Return File.ReadAllLines(datei).Where(Function(z) z <> "").Select(Function(z) z.Split(CChar(vbTab)))
    End Function

    Private Function Konfiguration() As XElement
        Dim datei = Path.Combine(Datenordner, "efsta", "cfg.xml")
        Return If(File.Exists(datei), XElement.Load(datei), New XElement("Cfg"))
    End Function

    Private Function Land() As String
        If LandVorgabe <> "" Then Return LandVorgabe
        Dim wert = Konfiguration().Element("Country")?.Value
        Return If(String.IsNullOrEmpty(wert), "AT", wert.ToUpperInvariant())
    End Function

    Private Function Schluessel() As Byte()
        Dim datei = Path.Combine(Datenordner, "efsta", "schluessel.bin")
        If Not File.Exists(datei) Then
            Dim neu(31) As Byte
            Using rng = Security.Cryptography.RandomNumberGenerator.Create()
                rng.GetBytes(neu)
            End Using
            File.WriteAllBytes(datei, neu)
        End If
        Return File.ReadAllBytes(datei)
    End Function

    Private Function TSESeriennummer() As String
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            ' A TSE's serial is the SHA-256 hash of its public key. Here it is the hash of the
            ' secret HMAC key, so it changes only when schluessel.bin changes.
            Return BitConverter.ToString(sha.ComputeHash(Schluessel())).Replace("-", "").ToLowerInvariant()
        End Using
    End Function

#End Region

    Private Function Weiter(ByVal datei As String) As Long
        Dim wert As Long = If(File.Exists(datei), CLng(File.ReadAllText(datei)), 0) + 1
        File.WriteAllText(datei, wert.ToString())
        Return wert
    End Function

    Private Function Kassenname(ByVal text As String) As String
        Return String.Concat(If(text, "").Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "-"c))
    End Function

    Private Function Json(ByVal text As String) As String
        Return """" & text.Replace("\", "\\").Replace("""", "\""") & """"
    End Function
End Module
