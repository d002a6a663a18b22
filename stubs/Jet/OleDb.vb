' Stands in for System.Data.OleDb with the Microsoft.Jet.OLEDB.4.0 provider (Access files): the program's Jet SQL,
' column types and connection strings are translated here and run on SQLite through Mono.Data.Sqlite.
Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Common.DbException
        ''' <summary>
        ''' OleDbException has no public constructor; this one carries only a message, with no
        ''' Errors collection.
        ''' </summary>
        Public Sub New(meldung As String)
            MyBase.New(meldung)
        End Sub
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly Verbindungstext As String
        Friend Sqlite As Global.Mono.Data.Sqlite.SqliteConnection

        Shared Sub New()
            Global.Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetLike))
            Global.Mono.Data.Sqlite.SqliteFunction.RegisterFunction(GetType(JetVergleich))
        End Sub

        Public Sub New(verbindung As String)
            Verbindungstext = verbindung
        End Sub

        ''' <summary>
        ''' Opening a connection that is already open replaces its SQLite connection here, whereas
        ''' OleDbConnection.Open throws InvalidOperationException.
        ''' </summary>
        Public Sub Open()
            Dim datei = FindeDatei(Wert(Verbindungstext, "Data Source"))
            If Not IO.File.Exists(datei) Then Throw New OleDbException("Could not find file '" & Wert(Verbindungstext, "Data Source") & "'.")
            Sqlite = New Global.Mono.Data.Sqlite.SqliteConnection(New Global.Mono.Data.Sqlite.SqliteConnectionStringBuilder With {
                .DataSource = datei, .FailIfMissing = True, .ReadOnly = Wert(Verbindungstext, "Mode").Equals("Read", StringComparison.OrdinalIgnoreCase)}.ToString)
            Sqlite.Open()
            Using befehl As New Global.Mono.Data.Sqlite.SqliteCommand("PRAGMA user_version", Sqlite)
                Dim kennung = Convert.ToInt32(befehl.ExecuteScalar())
                If kennung <> 0 AndAlso kennung <> Kennwort(Verbindungstext) Then
                    Close()
                    Throw New OleDbException("Not a valid password.")
                End If
            End Using
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' Values are cut at the next ';' and keep any quotes, whereas OleDb connection strings
        ''' accept quoted values that contain ';'.
        ''' </summary>
        Friend Shared Function Wert(verbindung As String, schluessel As String) As String
            For Each teil In verbindung.Split(";"c)
                Dim i = teil.IndexOf("="c)
                If i > 0 AndAlso teil.Substring(0, i).Trim.Equals(schluessel, StringComparison.OrdinalIgnoreCase) Then Return teil.Substring(i + 1).Trim
            Next
            Return ""
        End Function

        ' The database password is kept as a number in the file header; files without one open with any password, as in Jet.
        Friend Shared Function Kennwort(verbindung As String) As Integer
            Dim h As Long = 0
            For Each c In Wert(verbindung, "Jet OLEDB:Database Password")
                h = (h * 31 + AscW(c)) Mod 2147483647
            Next
            Return CInt(If(h = 0 AndAlso Wert(verbindung, "Jet OLEDB:Database Password") <> "", 1, h))
        End Function

        Friend Shared Sub SetzeKennwort(datei As String, verbindung As String)
            Using s As New Global.Mono.Data.Sqlite.SqliteConnection(New Global.Mono.Data.Sqlite.SqliteConnectionStringBuilder With {.DataSource = datei}.ToString)
                s.Open()
                Using befehl As New Global.Mono.Data.Sqlite.SqliteCommand("PRAGMA user_version=" & Kennwort(verbindung), s)
                    befehl.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ' File names are matched without regard to case, as on Windows; backslashes count as separators where the
        ' folder is not found as written. A relative path stays relative: under MONO_IOMAP, Mono maps backslashes in
        ' absolute paths only (also in Mono.Data.Sqlite's GetFullPath), while Directory.CreateDirectory keeps them.
        Friend Shared Function FindeDatei(pfad As String) As String
            For Each p In {pfad, pfad.Replace("\"c, "/"c)}
                Dim ordner = If(p.LastIndexOf("/"c) > 0, p.Substring(0, p.LastIndexOf("/"c)), If(p.StartsWith("/"), "/", "."))
                Dim name = p.Substring(p.LastIndexOf("/"c) + 1)
                If IO.Directory.Exists(ordner) Then
                    If Not IO.File.Exists(p) Then
                        For Each f In IO.Directory.GetFiles(ordner)
                            If f.Substring(f.LastIndexOf("/"c) + 1).Equals(name, StringComparison.OrdinalIgnoreCase) Then name = f.Substring(f.LastIndexOf("/"c) + 1)
                        Next
                    End If
                    Return ordner.TrimEnd("/"c) & "/" & name
                End If
            Next
            Return pfad
        End Function

        ' Jet's LIKE ignores case for every letter (SQLite's only for ASCII); A LIKE B calls like(B, A).
        <Global.Mono.Data.Sqlite.SqliteFunction(Name:="like", Arguments:=2, FuncType:=Global.Mono.Data.Sqlite.FunctionType.Scalar)>
        Private Class JetLike
            Inherits Global.Mono.Data.Sqlite.SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
                ' Regex.Escape escapes the opening bracket too, so a pattern such as [a-c] matches
                ' only that literal text, whereas Jet's LIKE reads it as a character set.
                Dim muster = "^" & Text.RegularExpressions.Regex.Escape(Convert.ToString(args(0))).Replace("%", ".*").Replace("_", ".") & "$"
                Return If(Text.RegularExpressions.Regex.IsMatch(Convert.ToString(args(1)), muster, Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline), 1, 0)
            End Function
        End Class

        ' Text columns are declared COLLATE NOCASE: =, ORDER BY and BETWEEN compare as Jet does, in the current culture.
        <Global.Mono.Data.Sqlite.SqliteFunction(Name:="NOCASE", FuncType:=Global.Mono.Data.Sqlite.FunctionType.Collation)>
        Private Class JetVergleich
            Inherits Global.Mono.Data.Sqlite.SqliteFunction
            Public Overrides Function Compare(a As String, b As String) As Integer
                Return String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
            End Function
        End Class
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.Generic.List(Of Object)

        ' Jet binds parameters by position; the names ("?", "@x") are only labels.
        Public Sub AddWithValue(name As String, wert As Object)
            Add(wert)
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(sql As String, verbindung As OleDbConnection)
            CommandText = sql
            Connection = verbindung
        End Sub

        ''' <summary>
        ''' Errors that SQLite raises while running a command reach the caller as Mono.Data.Sqlite's
        ''' exception, not as OleDbException, so a Catch for OleDbException misses them.
        ''' </summary>
        Public Function ExecuteReader() As OleDbDataReader
            Dim befehl = Vorbereiten()
            Return New OleDbDataReader(befehl, befehl.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using befehl = Vorbereiten()
                Return befehl.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using befehl = Vorbereiten()
                Return OleDbDataReader.Jetwert(befehl.ExecuteScalar())
            End Using
        End Function

        ''' <summary>
        ''' An empty body, unlike OleDbCommand.Dispose; ExecuteNonQuery and ExecuteScalar dispose
        ''' their SQLite command themselves, and after ExecuteReader the reader's Close does so.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Private Function Vorbereiten() As Global.Mono.Data.Sqlite.SqliteCommand
            Dim sql = Uebersetze(CommandText)
            Dim befehl As New Global.Mono.Data.Sqlite.SqliteCommand(sql, Connection.Sqlite)
            Dim typen = Spaltentypen(sql)
            For i = 0 To Parameters.Count - 1
                befehl.Parameters.Add(New Global.Mono.Data.Sqlite.SqliteParameter With {.Value = Wandle(Parameters(i), If(i < typen.Count, typen(i), ""))})
            Next
            Return befehl
        End Function

        ' TOP n, #date# literals, @@Identity and Jet's CREATE TABLE types in SQLite's words.
        Private Shared Function Uebersetze(sql As String) As String
            Dim teile = Text.RegularExpressions.Regex.Split(sql, "('[^']*')")
            For i = 0 To teile.Length - 1 Step 2
                teile(i) = Text.RegularExpressions.Regex.Replace(teile(i), "#([^#]*)#", AddressOf Datumsliteral)
                teile(i) = Text.RegularExpressions.Regex.Replace(teile(i), "@@identity", "last_insert_rowid()", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Next
            sql = String.Concat(teile)
            ' Only a TOP right after the opening SELECT becomes LIMIT, which gives exactly n rows,
            ' whereas Jet's TOP n with ORDER BY also returns the rows tied with the last one.
            Dim top = Text.RegularExpressions.Regex.Match(sql, "^(\s*select\s+)top\s+(\d+)\s", Text.RegularExpressions.RegexOptions.IgnoreCase)
            If top.Success Then sql = top.Groups(1).Value & sql.Substring(top.Length).TrimEnd.TrimEnd(";"c) & " LIMIT " & top.Groups(2).Value
            If Text.RegularExpressions.Regex.IsMatch(sql, "^\s*create\s+table\s", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                sql = Text.RegularExpressions.Regex.Replace(sql, "\s+WITH\s+COMPRESSION", "", Text.RegularExpressions.RegexOptions.IgnoreCase)
                sql = Text.RegularExpressions.Regex.Replace(sql, "\bCOUNTER\b(.*?PRIMARY\s+KEY)", "INTEGER$1 AUTOINCREMENT", Text.RegularExpressions.RegexOptions.IgnoreCase)
                sql = Text.RegularExpressions.Regex.Replace(sql, "(\w+)\s+Text\((\d+)\)", "$1 TEXT($2) COLLATE NOCASE CHECK(length($1)<=$2)", Text.RegularExpressions.RegexOptions.IgnoreCase)
                sql = Text.RegularExpressions.Regex.Replace(sql, "(\w+)\s+Memo\b", "$1 TEXT COLLATE NOCASE", Text.RegularExpressions.RegexOptions.IgnoreCase)
                sql = Text.RegularExpressions.Regex.Replace(sql, "\bYesNo\b", "YesNo NOT NULL DEFAULT 0", Text.RegularExpressions.RegexOptions.IgnoreCase)
            End If
            Return sql
        End Function

        ' Jet reads #yyyy-mm-dd[ hh:nn:ss]# and #m/d/yyyy# on every locale; a time it cannot read counts as midnight.
        Private Shared Function Datumsliteral(m As Text.RegularExpressions.Match) As String
            Dim d As Date
            Dim inhalt = m.Groups(1).Value.Trim
            If Not Date.TryParse(inhalt, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) AndAlso
               Not Date.TryParse(inhalt.Split(" "c)(0), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then
                Throw New OleDbException("Syntax error in date in query expression '" & m.Value & "'.")
            End If
            Return "'" & d.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"
        End Function

        ' The declared type of the column each "?" is stored into (INSERT ... VALUES and UPDATE ... SET).
        Private Function Spaltentypen(sql As String) As Collections.Generic.List(Of String)
            Dim ziele As New Collections.Generic.List(Of String)
            If Parameters.Count = 0 Then Return ziele
            Dim optionen = Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline
            Dim m = Text.RegularExpressions.Regex.Match(sql, "^\s*insert\s+into\s+(\w+)\s*\(([^)]*)\)\s*values\s*\((.*)\)", optionen)
            If m.Success Then
                Dim spalten = m.Groups(2).Value.Split(","c)
                Dim nr = 0, imText = False
                For Each c In m.Groups(3).Value
                    If c = "'"c Then imText = Not imText
                    If Not imText AndAlso c = ","c Then nr += 1
                    If Not imText AndAlso c = "?"c Then ziele.Add(spalten(nr).Trim)
                Next
            Else
                m = Text.RegularExpressions.Regex.Match(sql, "^\s*update\s+(\w+)\s+set\s+(.*?)(\swhere\s|;?\s*$)", optionen)
                If Not m.Success Then Return ziele
                For Each z As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(m.Groups(2).Value, "(\w+)\s*=\s*\?")
                    ziele.Add(z.Groups(1).Value)
                Next
            End If
            Dim typen As New Collections.Generic.Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Using befehl As New Global.Mono.Data.Sqlite.SqliteCommand("PRAGMA table_info(" & m.Groups(1).Value & ")", Connection.Sqlite)
                Using leser = befehl.ExecuteReader()
                    While leser.Read()
                        typen(leser("name").ToString) = leser("type").ToString
                    End While
                End Using
            End Using
            Return ziele.ConvertAll(Function(s) If(typen.ContainsKey(s), typen(s), ""))
        End Function

        ' Jet turns text into the column's type in the current culture ("15.03.2024 00:00:00", "99,5").
        Private Shared Function Wandle(wert As Object, typ As String) As Object
            If Not TypeOf wert Is String Then Return wert
            Try
                Select Case Text.RegularExpressions.Regex.Match(typ, "^\w*").Value.ToUpperInvariant
                    Case "DATETIME" : Return CDate(wert).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                    Case "DOUBLE" : Return CDbl(wert)
                    Case "INTEGER" : Return CLng(wert)
                    Case "YESNO" : Return CBool(wert)
                End Select
            Catch ex As InvalidCastException
                Throw New OleDbException("Data type mismatch in criteria expression.")
            End Try
            Return wert
        End Function
    End Class

    ''' <summary>
    ''' Unlike OleDbDataReader this has no Dispose, so it cannot go in a Using block; its SQLite
    ''' reader and command stay open until Close is called.
    ''' </summary>
    Public Class OleDbDataReader
        Private ReadOnly Befehl As Global.Mono.Data.Sqlite.SqliteCommand
        Friend ReadOnly Leser As Global.Mono.Data.Sqlite.SqliteDataReader

        Friend Sub New(befehl As Global.Mono.Data.Sqlite.SqliteCommand, leser As Global.Mono.Data.Sqlite.SqliteDataReader)
            Me.Befehl = befehl
            Me.Leser = leser
        End Sub

        Public Function Read() As Boolean
            Return Leser.Read()
        End Function

        Public Sub Close()
            Leser.Dispose()
            Befehl.Dispose()
        End Sub

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return Jetwert(Leser(name))
            End Get
        End Property

        ' Jet's Integer, COUNTER and COUNT() are 32-bit.
        Friend Shared Function Jetwert(wert As Object) As Object
            If TypeOf wert Is Long AndAlso CLng(wert) >= Integer.MinValue AndAlso CLng(wert) <= Integer.MaxValue Then Return CInt(wert)
            Return wert
        End Function
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly Befehl As OleDbCommand

        Public Sub New(sql As String, verbindung As OleDbConnection)
            Befehl = New OleDbCommand(sql, verbindung)
        End Sub

        Public Function Fill(tabelle As DataTable) As Integer
            Dim oeffnen = Befehl.Connection.Sqlite Is Nothing
            If oeffnen Then Befehl.Connection.Open()
            Try
                Dim vorher = tabelle.Rows.Count
                Dim leser = Befehl.ExecuteReader()
                tabelle.Load(leser.Leser)
                leser.Close()
                Return tabelle.Rows.Count - vorher
            Finally
                If oeffnen Then Befehl.Connection.Close()
            End Try
        End Function

        ''' <summary>
        ''' An empty body, unlike OleDbDataAdapter.Dispose.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
