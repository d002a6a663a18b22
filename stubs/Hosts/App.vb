' Stand-in for the housekeeping APP portal's data exchange with Simply Hotel 2 (Mdl_APP), port 5621.
' Per hotel (query hotel=) in <data>/app/<hotel>/: POST /upload keeps the last upload as upload.csv;
' GET /reinigung hands out, once, the cleaning-status changes that a tester put there as reinigung*.csv
' (lines room;status;old status;dd.MM.yyyy HH:mm:ss), then moves those files to geliefert/.

Partial Module Mdl_Hosts

    Private Sub APP(ByVal ctx As HttpListenerContext)
        Dim anfrage = ctx.Request
        Dim hotel = OTADateiname(anfrage.QueryString("hotel"))
        If hotel = "" Then
            Antworte(ctx, 400, "text/plain; charset=utf-8", "Parameter hotel fehlt")
            Return
        End If
        Dim ordner = Path.Combine(Datenordner, "app", hotel)
        Select Case anfrage.HttpMethod & " " & anfrage.Url.AbsolutePath.ToLowerInvariant()
            Case "POST /upload"
                Dim inhalt = New StreamReader(anfrage.InputStream, System.Text.Encoding.UTF8).ReadToEnd()
                If inhalt.Trim() = "" Then
                    Antworte(ctx, 400, "text/plain; charset=utf-8", "Leerer Upload")
                    Return
                End If
                Directory.CreateDirectory(ordner)
                File.WriteAllText(Path.Combine(ordner, "upload.csv"), inhalt, System.Text.Encoding.UTF8)
                Dim zeilen = inhalt.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Length
                Console.WriteLine("APP " & hotel & ": Upload mit " & zeilen & " Zeilen gespeichert")
                Antworte(ctx, 200, "text/plain; charset=utf-8", "OK " & zeilen)
            Case "GET /reinigung"
                Dim aenderungen As New System.Text.StringBuilder
                If Directory.Exists(ordner) Then
                    Dim archiv = Path.Combine(ordner, "geliefert")
                    For Each datei In Directory.GetFiles(ordner, "reinigung*.csv").OrderBy(Function(d) d)
                        aenderungen.Append(File.ReadAllText(datei, System.Text.Encoding.UTF8).TrimEnd() & vbLf)
                        Directory.CreateDirectory(archiv)
                        File.Move(datei, Path.Combine(archiv, Date.Now.ToString("yyyyMMddHHmmssfff") & "_" & Path.GetFileName(datei)))
                    Next
                End If
                Antworte(ctx, 200, "text/csv; charset=utf-8", aenderungen.ToString())
            Case Else
                Antworte(ctx, 404, "text/plain; charset=utf-8", "Unbekannt: " & anfrage.Url.AbsolutePath)
        End Select
    End Sub

End Module
