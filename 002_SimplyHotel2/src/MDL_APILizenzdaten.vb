' Sends a licence heartbeat for this installation to a remote HTTPS endpoint as a JSON POST. The
' upload routine first returns early when there is no network, in demo mode, or for certain serial
' prefixes. It then refreshes the running-process tags and derives a ten-character machine
' identifier, which it keeps in module fields. It adds free disk space and the newest backup
' record, and reports a non-success reply in a message box. The process scan and the disk query
' are separate helpers that the upload calls along the way.
Imports System
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Text
Imports System.Net.Mail
Module MDL_APILizenzdaten

    ''' <summary>
    ''' Concatenated product tags with no separator, rebuilt on every scan; two matches for one
    ''' family repeat the tag, e.g. "NORTONNORTON".
    ''' </summary>
    Public IsRunningString As String
    ''' <summary>
    ''' Set from the current Windows user's SID, not from a disk, each time the upload runs.
    ''' </summary>
    Public GlobalHDDSN As String
    ''' <summary>
    ''' Sent in kasse_hardware, followed by the machine name in brackets.
    ''' </summary>
    Public ComputerInfostring As String

    ''' <summary>
    ''' Order matters: the guards run first, then the process scan, so IsRunningString is current
    ''' before it goes into the payload.
    ''' </summary>
    Public Sub UebermittleAPILizenzdaten()

        If System.Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable() = False Then
            Exit Sub
        End If
        If DemoModus = True Then Exit Sub
        ' Serials whose five-digit prefix is 11111 or 0 never report.
        If Programmseriennummer.Prefix5Stellig = 11111 Or Programmseriennummer.Prefix5Stellig = 0 Then Exit Sub

        PreufeFremdAnwendungen()

        Dim Datastring = "{"
        Datastring = Datastring & "'product_id': '11',"
        Datastring = Datastring & "'product_version': '" & VariableProduktVersion & "',"
        Datastring = Datastring & "'product_runtime': '" & Programmseriennummer.AnzahlVerbleibenderTage.ToString & "',"
        Datastring = Datastring & "'product_runtime_date': '" & Programmseriennummer.Erstaktivierung.ToString("dd.MM.yyyy") & "',"
        Datastring = Datastring & "'efsta_register': '" & EFSTA_STATE_RNcloud & "',"
        Datastring = Datastring & "'efsta_kassenid': '" & My.Settings.EFSTA_Kassennummer & "',"
        Datastring = Datastring & "'efsta_version': '" & EFSTA_STATE_version & "',"
        ' A fixed date, not read from any certificate.
        Datastring = Datastring & "'efsta_certvalidto': '" & Date.Parse("01.01.2099").ToString("dd.MM.yyyy") & "',"
        Datastring = Datastring & "'efsta_anzahlausgefallen': '" & My.Settings.EFSTA_STATE_AnzahlAusgefallen.ToString & "',"

        ' Example: SID "S-1-5-21-3456" loses its dashes to give "S15213456". Then the zeros and
        ' ones go, giving "S523456". It is padded on the left with ten zeros, and the right ten
        ' characters are kept: "000S523456".
        Dim hdds = System.Security.Principal.WindowsIdentity.GetCurrent().User.Value
        hdds = Replace(hdds, "-", "")
        hdds = Replace(hdds, " ", "")
        hdds = Replace(hdds, "0", "")
        hdds = "0000000000" & Replace(hdds, "1", "")
        hdds = Right(hdds, 10)
        GlobalHDDSN = hdds

        Datastring = Datastring & "'kasse_hddsn': '" & GlobalHDDSN & "',"
        Datastring = Datastring & "'kasse_heartbeat': '" & Now.ToString("dd.MM.yyyy HH:mm:ss") & "',"
        Datastring = Datastring & "'kasse_hardware': '" & ComputerInfostring & " [" & Environment.MachineName & "]',"
        Datastring = Datastring & "'kasse_speed': '" & "0" & "',"
        ' GetFreeDiskSpace returns -1 on failure, so any value below 1 is replaced. The
        ' replacement is 204800000000 bytes, which becomes 190.73 GB.
        Dim fs = GetFreeDiskSpace("c")
        If fs < 1 Then fs = 204800000000
        Dim c = fs
        Dim g = c / 1024 / 1024 / 1024
        ' FormatNumber follows the current culture, so the comma is swapped to give a dot decimal,
        ' e.g. "190,73" becomes "190.73".
        Datastring = Datastring & "'kasse_platzauflaufwerkc': '" & FormatNumber(g, 2).Replace(",", ".") & "',"

        Datastring = Datastring & "'kasse_nogoapps': '" & IsRunningString & "',"
        Datastring = Datastring & "'kasse_usbdevices': '" & "" & "',"

        Dim s2a = "Hauptkasse"
        ' A data folder starting with a backslash, such as a UNC share, marks this installation as
        ' a client.
        If Left(My.Settings.SH2_Datenordner, 1) = "\" Then s2a = "Client"
        Datastring = Datastring & "'kasse_networkstatus': '" & s2a & "',"
        Datastring = Datastring & "'beleg_kopftext': '" & "" & "',"
        Datastring = Datastring & "'beleg_fusstext': '" & "" & "',"

        Dim FNHandsicherungsliste = Path.Combine(My.Settings.SH2_Datenordner, "sicherungsinfos.dat")

        Dim lz As String = ""
        Dim ds As Date

        ' The file holds the backup path on its first line and the date on its second. A stored
        ' setting is only replaced by a newer date.
        If System.IO.File.Exists(FNHandsicherungsliste) Then
            Dim sil() = System.IO.File.ReadAllLines(FNHandsicherungsliste)
            ' With fewer than two lines, ds keeps Date's default, the earliest possible value, so
            ' the comparison below fails and the settings are left unchanged.
            If Not (sil.Length < 2) Then
                lz = sil(0)
                ds = Date.Parse(sil(1))
            End If
            If ds > My.Settings.LetzteDatensicherung Then
                My.Settings.LetzteDatensicherung = ds
                My.Settings.DatensicherungsPfad = lz
            End If
        End If

        Datastring = Datastring & "'backup_date': '" & My.Settings.LetzteDatensicherung.ToString("dd.MM.yyyy") & "',"
        Datastring = Datastring & "'backup_path': '" & My.Settings.DatensicherungsPfad.Replace("\", "/") & "',"

        Datastring = Datastring & "'requesttype': '" & "push" & "',"
        Datastring = Datastring & "'license': '" & Programmseriennummer.Seriennummer & "',"
        Datastring = Datastring & "'token': '" & "YOUR_API_TOKEN" & "'}"

        ' The payload is written with single quotes and converted to double quotes in one pass,
        ' yielding JSON.
        Datastring = Datastring.Replace("'", Chr(34))
        Try
            ' This sets the protocol for the whole process, not just this request.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            ' Create a request using a URL that can receive a post. 
            Dim request As HttpWebRequest = CType(WebRequest.Create("https://api.vendor.example/api.php"), HttpWebRequest)
            ' Set the Method property of the request to POST.
            request.Method = "POST"

            ' Create POST data and convert it to a byte array.
            request.ContentType = "application/json"
            Dim data As Byte() = Encoding.UTF8.GetBytes(Datastring)

            ' Set the ContentLength property of the WebRequest.
            request.ContentLength = data.Length
            ' Get the request stream.
            Using stream As Stream = request.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using
            ' Get the response.
            Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                ' Get the stream containing content returned by the server.
                ' The using block ensures the stream is automatically closed.
                Using dataStream__1 As StreamReader = New StreamReader(response.GetResponseStream())
                    Dim rs As String

                    ' Read the content.
                    rs = dataStream__1.ReadToEnd()

                    Dim decodedJson As Dictionary(Of Object, Object)
                    Dim serializer As New JavaScriptSerializer
                    decodedJson = serializer.Deserialize(Of Dictionary(Of Object, Object))(rs)


                    ' Only a "status" value of "success" counts as accepted. Any other reply is
                    ' shown raw to the user.
                    If decodedJson.Item("status").ToString = "success" Then
                    Else
                        MessageBox.Show(rs, "Negative Antwort vom Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                End Using
            End Using
        Catch ex As System.Net.WebException
        End Try

    End Sub

    ''' <summary>
    ''' Each check takes a fresh process list. Upper-casing the names makes the substring match
    ''' case-insensitive.
    ''' </summary>
    Public Sub PreufeFremdAnwendungen()

        IsRunningString = ""
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("NORTON"))) Then
            IsRunningString = IsRunningString & "NORTON"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("AVGNSX"))) Then
            IsRunningString = IsRunningString & "AVG"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("N360"))) Then
            IsRunningString = IsRunningString & "NORTON"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("MCAFEE"))) Then
            IsRunningString = IsRunningString & "MCAFEE"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("MCSCAN"))) Then
            IsRunningString = IsRunningString & "MCAFEE"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("ESET"))) Then
            IsRunningString = IsRunningString & "ESET"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("AVAST"))) Then
            IsRunningString = IsRunningString & "AVAST"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("AVIRA"))) Then
            IsRunningString = IsRunningString & "AVIRA"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("KASPERSKY"))) Then
            IsRunningString = IsRunningString & "KASPERSKY"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("AVP.EXE"))) Then
            IsRunningString = IsRunningString & "KASPERSKY"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("KLNAGENT"))) Then
            IsRunningString = IsRunningString & "KASPERSKY"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("CCLEANER"))) Then
            IsRunningString = IsRunningString & "CCLEANER"
        End If
        If (Process.GetProcesses().Any(Function(x) x.ProcessName.ToUpper().Contains("ASIGN"))) Then
            IsRunningString = IsRunningString & "A-SIGN"
        End If

    End Sub

    ''' <summary>
    ''' Returns free bytes on the given drive letter, or -1 on any exception. The caller treats -1
    ''' as unknown.
    ''' </summary>
    Public Function GetFreeDiskSpace(ByVal DriveLetter As String) As Long
        Try
            Dim thedrive As New DriveInfo(DriveLetter)
            Dim freespaceOnCDrive As Long = thedrive.TotalFreeSpace
            Return freespaceOnCDrive
        Catch ex As Exception
            Return -1
        End Try

    End Function

End Module
