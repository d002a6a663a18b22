' Talks over HTTP to the register service at My.Settings.EFSTA_IP, port 5618, to sign receipts,
' read the register state, export its data, fetch a backup and restart the service. SendEFSTA_V2
' posts receipt XML to /register and spreads the reply over the public EFSTA_TRAC_* fields, which
' callers such as Nullbeleg must read right after the call, before they are cleared.
' GetEFSTA_STATE_V2 fills the EFSTA_STATE_* fields from /state, and EFSTABackupV2 names its file
' from EFSTA_STATE_RNcloud, so the state should be read first. Replies are parsed by
' LeseWertAusXML (XPath) and LeseWertAusItem (plain text scan), and register and state traffic is
' appended to the fiscal log on Frm_Hauptform.
Imports System.Net
Imports System.IO
Imports System.Xml

Module mdl_EFSTA
    ''' <summary>
    ''' Shared parse buffer: every LeseWertAusXML call replaces it with a freshly loaded document,
    ''' so it only ever holds the last reply parsed.
    ''' </summary>
    Public objXML As XmlDocument
    ''' <summary>
    ''' Set by Nullbeleg from GetNextZahlBelegNummer and reused for the receipt reference, the
    ''' stored payment and the printout.
    ''' </summary>
    Public EFSTA_Belegnummer As Long
    ''' <summary>
    ''' The EFSTA_STATE_* fields are cleared at the start of each GetEFSTA_STATE_V2 call, so after a
    ''' failed call they stay empty rather than holding the previous state.
    ''' </summary>
    Public EFSTA_STATE_version As String
    Public EFSTA_STATE_SC As String
    Public EFSTA_STATE_Recorder As String
    Public EFSTA_STATE_Online As String
    Public EFSTA_STATE_RNcloud As String
    Public EFSTA_STATE_RN As String
    Public EFSTA_STATE_Company As String
    Public EFSTA_STATE_Country As String = ""
    Public EFSTA_NichtGefunden As Boolean = False
    Public EFSTA_Rechnungsnummer As String = ""
    ''' <summary>
    ''' The EFSTA_TRAC_* fields hold the last /register reply as read by SendEFSTA_V2; its failure
    ''' paths set them to fixed values so a receipt can still print a label and warning.
    ''' </summary>
    Public EFSTA_TRAC_ResultRC As String = ""
    Public EFSTA_TRAC_Warning As String = ""
    Public EFSTA_TRAC_Link As String = ""
    Public EFSTA_TRAC_Code As String = ""
    Public EFSTA_TRAC_Label As String = ""
    Public EFSTA_TRAC_UserMessage As String = ""
    ''' <summary>
    ''' Set to True only when the state request throws; nothing in this module sets it back.
    ''' </summary>
    Public EFSTA_FunktioniertNicht As Boolean = False
    Public BarbelegNachdruck As Boolean = False

#Region "EFSTA Webservice"

    ''' <summary>
    ''' Returns the Result RC attribute of the reply on HTTP 200, otherwise "ERROR". Every path
    ''' updates the EFSTA_TRAC_* fields and the EFSTA_STATE_AnzahlAusgefallen counter.
    ''' </summary>
    Function SendEFSTA_V2(ByVal Datenstring As String) As String
        Dim byte_Datensatz As Byte()
        byte_Datensatz = StrToByteArray(Datenstring)
        Frm_Hauptform.RichTextBox_FiscalLog.Text += "OUTGOING XML:" & vbCrLf & Datenstring & vbCrLf
        ' DoEvents lets the log box repaint before the blocking request, which may wait up to the
        ' 20 second timeout.
        Application.DoEvents()
        Dim WebRequest_EFSTA As WebRequest
        Frm_Hauptform.RichTextBox_FiscalLog.Text += "Zielregister: http://" & My.Settings.EFSTA_IP & ":5618/register" & vbCrLf
        Application.DoEvents()
        WebRequest_EFSTA = System.Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/register")
        WebRequest_EFSTA.Timeout = 20000
        WebRequest_EFSTA.ContentType = "application/vnd.efsta.efr.v1+xml; encoding='utf-8'"
        ' The length is taken from the encoded bytes, not the string, because the two differ once
        ' the text holds non-ASCII characters.
        WebRequest_EFSTA.ContentLength = byte_Datensatz.Length
        WebRequest_EFSTA.Method = "POST"
        Try
            Dim RequestStream As Stream = WebRequest_EFSTA.GetRequestStream()
            RequestStream.Write(byte_Datensatz, 0, byte_Datensatz.Length)
            RequestStream.Close()
            Dim webResponse_EFSTA As HttpWebResponse = CType(WebRequest_EFSTA.GetResponse(), HttpWebResponse)
            ' HTTP error statuses make GetResponse throw a WebException, so those answers end in
            ' the Catch below rather than in the Else branch.
            If webResponse_EFSTA.StatusCode = HttpStatusCode.OK Then
                Dim responseDataStream As Stream = webResponse_EFSTA.GetResponseStream()
                Dim Responsereader As New StreamReader(responseDataStream)
                Dim EFSTA_Response As String = Responsereader.ReadToEnd()
                webResponse_EFSTA.Close()
                Frm_Hauptform.RichTextBox_FiscalLog.Text += vbCrLf & "RECEIVE: " & vbCrLf & EFSTA_Response & vbCrLf
                ' If the reply has no quote after the RC attribute, LeseWertAusItem throws and the
                ' outer Catch turns the call into "ERROR".
                EFSTA_TRAC_ResultRC = LeseWertAusItem(EFSTA_Response, "Result RC")
                EFSTA_TRAC_Link = LeseWertAusXML(EFSTA_Response, "/TraC/Fis/Link")
                EFSTA_TRAC_Code = LeseWertAusXML(EFSTA_Response, "/TraC/Fis/Code")
                EFSTA_TRAC_Label = LeseWertAusXML(EFSTA_Response, "/TraC/Fis/Tag")
                EFSTA_TRAC_UserMessage = LeseWertAusXML(EFSTA_Response, "/TraC/Result/UserMessage")

                ' A signature code without a link still gets a printable text in the Link field.
                If EFSTA_TRAC_Link = "" And EFSTA_TRAC_Code <> "" Then
                    EFSTA_TRAC_Link = "Beleg digital signiert"
                End If

                If InStr(EFSTA_Response, "Sicherheitseinrichtung ausgefallen") <> 0 Then
                    EFSTA_TRAC_Label = "Sicherheitseinrichtung ausgefallen"
                    EFSTA_TRAC_Warning = "ER000: Signaturkarte nicht erreichbar"
                End If

                EFSTA_TRAC_Warning = LeseWertAusXML(EFSTA_Response, "/TraC/Result/Warning")

                ' The failure label comes either from the reply's Fis/Tag element or from the text
                ' search above; in both cases the user is told and the service is restarted.
                If EFSTA_TRAC_Label = "Sicherheitseinrichtung ausgefallen" Then
                    MessageBox.Show("Sicherheitseinrichtung ausgefallen!" & vbCrLf _
                                    & vbCrLf & "Die Signaturkarte konnte nicht erreicht werden (nicht angesteckt, zu wenig Strom an USB oder Windows-Treiber nicht geladen). Der EFR Dienst wird im Anschluss neu gestartet um ein eventuelles Treiberproblem zu beheben. Falls Sie innerhalb von 48 Stunden keinen weiteren Barbeleg erstellen, einfach zur Kontrolle einen Nullbeleg in der Fiscalkonfiguration erstellen, damit die Rechnung innerhalb der Meldefrist nachsigniert wird. Der aktuelle Beleg ist finanztechnisch korrekt, auch wenn 'Sicherheitseinrichtung ausgefallen' angedruckt wird (finanztechnisch vorgeschrieben)." _
                                    & vbCrLf & vbCrLf & "Sollte die Signatur öfter ausfallen, dann kontaktieren Sie bitte den Support, damit Ihre PC-Einstellungen überprüft und ggf. angepasst werden können." _
                                    & vbCrLf & vbCrLf & EFSTA_TRAC_Label _
                                   & vbCrLf & vbCrLf & EFSTA_TRAC_Warning,
                                   "Signaturkarte nicht erreichbar", MessageBoxButtons.OK,
                                   MessageBoxIcon.Warning)
                    ' A failed restart is only logged: the reply above is still returned.
                    Try
                        EFR_Restart()
                    Catch ex As Exception
                        Frm_Hauptform.RichTextBox_FiscalLog.Text += "CATCH ERROR: " & ex.Message & vbCrLf
                    End Try
                    ' Counts consecutive failed signatures; any reply without the failure label
                    ' sets it back to 0.
                    My.Settings.EFSTA_STATE_AnzahlAusgefallen += 1
                Else
                    My.Settings.EFSTA_STATE_AnzahlAusgefallen = 0
                End If
                Return EFSTA_TRAC_ResultRC
            Else
                ' Any other status that GetResponse returns without throwing is treated as a
                ' failed signature, with ER001 so receipts can show why.
                My.Settings.EFSTA_STATE_AnzahlAusgefallen += 1
                Frm_Hauptform.RichTextBox_FiscalLog.Text += "ERROR: " & webResponse_EFSTA.StatusCode.ToString & vbCrLf
                MessageBox.Show("Register konnte nicht korrekt angesprochen werden", "EFSTA-Register Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                EFSTA_TRAC_ResultRC = ""
                EFSTA_TRAC_Link = ""
                EFSTA_TRAC_Code = ""
                EFSTA_TRAC_Label = "Sicherheitseinrichtung ausgefallen"
                EFSTA_TRAC_Warning = "ER001: Register antwortet nicht"
                EFSTA_TRAC_UserMessage = ""
                Return "ERROR"
            End If
        Catch ex As Exception
            Frm_Hauptform.RichTextBox_FiscalLog.Text += "CATCH ERROR: " & ex.Message & vbCrLf
            MessageBox.Show("Die Verbindung zum EFSTA Register kann nicht aufgebaut werden. Die technische Sicherheitseinrichtung steht nicht zur Verfügung - das Erstellen von Barbelegen ist nicht möglich." _
                            & vbCrLf & vbCrLf & ("Webservice-Adresse (nicht erreichbar): http://" & My.Settings.EFSTA_IP & "/state") _
                            & vbCrLf & "Fehler: " & ex.Message,
                            "EFSTA Webservice nicht erreichbar!", MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            ' Connection errors, timeouts, HTTP error statuses and parse errors all end here with
            ' ER002 and "ERROR".
            EFSTA_TRAC_ResultRC = ""
            EFSTA_TRAC_Link = ""
            EFSTA_TRAC_Code = ""
            EFSTA_TRAC_Label = "Sicherheitseinrichtung ausgefallen"
            EFSTA_TRAC_Warning = "ER002: Register nicht erreichbar"
            EFSTA_TRAC_UserMessage = ""
            My.Settings.EFSTA_STATE_AnzahlAusgefallen += 1
            Return "ERROR"
        End Try

    End Function

    ''' <summary>
    ''' Returns display text for the state: the address plus the raw reply, an explanation when the
    ''' reply lacks a state, or "NOEFSTA" when the request fails.
    ''' </summary>
    Public Function GetEFSTA_STATE_V2() As String
        EFSTA_STATE_version = ""
        EFSTA_STATE_SC = ""
        EFSTA_STATE_Recorder = ""
        EFSTA_STATE_Online = ""
        EFSTA_STATE_Company = ""
        EFSTA_STATE_RN = ""
        EFSTA_STATE_RN = ""
        EFSTA_STATE_RNcloud = ""
        EFSTA_STATE_RNcloud = ""
        EFSTA_STATE_Country = ""

        Frm_Hauptform.RichTextBox_FiscalLog.Text += "Webservice-Adresse: http://" & My.Settings.EFSTA_IP & ":5618/state" & vbCrLf
        ' Repaints only when the status window setting is on, so the log text may show late
        ' otherwise.
        If My.Settings.EFSTA_StatusFensterAnzeigen = True Then
            Application.DoEvents()
        End If
        Try
            Dim request As HttpWebRequest = System.Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/state")
            request.Timeout = 10000
            request.ContentType = "application/xml"
            Dim response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
            Dim dataStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()
            Frm_Hauptform.RichTextBox_FiscalLog.Text += responseFromServer & vbCrLf
            reader.Close()
            dataStream.Close()

            reader = Nothing
            dataStream = Nothing
            request = Nothing
            response = Nothing

            ' Case-insensitive text test: any reply containing "state" anywhere counts as a state
            ' document and is parsed with the XPath queries below.
            If InStr(UCase(responseFromServer), "STATE") <> 0 Then
                EFSTA_STATE_version = LeseWertAusXML(responseFromServer, "/State/version")
                EFSTA_STATE_SC = LeseWertAusXML(responseFromServer, "/State/SC")
                EFSTA_STATE_Recorder = LeseWertAusXML(responseFromServer, "/State/Recorder")
                EFSTA_STATE_Online = LeseWertAusXML(responseFromServer, "/State/Online")
                EFSTA_STATE_Company = LeseWertAusXML(responseFromServer, "/State/Company")
                EFSTA_STATE_RN = LeseWertAusXML(responseFromServer, "/State/RN")
                ' Removes every "def" from the register number and trims it, so a value such as
                ' "def K1" ends up as "K1".
                EFSTA_STATE_RN = Replace(EFSTA_STATE_RN, "def", "")
                EFSTA_STATE_RN = Trim(EFSTA_STATE_RN)
                EFSTA_STATE_RNcloud = LeseWertAusXML(responseFromServer, "/State/EFR")
                ' An empty or blank EFR element is stored as "OFFLINEREGISTER", so this field is
                ' never empty after a state reply.
                If Trim(EFSTA_STATE_RNcloud) = "" Then EFSTA_STATE_RNcloud = "OFFLINEREGISTER"
                EFSTA_STATE_Country = LeseWertAusXML(responseFromServer, "/State/Country")
                EFSTA_NichtGefunden = False
                Return "EFSTA Webservice IP: " & My.Settings.EFSTA_IP & vbCrLf & vbCrLf & responseFromServer
            Else
                EFSTA_NichtGefunden = True
                Return "EFSTA Webservice nicht erreichbar bzw. falsche Rückmeldung vom Register:" & vbCrLf & vbCrLf & responseFromServer
            End If

        Catch ex As Exception
            EFSTA_NichtGefunden = False
            MessageBox.Show("Die Verbindung zum EFSTA Webservice kann nicht aufgebaut werden. Die technische Sicherheitseinrichtung steht nicht zur Verfügung - das Erstellen von Barbelegen ist nicht möglich." _
                            & vbCrLf & vbCrLf & ("Webservice-Adresse (nicht erreichbar): http://" & My.Settings.EFSTA_IP & "/state") _
                            & vbCrLf & "Fehler: " & ex.Message,
                            "EFSTA Webservice nicht erreichbar!", MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            EFSTA_FunktioniertNicht = True
            Return "NOEFSTA"
        End Try

    End Function

#End Region

#Region "EFSTA Helferlein"

    ''' <summary>
    ''' Text scan for an attribute value written as Name="value". Start points at the name, and
    ''' Right keeps everything after the opening quote, because Start-1 characters before the name,
    ''' the name itself, "=" and the quote make Start+len+1 characters. Example: for &lt;Result
    ''' RC="OK"/&gt; (17 chars) with "Result RC", Start is 2, Right keeps 17-2-9-1 = 5 chars
    ''' OK"/&gt;, the quote is at 3 and Left returns "OK".
    ''' </summary>
    Function LeseWertAusItem(ByVal AlleZeichen As String, ByVal SuchString As String) As String
        AlleZeichen = Trim(AlleZeichen)
        Dim TempString As String = ""
        Dim Suchergebnis As String = ""
        Dim Start As Integer
        Dim e As Integer
        Start = InStr(AlleZeichen, SuchString & "=")
        TempString = Right(AlleZeichen, AlleZeichen.Length - Start - SuchString.Length - 1)

        e = InStr(TempString, Chr(34)) 'CHR(34) = Quote Mark
        ' With no closing quote e is 0, so Left gets -1 and throws ArgumentException; callers rely
        ' on their own Catch.
        Suchergebnis = Left(TempString, e - 1)

        LeseWertAusItem = Suchergebnis
    End Function

    ''' <summary>
    ''' Parses the whole string on each call and returns the InnerText of the first node matching
    ''' the absolute XPath, or "" when nothing matches; malformed XML makes LoadXml throw.
    ''' </summary>
    Public Function LeseWertAusXML(ByVal KompletterXMLString As String, ByVal XMLTeil As String) As String
        objXML = New XmlDocument()
        ' With no resolver, external DTDs and entities referenced by the reply are not fetched.
        objXML.XmlResolver = Nothing
        objXML.LoadXml(KompletterXMLString)

        Dim Content As XmlNode = objXML.SelectSingleNode(XMLTeil)

        If Not Content Is Nothing Then
            Return Content.InnerText
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Downloads the register export for the configured till number and writes it as one file into
    ''' Zielordner.
    ''' </summary>
    Public Sub EfstaDEPExport(ByVal Zielordner As String)
        Dim EFSTA_StateAddress As String = "http://" & My.Settings.EFSTA_IP & ":5618/control/export?from=01.01.2017&RN=" & My.Settings.EFSTA_Kassennummer
        Dim Dateiendung As String = ""
        Dim Dateiname As String = ""
        Dim Byte_Datensatz As Byte()

        Try
            Dim request As HttpWebRequest = System.Net.WebRequest.Create(EFSTA_StateAddress)
            Dim response As HttpWebResponse = CType(request.GetResponse(),
                                           HttpWebResponse)

            ' The extension follows the reply's content type, and any type not listed falls back
            ' to ".json".
            Select Case response.ContentType
                Case "application/zip"
                    Dateiendung = ".zip"
                Case "application/json"
                    Dateiendung = ".json"
                Case "text/json"
                    Dateiendung = ".json"
                Case "application/csv"
                    Dateiendung = ".csv"
                Case "application/xml"
                    Dateiendung = ".xml"
                Case Else
                    Dateiendung = ".json"
            End Select

            Dateiname = "DEP_" & My.Settings.EFSTA_Kassennummer & Dateiendung

            ' A header value containing attachment;filename= overrides the name built above;
            ' GetFileName drops any path parts in it. Example with till K1: header value
            ' attachment;filename=dep.zip gives K1_dep.zip, while a zip reply without that header
            ' gives K1_DEP_K1.zip.
            For i As Integer = 0 To response.Headers.Count - 1
                'Nachfolgenden Code auskommentieren damit das Dateiformat des EFSTA übernommen wird:
                If InStr(response.Headers.Item(i).ToString, "attachment;filename=") <> 0 Then
                    Dateiname = IO.Path.GetFileName(response.Headers.Item(i).ToString.Replace("attachment;filename=", ""))
                    Exit For
                End If
            Next

            Dateiname = My.Settings.EFSTA_Kassennummer & "_" & Dateiname

            Dim myStream As System.IO.Stream = response.GetResponseStream()
            Dim readArray(4096) As Byte
            Dim length As Integer
            Dim imageMemoryStream As New MemoryStream()

            ' Copies the reply in blocks of up to 4096 bytes until Read returns 0, so the export
            ' size is bounded only by memory.
            Do
                length = myStream.Read(readArray, 0, 4096)
                If length > 0 Then
                    imageMemoryStream.Write(readArray, 0, length)
                End If
            Loop While (length > 0)

            myStream.Close()
            response.Close()
            Byte_Datensatz = imageMemoryStream.ToArray

        Catch ex As Exception
            MessageBox.Show("Fehler beim Exportieren der JSON Daten: " & ex.Message, "Fehler",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
            ' After a failed download the array is empty, so the write below still runs and can
            ' create a file with no content.
            Dim EmptymemoryStream As New MemoryStream()
            Byte_Datensatz = EmptymemoryStream.ToArray
        End Try

        Try
            System.IO.File.WriteAllBytes(IO.Path.Combine(Zielordner, Dateiname), Byte_Datensatz)
        Catch ex As Exception
            MessageBox.Show("Auf den Registerpfad '" & EFSTA_StateAddress & "' kann nicht zugegriffen werden!" _
                            & vbCrLf _
                            & vbCrLf & ex.Message, "Fehler",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the backup is fetched with status 200 and saved; every exception is
    ''' swallowed and reported as False.
    ''' </summary>
    Public Function EFSTABackupV2(ByVal Zielordner As String) As Boolean
        ' The name depends on EFSTA_STATE_RNcloud, so GetEFSTA_STATE_V2 should have run before
        ' this call.
        Dim Zieldatei As String = IO.Path.Combine(Zielordner, IO.Path.GetFileName(EFSTA_STATE_RNcloud & "." & My.Settings.EFSTA_Kassennummer & "_Backup.zip"))
        Dim Request As Object
        Dim Stream As Object

        Request = CreateObject("MSXML2.XMLHTTP.3.0")
        Try
            ' The last argument False makes the COM request synchronous, so Send blocks until the
            ' whole backup has arrived.
            Request.Open("GET", "http://" & My.Settings.EFSTA_IP & ":5618/backup?RN=" & My.Settings.EFSTA_Kassennummer, False)
            Request.Send()

            If Request.Status = 200 Then
                Stream = CreateObject("ADODB.Stream")
                Stream.Open()
                ' Type 1 switches the ADODB stream to binary so the zip bytes are written
                ' unchanged.
                Stream.Type = 1
                Stream.Write(Request.responseBody)
                ' SaveToFile with no option fails on an existing file, so the old backup is
                ' deleted first and its disappearance is polled up to 999 times with Warte(0.2).
                If IO.File.Exists(Zieldatei) Then
                    IO.File.Delete(Zieldatei)
                    Dim n As Integer = 1
                    Do While IO.File.Exists(Zieldatei) = True And n < 1000

                        Warte(0.2)
                        n += 1
                    Loop
                End If
                Stream.SaveToFile(Zieldatei)
                Stream.Close()
                Return True
            End If
        Catch ex As Exception

        End Try
        ' Reached when the register did not answer 200 or the download or save failed.
        Return False

    End Function

    ''' <summary>
    ''' Asks the register service to shut down; any network error propagates to the caller, which
    ''' for SendEFSTA_V2 is only logged.
    ''' </summary>
    Public Sub EFR_Restart()
        Dim WebRequest As WebRequest
        Dim WebResponse As WebResponse

        WebRequest = System.Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/shutdown")
        WebRequest.Method = "POST"
        ' Mono sends no Content-Length for an empty POST unless it is set, and is answered 411.
        WebRequest.ContentLength = 0
        WebResponse = WebRequest.GetResponse
        WebResponse.Close()
    End Sub

    ''' <summary>
    ''' Signs an empty zero-amount receipt; only when the register does not answer "ERROR" is it
    ''' stored as a payment and printed, and the TRAC fields are cleared afterwards either way.
    ''' </summary>
    Public Sub Nullbeleg()
        Dim XMLnullbeleg As String
        Dim EFSTAErgebnis As String
        EFSTA_Belegnummer = GetNextZahlBelegNummer()
        Dim Rechnungsdatum As Date = Now
        Dim NBdatum As String = "'" & Format(Rechnungsdatum, "yyyy-MM-ddTHH:mm:ss") & "'"
        ' The reference joins the receipt number and a 12-digit timestamp, giving a TN such as
        ' Nullbeleg-42- followed by that stamp, so repeated zero receipts get distinct names.
        Dim EFSTA_BelegRef As String = "-" & EFSTA_Belegnummer.ToString & "-" & Format(Now, "yyMMddHHmmss")
        XMLnullbeleg = "<Tra>" &
                            "<ESR D=" & NBdatum & " TT='" & My.Settings.EFSTA_Kassennummer & "' TN='" & "Nullbeleg" & EFSTA_BelegRef & "'></ESR>" &
                        "</Tra>"
        EFSTAErgebnis = SendEFSTA_V2(XMLnullbeleg)
        If EFSTAErgebnis <> "ERROR" Then
            ' The TRAC code and label are passed here and to the printout before they are cleared
            ' below; reading them after the reset would give empty strings.
            SpeichereZahlung("Nullbeleg", Rechnungsdatum, 0, "RKSV-Nullbeleg",
                         Benutzer(AktuellerBenutzer).Name, EFSTA_TRAC_Code, EFSTA_TRAC_Label, EFSTA_Belegnummer.ToString, "", "")
            DruckeBarbeleg(EFSTA_Belegnummer.ToString, "Nullbeleg", Rechnungsdatum, "RKSV-Nullbeleg", 0, EFSTA_TRAC_Code, EFSTA_TRAC_Label, Nothing, "")
        End If

        'Reset der EFSTA Daten
        EFSTA_TRAC_ResultRC = ""
        EFSTA_TRAC_Link = ""
        EFSTA_TRAC_Code = ""
        EFSTA_TRAC_Label = ""
        EFSTA_TRAC_Warning = ""
        EFSTA_TRAC_UserMessage = ""
    End Sub

#End Region

End Module
