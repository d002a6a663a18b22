''' <summary>
''' Talks to a fiscal register web service over HTTP on port 5618 of the host in
''' My.Settings.EFSTA_IP. Receipts, payments and day-end records are built as XML strings from the
''' module-level arrays and POSTed to /register, while /control/tse, /cfg and an export endpoint are
''' queried with GET. SendEFSTA_V2_DE is the hub: it logs traffic to Frm_Hauptform's fiscal log box,
''' parses the reply with string-search helpers and leaves the result in EFSTA_D_TRA(1), which
''' callers and ZeigeDebugTSELabels then read. Every record sender first calls EFSTAD_GetNewTID,
''' which itself goes through SendEFSTA_V2_DE, so EFSTA_D_TRA(1) is replaced twice per record.
''' SendeRechnung_EFSTAD expects index 1 of EFSTA_D_ESR and EFSTA_D_Ctm, and indices 1 onward of
''' EFSTA_D_PosA and EFSTA_D_PayA, to be filled beforehand.
''' </summary>
Module MDL_EFSTADE
    ''' <summary>
    ''' Set by GetTSE_STATE from /tse/serial when the status reply mentions a serial, and set to ""
    ''' when it does not; an exception there leaves it unchanged.
    ''' </summary>
    Public EFSTA_D_TSESerial As String
    ''' <summary>
    ''' Last XML handed to SendEFSTA_V2_DE or EFR_CFG_Senden; in the former it is stored after the
    ''' ampersand replacement.
    ''' </summary>
    Public EFSTAD_GlobalSendString As String
    ''' <summary>
    ''' Raw body of the last OK reply from /register or /cfg; it is reset to "" only once a response
    ''' object has been obtained, so an exception in GetResponse leaves the previous reply here.
    ''' </summary>
    Public EFSTAD_GlobalEmpfangsString As String

    ''' <summary>
    ''' Input arrays for the record senders; the code reads them from index 1 upward, so element 0
    ''' is never read in this module.
    ''' </summary>
    Public EFSTA_D_ESR() As EFSTA_D_ESR_Structure
    Public EFSTA_D_PosA() As EFSTA_D_PosA_Structure
    Public EFSTA_D_PayA() As EFSTA_D_PayA_Structure
    Public EFSTA_D_Ctm() As EFSTA_D_Ctm_Structure
    ''' <summary>
    ''' Result holder; SendEFSTA_V2_DE re-creates it with two elements on every call and fills only
    ''' element 1, so whatever is read from it belongs to the most recent call.
    ''' </summary>
    Public EFSTA_D_TRA() As EFSTA_D_TRA_Structure

    ''' <summary>
    ''' Receipt header data; the two senders read only T, DT, DN, Opr, OprN and TP, and write DT, DN
    ''' and OprN with apostrophes turned into spaces because the attributes are single-quoted.
    ''' </summary>
    Public Structure EFSTA_D_ESR_Structure
        Public D As DateTime
        Public D0 As DateTime
        Public TL As String
        Public TT As String
        Public TN As String
        Public T As Double
        Public TaxN As Boolean
        Public Opr As Integer
        Public OprN As String
        Public DT As String
        Public DN As String
        Public NF As String
        Public NFS As String
        Public Void As Boolean
        Public TP As String
        Public TID As String
    End Structure

    ''' <summary>
    ''' One payment, emitted as a Pay element only when Dsc is non-empty; CC and FAmt are sent only
    ''' by SendeRechnung_EFSTAD, and only when CC is non-empty.
    ''' </summary>
    Public Structure EFSTA_D_PayA_Structure
        Public Dsc As String
        Public Amt As Double
        Public UID As String
        Public PayG As String
        Public CC As String
        Public FAmt As Double
    End Structure

    ''' <summary>
    ''' One receipt line, emitted as a Pos element when Dsc is non-empty; SendeRechnung_EFSTAD
    ''' serializes only PTY, PN, Dsc, TaxG, Amt, Qty, QtyU, Pri, INU (under the attribute name IN),
    ''' ID, Cat and CatN.
    ''' </summary>
    Public Structure EFSTA_D_PosA_Structure
        Public PTY As String
        Public PN As Integer
        Public INU As String
        Public ID As String
        Public Dsc As String
        Public TaxG As String
        Public Amt As Double
        Public Qty As Double
        Public QtyU As String
        Public Pri As Double
        Public Info As String
        Public VouN As String
        Public Dev As String
        Public InH As String
        Public Void As Boolean
        Public DE_AGENTUR_ID As String
        Public Cat As String
        Public CatN As String
        Public Mod_PN As Integer
        Public Mod_Dsc As String
        Public Mod_Amt As Double
    End Structure


    ''' <summary>
    ''' Customer data, written as a Ctm element only when CN is non-empty; every other field is left
    ''' out when empty because XMLTag_Hinzufuegen returns "" for it.
    ''' </summary>
    Public Structure EFSTA_D_Ctm_Structure
        Public CN As String
        Public Cat As String
        Public Nam As String
        Public Nam2 As String
        Public Adr As String
        Public Adr2 As String
        Public Zip As String
        Public City As String
        Public Ctry As String
        Public TaxId As String
    End Structure

    ''' <summary>
    ''' Parsed reply of the last /register call. SQ, TN, RC, Code and ZI are set only for replies
    ''' without "TraSC"; replies containing it fill only D (from StartD), TID and the message
    ''' fields.
    ''' </summary>
    Public Structure EFSTA_D_TRA_Structure
        Public D As String
        Public SQ As String
        Public TID As String
        Public Code As String
        Public ZI As String

        ''' <summary>
        ''' Sized 0 to 11 by SendEFSTA_V2_DE, but LeseLabelValuesAusXMLBlock_DE fills only slots 1
        ''' to 10, pairing Tag_Label(t) with Tag_Value(t).
        ''' </summary>
        Public Tag_Label() As String
        Public Tag_Value() As String

        Public ErrorCode As String
        Public UserMessage As String
        Public Warning As String
        Public TN As String
        Public RC As String
    End Structure


    ''' <summary>
    ''' Posts one XML document to /register and parses the reply into EFSTA_D_TRA(1), returning its
    ''' RC, or "ERROR" when the status is not OK. Exceptions from the request, such as a timeout
    ''' after 20 seconds, are not caught here and reach the caller.
    ''' </summary>
    Public Function SendEFSTA_V2_DE(Datenstring As String) As String

        ' Bare ampersands would make the XML ill-formed, so each one becomes the text u. with
        ' spaces around it; e.g. "Bar & Bistro" is sent as "Bar  u.  Bistro".
        Datenstring = Datenstring.Replace("&", " u. ")

        'Für Debugzwecke global zwischenspeichern
        EFSTAD_GlobalSendString = Datenstring
        ' Discard the previous result first; after this ReDim every field is Nothing until the
        ' reply is parsed, and the tag arrays get indices 0 to 11 for the ten label slots.
        ReDim EFSTA_D_TRA(1)
        ReDim EFSTA_D_TRA(1).Tag_Label(11)
        ReDim EFSTA_D_TRA(1).Tag_Value(11)

        Dim EFSTA_SendString As String = ""

        'Datenstring in ARRAYold konvertieren
        Dim ARRAYold() As Byte = StrToByteArray(Datenstring)

        ' Appending to the log box and calling DoEvents lets the form repaint before the blocking
        ' request below.
        Frm_Hauptform.RichTextBox_FiscalLog.Text &= "OUTGOING XML:" & vbCrLf & Datenstring & vbCrLf
        Application.DoEvents()

        Frm_Hauptform.RichTextBox_FiscalLog.Text &= "Zielregister: http://" & My.Settings.EFSTA_IP & ":5618/register" & vbCrLf
        Application.DoEvents()

        '' Make the web request  
        Dim request As Net.WebRequest = Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/register")
        'Timeout auf 20 Sekunden setzen
        request.Timeout = 20000
        'Request korrekt definieren...
        request.ContentType = "application/vnd.efsta.efr.v1+xml; encoding='utf-8'"

        ' ContentLength must be the byte count of the encoded body, not the character count, and
        ' it has to be set before GetRequestStream opens the body.
        request.ContentLength = ARRAYold.Length
        request.Method = "POST"
        Dim requestStream As IO.Stream = request.GetRequestStream()
        requestStream.Write(ARRAYold, 0, ARRAYold.Length)
        requestStream.Close()

        '' Get the response  
        Dim response As Net.HttpWebResponse = request.GetResponse
        ' Cleared only here, after a response object exists; if GetResponse throws, the previous
        ' reply stays in this global.
        EFSTAD_GlobalEmpfangsString = ""

        If response.StatusCode = Net.HttpStatusCode.OK Then
            Dim responseStream As IO.Stream = response.GetResponseStream()
            Dim myStreamReader As New IO.StreamReader(responseStream)
            'Alle Zeichen aus dem Stream auslesen
            Dim SendString As String = myStreamReader.ReadToEnd()
            myStreamReader.Close()
            response.Close()
            Frm_Hauptform.RichTextBox_FiscalLog.Text &= vbCrLf & "RECEIVE: " & vbCrLf & SendString & vbCrLf
            EFSTAD_GlobalEmpfangsString = SendString

            'Schauen, ob es sich um eine Rechnung handelt
            If InStr(SendString, "TraSC", vbBinaryCompare) = 0 Then

                'Ergebnis eines Statusbelegs oder Rechnungsbeleg
                EFSTA_D_TRA(1).SQ = LeseWertAusItem_DE(SendString, "TraC", "SQ")
                ' The case-sensitive search for "TraSC" picks the branch. Without it the reply is
                ' read as a receipt or status result: SQ from the TraC start tag, TID from Fis, RC
                ' from Result and TN from ESR, each as a double-quoted attribute of the first such
                ' start tag.
                EFSTA_D_TRA(1).TID = LeseWertAusItem_DE(SendString, "Fis", "TID")
                EFSTA_D_TRA(1).RC = LeseWertAusItem_DE(SendString, "Result", "RC")
                EFSTA_D_TRA(1).TN = LeseWertAusItem_DE(SendString, "ESR", "TN")
                ' Code and D come from LeseWertAusXML with a slash path rather than from the
                ' attribute helper.
                EFSTA_D_TRA(1).Code = LeseWertAusXML(SendString, "/TraC/Fis/Code")
                EFSTA_D_TRA(1).D = LeseWertAusXML(SendString, "/TraC/Fis/D")

                ' These four are element text found by LeseWertAusXMLBlock_DE; each stays "" when
                ' its element is absent.
                EFSTA_D_TRA(1).ErrorCode = LeseWertAusXMLBlock_DE(SendString, "ErrorCode")
                EFSTA_D_TRA(1).UserMessage = LeseWertAusXMLBlock_DE(SendString, "UserMessage")
                EFSTA_D_TRA(1).Warning = LeseWertAusXMLBlock_DE(SendString, "Warning")
                EFSTA_D_TRA(1).ZI = LeseWertAusXMLBlock_DE(SendString, "ZI")

                ' Fills Tag_Label and Tag_Value of the EFSTA_D_TRA(1) created at the top of this
                ' call.
                LeseLabelValuesAusXMLBlock_DE(SendString)

            Else
                'Start- oder Anmeldebeleg
                EFSTA_D_TRA(1).D = LeseWertAusItem_DE(SendString, "Fis", "StartD")
                ' Reply containing "TraSC": D is taken from the Fis StartD attribute, while RC,
                ' SQ, TN, Code and ZI stay unset, so the value returned below is Nothing in this
                ' branch.
                EFSTA_D_TRA(1).TID = LeseWertAusItem_DE(SendString, "Fis", "TID")

                EFSTA_D_TRA(1).ErrorCode = LeseWertAusXMLBlock_DE(SendString, "ErrorCode")
                EFSTA_D_TRA(1).UserMessage = LeseWertAusXMLBlock_DE(SendString, "UserMessage")
                EFSTA_D_TRA(1).Warning = LeseWertAusXMLBlock_DE(SendString, "Warning")

                LeseLabelValuesAusXMLBlock_DE(SendString)

            End If
            ' Every caller in this module discards this value and reads EFSTA_D_TRA(1) instead.
            Return EFSTA_D_TRA(1).RC

        Else
            ' Non-OK branch: the response is closed, a modal error box is shown, the result fields
            ' are blanked and "ERROR" is returned.
            Frm_Hauptform.RichTextBox_FiscalLog.Text &= "ERROR: " & response.StatusCode.ToString() & vbCrLf
            response.Close()
            MessageBox.Show("Register konnte nicht korrekt angesprochen werden", "EFSTA-Register Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            EFSTA_D_TRA(1).SQ = ""
            EFSTA_D_TRA(1).TID = ""
            EFSTA_D_TRA(1).RC = ""
            EFSTA_D_TRA(1).TN = ""
            EFSTA_D_TRA(1).Code = ""
            EFSTA_D_TRA(1).D = Nothing

            EFSTA_D_TRA(1).ErrorCode = ""
            EFSTA_D_TRA(1).UserMessage = ""
            EFSTA_D_TRA(1).Warning = ""

            Return "ERROR"
        End If

    End Function

    ''' <summary>
    ''' Scans the reply for up to ten Tag elements with double-quoted Label and Value attributes and
    ''' stores them in slots 1 to 10 of EFSTA_D_TRA(1). The working string is cut after each match,
    ''' so each pass finds the next tag, and tags after the tenth are ignored. Example: for &lt;Tag
    ''' Label="A" Value="B"/&gt; the label marker is at 1, the string becomes A" Value="B"/&gt; and
    ''' the label is A; the value marker is then at 3, the string becomes B"/&gt; and the value is
    ''' B.
    ''' </summary>
    Public Sub LeseLabelValuesAusXMLBlock_DE(Allezeichen As String)

        ' Precondition: EFSTA_D_TRA(1) and its tag arrays exist, as set up by SendEFSTA_V2_DE.
        Dim Schreibzeilen As String = Trim(Allezeichen)
        Dim StartpositionTag As Integer

        'Bis zu 10 LabelValues
        For t As Integer = 1 To 10
            StartpositionTag = InStr(Schreibzeilen, "<Tag Label=" & Chr(34), vbBinaryCompare)

            If StartpositionTag > 0 Then
                ' Keeps everything after the 12-character marker: the string length minus the
                ' position minus the marker length plus one characters, taken from the right.
                Schreibzeilen = Microsoft.VisualBasic.Right(Schreibzeilen, Schreibzeilen.Length - StartpositionTag - ("<Tag Label=" & Chr(34)).Length + 1)
                StartpositionTag = InStr(Schreibzeilen, Chr(34), vbBinaryCompare)
                EFSTA_D_TRA(1).Tag_Label(t) = Microsoft.VisualBasic.Left(Schreibzeilen, StartpositionTag - 1)
            End If

            ' Runs even when no Label was found in this pass, in which case it searches the
            ' remaining string for a Value on its own.
            StartpositionTag = InStr(Schreibzeilen, " Value=" & Chr(34), vbBinaryCompare)

            If StartpositionTag > 0 Then
                Schreibzeilen = Microsoft.VisualBasic.Right(Schreibzeilen, Schreibzeilen.Length - StartpositionTag - (" Value=" & Chr(34)).Length + 1)
                StartpositionTag = InStr(Schreibzeilen, Chr(34), vbBinaryCompare)
                EFSTA_D_TRA(1).Tag_Value(t) = Microsoft.VisualBasic.Left(Schreibzeilen, StartpositionTag - 1)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the text between the first &lt;Suchstring&gt; opening tag and the next "&lt;", or ""
    ''' if that exact tag is absent; tags carrying attributes do not match. Example: in
    ''' &lt;a&gt;&lt;ErrorCode&gt;5&lt;/ErrorCode&gt; the tag starts at 4, so StartpositionTag is 4
    ''' + 11 - 1 = 14, the last 27 - 14 = 13 characters are 5&lt;/ErrorCode&gt;, the next "&lt;" is
    ''' at 2, and Left(…, 1) gives 5.
    ''' </summary>
    Public Function LeseWertAusXMLBlock_DE(Allezeichen As String, Suchstring As String) As String

        'Enthält kein Teil des Suchblocks
        If InStr(Allezeichen, "<" & Suchstring & ">", vbBinaryCompare) = 0 Then
            Return ""
        End If

        Dim Schreibzeilen As String = Trim(Allezeichen)
        Dim StartpositionTag As Integer
        Dim EndpositionTag As Integer

        'Start des Kommandotextes suchen
        StartpositionTag = InStr(Schreibzeilen, "<" & Suchstring & ">", vbBinaryCompare) + ("<" & Suchstring & ">").Length - 1
        'Link aus Schreibzeilen löschen mit dem Startpunkt StartpositionTag
        Schreibzeilen = Microsoft.VisualBasic.Right(Schreibzeilen, Schreibzeilen.Length - StartpositionTag)

        'Ende des Inhaltstextes suchen
        EndpositionTag = InStr(Schreibzeilen, "<", vbBinaryCompare) - 1
        'Link mit dem Startpunkt und der Länge EndpositionTag-StartpositionText auswählen
        Return Microsoft.VisualBasic.Left(Schreibzeilen, EndpositionTag)

    End Function

    ''' <summary>
    ''' Returns the value of attribute SuchString in the first start tag beginning with "&lt;" &amp;
    ''' Subsring, or "" if either is missing. The text is first cut down to that one start tag, so
    ''' attributes of later elements are not matched, and values must be in double quotes. Example:
    ''' in &lt;Fis TID="42" D="x"&gt; with SuchString TID, the match is at 6, so 20 - 6 - 3 - 1 = 10
    ''' characters remain (42" D="x"&gt;), and the text up to the next quote is 42.
    ''' </summary>
    Public Function LeseWertAusItem_DE(AlleZeichen As String, Subsring As String, SuchString As String) As String

        AlleZeichen = Trim(AlleZeichen)

        Dim Position As Integer = InStr(AlleZeichen, "<" & Subsring, vbBinaryCompare)

        If Position > 0 Then
            'Link aus Schreibzeilen löschen mit dem Startpunkt StartpositionTag
            AlleZeichen = Microsoft.VisualBasic.Right(AlleZeichen, AlleZeichen.Length - Position + 1)
            'Ende des Subarguments suchen
            Position = InStr(AlleZeichen, ">", vbBinaryCompare)
            ' Cut at the first ">", keeping only this start tag.
            AlleZeichen = Microsoft.VisualBasic.Left(AlleZeichen, Position)

        Else
            Return ""

        End If

        Dim GefundenerText As String = "", RückgabeText As String = ""

        Position = InStr(AlleZeichen, SuchString & "=" & Chr(34), vbBinaryCompare)
        If Position = 0 Then
            Return ""

        Else
            ' Drops the Position - 1 characters before the match, plus the attribute name, the "="
            ' and the opening quote.
            GefundenerText = Microsoft.VisualBasic.Right(AlleZeichen, AlleZeichen.Length - Position - SuchString.Length - 1)
            Position = InStr(GefundenerText, Chr(34), vbBinaryCompare)
            RückgabeText = Microsoft.VisualBasic.Left(GefundenerText, Position - 1)
            Return RückgabeText

        End If

    End Function

    ''' <summary>
    ''' Sends a day-end record (NFS='Z') with the given number, total and description, then returns
    ''' without checking the reply, which is left in EFSTA_D_TRA(1). Nothing is sent when the TT
    ''' setting is empty. The TID call inside the string expression makes its own request to
    ''' /register before this record goes out.
    ''' </summary>
    Public Sub TSE_Tagesabschluss(Znummer As Integer, ZSumme As Double, BezeichnungDN As String)

        If My.Settings.EFSTAD_KassennummerTT = "" Then
            MessageBox.Show("Kassen-ID fehlt!", "Kassen-ID fehlt!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim SendText As String

        ' The attributes use single quotes, so apostrophes in free text are replaced by spaces;
        ' the operator number and name come from AktuellerBenutzer and Benutzer.
        SendText = "<Tra><ESR TL='" & My.Settings.EFSTAD_KassennummerTL & "' TT='" & My.Settings.EFSTAD_KassennummerTT & "' NFS='Z' " &
            "TID='" & EFSTAD_GetNewTID() & "' " &
            " TN='" & Znummer.ToString & "' " &
            "DN='" & Replace(BezeichnungDN, "'", " ") & "' " &
            "T='" & ZahlMitPunkt(ZSumme) & "' " &
            "Opr='" & AktuellerBenutzer.ToString & "' " &
            "OprN='" & Replace(Benutzer(AktuellerBenutzer).Name, "'", " ") & "'/></Tra>"

        SendEFSTA_V2_DE(SendText)

    End Sub


    ''' <summary>
    ''' Formats the last parsed reply for display, listing only the non-empty label slots from 1 to
    ''' 10. It reads EFSTA_D_TRA(1) without checks, so it needs at least one earlier SendEFSTA_V2_DE
    ''' call.
    ''' </summary>
    Public Function ZeigeDebugTSELabels() As String

        Dim RückgabeString As String = ""

        RückgabeString &= "ErrorCode: " & EFSTA_D_TRA(1).ErrorCode & vbCrLf &
            "UserMessage: " & EFSTA_D_TRA(1).UserMessage & vbCrLf &
            "Warning: " & EFSTA_D_TRA(1).Warning & vbCrLf &
            "TID: " & EFSTA_D_TRA(1).TID & vbCrLf &
            "CODE: " & EFSTA_D_TRA(1).Code & vbCrLf

        For t As Integer = 1 To 10
            If EFSTA_D_TRA(1).Tag_Label(t) <> "" Then
                RückgabeString &= EFSTA_D_TRA(1).Tag_Label(t) & " " & EFSTA_D_TRA(1).Tag_Value(t) & vbCrLf
            End If
        Next

        Return RückgabeString

    End Function


    ''' <summary>
    ''' Downloads the register's export for this till (RN is TL and TT joined by "_") and writes it
    ''' into Zielordner. A failed download still reaches the save step with an empty byte array, and
    ''' save errors are reported in a separate message box.
    ''' </summary>
    Public Sub EfstaDEPExportD(Zielordner As String)

        Dim url As String = "http://" & My.Settings.EFSTA_IP & ":5618/control/exportDSFinVK?RN=" &
            My.Settings.EFSTAD_KassennummerTL & "_" & My.Settings.EFSTAD_KassennummerTT & "&Open=on"
        Dim fileextension As String = ""
        Dim FileDestination As String = ""

        Dim request As Net.HttpWebRequest

        Dim content() As Byte
        Try

            request = Net.WebRequest.Create(url)
            Dim response As Net.HttpWebResponse = request.GetResponse()

            ' The extension follows the Content-Type by exact match; any other type, including one
            ' with a charset suffix, falls back to .json.
            Select Case response.ContentType
                Case "application/zip"
                    fileextension = ".zip"
                Case "application/json"
                    fileextension = ".json"
                Case "text/json"
                    fileextension = ".json"
                Case "application/csv"
                    fileextension = ".csv"
                Case "application/xml"
                    fileextension = ".xml"
                Case Else
                    fileextension = ".json"
            End Select

            ' Default name; e.g. TT K1 with a zip reply gives DEP_K1.zip, which becomes
            ' K1_DEP_K1.zip further down.
            FileDestination = "DEP_" & My.Settings.EFSTAD_KassennummerTT & fileextension


            ' A header value containing the exact, case-sensitive text attachment;filename=
            ' replaces the default name with the rest of that value, and the first such header
            ' wins.
            For Header = 0 To response.Headers.Count - 1

                If InStr(response.Headers(Header).ToString, "attachment;filename=", vbBinaryCompare) <> 0 Then

                    FileDestination = response.Headers(Header).ToString.Replace("attachment;filename=", "")
                    Exit For

                End If

            Next


            ' The TT prefix is added whether or not the server supplied a name.
            FileDestination = My.Settings.EFSTAD_KassennummerTT & "_" & FileDestination

            Dim receiveStream As IO.Stream
            receiveStream = response.GetResponseStream()
            ' VB array bounds are inclusive, so this buffer holds 4097 bytes, though only 4096 are
            ' requested per read.
            Dim buffer(4096) As Byte
            Dim memoryStream As New IO.MemoryStream()
            Dim bytesRead As Integer

            'Reading the File into a buffer
            Do
                ' Read returns 0 at the end of the stream, which ends the loop.
                bytesRead = receiveStream.Read(buffer, 0, 4096)
                If bytesRead > 0 Then
                    memoryStream.Write(buffer, 0, bytesRead)
                End If
            Loop Until bytesRead <= 0

            receiveStream.Close()
            response.Close()
            content = memoryStream.ToArray()
        Catch ex As Exception
            MessageBox.Show("Fehler beim Exportieren der Daten: " & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' An empty array lets the save block below run unchanged.
            Dim memoryStream As New IO.MemoryStream()
            content = memoryStream.ToArray()
        End Try


        '#Save the Data at defined destination
        Try
            ' An empty Zielordner means the current directory; a trailing separator is forced so
            ' that the prefix test below cannot accept a sibling folder whose name merely starts
            ' with the same text.
            Dim Basisordner As String = IO.Path.GetFullPath(If(String.IsNullOrEmpty(Zielordner), ".", Zielordner))
            If Not Basisordner.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
                Basisordner &= IO.Path.DirectorySeparatorChar
            End If
            ' The combined path is normalised, so a file name with .. segments or an absolute path
            ' resolves outside Basisordner and is rejected.
            Dim Zielpfad As String = IO.Path.GetFullPath(IO.Path.Combine(Basisordner, FileDestination))
            If Not Zielpfad.StartsWith(Basisordner, StringComparison.OrdinalIgnoreCase) Then
                Throw New IO.IOException("Der Dateiname '" & FileDestination & "' liegt außerhalb des Zielordners.")
            End If
            IO.File.WriteAllBytes(Zielpfad, content)
        Catch ex As Exception
            MessageBox.Show("Auf den Registerpfad '" & url & "' kann nicht zugegriffen werden!" & vbCrLf & vbCrLf & ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Queries /control/tse with a 10-second timeout, logs the reply and returns it under a header
    ''' line, or returns a failure text when the reply contains no "SERIAL" (matched after
    ''' upper-casing). On any exception it shows a warning, sets EFSTA_FunktioniertNicht to True and
    ''' returns ""; this function never sets that flag back to False.
    ''' </summary>
    Public Function GetTSE_STATE() As String

        Frm_Hauptform.RichTextBox_FiscalLog.Text &= "Webservice-Adresse: http://" & My.Settings.EFSTA_IP & ":5618/control/tse" & vbCrLf

        ' DoEvents runs only when the status window setting is on, letting the log text repaint
        ' before the blocking request.
        If My.Settings.EFSTA_StatusFensterAnzeigen = True Then
            Application.DoEvents()
        End If

        Try
            Dim request As System.Net.HttpWebRequest
            request = System.Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/control/tse")
            request.Timeout = 10000
            request.ContentType = "application/xml"
            Dim response As System.Net.HttpWebResponse = request.GetResponse()
            Dim receiveStream As System.IO.Stream = response.GetResponseStream()
            Dim readStream As New System.IO.StreamReader(receiveStream)

            Dim GETSTATE As String = readStream.ReadToEnd

            Frm_Hauptform.RichTextBox_FiscalLog.Text &= GETSTATE & vbCrLf
            readStream.Close()
            receiveStream.Close()

            readStream = Nothing
            receiveStream = Nothing
            request = Nothing
            response = Nothing

            'Gab es Rückgaben aus dem Status-Datenstring zurückgegeben?
            If InStr(UCase(GETSTATE), "SERIAL", vbBinaryCompare) <> 0 Then

                'Die Seriennummer zwischenspeichern...
                EFSTA_D_TSESerial = LeseWertAusXML(GETSTATE, "/tse/serial")
                ' The serial read from the /tse/serial path is now cached in EFSTA_D_TSESerial;
                ' the raw reply follows the IP line.
                Return "EFSTA Webservice IP: " & My.Settings.EFSTA_IP & vbCrLf & vbCrLf & GETSTATE

            Else
                EFSTA_D_TSESerial = ""
                Return "EFSTA Webservice nicht erreichbar bzw. falsche Rückmeldung vom Register:" & vbCrLf & vbCrLf &
                    GETSTATE
            End If

        Catch ex As Exception

            MessageBox.Show("Die Verbindung zum EFSTA Webservice kann nicht aufgebaut werden. Die technische Sicherheitseinrichtung steht nicht zur Verfügung - das Erstellen von Barbelegen ist nicht möglich." & vbCrLf & vbCrLf & "Webservice-Adresse (nicht erreichbar): http://" & My.Settings.EFSTA_IP & "/control/tse" & vbCrLf & "Fehler: " & ex.Message, "EFSTA Webservice nicht erreichbar!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            EFSTA_FunktioniertNicht = True
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Asks the register for a new TID by sending a TraS request for this till, and returns
    ''' EFSTA_D_TRA(1).TID, which is "" when the reply lacks a Fis TID attribute or the status is
    ''' not OK. It replaces EFSTA_D_TRA as a side effect, so the senders call it before building the
    ''' rest of their record.
    ''' </summary>
    Public Function EFSTAD_GetNewTID() As String

        ' Unlike the other requests, this one uses double-quoted attributes; TL and TT are
        ' inserted as they are.
        Dim s As String = "<TraS><ESR TL=" & Chr(34) & My.Settings.EFSTAD_KassennummerTL & Chr(34) & " TT=" & Chr(34) & My.Settings.EFSTAD_KassennummerTT & Chr(34) & "/></TraS>"

        SendEFSTA_V2_DE(s)

        Return EFSTA_D_TRA(1).TID

    End Function


    ''' <summary>
    ''' Posts a configuration document to /cfg the same way SendEFSTA_V2_DE posts to /register, but
    ''' without the ampersand replacement and without parsing. It returns "" in every case, so the
    ''' reply is only available through EFSTAD_GlobalEmpfangsString and the log.
    ''' </summary>
    Public Function EFR_CFG_Senden(Datenstring As String) As String

        'Für Debugzwecke global zwischenspeichern
        EFSTAD_GlobalSendString = Datenstring

        Dim ARRAYold() As Byte = StrToByteArray(Datenstring)

        Frm_Hauptform.RichTextBox_FiscalLog.Text &= "OUTGOING XML:" & vbCrLf & Datenstring & vbCrLf

        Application.DoEvents()

        Frm_Hauptform.RichTextBox_FiscalLog.Text &= "Zielregister: http://" & My.Settings.EFSTA_IP & ":5618/cfg" & vbCrLf

        Application.DoEvents()

        Dim request As Net.WebRequest = Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/cfg")

        request.Timeout = 20000
        request.ContentType = "application/vnd.efsta.efr.v1+xml; encoding='utf-8'"

        request.ContentLength = ARRAYold.Length
        request.Method = "POST"

        Dim requestStream As IO.Stream = request.GetRequestStream()
        requestStream.Write(ARRAYold, 0, ARRAYold.Length)
        requestStream.Close()

        Dim response As Net.HttpWebResponse = request.GetResponse
        EFSTAD_GlobalEmpfangsString = ""

        If response.StatusCode = Net.HttpStatusCode.OK Then
            Dim responseStream As IO.Stream = response.GetResponseStream()
            Dim myStreamReader As New IO.StreamReader(responseStream)
            Dim SendString As String = myStreamReader.ReadToEnd()
            myStreamReader.Close()
            response.Close()
            Frm_Hauptform.RichTextBox_FiscalLog.Text &= vbCrLf & "RECEIVE: " & vbCrLf & SendString & vbCrLf
            EFSTAD_GlobalEmpfangsString = SendString

            Return ""

        Else
            Frm_Hauptform.RichTextBox_FiscalLog.Text &= "ERROR: " & response.StatusCode.ToString() & vbCrLf
            response.Close()
            MessageBox.Show("Register konnte nicht korrekt angesprochen werden", "EFSTA-Register Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""

        End If

    End Function

    ''' <summary>
    ''' Reads the configuration from /cfg with a 10-second GET and returns the body. On any
    ''' exception it shows a warning and returns "", so a caller cannot tell that case apart from an
    ''' empty body.
    ''' </summary>
    Public Function EFR_CFG_Auslesen() As String

        Frm_Hauptform.RichTextBox_FiscalLog.Text &= "Webservice-Adresse: http://" & My.Settings.EFSTA_IP & ":5618/cfg" & vbCrLf

        Try
            Dim request As System.Net.HttpWebRequest
            request = System.Net.WebRequest.Create("http://" & My.Settings.EFSTA_IP & ":5618/cfg")
            request.Timeout = 10000
            request.ContentType = "application/xml"
            Dim response As System.Net.HttpWebResponse = request.GetResponse()
            Dim receiveStream As System.IO.Stream = response.GetResponseStream()
            Dim readStream As New System.IO.StreamReader(receiveStream)

            Dim SendString As String = readStream.ReadToEnd

            Frm_Hauptform.RichTextBox_FiscalLog.Text &= SendString & vbCrLf
            readStream.Close()
            receiveStream.Close()

            readStream = Nothing
            receiveStream = Nothing
            request = Nothing
            response = Nothing

            Return SendString

        Catch ex As Exception

            MessageBox.Show("Die Verbindung zum EFSTA Webservice kann nicht aufgebaut werden. Die technische Sicherheitseinrichtung steht nicht zur Verfügung." & vbCrLf & vbCrLf & "Webservice-Adresse (nicht erreichbar): http://" & My.Settings.EFSTA_IP & "/cfg" & vbCrLf & "Fehler: " & ex.Message, "EFSTA Webservice nicht erreichbar!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return ""

        End Try

    End Function

    ''' <summary>
    ''' Builds one XML attribute with a leading space, or returns "" when the value is Nothing or
    ''' its text is empty, so optional fields drop out of the element. Doubles and Integers go
    ''' through ZahlMitPunkt, and zero is still written because "0" is not empty. Other values have
    ''' both quote characters replaced by spaces; e.g. Wert O'Neil with Tag Nam gives  Nam='O Neil'.
    ''' </summary>
    Public Function XMLTag_Hinzufuegen(Wert As Object, Tag As String) As String

        If IsNothing(Wert) Then Return ""
        If Wert.ToString = "" Then Return ""

        ' Other numeric types, such as Decimal or Long, take the string branch.
        If TypeOf Wert Is Double Or TypeOf Wert Is Integer Then
            Return " " & Tag & "='" & ZahlMitPunkt(Wert) & "'"

        Else
            Dim ÜbergabeDaten As String = Wert.ToString
            ÜbergabeDaten = Replace(ÜbergabeDaten, "'", " ")
            ÜbergabeDaten = Replace(ÜbergabeDaten, Chr(34), " ")

            Return " " & Tag & "='" & ÜbergabeDaten & "'"

        End If

    End Function

    ''' <summary>
    ''' Sends a full receipt: the header from EFSTA_D_ESR(1), an optional customer, each line of
    ''' EFSTA_D_PosA from 1 to MaxRechnungsPosAnzeige with a non-empty Dsc, and each payment of
    ''' EFSTA_D_PayA from 1 to Maxzahlungen with a non-empty Dsc. Both arrays must reach those
    ''' bounds. A new TID is fetched first, because EFSTAD_GetNewTID is the first call evaluated in
    ''' the expression below.
    ''' </summary>
    Public Sub SendeRechnung_EFSTAD()

        ' TP is inserted without the apostrophe replacement used for DT, DN and OprN.
        Dim RückgabeString As String = "<Tra>" & vbCrLf &
                "<ESR TID='" & EFSTAD_GetNewTID() & "' " &
                "TL='" & My.Settings.EFSTAD_KassennummerTL & "' " &
                "TT='" & My.Settings.EFSTAD_KassennummerTT & "' " &
                "T='" & ZahlMitPunkt(EFSTA_D_ESR(1).T) & "' " &
                "DT='" & Replace(EFSTA_D_ESR(1).DT, "'", " ") & "' " &
                "DN='" & Replace(EFSTA_D_ESR(1).DN, "'", " ") & "' " &
                "Opr='" & EFSTA_D_ESR(1).Opr.ToString & "' " &
                "OprN='" & Replace(EFSTA_D_ESR(1).OprN, "'", " ") & "' " &
                "TP='" & EFSTA_D_ESR(1).TP & "'" &
                ">" & vbCrLf

        Dim RückgabeStringPosA As String
        Dim RückgabeStringPayA As String

        'Kunden zuordnen

        If EFSTA_D_Ctm(1).CN <> "" Then
            ' The customer element is written only when CN is set.
            Dim Insertstring As String = "<Ctm "

            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).CN, "CN")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Cat, "Cat")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Nam, "Nam")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Nam2, "Nam2")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Adr, "Adr")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Adr2, "Adr2")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Zip, "Zip")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).City, "City")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).Ctry, "Ctry")
            Insertstring &= XMLTag_Hinzufuegen(EFSTA_D_Ctm(1).TaxId, "TaxId")

            Insertstring &= " />"

            RückgabeString &= Insertstring & vbCrLf

        End If


        ' The PosA and PayA wrappers are always written, even if no entry qualifies.
        RückgabeString &= "<PosA>" & vbCrLf
        For t As Integer = 1 To MaxRechnungsPosAnzeige
            If EFSTA_D_PosA(t).Dsc <> "" Then

                RückgabeStringPosA = "<Pos"

                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).PTY, "PTY")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).PN, "PN")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).Dsc, "Dsc")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).TaxG, "TaxG")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).Amt, "Amt")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).Qty, "Qty")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).QtyU, "QtyU")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).Pri, "Pri")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).INU, "IN")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).ID, "ID")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).Cat, "Cat")
                RückgabeStringPosA &= XMLTag_Hinzufuegen(EFSTA_D_PosA(t).CatN, "CatN")
                RückgabeStringPosA &= "/>"

                RückgabeString &= RückgabeStringPosA & vbCrLf

            End If
        Next
        RückgabeString &= "</PosA>" & vbCrLf


        RückgabeString &= "<PayA>" & vbCrLf
        For t As Integer = 1 To Maxzahlungen
            If EFSTA_D_PayA(t).Dsc <> "" Then

                RückgabeStringPayA = "<Pay"

                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).Dsc, "Dsc")
                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).Amt, "Amt")
                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).UID, "UID")
                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).PayG, "PayG")
                ' CC and FAmt are added together, and only when CC is set.
                If EFSTA_D_PayA(t).CC <> "" Then
                    RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).CC, "CC")
                    RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).FAmt, "FAmt")
                End If
                RückgabeStringPayA &= "/>"

                RückgabeString &= RückgabeStringPayA & vbCrLf

            End If
        Next
        RückgabeString &= "</PayA>" & vbCrLf

        RückgabeString &= "</ESR>" & vbCrLf
        RückgabeString &= "</Tra>"

        ' The outcome is left in EFSTA_D_TRA(1); the return value is not used.
        SendEFSTA_V2_DE(RückgabeString)

    End Sub

    ''' <summary>
    ''' Sends a payment-only record with the same header as SendeRechnung_EFSTAD, including a fresh
    ''' TID. It has no customer and no lines, and its Pay elements carry only Dsc, Amt, UID and
    ''' PayG, so CC and FAmt are never sent here.
    ''' </summary>
    Public Sub SendeZahlung_EFSTAD()

        Dim RückgabeString As String = "<Tra>" & vbCrLf &
                "<ESR TID='" & EFSTAD_GetNewTID() & "' " &
                "TL='" & My.Settings.EFSTAD_KassennummerTL & "' " &
                "TT='" & My.Settings.EFSTAD_KassennummerTT & "' " &
                "T='" & ZahlMitPunkt(EFSTA_D_ESR(1).T) & "' " &
                "DT='" & Replace(EFSTA_D_ESR(1).DT, "'", " ") & "' " &
                "DN='" & Replace(EFSTA_D_ESR(1).DN, "'", " ") & "' " &
                "Opr='" & EFSTA_D_ESR(1).Opr.ToString & "' " &
                "OprN='" & Replace(EFSTA_D_ESR(1).OprN, "'", " ") & "' " &
                "TP='" & EFSTA_D_ESR(1).TP & "'" &
                ">" & vbCrLf

        Dim RückgabeStringPayA As String

        RückgabeString &= "<PayA>" & vbCrLf
        For t As Integer = 1 To Maxzahlungen
            If EFSTA_D_PayA(t).Dsc <> "" Then

                RückgabeStringPayA = "<Pay"

                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).Dsc, "Dsc")
                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).Amt, "Amt")
                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).UID, "UID")
                RückgabeStringPayA &= XMLTag_Hinzufuegen(EFSTA_D_PayA(t).PayG, "PayG")
                RückgabeStringPayA &= "/>"

                RückgabeString &= RückgabeStringPayA & vbCrLf

            End If
        Next
        RückgabeString &= "</PayA>" & vbCrLf

        RückgabeString &= "</ESR>" & vbCrLf
        RückgabeString &= "</Tra>"

        SendEFSTA_V2_DE(RückgabeString)


    End Sub

End Module
