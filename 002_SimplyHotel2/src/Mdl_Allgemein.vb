Module Mdl_Allgemein

    Structure Beherbergungsstatistik_struct
        Dim herkunftsland As String
        Dim kontinent As String
        Dim LFDNRAT As Integer
        Dim LAECOAT As Integer
        Dim LFDNRDE As Integer
        Dim LAECODE As Integer
    End Structure

    ''' <summary>
    ''' Legt plz.dll (Postleitzahlen und Länderliste der Tourismusstatistik) im Programmordner an,
    ''' wenn sie fehlt. Die Daten kommen aus der eingebetteten Datei plz.csv: eine Zeile
    ''' "[Tabelle];Spalte;..." beginnt eine Tabelle, die folgenden Zeilen sind deren Werte.
    ''' </summary>
    Public Sub InstalliereLokaleDateien()
        Dim Ziel As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "plz.dll")
        If IO.File.Exists(Ziel) Then Exit Sub
        ' Erst unter anderem Namen füllen, damit ein Abbruch keine halbe plz.dll hinterlässt.
        Dim Neu As String = Ziel & ".neu"
        If IO.File.Exists(Neu) Then IO.File.Delete(Neu)
        ErstelleDatenbank(Neu, New PLZStruct, "plz")
        ErstelleDatenbankTabelle(Neu, New Beherbergungsstatistik_struct, "Beherbergungsstatistik")

        Dim Programm = Reflection.Assembly.GetExecutingAssembly()
        Dim Ressource As String = Programm.GetManifestResourceNames().First(Function(n) n.EndsWith("plz.csv"))
        Dim objDBConn As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Neu & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()
        Dim sSQL As String = ""
        Using Leser As New IO.StreamReader(Programm.GetManifestResourceStream(Ressource), Text.Encoding.UTF8)
            Do While Leser.Peek >= 0
                Dim Werte() As String = Leser.ReadLine().Split(";"c)
                If Werte(0) = "" Then Continue Do
                If Werte(0).StartsWith("[") Then
                    sSQL = "INSERT INTO " & Werte(0).Trim("["c, "]"c) & " (" & String.Join(", ", Werte.Skip(1)) & ") values (" & String.Join(", ", Enumerable.Repeat("?", Werte.Length - 1)) & ")"
                    Continue Do
                End If
                Dim objDbcommand As New OleDb.OleDbCommand(sSQL, objDBConn)
                For Each Wert As String In Werte
                    objDbcommand.Parameters.AddWithValue("?", Wert)
                Next
                objDbcommand.ExecuteNonQuery()
                objDbcommand.Dispose()
            Loop
        End Using
        objDBConn.Close()
        IO.File.Move(Neu, Ziel)
    End Sub

    ''' <summary>
    ''' Text für den 512 Byte großen Datenblock des USB-Lizenzmoduls.
    ''' </summary>
    Public Function TextStringToByteArray(ByVal Text As String) As Byte()
        Dim Block(511) As Byte
        Dim Daten() As Byte = System.Text.Encoding.Default.GetBytes(Text)
        Array.Copy(Daten, Block, Math.Min(Daten.Length, Block.Length))
        Return Block
    End Function

    Public Function ByteArrayToTextString(ByVal Daten() As Byte) As String
        Return System.Text.Encoding.Default.GetString(Daten).TrimEnd(ChrW(0))
    End Function

    ''' <summary>
    ''' Sonderzeichen entfernen: ein Hochkomma würde Text, der in ein SQL-Literal eingesetzt wird,
    ''' beenden, es wird durch ´ ersetzt.
    ''' </summary>
    Public Function SZENTF(ByVal Text As String) As String
        Return (Text & "").Replace("'", "´")
    End Function

    ''' <summary>
    ''' Kaufmännisch auf 5 Cent/Rappen runden, z.B. 123,42 → 123,40 und 123,425 → 123,45.
    ''' </summary>
    Public Function Round05Commercial(ByVal Betrag As Double) As Double
        Return CDbl(Math.Round(CDec(Betrag) * 20D, MidpointRounding.AwayFromZero) / 20D)
    End Function

    Public Sub ErrorLog(ByVal Meldung As String)
        Try
            IO.File.AppendAllText(IO.Path.Combine(SH2_Datenordner, "LOG", "errorlog.txt"), Now.ToString & " " & Meldung & vbNewLine)
        Catch
        End Try
    End Sub

    Public Sub Warte(ByVal Sekunden As Double)
        Dim Ende As Date = Now.AddSeconds(Sekunden)
        Do While Now < Ende
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function StrToByteArray(ByVal Text As String) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(Text)
    End Function

    Public Function ZahlMitPunkt(ByVal Zahl As Object) As String
        Return Convert.ToString(Zahl, Globalization.CultureInfo.InvariantCulture)
    End Function

End Module
