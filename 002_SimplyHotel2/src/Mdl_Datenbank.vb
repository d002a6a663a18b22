' Moves the hotel's data between Jet database files and module-level arrays declared elsewhere.
' The data covers bookings, booking lines, booking details, guests, payments, invoices, Z reports,
' calendar notes, cm entries, postal codes and master data. Each routine opens its own OleDb
' connection to one file, runs one or a few statements and closes the connection again before it
' returns normally. Loaders reset their target array and copy rows into consecutive slots; some
' start at 1 with a matching loaded-count global and some at 0, so check each before reading. Most
' save routines count the stored rows for a key, delete them and insert the in-memory state again,
' so the global must be loaded and edited before the save is called. Demo routines generate
' bookings in memory and store them through separate save routines, and two table builders turn a
' structure's public fields into a CREATE TABLE statement.
Option Strict Off
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports Simply_Hotel_2.Mdl_Hauptmodul
Imports Simply_Hotel_2.Mdl_Allgemein
Imports System.IO.Compression
Imports System.Reflection

Imports System.Data

Module Mdl_Datenbank

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Private Sub FuegeParameterHinzu(cmd As OleDbCommand, ParamArray werte() As String)
        ' OleDb binds "?" placeholders by position, not by name, so the values must arrive in the
        ' same order as the placeholders in the command text. Nothing becomes an empty string, so
        ' no parameter goes out as Nothing. The numbers and dates that callers pass here are
        ' already text from ToString, so their format follows the current culture.
        For Each wert As String In werte
            cmd.Parameters.AddWithValue("?", If(wert, ""))
        Next
    End Sub

    ''' <summary>
    ''' Fills BuchungsPositionen from slot 1 upward with the lines of one reservation, sorted by
    ''' their stored position number, and sets MaxPositionengeladen to the count.
    ''' SpeichereBuchungsPositionen writes the same array back after editing, so the two calls form
    ''' a load, edit and save cycle on this global.
    ''' </summary>
    Sub LadeBuchungsPositionen(ResNr As String)

        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader
        Dim sSQL As String

        ' ReDim gives slots 0 to MaxBuchungsPositionen and clears every one, so slots after the
        ' last loaded line are empty structures. The loader never writes slot 0.
        ReDim BuchungsPositionen(MaxBuchungsPositionen)

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "buchungspositionen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDbcommand = New OleDbCommand()
        With objDbcommand
            .Connection = objDBConn
            ' TOP with MaxBuchungsPositionen caps the rows at the highest slot index, so the
            ' counter in the loop never passes the array's upper bound. The reservation number is
            ' a parameter, and Nothing is sent as an empty string. The connection above uses
            ' Mode=Read, so the file is only read here.
            .CommandText = "SELECT TOP " & MaxBuchungsPositionen.ToString & " * FROM buchungspositionen WHERE Reservierungsnummer=? ORDER BY PositionsNummer"
            .Parameters.AddWithValue("?", If(ResNr, ""))
        End With
        objDBConn.Open()
        objDBReader = objDbcommand.ExecuteReader()
        ' Reset here, so after the call it holds the number of lines read, or 0 if the reservation
        ' has none.
        MaxPositionengeladen = 0
        Do While objDBReader.Read()
            MaxPositionengeladen = MaxPositionengeladen + 1
            ' The reservation number is taken from the argument, not from the row.
            BuchungsPositionen(MaxPositionengeladen).Reservierungsnummer = ResNr
            BuchungsPositionen(MaxPositionengeladen).ArtDerPosition = CInt(objDBReader("ArtDerPosition"))
            ' The position number is rewritten to the slot index, so gaps close up: stored numbers
            ' 1, 3 and 7 load as 1, 2 and 3, and are saved that way by the next
            ' SpeichereBuchungsPositionen.
            BuchungsPositionen(MaxPositionengeladen).PositionsNummer = MaxPositionengeladen
            ' CInt and CDbl throw on DBNull, so these numeric columns must hold a value in every
            ' row of this reservation.
            BuchungsPositionen(MaxPositionengeladen).ArrangementID = CInt(objDBReader("ArrangementID"))
            BuchungsPositionen(MaxPositionengeladen).ArrangementSubID = CInt(objDBReader("ArrangementSubID"))
            BuchungsPositionen(MaxPositionengeladen).Artikelbezeichnung = objDBReader("Artikelbezeichnung").ToString
            BuchungsPositionen(MaxPositionengeladen).Menge = CDbl(objDBReader("Menge"))
            BuchungsPositionen(MaxPositionengeladen).Preis = CDbl(objDBReader("Preis"))
            BuchungsPositionen(MaxPositionengeladen).Steuersatz = CDbl(objDBReader("Steuersatz"))
            ' The invoice number decides the flag below. Markierung_NoDB "1" marks a line with no
            ' invoice number yet. The NoDB suffix keeps this flag out of any table made by
            ' ErstelleDatenbank, so it exists only in memory.
            BuchungsPositionen(MaxPositionengeladen).Rechnungsnummer = objDBReader("Rechnungsnummer").ToString

            'unterscheidung zwischen Positionen aus früheren buchungen und noch freien neuen positionen
            If BuchungsPositionen(MaxPositionengeladen).Rechnungsnummer = "" Then
                'noch nicht abgerechnete position - kann gelöscht oder geändert werden
                BuchungsPositionen(MaxPositionengeladen).Markierung_NoDB = "1"
            Else
                BuchungsPositionen(MaxPositionengeladen).Markierung_NoDB = ""
            End If

        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Sub LadeBuchungen(von As DateTime, bis As DateTime)

        ' Loads every reservation that overlaps the range into Reservierungen from slot 1 and sets
        ' MaxReservierungengeladen. If the bookings file is missing, the path is shown and End
        ' stops the whole program, so callers never get control back in that case.
        If Not File.Exists(System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2")) Then
            MessageBox.Show("Der Datenpfad zu den Simply Hotel 2 Daten und der Buchungsdatenbank ist nicht erreichbar:" & vbNewLine & vbNewLine & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2"), "Pfad/Datei nicht erreichbar", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ' Clears all slots 0 to MaxReservierungen before the load, so bookings from an earlier
        ' range never remain past the new count.
        ReDim Reservierungen(MaxReservierungen)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        With objDbcommand
            .Connection = objDBConn
            ' A booking matches if it starts in the range, ends in the range, or starts before it
            ' and ends after it. With a range from day 10 to day 12, a stay from day 8 to day 15
            ' matches through the third case, one from day 11 to day 20 through the first, and one
            ' from day 5 to day 9 through none. Dates are written as yyyy-MM-dd literals, so the
            ' current culture does not change the query. The end bound runs to 23:59:59, so the
            ' whole last day counts.
            .CommandText = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE (von BETWEEN #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) OR (bis BETWEEN #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) OR (von < #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND bis > #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) ORDER BY Zimmernummer"
        End With
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        ' The counter restarts at 0. The first row lands in slot 1, and TOP keeps the last one at
        ' or below MaxReservierungen.
        MaxReservierungengeladen = 0
        Do While objDBReader.Read()
            MaxReservierungengeladen = MaxReservierungengeladen + 1
            Reservierungen(MaxReservierungengeladen).reservierungsnummer = objDBReader("reservierungsnummer").ToString
            ' CDate and CInt throw on DBNull, so von, bis, status, Zimmernummer and EarlyLate must
            ' be filled in every matching row.
            Reservierungen(MaxReservierungengeladen).von = CDate(objDBReader("von"))
            Reservierungen(MaxReservierungengeladen).bis = CDate(objDBReader("bis"))
            Reservierungen(MaxReservierungengeladen).status = CInt(objDBReader("status"))
            Reservierungen(MaxReservierungengeladen).zimmernummer = CInt(objDBReader("Zimmernummer"))
            Reservierungen(MaxReservierungengeladen).buttonbezeichnung = objDBReader("buttonbezeichnung").ToString
            Reservierungen(MaxReservierungengeladen).bemerkungmemo = objDBReader("bemerkungmemo").ToString
            Reservierungen(MaxReservierungengeladen).EarlyLate = CInt(objDBReader("EarlyLate"))
            Reservierungen(MaxReservierungengeladen).GruppenReservierungsnummer = objDBReader("GruppenReservierungsnummer").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub


    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Sub ErstelleDatenbank(ByVal sDatabasePathAndFileName As String, ByVal DatenStruktur As Object, ByVal Tabelle As String)
        ' Creating a database is done with ADOX. This is a COM component
        ' and since ADOX isn't available as a .NET component, we need
        ' to declare it as a Visual Basic COM object.

        Dim cat As Object
        ' Makes a new password-protected Jet file, then a single table whose columns mirror the
        ' public fields of DatenStruktur. ADOX is late-bound through CreateObject, which Option
        ' Strict Off allows. The catalog is released as soon as the file exists, before an OleDb
        ' connection opens the same file.
        cat = CreateObject("ADOX.Catalog")
        cat.create("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & sDatabasePathAndFileName & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        cat = Nothing

        Dim strQuery As String, sFeldName As String, sFeldTyp As String, aDatenTyp As Array
        Dim DBConn As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & sDatabasePathAndFileName & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        DBConn.Open()
        Dim DBComm As OleDbCommand
        ' Every table starts with an autonumber ID primary key. Each mapped field then appends ",
        ' name type" to this string, and the closing parenthesis is added after the loop.
        strQuery = "CREATE TABLE " & Tabelle & "(ID COUNTER NOT NULL CONSTRAINT PK_ID_no PRIMARY KEY "
        Dim structfield As FieldInfo

        ' GetFields returns the public fields of the structure's runtime type, so private fields
        ' never become columns.
        For Each structfield In DatenStruktur.GetType.GetFields()
            ' myField.DeclaringType.ToString() returns the name of the struct that holds this variable
            ' myField.Name is the name of the variable declared

            sFeldTyp = structfield.FieldType.ToString
            sFeldName = structfield.Name
            ' Columns are chosen by type and by name suffix, case-insensitive through UCase. A
            ' String ending in MEMO becomes a compressed Memo column, one ending in NODB gets no
            ' column, and any other String becomes a compressed Text(255). Boolean becomes YesNo,
            ' Int32 and Int64 become Integer with default 0, Double gets default 0, and DateTime
            ' becomes DATETIME. Fields of any other type are left out. For example, Bemerkung_Memo
            ' becomes Memo and Markierung_NoDB is skipped.
            Select Case sFeldTyp
                Case "System.String" 'Text
                    If UCase(Right(sFeldName, 4)) = "MEMO" Then 'Memo
                        strQuery = strQuery & ", " & sFeldName & " Memo WITH COMPRESSION"
                    ElseIf UCase(Right(sFeldName, 4)) = "NODB" Then
                        'Nicht speichern
                    Else 'Text
                        strQuery = strQuery & ", " & sFeldName & " Text(255) WITH COMPRESSION"
                    End If
                Case "System.Boolean" 'Text
                    strQuery = strQuery & ", " & sFeldName & " YesNo"
                Case "System.Int32", "System.Int64"
                    strQuery = strQuery & ", " & sFeldName & " Integer default 0"
                Case "System.Double"
                    strQuery = strQuery & ", " & sFeldName & " Double default 0"
                Case "System.DateTime"
                    strQuery = strQuery & ", " & sFeldName & " DATETIME"
            End Select
        Next
        ' With no mappable fields the statement still holds the ID column, so the table is created
        ' with ID only.
        strQuery = strQuery & ")"

        DBComm = New OleDbCommand(strQuery, DBConn)
        ' Field and table names go into the statement unquoted, so each must be a valid Jet name.
        DBComm.ExecuteNonQuery()
        DBConn.Close()
        DBComm.Dispose()
    End Sub

    ''' <summary>
    ''' Adds a table to an existing database file using the same type mapping as ErstelleDatenbank,
    ''' without creating the file. Unlike ErstelleDatenbank, it skips a field named ID, which would
    ''' otherwise clash with the autonumber ID column. LadeStammdaten and SpeichereStammdaten store
    ''' the array index in that column.
    ''' </summary>
    Sub ErstelleDatenbankTabelle(ByVal sDatabasePathAndFileName As String, ByVal DatenStruktur As Object, ByVal Tabelle As String)
        Dim strQuery As String, sFeldName As String, sFeldTyp As String
        Dim sDBString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & sDatabasePathAndFileName & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";"
        Dim DBConn As OleDbConnection
        Dim DBComm As OleDbCommand
        'DB verbinden
        DBConn = New OleDbConnection(sDBString)
        DBComm = New OleDbCommand
        DBComm.Connection = DBConn
        DBConn.Open()


        strQuery = "CREATE TABLE " & Tabelle & "(ID COUNTER NOT NULL CONSTRAINT PK_ID_no PRIMARY KEY "
        Dim structfield As FieldInfo
        For Each structfield In DatenStruktur.GetType.GetFields()
            ' myField.DeclaringType.ToString() returns the name of the struct that holds this variable
            ' myField.Name is the name of the variable declared

            sFeldTyp = structfield.FieldType.ToString
            sFeldName = structfield.Name
            ' A field named ID is the table's own ID column (master data: the array index).
            If UCase(sFeldName) = "ID" Then Continue For
            Select Case sFeldTyp
                Case "System.String" 'Text
                    If UCase(Right(sFeldName, 4)) = "MEMO" Then 'Memo
                        strQuery = strQuery & ", " & sFeldName & " Memo WITH COMPRESSION"
                    ElseIf UCase(Right(sFeldName, 4)) = "NODB" Then
                        'Nicht speichern
                    Else 'Text
                        strQuery = strQuery & ", " & sFeldName & " Text(255) WITH COMPRESSION"
                    End If
                Case "System.Boolean" 'Text
                    strQuery = strQuery & ", " & sFeldName & " YesNo"
                Case "System.Int32", "System.Int64"
                    strQuery = strQuery & ", " & sFeldName & " Integer default 0"
                Case "System.Double"
                    strQuery = strQuery & ", " & sFeldName & " Double default 0"
                Case "System.DateTime"
                    strQuery = strQuery & ", " & sFeldName & " DATETIME"
            End Select
        Next
        strQuery = strQuery & ")"

        ' The command made at connect time carries no text. It is disposed and replaced by one
        ' built with the finished statement on the same open connection.
        DBComm.Dispose()
        DBComm = New OleDbCommand(strQuery, DBConn)
        DBComm.ExecuteNonQuery()
        DBConn.Close()
        DBComm.Dispose()
    End Sub

    ''' <summary>
    ''' Master data live in stammdaten.sh2, one table per structure, made on first start by
    ''' ErstelleStammdaten. The table's ID is the array index (a structure field named ID gets it
    ''' too); empty slots have no row. Returns the highest index loaded.
    ''' </summary>
    Function LadeStammdaten(Tabelle As String, Daten As Array) As Integer
        Dim sDatei As String = Path.Combine(SH2_Datenordner, "stammdaten.sh2")
        ' On first use the master data file does not exist yet, so ErstelleStammdaten runs before
        ' the connection is opened.
        If Not File.Exists(sDatei) Then ErstelleStammdaten()

        ' Every slot is reset to its default value first, so a slot whose ID has no row reads as
        ' empty after the load.
        Array.Clear(Daten, 0, Daten.Length)
        Dim iHoechsterIndex As Integer = 0
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & sDatei & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' The table name is concatenated, so it must be a real table name. Rows come sorted by ID,
        ' which makes the last accepted row the highest index.
        Dim objDbcommand = New OleDbCommand("SELECT * FROM " & Tabelle & " ORDER BY ID", objDBConn)
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            Dim i As Integer = CInt(objDBReader("ID"))
            ' IDs outside the array's bounds are skipped instead of failing. With upper bound 50,
            ' a row with ID 60 is ignored and no slot changes for it.
            If i < 0 Or i > Daten.GetUpperBound(0) Then Continue Do
            ' The slot comes boxed; SetValue changes the box, which then goes back into the array.
            ' (As Object, VB would copy the box on every assignment and call.)
            Dim Eintrag As ValueType = CType(Daten.GetValue(i), ValueType)
            For Each Feld As FieldInfo In Eintrag.GetType.GetFields()
                ' Only fields that have a column are read: those IstStammdatenFeld accepts, plus
                ' ID. NODB strings and fields of unmapped types keep the default set by
                ' Array.Clear.
                If IstStammdatenFeld(Feld) Or UCase(Feld.Name) = "ID" Then
                    Dim Wert As Object = objDBReader(Feld.Name)
                    ' A DBNull column leaves the field at its default. ChangeType converts the Jet
                    ' value to the field's declared type, for example a 32-bit column value into
                    ' an Int64 field.
                    If Not IsDBNull(Wert) Then Feld.SetValue(Eintrag, Convert.ChangeType(Wert, Feld.FieldType))
                End If
            Next
            Daten.SetValue(Eintrag, i)
            ' Because rows are sorted by ID, this ends as the largest loaded index. An empty table
            ' and a table holding only ID 0 both return 0.
            iHoechsterIndex = i
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
        Return iHoechsterIndex
    End Function

    ''' <summary>
    ''' Replaces the rows of a master data table with the array's filled slots (see LadeStammdaten).
    ''' </summary>
    Sub SpeichereStammdaten(Tabelle As String, Daten As Array)
        ' Opened without Mode=Read because the table is rewritten.
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Path.Combine(SH2_Datenordner, "stammdaten.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()
        ' All rows are deleted first and the filled slots inserted afterward, so on success the
        ' table holds exactly the array's non-empty slots. Delete and inserts run without a
        ' transaction, so an exception part-way leaves only the rows inserted up to that point.
        Dim objDbcommand = New OleDbCommand("DELETE FROM " & Tabelle, objDBConn)
        objDbcommand.ExecuteNonQuery()
        objDbcommand.Dispose()

        ' Slot 0 is included; its index is written as ID like every other slot.
        For i As Integer = 0 To Daten.GetUpperBound(0)
            Dim Eintrag As Object = Daten.GetValue(i)
            ' bLeer stays True until some field differs from its empty value. ID is the first
            ' column and the first parameter, so the column list and the parameter list stay
            ' aligned.
            Dim sSpalten As String = "ID", sWerte As String = "?", bLeer As Boolean = True
            objDbcommand = New OleDbCommand()
            objDbcommand.Connection = objDBConn
            objDbcommand.Parameters.AddWithValue("?", i)
            For Each Feld As FieldInfo In Eintrag.GetType.GetFields()
                If IstStammdatenFeld(Feld) Then
                    Dim Wert As Object = Feld.GetValue(Eintrag)
                    ' A string counts as filled when it is non-empty, and Nothing is stored as an
                    ' empty string. Any other field counts as filled when it differs from the
                    ' default of its type made by Activator.CreateInstance, such as 0, False or
                    ' the default Date.
                    If Feld.FieldType Is GetType(String) Then
                        Wert = If(Wert, "")
                        If CStr(Wert) <> "" Then bLeer = False
                    ElseIf Not Wert.Equals(Activator.CreateInstance(Feld.FieldType)) Then
                        bLeer = False
                    ElseIf Feld.FieldType Is GetType(Date) Then
                        ' Jet takes no date before the year 100, so an unset date stays empty.
                        Wert = DBNull.Value
                    End If
                    sSpalten &= ", " & Feld.Name
                    sWerte &= ", ?"
                    objDbcommand.Parameters.AddWithValue("?", Wert)
                End If
            Next
            ' A slot with all fields at their defaults is not inserted, which matches
            ' LadeStammdaten reading a missing row as a default slot. A slot with only a name set
            ' is inserted, with zeros, False and empty dates in the other columns.
            If Not bLeer Then
                objDbcommand.CommandText = "INSERT INTO " & Tabelle & " (" & sSpalten & ") values (" & sWerte & ")"
                objDbcommand.ExecuteNonQuery()
            End If
            objDbcommand.Dispose()
        Next
        objDBConn.Close()
    End Sub

    ''' <summary>
    ''' The fields that ErstelleDatenbankTabelle turns into columns, apart from ID.
    ''' </summary>
    Private Function IstStammdatenFeld(Feld As FieldInfo) As Boolean
        ' ID is excluded because both callers handle it themselves: SpeichereStammdaten writes the
        ' slot index, and LadeStammdaten reads ID alongside the fields this function accepts.
        If UCase(Feld.Name) = "ID" Then Return False
        Select Case Feld.FieldType.ToString
            Case "System.String"
                ' MEMO strings are included because they have a Memo column; only NODB strings are
                ' left out.
                Return UCase(Right(Feld.Name, 4)) <> "NODB"
            Case "System.Boolean", "System.Int32", "System.Int64", "System.Double", "System.DateTime"
                Return True
        End Select
        ' Any other field type has no column in the table, so such a field is neither loaded nor
        ' saved.
        Return False
    End Function

    Sub ErstelleDemoReservierungen(Optional TageInDieVergangenheit As Integer = -60, Optional BuchungenInDieZukunft As Integer = 200)

        ' Builds generated bookings in Reservierungen for every non-label room, then sets
        ' ArbeiteMitDemoDaten. Nothing is written to disk here; the SpeichereDemo routines store
        ' the array afterward. The count restarts at 0, so any bookings already in the array are
        ' replaced.
        MaxReservierungengeladen = 0

        ' An empty search term fills Gaeste with all guests, sorted by company and name. Slots 1
        ' and 2 supply two of the five demo labels below. If the guest table holds fewer rows,
        ' those labels are built from empty slots.
        LadeGastdatenSuche("", "")

        ' Sized 0 to 5 and used from 1, matching r.Next(1, 6), which returns 1 to 5.
        Dim VornamenNachname(5) As String
        Dim Suchstring As String
        Dim Bemerkung(5) As String
        Dim r As Random

        Dim iRand As Integer, iDauer As Integer, iLeerTage As Integer

        For i = 1 To 5
            VornamenNachname(i) = Gaeste(i).vorname & " " & Gaeste(i).nachname & ", " & Gaeste(i).adresse & ", " & Gaeste(i).plz & " " & Gaeste(i).ort
        Next
        ' Labels 3 to 5 are fixed texts that replace what the loop built from guest slots 3 to 5.
        VornamenNachname(3) = "Simone Tester, Hauptstraße 11, 12345 Berlin"
        VornamenNachname(4) = "Papageni Reisen, Busplatz 1, 1010 Wien"
        VornamenNachname(5) = "Fam. Maschek, Dorfstraße 9, 4234 Hintertupfing"
        Bemerkung(1) = ""
        Bemerkung(2) = ""
        Bemerkung(3) = ""
        Bemerkung(4) = ""
        Bemerkung(5) = ""

        ReDim Reservierungen(MaxReservierungen)

        r = New Random

        Frm_about.ProgressBar1.Visible = True
        ' The bar runs from 1 to the room count plus 1 and steps once per room, so it reaches its
        ' maximum after the last room.
        Frm_about.ProgressBar1.Maximum = Zimmer(1).AnzahlZimmerGlobal + 1
        Frm_about.ProgressBar1.Value = 1

        ' Zimmer(1).AnzahlZimmerGlobal holds the room count used as the loop bound. Rooms are
        ' numbered from 1, and the booking's room number is the loop index.
        For i = 1 To Zimmer(1).AnzahlZimmerGlobal
            Frm_about.ProgressBar1.Value += 1
            ' Label entries in the room list get no bookings.
            If Not Zimmer(i).IstLabel Then
                iRand = TageInDieVergangenheit 'minus 60 Tage vergangenheit
                ' The first booking of each room starts at the past offset plus 1 to 10 days. With
                ' the default -60, that is 59 to 50 days before today.
                iRand = iRand + r.Next(1, 11)
                ' Today at midnight, made by formatting Now as dd.MM.yyyy 00:00:00 and parsing it
                ' back. Date.Parse uses the current culture, which must accept that pattern.
                Dim HeutigeZeit As DateTime = Date.Parse(Format(Now(), "dd.MM.yyyy 00:00:00"))
                For j = 1 To BuchungenInDieZukunft '200 Einträge erstellen pro Zimmer
                    MaxReservierungengeladen += 1
                    Reservierungen(MaxReservierungengeladen).reservierungsnummer = MaxReservierungengeladen.ToString
                    ' Each stay lasts 1 to 10 nights.
                    iDauer = r.Next(1, 11)
                    Reservierungen(MaxReservierungengeladen).von = HeutigeZeit.AddDays(iRand)
                    Reservierungen(MaxReservierungengeladen).bis = HeutigeZeit.AddDays(iRand + iDauer)
                    ' Status comes from the dates relative to today, and later checks override
                    ' earlier ones. A stay ended by today gets 5, one that starts by today and
                    ' ends today or later gets 3, and one that starts after today gets 1. A stay
                    ' ending exactly today first gets 5 and then 3.
                    If Not Reservierungen(MaxReservierungengeladen).bis > HeutigeZeit Then Reservierungen(MaxReservierungengeladen).status = 5
                    If Reservierungen(MaxReservierungengeladen).von <= HeutigeZeit And Reservierungen(MaxReservierungengeladen).bis >= HeutigeZeit Then Reservierungen(MaxReservierungengeladen).status = 3
                    If Reservierungen(MaxReservierungengeladen).von > HeutigeZeit Then Reservierungen(MaxReservierungengeladen).status = 1
                    '3. gleich danach wieder die nächste buchung starten
                    iLeerTage = r.Next(1, 3) 'von 1 bis 2
                    ' The next stay starts 1 or 2 days after this one ends. Offset -55 with 4
                    ' nights and 2 gap days gives -49 for the next start.
                    iRand = iRand + iDauer + iLeerTage
                    Reservierungen(MaxReservierungengeladen).EarlyLate = 0
                    Reservierungen(MaxReservierungengeladen).zimmernummer = i
                    ' Label and remark are picked at random from the five prepared entries; all
                    ' five remarks are empty strings.
                    Reservierungen(MaxReservierungengeladen).buttonbezeichnung = VornamenNachname(r.Next(1, 6))
                    Reservierungen(MaxReservierungengeladen).bemerkungmemo = Bemerkung(r.Next(1, 6))
                    ' When the tenth booking is generated, bookings 7 to 10 get group number 9, so
                    ' the demo data holds one group of four. Every other booking keeps an empty
                    ' group number.
                    If MaxReservierungengeladen = 10 Then
                        Reservierungen(7).GruppenReservierungsnummer = "9"
                        Reservierungen(8).GruppenReservierungsnummer = "9"
                        Reservierungen(9).GruppenReservierungsnummer = "9"
                        Reservierungen(10).GruppenReservierungsnummer = "9"
                    Else
                        Reservierungen(MaxReservierungengeladen).GruppenReservierungsnummer = ""
                    End If
                    ' Every 20th booking updates the status text and lets Windows process pending
                    ' messages, so the window keeps repainting during a long run.
                    If MaxReservierungengeladen Mod 20 = 0 Then
                        Frm_about.Label_Einzelstatus.Text = "Berechne Demobuchung " & MaxReservierungengeladen.ToString & " ..."
                        System.Windows.Forms.Application.DoEvents()
                    End If

                    ' Generation stops once the count passes 32000, so at most 32001 bookings are
                    ' made. The outer check repeats the test to leave the room loop as well.
                    If MaxReservierungengeladen > 32000 Then Exit For

                Next
            End If
            If MaxReservierungengeladen > 32000 Then Exit For
        Next

        ArbeiteMitDemoDaten = True
    End Sub

    Sub SpeichereDemoReservierungen()

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Writes Reservierungen 1 to MaxReservierungengeladen into the bookings table, one INSERT
        ' per entry on a single open connection, with no check for numbers that already exist.
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDBConn.Open()

        Dim Tempresnr As Integer
        Dim sSQL As String

        ' CommitRate only sets how often the status text refreshes; no transaction is used. Under
        ' 3000 bookings it is 100, under 10000 it is 200, otherwise 1000. So 2500 bookings refresh
        ' every 100, 5000 every 200 and 20000 every 1000.
        Dim CommitRate As Integer = 1000
        If MaxReservierungengeladen < 10000 Then CommitRate = 200
        If MaxReservierungengeladen < 3000 Then CommitRate = 100

        Frm_about.ProgressBar1.Visible = True
        Frm_about.ProgressBar1.Maximum = MaxReservierungengeladen + 1
        Frm_about.ProgressBar1.Value = 1

        For iCount = 1 To MaxReservierungengeladen
            Frm_about.ProgressBar1.Value += 1
            If iCount Mod CommitRate = 0 Then
                Frm_about.Label_Einzelstatus.Text = "Speichere " & iCount.ToString & " von " & MaxReservierungengeladen.ToString & " Demobuchungen ..."
                System.Windows.Forms.Application.DoEvents()
            End If
            ' Room, status and EarlyLate are integers written straight into the statement. Number,
            ' von, bis, label, remark and group go through the six placeholders in that order, and
            ' the dates travel as culture-formatted text from ToString.
            sSQL = "INSERT INTO reservierungen (reservierungsnummer, von, bis, zimmernummer, status, buttonbezeichnung, bemerkungmemo, EarlyLate, GruppenReservierungsnummer) values (?, ?, ?, " & Reservierungen(iCount).zimmernummer.ToString & ", " & Reservierungen(iCount).status.ToString & ", ?, ?, " & Reservierungen(iCount).EarlyLate.ToString & ", ?);"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            FuegeParameterHinzu(objDbcommand, Reservierungen(iCount).reservierungsnummer, Reservierungen(iCount).von.ToString, Reservierungen(iCount).bis.ToString, Reservierungen(iCount).buttonbezeichnung, Reservierungen(iCount).bemerkungmemo, Reservierungen(iCount).GruppenReservierungsnummer)
            objDbcommand.ExecuteNonQuery()
        Next

        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub SpeichereDemoReservierungenPositionen()

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "buchungspositionen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Adds two booking lines per generated booking: a lodging line and a tourist tax line.
        ' Both have an empty invoice number, so LadeBuchungsPositionen later flags them as
        ' unbilled.
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDBConn.Open()

        Dim Tempresnr As Integer
        Dim sSQL As String

        Dim CommitRate As Integer = 1000
        If MaxReservierungengeladen < 10000 Then CommitRate = 200
        If MaxReservierungengeladen < 3000 Then CommitRate = 100

        Frm_about.ProgressBar1.Visible = True
        Frm_about.ProgressBar1.Maximum = MaxReservierungengeladen + 1
        Frm_about.ProgressBar1.Value = 1

        Dim Naechte As Integer
        Dim naechtewort As String

        For iCount = 1 To MaxReservierungengeladen
            If iCount Mod CommitRate = 0 Then
                Frm_about.Label_Einzelstatus.Text = "Speichere " & iCount.ToString & " von " & MaxReservierungengeladen.ToString & " Demopositionen ..."
                System.Windows.Forms.Application.DoEvents()
            End If
            Frm_about.ProgressBar1.Value += 1
            ' Nights are the day difference between von and bis. Demo dates are all at midnight,
            ' so TotalDays is a whole number before CInt.
            Naechte = CInt(Reservierungen(iCount).bis.Subtract(Reservierungen(iCount).von).TotalDays)
            naechtewort = "Nächte"
            If Naechte = 1 Then naechtewort = "Nacht"

            ' Lodging line: type 0, position 1, quantity equal to the nights, price 99 and tax
            ' rate 10. The description holds a line break, the nights with a singular or plural
            ' word, and both dates as short date text. It is placed inside quotes in the
            ' statement.
            sSQL = "INSERT INTO buchungspositionen (reservierungsnummer, ArtDerPosition, PositionsNummer,Artikelbezeichnung, Menge, Preis, Steuersatz, Rechnungsnummer) values ('" & Reservierungen(iCount).reservierungsnummer & "', 0, 1, 'Übernachtung im Doppelzimmer" & vbNewLine & "(" & Naechte.ToString & " " & naechtewort & " | " & Reservierungen(iCount).von.ToShortDateString & " - " & Reservierungen(iCount).bis.ToShortDateString & " | 2 Erwachsene)', " & Naechte.ToString & ", 99, 10, '');"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.ExecuteNonQuery()
            ' Tourist tax line: type 1, position 2, quantity nights times two, price 1.50 and tax
            ' rate 0. A 3-night stay gives quantity 6. The doubled nights are an integer, so no
            ' decimal separator enters the text.
            sSQL = "INSERT INTO buchungspositionen (reservierungsnummer, ArtDerPosition, PositionsNummer,Artikelbezeichnung, Menge, Preis, Steuersatz, Rechnungsnummer) values ('" & Reservierungen(iCount).reservierungsnummer & "', 1, 2, 'Tourismusabgabe', " & (Naechte * 2).ToString & ", 1.50, 0, '');"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.ExecuteNonQuery()
        Next

        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub SpeichereDemoReservierungenDetails()

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungenDetails.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Adds one detail row per generated booking, with 2 adults and customer number 100001 as
        ' both guest and invoice address. ErstelleDemoGastDaten saves a guest under that number.
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDBConn.Open()


        Dim sSQL As String

        Dim CommitRate As Integer = 1000
        If MaxReservierungengeladen < 10000 Then CommitRate = 200
        If MaxReservierungengeladen < 3000 Then CommitRate = 100

        Dim Belegung As Integer = 1

        Frm_about.ProgressBar1.Visible = True
        Frm_about.ProgressBar1.Maximum = MaxReservierungengeladen + 1
        Frm_about.ProgressBar1.Value = 1

        For iCount = 1 To MaxReservierungengeladen
            If iCount Mod CommitRate = 0 Then
                Frm_about.Label_Einzelstatus.Text = "Speichere " & iCount.ToString & " von " & MaxReservierungengeladen.ToString & " Demobuchungsdetails ..."
                System.Windows.Forms.Application.DoEvents()
            End If
            Frm_about.ProgressBar1.Value += 1
            sSQL = "INSERT INTO reservierungenDetails (reservierungsnummer,  Erwachsene, gastadresse, rechnungsadresse) values ('" & Reservierungen(iCount).reservierungsnummer & "', 2,'100001','100001');"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.ExecuteNonQuery()

            Belegung += 1
            If Belegung > 5 Then Belegung = 1

        Next

        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub SpeichereReservierungKomplett() 'für Rechnungsreservierung anlegen

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Stores the booking held in ReservierungenDetails(1) in two files: its main row in
        ' reservierungen.sh2 and its detail row in reservierungenDetails.sh2. In each file the
        ' current values are inserted after a count-and-delete step on the booking number.
        objDBConn.Open()

        'check ob reservierung existiert - wenn ja dann löschen - wenn nein dann nur einfügen
        Dim Tempresnr As Long
        Dim sSQL As String
        sSQL = "SELECT COUNT(reservierungsnummer) FROM reservierungen WHERE reservierungsnummer=?"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(ReservierungenDetails(1).reservierungsnummer, ""))
        ' COUNT gives the number of rows already stored under this booking number; a nonzero
        ' result leads to the delete.
        Tempresnr = CLng(objDbcommand.ExecuteScalar)
        objDbcommand.Dispose()
        If Not Tempresnr = 0 Then
            sSQL = "DELETE FROM reservierungen WHERE reservierungsnummer=?"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.Parameters.AddWithValue("?", If(ReservierungenDetails(1).reservierungsnummer, ""))
            objDbcommand.ExecuteNonQuery()
            objDbcommand.Dispose()
        End If
        ' Room, status and EarlyLate go into the text as integers. The six placeholders take
        ' number, von, bis, label, remark and group, in that order, with the dates as
        ' culture-formatted text.
        sSQL = "INSERT INTO reservierungen (reservierungsnummer, von, bis, zimmernummer, status, buttonbezeichnung, bemerkungmemo, EarlyLate, GruppenReservierungsnummer) values (?, ?, ?, " & ReservierungenDetails(1).zimmernummer.ToString & ", " & ReservierungenDetails(1).status.ToString & ", ?, ?, " & ReservierungenDetails(1).earlylate.ToString & ", ?);"
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, objDBConn)
        FuegeParameterHinzu(cmd, ReservierungenDetails(1).reservierungsnummer, ReservierungenDetails(1).von.ToString, ReservierungenDetails(1).bis.ToString, ReservierungenDetails(1).buttonbezeichnung, ReservierungenDetails(1).bemerkungmemo, ReservierungenDetails(1).gruppenreservierungsnummer)
        cmd.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        cmd.Dispose()

        'DB check ist verfügbar
        Dim objDBConn2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungenDetails.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn2.Open()

        'check ob reservierung existiert - wenn ja dann löschen - wenn nein dann nur einfügen
        Dim Tempresnr2 As Long
        sSQL = "SELECT COUNT(reservierungsnummer) FROM reservierungenDetails WHERE reservierungsnummer=?"
        Dim objDbcommand2 = New OleDbCommand(sSQL, objDBConn2)
        objDbcommand2.Parameters.AddWithValue("?", If(ReservierungenDetails(1).reservierungsnummer, ""))
        Tempresnr2 = CLng(objDbcommand2.ExecuteScalar)
        objDbcommand2.Dispose()
        If Not Tempresnr = 0 Then
            sSQL = "DELETE FROM reservierungenDetails WHERE reservierungsnummer=?"
            objDbcommand2 = New OleDbCommand(sSQL, objDBConn2)
            objDbcommand2.Parameters.AddWithValue("?", If(ReservierungenDetails(1).reservierungsnummer, ""))
            objDbcommand2.ExecuteNonQuery()
            objDbcommand2.Dispose()
        End If
        ' The 13 placeholders take their values in FuegeParameterHinzu order, from the number
        ' through Herkunft. The Boolean flags are concatenated as True or False, which Jet SQL
        ' reads as Boolean literals. ReserveDBL is written with the invariant culture, so its
        ' decimal point stays a dot whatever the current culture is.
        sSQL = "INSERT INTO reservierungenDetails (reservierungsnummer, gastadresse, rechnungsadresse, Zimmerpreisgestaltung, Erwachsene, Kinder, PreisProPerson, ZimmerFix, barrierefrei, Haustier, KeineOrtstaxe, Zustellbett, Parkplatz, Geburtstag, Unvertraeglichkeit, Marketingcode, Bearbeiter, KundenAdressememo, Rechnungsadressememo, Deposit, CMUniqueID, Herkunft, ReserveDBL) values (?, ?, ?, ?, ?, ?, " & ReservierungenDetails(1).PreisProPerson.ToString & ", " & ReservierungenDetails(1).ZimmerFix.ToString & " , " & ReservierungenDetails(1).barrierefrei.ToString & ", " & ReservierungenDetails(1).Haustier.ToString & ", " & ReservierungenDetails(1).KeineOrtstaxe.ToString & ", " & ReservierungenDetails(1).Zustellbett.ToString & ", " & ReservierungenDetails(1).Parkplatz.ToString & ", " & ReservierungenDetails(1).Geburtstag.ToString & ", " & ReservierungenDetails(1).Unvertraeglichkeit.ToString & ", ?, ?, ?, ?, ?, ?, ?, " & ReservierungenDetails(1).ReserveDBL.ToString(Globalization.CultureInfo.InvariantCulture) & ");"
        Dim cmd2 As OleDbCommand = New OleDbCommand(sSQL, objDBConn2)
        FuegeParameterHinzu(cmd2, ReservierungenDetails(1).reservierungsnummer, ReservierungenDetails(1).gastadresse, ReservierungenDetails(1).rechnungsadresse, ReservierungenDetails(1).Zimmerpreisgestaltung.ToString, ReservierungenDetails(1).Erwachsene.ToString, ReservierungenDetails(1).Kinder.ToString, ReservierungenDetails(1).Marketingcode, ReservierungenDetails(1).Bearbeiter, ReservierungenDetails(1).KundenAdressememo, ReservierungenDetails(1).RechnungsAdressememo, ReservierungenDetails(1).Deposit.ToString, ReservierungenDetails(1).CMUniqueID, ReservierungenDetails(1).Herkunft)
        cmd2.ExecuteNonQuery()
        objDBConn2.Close()
        cmd2.Dispose()

        'Für den CM bounds checker - weil die ajax geschichte checkt im Reservierungsnummer check sonst immer auf gespeichert = false
        EtwasFuerAppWurdeGeaendert = True
        EtwasFuerCMWurdeGeaendert = True

        Exit Sub

    End Sub

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Sub LadeReservierungsDetails(ResNr As String, Optional ResZimmer As Integer = 0, Optional ResVon As DateTime = Nothing, Optional ResBis As DateTime = Nothing)

        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        ' Fills slot 1 of ReservierungenDetails, either with defaults for a new booking or from
        ' both booking files, and then assigns it to slot 0. ReDim to 2 clears slots 0 to 2 first.
        ReDim ReservierungenDetails(2)

        ' An empty number means a new booking: dates and room come from the optional arguments,
        ' and no database is read.
        If ResNr = "" Then
            ReservierungenDetails(1).von = ResVon
            ReservierungenDetails(1).bis = ResBis
            ReservierungenDetails(1).zimmernummer = ResZimmer
            ReservierungenDetails(1).bemerkungmemo = "neu"
            ReservierungenDetails(1).buttonbezeichnung = ""
            ReservierungenDetails(1).status = 0
            ReservierungenDetails(1).earlylate = 0
            ReservierungenDetails(1).gruppenreservierungsnummer = ""
            ' The new number is the current time as year without century and without leading zero,
            ' then month, day, hours, minutes and seconds, followed by the room number. Two new
            ' bookings for the same room within the same second get the same number.
            ReservierungenDetails(1).reservierungsnummer = Format(Now(), "yMMddHHmmss") & ResZimmer.ToString
            AktuelleReservierungInBearbeitung = ReservierungenDetails(1).reservierungsnummer

            ' Adults default to the room's bed count, so Zimmer must hold an entry at ResZimmer.
            ReservierungenDetails(1).Erwachsene = Zimmer(ResZimmer).Betten
            ' Price mode 0 is the default; the setting for manual room prices switches new
            ' bookings to mode 2.
            If Not My.Settings.StandardZimmerpreisGestaltungIstmanuell Then
                ReservierungenDetails(1).Zimmerpreisgestaltung = 0
            Else
                ReservierungenDetails(1).Zimmerpreisgestaltung = 2
            End If

        Else
            'DB check ist verfügbar
            objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
            objDbcommand = New OleDbCommand()
            With objDbcommand
                .Connection = objDBConn
                .CommandText = "SELECT TOP 1 * FROM reservierungen WHERE Reservierungsnummer=?"
                .Parameters.AddWithValue("?", ResNr)
            End With

            objDBConn.Open()
            objDBReader = objDbcommand.ExecuteReader()
            ' If no row has this number, the loop does not run and slot 1 keeps the cleared values
            ' from ReDim; the detail query below still runs.
            Do While objDBReader.Read()
                ReservierungenDetails(1).von = CDate(objDBReader("von"))
                ReservierungenDetails(1).bis = CDate(objDBReader("bis"))
                ReservierungenDetails(1).zimmernummer = CInt(objDBReader("zimmernummer"))
                ReservierungenDetails(1).bemerkungmemo = objDBReader("bemerkungmemo").ToString
                ReservierungenDetails(1).buttonbezeichnung = objDBReader("buttonbezeichnung").ToString
                ReservierungenDetails(1).status = CInt(objDBReader("status").ToString)
                ReservierungenDetails(1).earlylate = CInt(objDBReader("earlylate").ToString)
                ReservierungenDetails(1).gruppenreservierungsnummer = objDBReader("gruppenreservierungsnummer").ToString
                ReservierungenDetails(1).reservierungsnummer = objDBReader("reservierungsnummer").ToString
            Loop
            objDBReader.Close()
            objDBConn.Close()
            objDbcommand.Dispose()

            'DB check ist verfügbar
            Dim objDBConn2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungenDetails.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
            Dim objDbcommand2 = New OleDbCommand()
            With objDbcommand2
                .Connection = objDBConn2
                .CommandText = "SELECT TOP 1 * FROM reservierungenDetails WHERE Reservierungsnummer=?"
                .Parameters.AddWithValue("?", ResNr)
            End With
            objDBConn2.Open()
            Dim objDBReader2 = objDbcommand2.ExecuteReader()
            ' Only the detail columns are read here, and the main fields loaded above stay as they
            ' are. A booking with a main row but no detail row keeps default detail values.
            Do While objDBReader2.Read()
                ReservierungenDetails(1).gastadresse = objDBReader2("gastadresse").ToString & ""
                ReservierungenDetails(1).rechnungsadresse = objDBReader2("rechnungsadresse").ToString & ""
                ReservierungenDetails(1).Zimmerpreisgestaltung = CInt(objDBReader2("Zimmerpreisgestaltung"))
                ReservierungenDetails(1).Erwachsene = CInt(objDBReader2("Erwachsene"))
                ReservierungenDetails(1).Kinder = CInt(objDBReader2("Kinder"))
                ReservierungenDetails(1).PreisProPerson = CBool(objDBReader2("PreisProPerson"))
                ReservierungenDetails(1).ZimmerFix = CBool(objDBReader2("ZimmerFix"))
                ReservierungenDetails(1).barrierefrei = CBool(objDBReader2("barrierefrei"))
                ReservierungenDetails(1).Haustier = CBool(objDBReader2("Haustier"))
                ReservierungenDetails(1).KeineOrtstaxe = CBool(objDBReader2("KeineOrtstaxe"))
                ReservierungenDetails(1).Zustellbett = CBool(objDBReader2("Zustellbett"))
                ReservierungenDetails(1).Parkplatz = CBool(objDBReader2("Parkplatz"))

                ReservierungenDetails(1).Geburtstag = CBool(objDBReader2("Geburtstag"))
                ReservierungenDetails(1).Unvertraeglichkeit = CBool(objDBReader2("Unvertraeglichkeit"))
                ReservierungenDetails(1).Marketingcode = objDBReader2("Marketingcode").ToString & ""
                ReservierungenDetails(1).Bearbeiter = objDBReader2("Bearbeiter").ToString & ""
                ReservierungenDetails(1).KundenAdressememo = objDBReader2("KundenAdressememo").ToString & ""
                ReservierungenDetails(1).RechnungsAdressememo = objDBReader2("RechnungsAdressememo").ToString & ""
                ReservierungenDetails(1).Deposit = CDbl(objDBReader2("Deposit"))
                ReservierungenDetails(1).Herkunft = objDBReader2("Herkunft").ToString & ""
                ReservierungenDetails(1).CMUniqueID = objDBReader2("CMUniqueID").ToString & ""
                ReservierungenDetails(1).ReserveDBL = CDbl(objDBReader2("ReserveDBL"))
                ' A negative stored ReserveDBL is raised to 0, so callers only see 0 or more.
                If ReservierungenDetails(1).ReserveDBL < 0 Then ReservierungenDetails(1).ReserveDBL = 0
            Loop
            objDBReader2.Close()
            objDBConn2.Close()
            objDbcommand2.Dispose()

        End If

        ' Done on both paths, new and loaded, so slot 0 is set from slot 1 right after creation or
        ' loading. Slot 1 is the one SpeichereReservierungKomplett writes.
        ReservierungenDetails(0) = ReservierungenDetails(1)

    End Sub

    ''' <summary>
    ''' Returns True when no booking in the given room overlaps the given stay, leaving out the
    ''' caller's own booking EigeneResNr and any booking in status 7. Otherwise it returns False and
    ''' leaves the number of the row found in ZimmerBelegtDurchGlobalMessage.
    ''' </summary>
    Function IstZimmerNochFrei(CheckZimmernummer As Integer, CheckVon As DateTime, Checkbis As DateTime, Optional EigeneResNr As String = "") As Boolean

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        With objDbcommand
            .Connection = objDBConn
            ' There are four overlap cases: a stay covering the whole check range, one starting
            ' before it and ending inside, one starting inside and ending after, and one starting
            ' after the check start and ending by the check end. For a check from day 10 to day
            ' 12, stays from day 8 to day 10 and from day 12 to day 14 match no case, while a stay
            ' from day 10 to day 12 matches the first. The literals hold dates only, which Jet
            ' reads as midnight.
            .CommandText = "SELECT TOP 1 * FROM reservierungen WHERE ((von <= #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis >= #" & Checkbis.ToString("yyyy-MM-dd") & "#) OR (von < #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis < #" & Checkbis.ToString("yyyy-MM-dd") & "# AND bis > #" & CheckVon.ToString("yyyy-MM-dd") & "#) OR (von > #" & CheckVon.ToString("yyyy-MM-dd") & "# AND von < #" & Checkbis.ToString("yyyy-MM-dd") & "# AND bis > #" & Checkbis.ToString("yyyy-MM-dd") & "#) OR (von > #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis <= #" & Checkbis.ToString("yyyy-MM-dd") & "#)) AND Zimmernummer=" & CheckZimmernummer.ToString & " AND status<>7 AND reservierungsnummer<>?"
            ' With the default empty string, only rows whose booking number is empty are left out.
            .Parameters.AddWithValue("?", EigeneResNr)
        End With
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Dim Frei As Long = 0
        ' Cleared on every call, so it holds a number only when this call found a row.
        ZimmerBelegtDurchGlobalMessage = ""
        Do While objDBReader.Read()
            Dim ResGefunden As String = objDBReader("reservierungsnummer").ToString
            ZimmerBelegtDurchGlobalMessage = ResGefunden.ToString
            ' TOP 1 means at most one row is read. The caller's own booking is left out by the
            ' query, so editing a booking does not collide with itself and any other booking in
            ' the room is found.
            Frei = 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        If Frei = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    '-----------------------------------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------------------------------

    Sub SpeichereBuchungsPositionen(ResNr As String)

        ' Writes BuchungsPositionen back for one reservation by deleting its stored lines and
        ' inserting every slot that has a description. Pruefe5CentRappenRundung runs first. It
        ' clears unbilled rounding lines and may add a fresh one, so the saved lines include the
        ' rounding for the current total.
        Pruefe5CentRappenRundung()

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "buchungspositionen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        'check ob postion existiert - wenn ja dann löschen - wenn nein dann nur einfügen
        Dim PresTemp As Long
        Dim sSQL As String
        sSQL = "SELECT COUNT(reservierungsnummer) FROM buchungspositionen WHERE reservierungsnummer=?"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(ResNr, ""))
        PresTemp = CLng(objDbcommand.ExecuteScalar)
        objDbcommand.Dispose()
        If Not PresTemp = 0 Then
            sSQL = "DELETE FROM buchungspositionen WHERE reservierungsnummer=?"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.Parameters.AddWithValue("?", If(ResNr, ""))
            objDbcommand.ExecuteNonQuery()
            objDbcommand.Dispose()
        End If
        ' A placeholder command, so the Dispose after the loop has an object even when no slot is
        ' written.
        objDbcommand = New OleDbCommand()
        For odc = 1 To MaxBuchungsPositionen
            ' A slot with an empty description is not saved. This is how removed lines, and
            ' rounding lines cleared by Pruefe5CentRappenRundung, leave the table.
            If Not BuchungsPositionen(odc).Artikelbezeichnung = "" Then
                ' Type, position number and both arrangement IDs are integers in the text.
                ' Reservation, description, quantity, price, tax rate and invoice number go
                ' through the placeholders in that order, with the numbers as culture-formatted
                ' text.
                sSQL = "INSERT INTO buchungspositionen (reservierungsnummer, ArtDerPosition, PositionsNummer, ArrangementID, ArrangementSubID, Artikelbezeichnung, Menge, Preis, Steuersatz, Rechnungsnummer) values (?, " & BuchungsPositionen(odc).ArtDerPosition.ToString & ", " & BuchungsPositionen(odc).PositionsNummer.ToString & ", " & BuchungsPositionen(odc).ArrangementID.ToString & ", " & BuchungsPositionen(odc).ArrangementSubID.ToString & ", ?, ?, ?, ?, ?);"
                objDbcommand = New OleDbCommand(sSQL, objDBConn)
                FuegeParameterHinzu(objDbcommand, ResNr, SZENTF(BuchungsPositionen(odc).Artikelbezeichnung), BuchungsPositionen(odc).Menge.ToString, BuchungsPositionen(odc).Preis.ToString, BuchungsPositionen(odc).Steuersatz.ToString, BuchungsPositionen(odc).Rechnungsnummer)
                objDbcommand.ExecuteNonQuery()
            End If
        Next
        objDbcommand.Dispose()

        objDBConn.Close()

        Exit Sub

    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------

    '-----------------------------------------------------------------------------------------------------------------------------

    Function RandomQBColor(ByVal color_num As Integer) As Color

        ' Make sure color_num >= 0 And color_num <= 15.
        Do While color_num > 15
            ' Subtracts 15 until the value is at most 15: 20 becomes 5, and 31 becomes 16 and then
            ' 1. Values from 0 to 15 pass unchanged, and QBColor accepts only 0 to 15. Adding
            ' &HFF000000 afterward sets the top byte, which FromArgb reads as alpha, to FF, so the
            ' color is opaque.
            color_num -= 15
        Loop

        ' Convert the integer into a Color.
        Return Color.FromArgb(QBColor(color_num) + &HFF000000)
    End Function

    '-----------------------------------------------------------------------------------------------------------------------------

    Function GetKatPreis(zimmernr As Integer, Datum As DateTime) As KatBerechnung_struct

        ' Looks up the price for one room and day. The room's category supplies the base gross
        ' price and the per-person flag, and a matching season price replaces the price. The
        ' result is built in the shared slot Kategorieberechnung(1), which each call overwrites.
        Dim iKat As Integer = Zimmer(zimmernr).KategorieId

        Kategorieberechnung(1).zimmer = zimmernr
        Kategorieberechnung(1).datum = Datum
        ' preis starts as the base price and normalpreis keeps it, so a caller can compare the two
        ' after a season applies.
        Kategorieberechnung(1).preis = Kategorien(iKat).Grundpreisbrutto
        Kategorieberechnung(1).normalpreis = Kategorien(iKat).Grundpreisbrutto
        Kategorieberechnung(1).saison = "Standardpreis"
        Kategorieberechnung(1).PreisProPerson = Kategorien(iKat).PreiseGeltenProPerson

        'Sonderpreise in Datum/Von Bis <> neu
        For i = 1 To MaxSaisonPreise
            ' Both season bounds are inclusive, and the first matching entry in index order wins
            ' through Exit For, so with overlapping seasons the lower index applies. Example: a
            ' base of 100 and a matching season at 120 give preis 120, normalpreis 100 and the
            ' season's name. With no match, preis stays 100 and saison stays Standardpreis.
            If Saisonpreise(i).KategorieId = iKat Then
                If Saisonpreise(i).giltvon <= Datum And Saisonpreise(i).giltbis >= Datum Then
                    Kategorieberechnung(1).preis = Saisonpreise(i).Saisonpreis
                    Kategorieberechnung(1).saison = Saisonpreise(i).Bezeichnung
                    Exit For
                End If
            End If
        Next

        Return Kategorieberechnung(1)

    End Function

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Sub LadeZahlungen(ResNr As String, Optional OPListe As Integer = 0)

        'OPListe = 0 = standard
        'OPListe = 1 = offene posten
        'OPListe = 2 = nur rechnungszahlungen


        Dim objDBConn As OleDbConnection
        ' Loads payments into Zahlungen from slot 1 and sums their amounts into Gesamt_Zahlungen.
        ' When ResNr is given, it loads one reservation's payments in date order; otherwise it
        ' uses the list mode chosen by OPListe, newest first. Only the rows read count toward the
        ' total, so with more payments than Maxzahlungen the sum covers the TOP rows.
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        ' Slots 0 to Maxzahlungen are cleared and the total is reset, so a call that reads no rows
        ' leaves both empty.
        ReDim Zahlungen(Maxzahlungen)

        Gesamt_Zahlungen = 0

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "Zahlungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        ' With an empty ResNr, an OPListe value other than 0, 1 or 2 leaves CommandText unset.
        If ResNr = "" Then
            Select Case OPListe
                Case 0 'Standardliste
                    objDbcommand.CommandText = "SELECT TOP " & Maxzahlungen.ToString & " * FROM Zahlungen ORDER BY datum DESC"
                Case 1 'Standard OP Liste
                    ' Open items are payments on account whose bezahltam is still empty.
                    ' SpeichereZahlung inserts bezahltam as empty, and AktualisiereZahlung fills
                    ' it, which takes the payment off this list.
                    objDbcommand.CommandText = "SELECT TOP " & Maxzahlungen.ToString & " * FROM Zahlungen WHERE (bezahltam ='' and zahlart='Auf Rechnung') ORDER BY datum DESC" 'alle freien offenen Posten
                Case 2 'alle rechnungsbezahlungen
                    objDbcommand.CommandText = "SELECT TOP " & Maxzahlungen.ToString & " * FROM Zahlungen WHERE zahlart='Auf Rechnung' ORDER BY datum DESC"
            End Select
        Else
            ' With a reservation the list runs oldest first, while the list modes run newest
            ' first.
            objDbcommand.CommandText = "SELECT TOP " & Maxzahlungen.ToString & " * FROM Zahlungen WHERE Reservierungsnummer=? ORDER BY datum"
            objDbcommand.Parameters.AddWithValue("?", ResNr)
        End If
        objDBConn.Open()
        ' rownumber starts at 0, so the first row goes to slot 1; no loaded-count global is set
        ' here.
        Dim rownumber As Integer
        objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            rownumber = rownumber + 1
            Zahlungen(rownumber).AutoID = CLng(objDBReader("id"))
            Zahlungen(rownumber).Datum = CDate(objDBReader("Datum"))
            Zahlungen(rownumber).Betrag = CDbl(objDBReader("Betrag"))
            Gesamt_Zahlungen += Zahlungen(rownumber).Betrag
            Zahlungen(rownumber).Zahlart = objDBReader("Zahlart").ToString
            Zahlungen(rownumber).Bearbeiter = objDBReader("Bearbeiter").ToString
            Zahlungen(rownumber).FiscalCodeMemo = objDBReader("FiscalCodeMemo").ToString
            Zahlungen(rownumber).FiscalCodeLabelDMemo = objDBReader("FiscalCodeLabelDMemo").ToString
            Zahlungen(rownumber).FiscalCodeLabel = objDBReader("FiscalCodeLabel").ToString
            Zahlungen(rownumber).Belegnummer = objDBReader("Belegnummer").ToString
            Zahlungen(rownumber).Reservierungsnummer = objDBReader("Reservierungsnummer").ToString
            Zahlungen(rownumber).bezahltam = objDBReader("bezahltam").ToString
            Zahlungen(rownumber).PayG = objDBReader("PayG").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Sub SpeichereZahlung(ResNr As String, datum As DateTime, Betrag As Double, Zahlart As String, Bearbeiter As String, FiscalCode As String, FiscalCodeLabel As String, Belegnummer As String, PayG As String, FiscalCodeLabelDMemo As String)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "zahlungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Adds one payment row and never replaces an existing one. The receipt number is stored
        ' exactly as the caller passes it.
        objDBConn.Open()

        Dim sSQL As String
        ' bezahltam is inserted as an empty string, so a payment of type Auf Rechnung appears in
        ' the open-items list of LadeZahlungen until AktualisiereZahlung sets a date.
        sSQL = "INSERT INTO zahlungen (reservierungsnummer, Datum, Betrag, Zahlart, Bearbeiter, FiscalCodeMemo, FiscalCodeLabelDMemo, FiscalCodeLabel, Belegnummer, bezahltam, PayG) values (?, ?, ?, ?, ?, ?, ?, ?, ?, '', ?);"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        ' Values follow the column order. datum and Betrag go as culture-formatted text, and the
        ' payment type and the three fiscal fields pass through SZENTF first.
        FuegeParameterHinzu(objDbcommand, ResNr, datum.ToString, Betrag.ToString, Mdl_Allgemein.SZENTF(Zahlart), Bearbeiter, Mdl_Allgemein.SZENTF(FiscalCode), Mdl_Allgemein.SZENTF(FiscalCodeLabelDMemo), Mdl_Allgemein.SZENTF(FiscalCodeLabel), Belegnummer, PayG)
        objDbcommand.ExecuteNonQuery()
        objDbcommand.Dispose()
        objDBConn.Close()

        EtwasFuerAppWurdeGeaendert = True

        Exit Sub

    End Sub

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    '--------------------------------------FERTIGE EINHEIT-------------------------------------------------------------------

    Sub ErstelleDemoGastDaten()

        ' Saves two demo guests with customer numbers 100001 and 100002. Each time it fills
        ' AktuellerGast(1) and then calls SpeichereGastDaten, so the second set overwrites the
        ' first in memory only after the first is stored. SpeichereDemoReservierungenDetails
        ' refers to 100001 as guest and invoice address.
        AktuellerGast(1).anrede = "Herr"
        AktuellerGast(1).titel = "Mag."
        AktuellerGast(1).briefanrede = "Sehr geehrter Herr Mag. Beispiel!"
        AktuellerGast(1).vorname = "Anton"
        AktuellerGast(1).nachname = "Beispiel"
        AktuellerGast(1).firma = "Beispiel Software GmbH"
        AktuellerGast(1).adresse = "Beispielgasse 3"
        AktuellerGast(1).plz = "9999"
        AktuellerGast(1).ort = "Beispielstadt"
        AktuellerGast(1).land = "Österreich"
        AktuellerGast(1).herkunft = "Burgenland"
        AktuellerGast(1).Kundennummer = "100001"
        AktuellerGast(1).beruf = "Softwarehersteller"
        AktuellerGast(1).dokumentennummer = "Reisepass-Nr. P12442543 bis 12/2024"
        ' Date.Parse reads the dd.MM.yyyy text in the current culture.
        AktuellerGast(1).geburtsdatum = Date.Parse("15.04.1973")
        AktuellerGast(1).telefon = "0123456789"
        AktuellerGast(1).email = "info@beispiel.example"
        AktuellerGast(1).vipstatus = 0
        AktuellerGast(1).kreditkarte = "0000 0000 0000 0000"
        AktuellerGast(1).bankverbindung = "AT32 0000 0000 0000 00"
        AktuellerGast(1).sonstiges_Memo = "hier irgendwelche Informationen"
        AktuellerGast(1).vorteilskartennummer = "Miles and More 9838745 45744445"
        SpeichereGastDaten(AktuellerGast(1).Kundennummer)

        AktuellerGast(1).anrede = "Herr"
        AktuellerGast(1).titel = "Dr."
        AktuellerGast(1).briefanrede = "Sehr geehrter Herr Dr. Muster!"
        AktuellerGast(1).vorname = "Max"
        AktuellerGast(1).nachname = "Muster"
        AktuellerGast(1).firma = ""
        AktuellerGast(1).adresse = "Musterstraße"
        AktuellerGast(1).plz = "11111"
        AktuellerGast(1).ort = "Musterdorf"
        AktuellerGast(1).land = "Deutschland"
        AktuellerGast(1).herkunft = "Bayern"
        AktuellerGast(1).Kundennummer = "100002"
        AktuellerGast(1).beruf = ""
        AktuellerGast(1).dokumentennummer = "Personalausweis. 9745414 bis 09/2028"
        AktuellerGast(1).geburtsdatum = Date.Parse("11.02.1989")
        AktuellerGast(1).telefon = "0698555555"
        AktuellerGast(1).email = "info@beispiel.example"
        AktuellerGast(1).vipstatus = 1
        AktuellerGast(1).kreditkarte = "0000 0000 0000 0000"
        AktuellerGast(1).bankverbindung = "DE32 0000 0000 0000 00"
        AktuellerGast(1).sonstiges_Memo = "hier irgendwelche Informationen"
        AktuellerGast(1).vorteilskartennummer = "Kärntencard 874568744"
        SpeichereGastDaten(AktuellerGast(1).Kundennummer)

    End Sub

    Sub SpeichereGastDaten(Kundennummer As String)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "gast.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Replaces the guest row. Kundennummer only chooses which rows are deleted; every inserted
        ' value comes from AktuellerGast(1). With a number different from
        ' AktuellerGast(1).Kundennummer, the rows of the passed number are deleted and the new row
        ' is stored under the number in AktuellerGast(1).
        objDBConn.Open()

        'check ob postion existiert - wenn ja dann löschen - wenn nein dann nur einfügen
        Dim PresTemp As Long
        Dim sSQL As String
        sSQL = "SELECT COUNT(kundennummer) FROM gast WHERE kundennummer=?"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(Kundennummer, ""))
        PresTemp = CLng(objDbcommand.ExecuteScalar)
        objDbcommand.Dispose()
        If Not PresTemp = 0 Then
            sSQL = "DELETE FROM gast WHERE kundennummer=?"
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.Parameters.AddWithValue("?", If(Kundennummer, ""))
            objDbcommand.ExecuteNonQuery()
            objDbcommand.Dispose()
        End If

        ' barrierefrei is concatenated as True or False. The 23 placeholders take the other fields
        ' in column order, with the birth date as short date text and vipstatus as text.
        sSQL = "INSERT INTO gast (kundennummer, anrede, titel, briefanrede, vorname, nachname, firma, uid, adresse, plz, ort, land, herkunft, telefon, email, dokumentennummer, vorteilskartennummer, geburtsdatum, beruf, kreditkarte, bankverbindung, barrierefrei, vipstatus, sonstiges_Memo) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?," & AktuellerGast(1).barrierefrei.ToString & ",?,?);"
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, objDBConn)
        FuegeParameterHinzu(cmd, AktuellerGast(1).Kundennummer, AktuellerGast(1).anrede, AktuellerGast(1).titel, AktuellerGast(1).briefanrede, AktuellerGast(1).vorname, AktuellerGast(1).nachname, AktuellerGast(1).firma, AktuellerGast(1).uid, AktuellerGast(1).adresse, AktuellerGast(1).plz, AktuellerGast(1).ort, AktuellerGast(1).land, AktuellerGast(1).herkunft, AktuellerGast(1).telefon, AktuellerGast(1).email, AktuellerGast(1).dokumentennummer, AktuellerGast(1).vorteilskartennummer, AktuellerGast(1).geburtsdatum.ToShortDateString, AktuellerGast(1).beruf, AktuellerGast(1).kreditkarte, AktuellerGast(1).bankverbindung, AktuellerGast(1).vipstatus.ToString, AktuellerGast(1).sonstiges_Memo)
        cmd.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        cmd.Dispose()

        Exit Sub

    End Sub

    Sub LadeGastdatenSuche(Suchbegriff As String, Optional SQL As String = "")

        ' Loads up to MaxGast guests into Gaeste from slot 1, sorted by company, surname and first
        ' name, and sets MaxGastGeladen. A search term is matched as a substring in twelve text
        ' columns, or exactly as a customer number; an empty term loads all guests.
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "gast.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        ReDim Gaeste(MaxGast)

        objDbcommand.Connection = objDBConn
        If Not Suchbegriff = "" Then
            objDbcommand.CommandText = "SELECT TOP " & MaxGast.ToString & " * FROM gast WHERE (vorname like ? OR nachname like ?  OR firma like ? OR plz like ? OR ort like ? OR adresse like ? OR land like ? OR uid like ? OR dokumentennummer like ? OR sonstiges_memo like ? OR telefon like ? OR email like ? OR kundennummer =?) ORDER by Firma, Nachname, Vorname"
            For iParameter = 1 To 12
                ' The twelve LIKE placeholders get the term wrapped in %, and the thirteenth gets
                ' the plain term for kundennummer. Searching "berg" finds any guest with berg
                ' anywhere in one of those columns.
                objDbcommand.Parameters.AddWithValue("?", "%" & Suchbegriff & "%")
            Next
            objDbcommand.Parameters.AddWithValue("?", Suchbegriff)
        Else
            objDbcommand.CommandText = "SELECT TOP " & MaxGast.ToString & " * FROM gast ORDER by Firma, Nachname, Vorname"
        End If
        ' A custom statement replaces the built one and clears its parameters, so it must carry
        ' its values inline and return every column read below.
        If Not SQL = "" Then
            objDbcommand.CommandText = SQL
            objDbcommand.Parameters.Clear()
        End If

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        ' Reset before the loop, so an empty result leaves the count at 0.
        MaxGastGeladen = 0
        Do While objDBReader.Read()
            MaxGastGeladen = MaxGastGeladen + 1
            Gaeste(MaxGastGeladen).Kundennummer = objDBReader("Kundennummer").ToString
            Gaeste(MaxGastGeladen).anrede = objDBReader("anrede").ToString
            Gaeste(MaxGastGeladen).titel = objDBReader("titel").ToString
            Gaeste(MaxGastGeladen).briefanrede = objDBReader("briefanrede").ToString
            Gaeste(MaxGastGeladen).vorname = objDBReader("vorname").ToString
            Gaeste(MaxGastGeladen).nachname = objDBReader("nachname").ToString
            Gaeste(MaxGastGeladen).firma = objDBReader("firma").ToString
            Gaeste(MaxGastGeladen).uid = objDBReader("uid").ToString
            Gaeste(MaxGastGeladen).adresse = objDBReader("adresse").ToString
            Gaeste(MaxGastGeladen).plz = objDBReader("plz").ToString
            Gaeste(MaxGastGeladen).ort = objDBReader("ort").ToString
            Gaeste(MaxGastGeladen).land = objDBReader("land").ToString
            Gaeste(MaxGastGeladen).herkunft = objDBReader("herkunft").ToString
            Gaeste(MaxGastGeladen).telefon = objDBReader("telefon").ToString
            Gaeste(MaxGastGeladen).email = objDBReader("email").ToString
            Gaeste(MaxGastGeladen).dokumentennummer = objDBReader("dokumentennummer").ToString
            Gaeste(MaxGastGeladen).vorteilskartennummer = objDBReader("vorteilskartennummer").ToString
            ' CDate, CBool and CInt throw on DBNull, so geburtsdatum, barrierefrei and vipstatus
            ' must be filled for every returned guest.
            Gaeste(MaxGastGeladen).geburtsdatum = CDate(objDBReader("geburtsdatum"))
            Gaeste(MaxGastGeladen).beruf = objDBReader("beruf").ToString
            Gaeste(MaxGastGeladen).kreditkarte = objDBReader("kreditkarte").ToString
            Gaeste(MaxGastGeladen).bankverbindung = objDBReader("bankverbindung").ToString
            Gaeste(MaxGastGeladen).barrierefrei = CBool(objDBReader("barrierefrei"))
            Gaeste(MaxGastGeladen).vipstatus = CInt(objDBReader("vipstatus"))
            Gaeste(MaxGastGeladen).sonstiges_Memo = objDBReader("sonstiges_Memo").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub LadeGastDatenEinzeln(Kundennummer As String, index As Integer)

        ' Loads one guest by customer number into AktuellerGast(index). If no row matches, every
        ' field is set to an empty value and the birth date to a placeholder.
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "gast.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT * FROM gast WHERE kundennummer =?"
        objDbcommand.Parameters.AddWithValue("?", If(Kundennummer, ""))

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        ' The slot is reset before reading, so fields from a previous guest never survive into
        ' this one.
        AktuellerGast(index) = New Gast_struct
        Do While objDBReader.Read()
            AktuellerGast(index).Kundennummer = objDBReader("Kundennummer").ToString
            AktuellerGast(index).anrede = objDBReader("anrede").ToString
            AktuellerGast(index).titel = objDBReader("titel").ToString
            AktuellerGast(index).briefanrede = objDBReader("briefanrede").ToString
            AktuellerGast(index).vorname = objDBReader("vorname").ToString
            AktuellerGast(index).nachname = objDBReader("nachname").ToString
            AktuellerGast(index).firma = objDBReader("firma").ToString
            AktuellerGast(index).uid = objDBReader("uid").ToString
            AktuellerGast(index).adresse = objDBReader("adresse").ToString
            AktuellerGast(index).plz = objDBReader("plz").ToString
            AktuellerGast(index).ort = objDBReader("ort").ToString
            AktuellerGast(index).land = objDBReader("land").ToString
            AktuellerGast(index).herkunft = objDBReader("herkunft").ToString
            AktuellerGast(index).telefon = objDBReader("telefon").ToString
            AktuellerGast(index).email = objDBReader("email").ToString
            AktuellerGast(index).dokumentennummer = objDBReader("dokumentennummer").ToString
            AktuellerGast(index).vorteilskartennummer = objDBReader("vorteilskartennummer").ToString
            AktuellerGast(index).geburtsdatum = CDate(objDBReader("geburtsdatum"))
            AktuellerGast(index).beruf = objDBReader("beruf").ToString
            AktuellerGast(index).kreditkarte = objDBReader("kreditkarte").ToString
            AktuellerGast(index).bankverbindung = objDBReader("bankverbindung").ToString
            AktuellerGast(index).barrierefrei = CBool(objDBReader("barrierefrei"))
            AktuellerGast(index).vipstatus = CInt(objDBReader("vipstatus"))
            AktuellerGast(index).sonstiges_Memo = objDBReader("sonstiges_Memo").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        'Ungültige kundennummer = 0
        If AktuellerGast(index).Kundennummer = Nothing Then
            ' Kundennummer is Nothing only if no row was found. All fields are then set to empty
            ' values and a placeholder birth date.
            AktuellerGast(index).Kundennummer = ""
            AktuellerGast(index).anrede = ""
            AktuellerGast(index).titel = ""
            AktuellerGast(index).briefanrede = ""
            AktuellerGast(index).vorname = ""
            AktuellerGast(index).nachname = ""
            AktuellerGast(index).firma = ""
            AktuellerGast(index).uid = ""
            AktuellerGast(index).adresse = ""
            AktuellerGast(index).plz = ""
            AktuellerGast(index).ort = ""
            AktuellerGast(index).land = ""
            AktuellerGast(index).herkunft = ""
            AktuellerGast(index).telefon = ""
            AktuellerGast(index).email = ""
            AktuellerGast(index).dokumentennummer = ""
            AktuellerGast(index).vorteilskartennummer = ""
            AktuellerGast(index).geburtsdatum = Date.Parse("01.01.1800")
            AktuellerGast(index).beruf = ""
            AktuellerGast(index).kreditkarte = ""
            AktuellerGast(index).bankverbindung = ""
            AktuellerGast(index).barrierefrei = False
            AktuellerGast(index).vipstatus = 0
            AktuellerGast(index).sonstiges_Memo = ""
        End If

        Exit Sub

    End Sub

    Sub LadePLZDatenbank()

        ' Reads the whole postal code table from plz.dll in the program folder, opened as a Jet
        ' database like the data files, into Postleitzahl from slot 0. Postleitzahl is not resized
        ' here, so it must already hold at least as many slots as the table has rows.
        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "plz.dll") & ";Mode=Read ; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")

        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn

        objDBConn.Open()
        objDbcommand.CommandText = "SELECT * From plz"
        objDBReader = objDbcommand.ExecuteReader()
        Dim TempID As Integer
        TempID = 0
        Do While objDBReader.Read()
            Postleitzahl(TempID).PLZ = objDBReader("plz").ToString
            Postleitzahl(TempID).Ort = objDBReader("ort").ToString
            Postleitzahl(TempID).Land = objDBReader("land").ToString
            Postleitzahl(TempID).Bundesland = objDBReader("bundesland").ToString
            ' Short state codes from the table become full names; for example, St becomes
            ' Steiermark and W becomes Wien. Any other value, including a name already written
            ' out, is kept as it is.
            If Postleitzahl(TempID).Bundesland = "N" Then Postleitzahl(TempID).Bundesland = "Niederösterreich"
            If Postleitzahl(TempID).Bundesland = "O" Then Postleitzahl(TempID).Bundesland = "Oberösterreich"
            If Postleitzahl(TempID).Bundesland = "Sa" Then Postleitzahl(TempID).Bundesland = "Salzburg"
            If Postleitzahl(TempID).Bundesland = "T" Then Postleitzahl(TempID).Bundesland = "Tirol"
            If Postleitzahl(TempID).Bundesland = "V" Then Postleitzahl(TempID).Bundesland = "Vorarlberg"
            If Postleitzahl(TempID).Bundesland = "B" Then Postleitzahl(TempID).Bundesland = "Burgenland"
            If Postleitzahl(TempID).Bundesland = "St" Then Postleitzahl(TempID).Bundesland = "Steiermark"
            If Postleitzahl(TempID).Bundesland = "K" Then Postleitzahl(TempID).Bundesland = "Kärnten"
            If Postleitzahl(TempID).Bundesland = "W" Then Postleitzahl(TempID).Bundesland = "Wien"
            TempID = TempID + 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
    End Sub

    Sub LadeBeherbergung(LaufendeNummerBezeichnung As String)

        ' Loads the accommodation statistics rows into Beherbergung from slot 1, using the AT or
        ' DE numbering columns, and appends a final total row. MaxBeherbergunggeladen counts the
        ' total row too.
        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(System.AppDomain.CurrentDomain.BaseDirectory, "plz.dll") & ";Mode=Read ; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")

        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn

        objDBConn.Open()
        ReDim Beherbergung(MaxBeherbergung)
        ' Only AT or DE is appended to the ORDER BY column name, so no other text reaches the SQL.
        ' Any other argument runs the query without ORDER BY and still reads the DE columns below.
        If LaufendeNummerBezeichnung = "DE" Or LaufendeNummerBezeichnung = "AT" Then
            objDbcommand.CommandText = "SELECT * From Beherbergungsstatistik ORDER by LFDNR" & LaufendeNummerBezeichnung
        Else
            objDbcommand.CommandText = "SELECT * From Beherbergungsstatistik"
        End If
        ' Counter restarts at 0, and the first row goes into slot 1.
        objDBReader = objDbcommand.ExecuteReader()
        MaxBeherbergunggeladen = 0
        Do While objDBReader.Read()
            MaxBeherbergunggeladen = MaxBeherbergunggeladen + 1
            Beherbergung(MaxBeherbergunggeladen).Herkunftsland = objDBReader("herkunftsland").ToString
            Beherbergung(MaxBeherbergunggeladen).Kontinent = objDBReader("kontinent").ToString
            ' AT reads the LFDNRAT and LAECOAT columns and blanks the name of rows with country
            ' code 0; any other argument reads the DE columns.
            If LaufendeNummerBezeichnung = "AT" Then
                Beherbergung(MaxBeherbergunggeladen).Laufendenummer = CInt(objDBReader("LFDNRAT").ToString)
                Beherbergung(MaxBeherbergunggeladen).LaenderCode = CInt(objDBReader("LAECOAT").ToString)
                If Beherbergung(MaxBeherbergunggeladen).LaenderCode = 0 Then    'Zwischensummen ausblenden
                    Beherbergung(MaxBeherbergunggeladen).Herkunftsland = ""
                End If
            Else
                Beherbergung(MaxBeherbergunggeladen).Laufendenummer = CInt(objDBReader("LFDNRDE").ToString)
                Beherbergung(MaxBeherbergunggeladen).LaenderCode = CInt(objDBReader("LAECODE").ToString)
            End If
        Loop
        ' The total row is added after the data, with the label Insgesamt, running number 99, and
        ' country code 43 for AT or 99 otherwise. Beherbergung needs one slot more than the table
        ' has rows.
        MaxBeherbergunggeladen = MaxBeherbergunggeladen + 1
        Beherbergung(MaxBeherbergunggeladen).Herkunftsland = "Insgesamt"
        Beherbergung(MaxBeherbergunggeladen).Kontinent = ""
        Beherbergung(MaxBeherbergunggeladen).Laufendenummer = 99
        If LaufendeNummerBezeichnung = "AT" Then
            Beherbergung(MaxBeherbergunggeladen).LaenderCode = 43
        Else
            Beherbergung(MaxBeherbergunggeladen).LaenderCode = 99
        End If
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
    End Sub

    '------------------------------------------------------------------------------------------------------------------

    Sub LoescheKundeAusDatenbank(Kundennummer As String)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "gast.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        Dim sSQL As String
        sSQL = "DELETE FROM gast WHERE kundennummer=?"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(Kundennummer, ""))
        objDbcommand.ExecuteNonQuery()
        objDbcommand.Dispose()

        objDBConn.Close()
        objDBConn.Dispose()

        Exit Sub

    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------

    Function GetNextZahlBelegNummer() As Long

        ' Returns the receipt number of the newest payment row plus 1, or 1 for an empty table.
        ' CLng converts the stored Belegnummer, so a non-numeric value in the newest row throws. A
        ' stored 57 gives 58.
        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader
        Dim Ergebnis As Long = 0

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "Zahlungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        ' Newest means the highest autonumber ID, which is not necessarily the highest receipt
        ' number.
        objDbcommand.CommandText = "SELECT TOP 1 Belegnummer FROM Zahlungen ORDER BY ID DESC"

        objDBConn.Open()
        objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            ' With no rows, Ergebnis stays 0.
            Ergebnis = CLng(objDBReader("Belegnummer"))
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Return Ergebnis + 1

    End Function

    '-----------------------------------------------------------------------------------------------------------------------------

    Sub Aktualisiere_Rechnung_EFSTAD_ZusatzDaten(Rechnungsnummer As String, FiskalCode As String, FiscalLabel As String)

        ' Writes the fiscal code and label into an existing invoice. Rechnungsnummer is the
        ' invoice's autonumber ID, so it must be numeric text or CInt throws. If no row has that
        ' ID, nothing changes.
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()
        Dim sSQL As String = "Update rechnungen set Fiskalnummer_Memo=?, FiskalLabel_Memo=? WHERE ID=?;"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(FiskalCode, ""))
        objDbcommand.Parameters.AddWithValue("?", If(FiscalLabel, ""))
        objDbcommand.Parameters.AddWithValue("?", CInt(Rechnungsnummer))
        objDbcommand.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------

    Sub SpeichereRechnung()

        ' Rechnungsnummer_NODB is set once this routine has stored the header, so a non-empty
        ' value means Rechnung(1) was already saved. In that case the message is shown, the number
        ' is cleared and nothing is written.
        If Not Rechnung(1).Rechnungsnummer_NODB = "" Then
            MsgBox("Rechnung bereits abgeschlossen - wird nicht nochmals gespeichert - dieser Hinweis sollte eigentlich nie erscheinen.")
            Rechnung(1).Rechnungsnummer_NODB = ""
            Exit Sub
        End If


        'rechnungen
        Dim rechnungen_sql As String = "INSERT INTO rechnungen " _
         & "(Formular, Reservierungsnummer, Rechnungsdatum, Bearbeiter, Kundennummer_Rechnung, " _
         & "Kundennummer_Gast, AdressFeldGast_Memo, AdressFeldRechnung_Memo, UID_Rechnung, " _
         & "Telefon_Rechnung, Email_Rechnung, IndividuellerText, Nettobetrag, Bruttobetrag, " _
         & "NettoA, NettoB, NettoC, NettoD, NettoE, RezeptionSammelRechnung, Fiskalnummer_Memo, " _
         & "FiskalLabel_Memo, Kassenstation) " _
         & "values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);"
        ' @@Identity on the same connection returns the autonumber of the row that connection
        ' inserted last, which is the new invoice's ID.
        Dim LastIDCheck As String = "Select @@Identity"
        Dim RechnungsID As Long
        'rechnungspositionen 
        Dim connStr As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";"
        ' Using closes and disposes the connection and the command even if a statement throws.
        Using conn As New OleDbConnection(connStr)
            Using cmd As New OleDbCommand(rechnungen_sql, conn)
                ' 23 values in column order; amounts and RezeptionSammelRechnung go as
                ' culture-formatted text.
                FuegeParameterHinzu(cmd, Rechnung(1).Formular, Rechnung(1).Reservierungsnummer, Rechnung(1).Rechnungsdatum.ToString, Rechnung(1).Bearbeiter, Rechnung(1).Kundennummer_Rechnung, Rechnung(1).Kundennummer_Gast, Rechnung(1).AdressFeldGast_Memo, Rechnung(1).AdressFeldRechnung_Memo, Rechnung(1).UID_Rechnung, Rechnung(1).Telefon_Rechnung, Rechnung(1).Email_Rechnung, Rechnung(1).IndividuellerText, Rechnung(1).Nettobetrag.ToString, Rechnung(1).Bruttobetrag.ToString, Rechnung(1).NettoA.ToString, Rechnung(1).NettoB.ToString, Rechnung(1).NettoC.ToString, Rechnung(1).NettoD.ToString, Rechnung(1).NettoE.ToString, Rechnung(1).RezeptionSammelRechnung.ToString, Rechnung(1).Fiskalnummer_Memo, Rechnung(1).FiskalLabel_Memo, Rechnung(1).Kassenstation)
                conn.Open()
                cmd.ExecuteNonQuery()
                ' Removes the insert's parameters before the identity query, which takes none.
                cmd.Parameters.Clear()
                cmd.CommandText = LastIDCheck
                RechnungsID = CLng(cmd.ExecuteScalar())
                ' Stored as text. It becomes each line's Rechnungsnummer and marks the invoice as
                ' saved for the check at the top.
                Rechnung(1).Rechnungsnummer_NODB = RechnungsID.ToString
                'hier mit Schleife die einzelnen Positions INSERTS ausführen.
                For odc = 1 To MaxRechnungsPosAnzeige
                    ' Lines with an empty description are skipped; every other line is stored
                    ' under the new invoice ID.
                    If Not RechnungsPositionen(odc).Artikelbezeichnung = "" Then
                        cmd.CommandText = "INSERT INTO positionen (Rechnungsnummer, Menge, Preis, Steuer, ArtderPosition, Artikelbezeichnung) values (?,?,?,?,?,?);"
                        cmd.Parameters.Clear()
                        FuegeParameterHinzu(cmd, Rechnung(1).Rechnungsnummer_NODB, RechnungsPositionen(odc).Menge.ToString, RechnungsPositionen(odc).Preis.ToString, RechnungsPositionen(odc).Steuer.ToString, RechnungsPositionen(odc).ArtderPosition.ToString, RechnungsPositionen(odc).Artikelbezeichnung)
                        cmd.ExecuteNonQuery()
                    End If
                Next
            End Using
        End Using
    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------

    Sub LadeRechnungenZurBuchung(Reservierungsnummer As String)

        Dim sSQL As String
        ' Loads up to 99 invoices of one booking, oldest first, into RechnungenZurBuchung from
        ' slot 0. The array has slots 0 to 100, so the slots from the row count onward stay empty.
        ReDim RechnungenZurBuchung(100)
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP 99 * FROM Rechnungen WHERE Reservierungsnummer=? ORDER by Rechnungsdatum;"
        objDbcommand.Parameters.AddWithValue("?", If(Reservierungsnummer, ""))

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Dim z As Integer = 0

        Do While objDBReader.Read()
            ' The date is kept as text, converted by CStr in the current culture.
            RechnungenZurBuchung(z).Datum = CStr(CDate(objDBReader("rechnungsdatum")))
            RechnungenZurBuchung(z).Betrag = CDbl(objDBReader("bruttobetrag"))
            RechnungenZurBuchung(z).Rechnungsnummer = objDBReader("id").ToString
            RechnungenZurBuchung(z).Formular = objDBReader("formular").ToString
            z = z + 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub LadeRechnung(Rechnungsnummer As String, LadeAuchPositionen As Boolean)

        Dim sSQL As String
        ' Loads invoice header Rechnungsnummer into Rechnung(1) and, when asked, its lines into
        ' RechnungsPositionen from slot 1. ReDim 1 clears slots 0 and 1, so an unknown ID leaves
        ' Rechnung(1) empty, including Rechnungsnummer_NODB.
        ReDim Rechnung(1)
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn

        objDBConn.Open()
        objDbcommand.CommandText = "SELECT * FROM Rechnungen WHERE ID=?;"
        ' The invoice number is the autonumber ID; non-numeric text makes CInt throw.
        objDbcommand.Parameters.AddWithValue("?", CInt(Rechnungsnummer))
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            Rechnung(1).Rechnungsnummer_NODB = objDBReader("id").ToString
            Rechnung(1).Formular = objDBReader("Formular").ToString
            Rechnung(1).Reservierungsnummer = objDBReader("Reservierungsnummer").ToString
            Rechnung(1).Rechnungsdatum = CDate(objDBReader("Rechnungsdatum"))
            Rechnung(1).Bearbeiter = objDBReader("Bearbeiter").ToString
            Rechnung(1).Kundennummer_Rechnung = objDBReader("Kundennummer_Rechnung").ToString
            Rechnung(1).Kundennummer_Gast = objDBReader("Kundennummer_Gast").ToString
            Rechnung(1).AdressFeldGast_Memo = objDBReader("AdressFeldGast_Memo").ToString
            Rechnung(1).AdressFeldRechnung_Memo = objDBReader("AdressFeldRechnung_Memo").ToString
            Rechnung(1).UID_Rechnung = objDBReader("UID_Rechnung").ToString
            Rechnung(1).Telefon_Rechnung = objDBReader("Telefon_Rechnung").ToString
            Rechnung(1).Email_Rechnung = objDBReader("Email_Rechnung").ToString
            Rechnung(1).IndividuellerText = objDBReader("IndividuellerText").ToString
            Rechnung(1).Nettobetrag = CDbl(objDBReader("Nettobetrag"))
            Rechnung(1).Bruttobetrag = CDbl(objDBReader("Bruttobetrag"))
            Rechnung(1).NettoA = CDbl(objDBReader("NettoA"))
            Rechnung(1).NettoB = CDbl(objDBReader("NettoB"))
            Rechnung(1).NettoC = CDbl(objDBReader("NettoC"))
            Rechnung(1).NettoD = CDbl(objDBReader("NettoD"))
            Rechnung(1).NettoE = CDbl(objDBReader("NettoE"))
            Rechnung(1).RezeptionSammelRechnung = CInt(objDBReader("RezeptionSammelRechnung"))
            Rechnung(1).Fiskalnummer_Memo = objDBReader("Fiskalnummer_Memo").ToString
            Rechnung(1).FiskalLabel_Memo = objDBReader("FiskalLabel_Memo").ToString
            Rechnung(1).Kassenstation = objDBReader("Kassenstation").ToString
        Loop
        objDBReader.Close()
        objDbcommand.Dispose()
        objDBConn.Close()

        ' The line array and MaxPositionengeladen are reset even when lines are not requested.
        ' MaxPositionengeladen is the same counter that LadeBuchungsPositionen sets, so loading an
        ' invoice also changes the booking-line count.
        ReDim RechnungsPositionen(MaxRechnungsPosAnzeige)
        MaxPositionengeladen = 0
        If LadeAuchPositionen Then
            'DB check ist verfügbar
            objDbcommand.Connection = objDBConn
            ' TOP of MaxRechnungsPosAnzeige minus 1 keeps the last slot written at
            ' MaxRechnungsPosAnzeige - 1.
            objDbcommand.CommandText = "SELECT TOP " & (MaxRechnungsPosAnzeige - 1).ToString & " * FROM Positionen WHERE Rechnungsnummer=?;"
            objDbcommand.Parameters.Clear()
            objDbcommand.Parameters.AddWithValue("?", CInt(Rechnungsnummer))
            objDBConn.Open()
            objDBReader = objDbcommand.ExecuteReader()

            Do While objDBReader.Read()
                MaxPositionengeladen = MaxPositionengeladen + 1
                RechnungsPositionen(MaxPositionengeladen).Rechnungsnummer = CLng(objDBReader("Rechnungsnummer"))
                RechnungsPositionen(MaxPositionengeladen).Menge = CDbl(objDBReader("Menge"))
                RechnungsPositionen(MaxPositionengeladen).Preis = CDbl(objDBReader("Preis"))
                RechnungsPositionen(MaxPositionengeladen).Steuer = CDbl(objDBReader("Steuer"))
                RechnungsPositionen(MaxPositionengeladen).ArtderPosition = CInt(objDBReader("ArtderPosition"))
                RechnungsPositionen(MaxPositionengeladen).Artikelbezeichnung = objDBReader("Artikelbezeichnung").ToString
            Loop
            objDBReader.Close()
            objDbcommand.Dispose()
        End If
        objDBConn.Close()

        Exit Sub

    End Sub

    Sub ErmittleAlleFreienZimmer(CheckVon As DateTime, Checkbis As DateTime)

        ' Sets VerfuegbareZimmer(n) to True for every room n with at least one booking that
        ' overlaps the range and is not in status 7. Rooms left False have no such booking. The
        ' array is cleared first, from slot 0 to MaxZimmerAnzahl.
        ReDim VerfuegbareZimmer(MaxZimmerAnzahl)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        ' There are five overlap cases: a stay covering the range, one starting before it and
        ' ending inside, one starting inside and ending after, one starting on the check start and
        ' ending by the check end, and one starting after the check start and ending by the check
        ' end. For a check from day 10 to day 12, a stay from day 10 to day 11 matches through the
        ' fourth case.
        objDbcommand.CommandText = "SELECT * FROM reservierungen WHERE ((von <= #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis >= #" & Checkbis.ToString("yyyy-MM-dd") & "#) OR (von < #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis < #" & Checkbis.ToString("yyyy-MM-dd") & "# AND bis > #" & CheckVon.ToString("yyyy-MM-dd") & "#) OR (von > #" & CheckVon.ToString("yyyy-MM-dd") & "# AND von < #" & Checkbis.ToString("yyyy-MM-dd") & "# AND bis > #" & Checkbis.ToString("yyyy-MM-dd") & "#) OR (von = #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis <= #" & Checkbis.ToString("yyyy-MM-dd") & "#) OR (von > #" & CheckVon.ToString("yyyy-MM-dd") & "# AND bis <= #" & Checkbis.ToString("yyyy-MM-dd") & "#)) AND status<>7"
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            ' Room numbers index the array directly, so every stored room number must lie within 0
            ' to MaxZimmerAnzahl.
            VerfuegbareZimmer(CInt(objDBReader("zimmernummer"))) = True
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------

    Sub ErmittleAlleOffenenGruppenBuchungen()

        ' Collects each distinct group number into ListeAllerOffenenGruppenbuchungen from slot 1,
        ' with MaxGruppenBuchungenGefunden as the count. Only bookings that have a group number
        ' and are not in status 5 are read. Rows with group numbers 9, 9 and 12 give the list 9,
        ' 12 and a count of 2.
        ReDim ListeAllerOffenenGruppenbuchungen(1000)
        MaxGruppenBuchungenGefunden = 0

        Dim aktuellegruppenreservierungsnummer As String
        Dim checkistgefunden As Boolean

        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        ' TOP 999 keeps the count within the 1000 usable slots.
        objDbcommand.CommandText = "SELECT TOP 999 Gruppenreservierungsnummer FROM reservierungen WHERE Gruppenreservierungsnummer<>'' AND status<>5"
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            aktuellegruppenreservierungsnummer = objDBReader("Gruppenreservierungsnummer").ToString
            ' A linear search of the entries found so far skips duplicates. The first row has
            ' nothing to compare against, so it is added directly.
            If MaxGruppenBuchungenGefunden > 0 Then
                checkistgefunden = False
                For icount = 1 To MaxGruppenBuchungenGefunden
                    If ListeAllerOffenenGruppenbuchungen(icount) = aktuellegruppenreservierungsnummer Then
                        checkistgefunden = True
                        Exit For
                    End If
                Next
                If checkistgefunden = False Then
                    MaxGruppenBuchungenGefunden = MaxGruppenBuchungenGefunden + 1
                    ListeAllerOffenenGruppenbuchungen(MaxGruppenBuchungenGefunden) = aktuellegruppenreservierungsnummer
                End If
            Else
                MaxGruppenBuchungenGefunden = MaxGruppenBuchungenGefunden + 1
                ListeAllerOffenenGruppenbuchungen(MaxGruppenBuchungenGefunden) = aktuellegruppenreservierungsnummer
            End If
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

    End Sub

    Sub ErmittleNochNichtAbgerechneteBuchungen(Gruppennummer As String)

        ' Loads bookings for a combined invoice into SammelRechnungsBuchungsListe from slot 1.
        ' Without a group number it loads all bookings in status 3 or 4; with one, every booking
        ' in that group whatever its status. TOP 999 keeps the count within the 1000 usable slots.
        ReDim SammelRechnungsBuchungsListe(1000)
        MaxBuchungenFuerSammelRechnungenGeladen = 0

        Dim sSQL As String

        If Gruppennummer = "" Then
            sSQL = "SELECT TOP 999 * FROM reservierungen WHERE (status=3 OR status=4)"
        Else
            sSQL = "SELECT TOP 999 * FROM reservierungen WHERE Gruppenreservierungsnummer=?"
        End If
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = sSQL
        If Not Gruppennummer = "" Then objDbcommand.Parameters.AddWithValue("?", Gruppennummer)

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            MaxBuchungenFuerSammelRechnungenGeladen = MaxBuchungenFuerSammelRechnungenGeladen + 1
            SammelRechnungsBuchungsListe(MaxBuchungenFuerSammelRechnungenGeladen).Zimmernummer = CInt(objDBReader("zimmernummer"))
            SammelRechnungsBuchungsListe(MaxBuchungenFuerSammelRechnungenGeladen).Reservierungsnummer = objDBReader("Reservierungsnummer").ToString
            SammelRechnungsBuchungsListe(MaxBuchungenFuerSammelRechnungenGeladen).von = CDate(objDBReader("von"))
            SammelRechnungsBuchungsListe(MaxBuchungenFuerSammelRechnungenGeladen).bis = CDate(objDBReader("bis"))
            SammelRechnungsBuchungsListe(MaxBuchungenFuerSammelRechnungenGeladen).status = CInt(objDBReader("status"))
            SammelRechnungsBuchungsListe(MaxBuchungenFuerSammelRechnungenGeladen).Buttonbezeichnung = objDBReader("Buttonbezeichnung").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub LadeRechnungenEinesKunden(Kundennummer As String)

        Dim sSQL As String
        ' Loads up to 99 invoices where the customer is either the invoice recipient or the guest,
        ' oldest first, into RechnungenEinesKunden from slot 0. The same number is bound to both
        ' placeholders.
        ReDim RechnungenEinesKunden(2000)
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP 99 * FROM Rechnungen WHERE (Kundennummer_Rechnung=? OR Kundennummer_gast=?) ORDER by Rechnungsdatum;"
        objDbcommand.Parameters.AddWithValue("?", If(Kundennummer, ""))
        objDbcommand.Parameters.AddWithValue("?", If(Kundennummer, ""))
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Dim z As Integer = 0

        Do While objDBReader.Read()
            RechnungenEinesKunden(z).Rechnungsdatum = CDate(objDBReader("rechnungsdatum"))
            RechnungenEinesKunden(z).Bruttobetrag = CDbl(objDBReader("bruttobetrag"))
            RechnungenEinesKunden(z).Reservierungsnummer = objDBReader("Reservierungsnummer").ToString
            RechnungenEinesKunden(z).AdressFeldGast_Memo = objDBReader("AdressFeldGast_Memo").ToString
            RechnungenEinesKunden(z).AdressFeldRechnung_Memo = objDBReader("AdressFeldRechnung_Memo").ToString
            RechnungenEinesKunden(z).Rechnungsnummer_NODB = objDBReader("id").ToString
            z = z + 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub AktualisiereZahlung(Belegnummer As String, bezahltam As String)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "zahlungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        Dim sSQL As String
        ' Sets the paid date on every payment row with this receipt number; a payment of type Auf
        ' Rechnung then drops out of the open-items list of LadeZahlungen. The date arrives as
        ' text and is stored as given.
        sSQL = "UPDATE zahlungen SET bezahltam=? WHERE belegnummer=?;"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(bezahltam, ""))
        objDbcommand.Parameters.AddWithValue("?", If(Belegnummer, ""))
        objDbcommand.ExecuteNonQuery()
        objDbcommand.Dispose()
        objDBConn.Close()

        Exit Sub

    End Sub

    '-------------------------------------------------------------

    Sub LadeRechnungen(von As DateTime, bis As DateTime, suchstring As String)

        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        ' Fills the same RechnungenEinesKunden array that LadeRechnungenEinesKunden uses, so each
        ' call replaces the other's results. Rows go from slot 0 while MaxRechnungenGeladen counts
        ' them, so the last filled slot is MaxRechnungenGeladen - 1.
        ReDim RechnungenEinesKunden(MaxRechnungenInListe)

        MaxRechnungenGeladen = 0

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")

        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        If Not suchstring = "" Then
            ' The date range covers whole days through the 00:00:00 and 23:59:59 literals. The
            ' search term, wrapped in %, is bound three times and matched in both address fields
            ' and in the booking number.
            objDbcommand.CommandText = "SELECT TOP " & MaxRechnungenInListe.ToString & " * FROM Rechnungen WHERE (Rechnungsdatum BETWEEN #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) AND (AdressFeldRechnung_Memo LIKE ? or AdressFeldGast_Memo LIKE ? or Reservierungsnummer LIKE ?) ORDER by Rechnungsdatum;"
            For iParameter = 1 To 3
                objDbcommand.Parameters.AddWithValue("?", "%" & suchstring & "%")
            Next
        Else
            objDbcommand.CommandText = "SELECT TOP " & MaxRechnungenInListe.ToString & " * FROM Rechnungen WHERE (Rechnungsdatum BETWEEN #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) ORDER by Rechnungsdatum;"
        End If
        objDBConn.Open()
        Dim Index As Integer = 0
        objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            MaxRechnungenGeladen = MaxRechnungenGeladen + 1
            RechnungenEinesKunden(Index).Rechnungsdatum = CDate(objDBReader("rechnungsdatum"))
            RechnungenEinesKunden(Index).Bruttobetrag = CDbl(objDBReader("bruttobetrag"))
            RechnungenEinesKunden(Index).Reservierungsnummer = objDBReader("Reservierungsnummer").ToString
            RechnungenEinesKunden(Index).AdressFeldGast_Memo = objDBReader("AdressFeldGast_Memo").ToString
            RechnungenEinesKunden(Index).AdressFeldRechnung_Memo = objDBReader("AdressFeldRechnung_Memo").ToString
            RechnungenEinesKunden(Index).Rechnungsnummer_NODB = objDBReader("id").ToString
            RechnungenEinesKunden(Index).Bearbeiter = objDBReader("bearbeiter").ToString
            RechnungenEinesKunden(Index).Nettobetrag = CDbl(objDBReader("nettobetrag"))
            RechnungenEinesKunden(Index).Bruttobetrag = CDbl(objDBReader("Bruttobetrag"))
            RechnungenEinesKunden(Index).NettoA = CDbl(objDBReader("NettoA"))
            RechnungenEinesKunden(Index).NettoB = CDbl(objDBReader("NettoB"))
            RechnungenEinesKunden(Index).NettoC = CDbl(objDBReader("NettoC"))
            RechnungenEinesKunden(Index).NettoD = CDbl(objDBReader("NettoD"))
            RechnungenEinesKunden(Index).NettoE = CDbl(objDBReader("NettoE"))
            Index = Index + 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
        Exit Sub

    End Sub
    Sub BuchungsPositionenHinzufuegen(index As Integer)

        ' Adds restaurant item Restaurantpositionen(index) as one unbilled line to its booking,
        ' without loading or renumbering the other lines.
        Dim sSQL As String

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "buchungspositionen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        Dim objDbcommand As OleDbCommand
        Dim strzusatz As String
        ' With HS3Zusatzoptionen set, the description also carries the restaurant invoice number
        ' and the original date in parentheses after the item name, separated by a bar.
        If My.Settings.HS3Zusatzoptionen Then
            strzusatz = SZENTF(Restaurantpositionen(index).Artikelbezeichnung & " (" & Restaurantpositionen(index).Rechnungsnummer & " | " & Restaurantpositionen(index).OriginalRechnungsdatum & ")")
        Else
            strzusatz = SZENTF(Restaurantpositionen(index).Artikelbezeichnung)
        End If
        ' Type 4, position 0, arrangement IDs 0 and an empty invoice number.
        ' LadeBuchungsPositionen later flags the line as unbilled and renumbers it into its slot.
        sSQL = "INSERT INTO buchungspositionen (reservierungsnummer, ArtDerPosition, PositionsNummer, ArrangementID, ArrangementSubID, Artikelbezeichnung, Menge, Preis, Steuersatz, Rechnungsnummer) values (?, 4, 0, 0, 0, ?, ?, ?, ?, '');"
        objDbcommand = New OleDbCommand(sSQL, objDBConn)
        FuegeParameterHinzu(objDbcommand, Restaurantpositionen(index).Reservierungsnummer, strzusatz, Restaurantpositionen(index).Menge.ToString, Restaurantpositionen(index).Preis.ToString, Restaurantpositionen(index).Steuersatz.ToString)
        objDbcommand.ExecuteNonQuery()
        objDbcommand.Dispose()

        objDBConn.Close()

        Exit Sub

    End Sub

    Sub RestaurantArtikelHinzufuegen(index As Integer)

        ' Adds the restaurant item to restaurant.sh2, with the current time as text for its entry
        ' date.
        Dim sSQL As String

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "restaurant.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        Dim objDbcommand As OleDbCommand
        Dim strzusatz As String
        strzusatz = SZENTF(Restaurantpositionen(index).Artikelbezeichnung & " (" & Restaurantpositionen(index).Rechnungsnummer & " | " & Restaurantpositionen(index).OriginalRechnungsdatum & ")")
        sSQL = "INSERT INTO restaurant (EintragsDatum, Reservierungsnummer, Rechnungsnummer, OriginalRechnungsdatum, Artikelbezeichnung, Menge, Preis, Steuersatz) values (?,?,?,?,?,?,?,?);"
        objDbcommand = New OleDbCommand(sSQL, objDBConn)
        ' Values follow the column order; quantity, price and tax rate go as culture-formatted
        ' text.
        FuegeParameterHinzu(objDbcommand, Now.ToString, Restaurantpositionen(index).Reservierungsnummer, Restaurantpositionen(index).Rechnungsnummer, Restaurantpositionen(index).OriginalRechnungsdatum, Restaurantpositionen(index).Artikelbezeichnung, Restaurantpositionen(index).Menge.ToString, Restaurantpositionen(index).Preis.ToString, Restaurantpositionen(index).Steuersatz.ToString)
        objDbcommand.ExecuteNonQuery()
        objDbcommand.Dispose()

        objDBConn.Close()

        Exit Sub

    End Sub

    Function CompactDatabase(CurrentDatabasePath As String, DBPasswort As String) As Long
        ' Compact the database at the specified path by copying it to
        ' a temporary file in the same directory and then overwriting
        ' the original file with the compacted database. Return the new
        ' size or 0 if something goes wrong.

        Dim strTempDb As String = CurrentDatabasePath & ".tmp"

        ' JRO writes the compacted copy to this path, so any leftover file there is removed first.
        If File.Exists(strTempDb) = True Then File.Delete(strTempDb)

        Try
            'define objects
            Dim JetEngle As JRO.JetEngine
            Dim strStarter As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & CurrentDatabasePath & "; Jet OLEDB:Database Password=" & DBPasswort & ";"
            Dim strnewDB As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strTempDb & "; Jet OLEDB:Database Password=" & DBPasswort & ";"

            JetEngle = New JRO.JetEngine
            ' Compacts into the temp file with the same password. Jet needs the source file free
            ' of other users while it compacts.
            JetEngle.CompactDatabase(strStarter, strnewDB)

            ' The original is deleted and replaced by a copy of the compacted file. The temp file
            ' is removed only once the original path exists again.
            File.Delete(CurrentDatabasePath)
            File.Copy(strTempDb, CurrentDatabasePath)
            'kill the Compacted db.
            If File.Exists(CurrentDatabasePath) Then File.Delete(strTempDb)

            ' Returns the new file size in bytes. Any exception along the way returns 0, so
            ' callers cannot tell which step failed.
            Return My.Computer.FileSystem.GetFileInfo(CurrentDatabasePath).Length
        Catch ex As Exception
            Return 0
        End Try

    End Function

    Sub LadeKalenderdaten(jahr As Integer)

        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        ' Slots 0 to 370. Days 1 to 366 first get their day number, the year and empty text, so
        ' every day of a leap year has an entry even without a row.
        ReDim Kalender(370)

        Dim iTag = 0
        For iTag = 1 To 366
            Kalender(iTag).Tag = iTag
            Kalender(iTag).Jahr = jahr
            Kalender(iTag).Inhalt_Memo = ""
        Next

        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "kalender.sh2") & ";Mode=Read ; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDBConn.Open()
        ' The year is an integer concatenated into the query.
        objDbcommand.CommandText = "SELECT * From kalender WHERE Jahr=" & jahr.ToString & " ORDER by tag"
        objDBReader = objDbcommand.ExecuteReader()

        Do While objDBReader.Read()
            ' tag is the day of year written by SpeichereKalender, and it indexes the array
            ' directly.
            iTag = objDBReader("tag")
            Kalender(iTag).Inhalt_Memo = objDBReader("Inhalt_Memo").ToString
            Kalender(iTag).Jahr = CInt(objDBReader("jahr").ToString)
            Kalender(iTag).Tag = CInt(objDBReader("tag"))
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
        Exit Sub
    End Sub

    Sub SpeichereKalender(datum As DateTime, inhalt As String)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "kalender.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        'check ob postion existiert - wenn ja dann löschen - wenn nein dann nur einfügen
        Dim PresTemp As Long
        Dim sSQL As String
        Dim objDbcommand As OleDbCommand
        ' Entries are keyed by day of year and year, so the first day of the second month is day
        ' 32. An existing entry for that key is deleted and the new text inserted, even when the
        ' text is empty.
        Dim iTag As Integer = datum.DayOfYear
        Dim iJahr As Integer = Year(datum)

        sSQL = "SELECT COUNT(tag) FROM kalender WHERE Tag=" & iTag.ToString & " AND jahr=" & iJahr.ToString
        objDbcommand = New OleDbCommand(sSQL, objDBConn)
        PresTemp = CLng(objDbcommand.ExecuteScalar)
        objDbcommand.Dispose()
        If Not PresTemp = 0 Then
            sSQL = "DELETE FROM kalender WHERE Tag=" & iTag.ToString & " AND jahr=" & iJahr.ToString
            objDbcommand = New OleDbCommand(sSQL, objDBConn)
            objDbcommand.ExecuteNonQuery()
            objDbcommand.Dispose()
        End If
        ' The text goes inside quotes in the statement after passing through SZENTF, while year
        ' and day are integers.
        sSQL = "INSERT INTO kalender (inhalt_Memo, jahr, tag) values ('" & SZENTF(inhalt) & "'," & iJahr.ToString & "," & iTag.ToString & ");"
        objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        objDbcommand.Dispose()

        EtwasFuerAppWurdeGeaendert = True
        Exit Sub

    End Sub


    Sub Pruefe5CentRappenRundung()

        ' Works on BuchungsPositionen. Unbilled rounding lines are cleared and the remaining lines
        ' summed as price times quantity. If Round05Commercial changes that sum, a new rounding
        ' line with the difference goes into the first empty slot. SpeichereBuchungsPositionen
        ' calls this before every save.
        Dim Nettopositionen As Double = 0
        For odc = 1 To MaxBuchungsPositionen
            ' Type 6 is the rounding line, as the code below sets it. An unbilled one is cleared
            ' so it is not summed and can be rebuilt from the current total; billed ones have an
            ' invoice number and stay in the sum. A cleared slot has an empty description and is
            ' not saved.
            If BuchungsPositionen(odc).ArtDerPosition = 6 And BuchungsPositionen(odc).Rechnungsnummer = "" Then
                'position löschen - sonst falsche rundung
                BuchungsPositionen(odc).Artikelbezeichnung = ""
                BuchungsPositionen(odc).Preis = 0
                BuchungsPositionen(odc).Steuersatz = 0
                BuchungsPositionen(odc).Menge = 0
            Else
                Nettopositionen = Nettopositionen + BuchungsPositionen(odc).Preis * BuchungsPositionen(odc).Menge
            End If
        Next

        'Neu seit 1.3.2019: Brutto - Rundung
        Dim Bruttobetrag As Double
        Dim Rundungsbetrag As Double
        ' Only with the company's FuenfRappenRundung flag set. Without it, unbilled rounding lines
        ' are still cleared and none is added.
        If Firmendaten(1).FuenfRappenRundung Then

            Bruttobetrag = Round05Commercial(Nettopositionen)
            ' If Round05Commercial returns 12.40 for a sum of 12.42, the new line has price -0.02
            ' and quantity 1, bringing the lines' total to 12.40.
            Rundungsbetrag = Bruttobetrag - Nettopositionen

            If Not Bruttobetrag = Nettopositionen Then
                For odc = 1 To MaxBuchungsPositionen
                    ' The first slot with an empty description receives the line. It is named for
                    ' Rappen when Einsatzland is Schweiz and for Cents otherwise, and taxed at the
                    ' lodging rate. PositionsNummer MaxBuchungsPositionen sorts it last on the
                    ' next load. If no slot is empty, no line is added.
                    If BuchungsPositionen(odc).Artikelbezeichnung = "" Then
                        If Firmendaten(1).Einsatzland = "Schweiz" Then
                            BuchungsPositionen(odc).Artikelbezeichnung = "Rundung auf 5 Rappen"
                        Else
                            BuchungsPositionen(odc).Artikelbezeichnung = "Rundung auf 5 Cents"
                        End If
                        BuchungsPositionen(odc).Preis = Rundungsbetrag
                        BuchungsPositionen(odc).Steuersatz = Firmendaten(1).SteuersatzFuerLogis
                        BuchungsPositionen(odc).Menge = 1
                        BuchungsPositionen(odc).ArtDerPosition = 6
                        BuchungsPositionen(odc).PositionsNummer = MaxBuchungsPositionen
                        MaxPositionengeladen = MaxPositionengeladen + 1
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    Sub Pruefe5CentRappenRundungInRechnungsPos()

        ' Same steps for RechnungsPositionen up to MaxRechnungsPosAnzeige, where an unbilled line
        ' has Rechnungsnummer 0. The added line gets no position number, and no loaded-line count
        ' is changed.
        Dim Nettopositionen As Double = 0
        For odc = 1 To MaxRechnungsPosAnzeige
            If RechnungsPositionen(odc).ArtderPosition = 6 And RechnungsPositionen(odc).Rechnungsnummer = 0 Then
                'position löschen - sonst falsche rundung
                RechnungsPositionen(odc).Artikelbezeichnung = ""
                RechnungsPositionen(odc).Preis = 0
                RechnungsPositionen(odc).Steuer = 0
                RechnungsPositionen(odc).Menge = 0
            Else
                Nettopositionen = Nettopositionen + RechnungsPositionen(odc).Preis * RechnungsPositionen(odc).Menge
            End If
        Next

        'Neu seit 1.3.2019: Brutto - Rundung
        Dim Bruttobetrag As Double
        Dim Rundungsbetrag As Double
        If Firmendaten(1).FuenfRappenRundung Then

            Bruttobetrag = Round05Commercial(Nettopositionen)
            Rundungsbetrag = Bruttobetrag - Nettopositionen

            If Not Bruttobetrag = Nettopositionen Then
                For odc = 1 To MaxRechnungsPosAnzeige
                    If RechnungsPositionen(odc).Artikelbezeichnung = "" Then
                        If Firmendaten(1).Einsatzland = "Schweiz" Then
                            RechnungsPositionen(odc).Artikelbezeichnung = "Rundung auf 5 Rappen"
                        Else
                            RechnungsPositionen(odc).Artikelbezeichnung = "Rundung auf 5 Cents"
                        End If
                        RechnungsPositionen(odc).Preis = Rundungsbetrag
                        RechnungsPositionen(odc).Steuer = Firmendaten(1).SteuersatzFuerLogis
                        RechnungsPositionen(odc).Menge = 1
                        RechnungsPositionen(odc).ArtderPosition = 6
                        Exit For
                    End If
                Next
            End If
        End If

    End Sub

    Sub LadeArtikelPositionenAusRechnungen(MinimaleRechnungsnummer As Long, MaximaleRechnungsnummer As Long)

        ' Loads invoice lines whose invoice number lies in the inclusive range into
        ' ArtikelPositionenAusRechnungen from slot 1. The query uses greater than min - 1 and less
        ' than max + 1, so 10 to 12 becomes > 9 and < 13.
        ReDim ArtikelPositionenAusRechnungen(MaxArtikelPositionenFuerBericht)
        MaxRechnungsBerichtsPositionenGeladen = 0
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP " & (MaxArtikelPositionenFuerBericht - 1).ToString & " * FROM Positionen WHERE Rechnungsnummer >" & (MinimaleRechnungsnummer - 1).ToString & " AND Rechnungsnummer < " & (MaximaleRechnungsnummer + 1).ToString & ";"

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            MaxRechnungsBerichtsPositionenGeladen = MaxRechnungsBerichtsPositionenGeladen + 1
            ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Rechnungsnummer = CLng(objDBReader("Rechnungsnummer"))
            ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Menge = CDbl(objDBReader("Menge"))
            ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Preis = CDbl(objDBReader("Preis"))
            ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Steuer = CDbl(objDBReader("Steuer"))
            ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).ArtderPosition = CInt(objDBReader("ArtderPosition"))
            ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Artikelbezeichnung = objDBReader("Artikelbezeichnung").ToString
            Dim TempPos As Integer
            ' Descriptions are cut at the first line break, so a multi-line description keeps only
            ' its first line.
            TempPos = InStr(ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Artikelbezeichnung, vbNewLine)
            If TempPos > 0 Then ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Artikelbezeichnung = Left(ArtikelPositionenAusRechnungen(MaxRechnungsBerichtsPositionenGeladen).Artikelbezeichnung, TempPos - 1)
        Loop
        objDBReader.Close()
        objDbcommand.Dispose()
        objDBConn.Close()

    End Sub

    Sub LadeZahlungenMehrere(von As DateTime, bis As DateTime)

        ' Groups payments in the date range by payment type into three parallel arrays that hold
        ' type name, sum and count at the same index. Payments Bar 50, Karte 30 and Bar 20 give
        ' Bar 70 with a count of 2 and Karte 30 with a count of 1.
        ReDim ZahlungseingaengeZahlart(MaxZahlungseingaenge)
        ReDim ZahlungseingaengeSumme(MaxZahlungseingaenge)
        ReDim ZahlungseingaengeMenge(MaxZahlungseingaenge)
        Dim aktzahlart As String
        Dim aktbetrag As Double
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "Zahlungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP " & MaxZahlungseingaenge.ToString & " * FROM Zahlungen WHERE (datum BETWEEN #" & von.ToString("yyyy-MM-dd") & " 0000:00# And #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) ORDER BY datum DESC"
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Dim TempIndex As Integer = 1
        Dim IstSchonEingetragen As Boolean
        Do While objDBReader.Read()
            IstSchonEingetragen = False
            aktzahlart = objDBReader("Zahlart").ToString
            aktbetrag = CDbl(objDBReader("Betrag"))
            ' The first row goes into slot 1 directly. Each later row adds to the slot whose name
            ' matches, or else takes the first slot with an empty name.
            If TempIndex = 1 Then
                ZahlungseingaengeSumme(TempIndex) = aktbetrag
                ZahlungseingaengeZahlart(TempIndex) = aktzahlart
                ZahlungseingaengeMenge(TempIndex) = 1
            Else
                For icount = 1 To MaxZahlungseingaenge
                    If ZahlungseingaengeZahlart(icount) = aktzahlart Then 'wenn die zahlart bereits vorkam
                        ZahlungseingaengeSumme(icount) += aktbetrag 'dann addiere betrag zur summe dazu
                        ZahlungseingaengeMenge(icount) += 1
                        IstSchonEingetragen = True
                        Exit For
                    End If
                Next
                If Not IstSchonEingetragen Then
                    'zahlart hinzufügen
                    For icount = 1 To MaxZahlungseingaenge
                        If ZahlungseingaengeZahlart(icount) = "" Then
                            ZahlungseingaengeZahlart(icount) = aktzahlart
                            ZahlungseingaengeSumme(icount) = aktbetrag
                            ZahlungseingaengeMenge(icount) = 1
                            Exit For
                        End If
                    Next
                End If
            End If
            TempIndex += 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub LadeZBerichte()

        ' Loads stored Z reports, oldest report date first, into ZBerichte from slot 1.
        ' LetzteZBerichtsNummer is raised to the highest ID seen but is never lowered or reset
        ' here, so it keeps any larger value it already had.
        ReDim ZBerichte(MaxZBerichte)
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP " & (MaxZBerichte - 1).ToString & " * FROM zberichte ORDER BY BerichtsDatum;"

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Dim indexcount As Integer = 1
        Do While objDBReader.Read()
            ZBerichte(indexcount).ZNummer_NODB = CLng(objDBReader("id"))
            ZBerichte(indexcount).BerichtsDatum = CDate(objDBReader("BerichtsDatum"))
            ZBerichte(indexcount).vonDatum = CDate(objDBReader("vonDatum"))
            ZBerichte(indexcount).bisDatum = CDate(objDBReader("bisDatum"))
            ZBerichte(indexcount).vonBeleg = CLng(objDBReader("vonbeleg"))
            ZBerichte(indexcount).bisBeleg = CLng(objDBReader("bisbeleg"))
            ZBerichte(indexcount).Benutzer = objDBReader("Benutzer").ToString
            ZBerichte(indexcount).Summe = CDbl(objDBReader("Summe"))
            ZBerichte(indexcount).Fiscal_SN = objDBReader("Fiscal_SN").ToString
            ZBerichte(indexcount).FiscalCode_Memo = objDBReader("FiscalCode_Memo").ToString
            ZBerichte(indexcount).Fiscal_Z = objDBReader("Fiscal_Z").ToString
            If LetzteZBerichtsNummer < ZBerichte(indexcount).ZNummer_NODB Then LetzteZBerichtsNummer = CInt(ZBerichte(indexcount).ZNummer_NODB)
            indexcount = indexcount + 1
        Loop

        objDBReader.Close()
        objDbcommand.Dispose()
        objDBConn.Close()

    End Sub


    Function ErmittleLetzteZahlbelegsNummer() As Long

        ' Returns the highest payment ID, or 0 for an empty table. It reads the autonumber, while
        ' GetNextZahlBelegNummer reads the Belegnummer column.
        Dim TempLetzteZahlbelegsnummer As Long
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "zahlungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP 1 ID FROM zahlungen ORDER BY ID DESC"

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            TempLetzteZahlbelegsnummer = CLng(objDBReader("id"))
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Return TempLetzteZahlbelegsnummer

    End Function

    Sub LadeZahlBelegeNachBelegsnummern(vonbeleg As Long, bisbeleg As Long)

        ' Same grouping by payment type as LadeZahlungenMehrere, but it selects payments by
        ' autonumber ID in the inclusive range: 100 to 150 becomes id > 99 and id < 151.
        ReDim ZahlungseingaengeZahlart(MaxZahlungseingaenge)
        ReDim ZahlungseingaengeSumme(MaxZahlungseingaenge)
        ReDim ZahlungseingaengeMenge(MaxZahlungseingaenge)
        Dim aktzahlart As String
        Dim aktbetrag As Double
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "Zahlungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP " & MaxZahlungseingaenge.ToString & " * FROM Zahlungen WHERE (id > " & (vonbeleg - 1).ToString & " and id < " & (bisbeleg + 1).ToString & ") ORDER by Datum DESC;"
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Dim TempIndex As Integer = 1
        Dim IstSchonEingetragen As Boolean
        Do While objDBReader.Read()
            aktzahlart = objDBReader("Zahlart").ToString
            aktbetrag = CDbl(objDBReader("Betrag"))
            If TempIndex = 1 Then
                ZahlungseingaengeSumme(TempIndex) = aktbetrag
                ZahlungseingaengeZahlart(TempIndex) = aktzahlart
                ZahlungseingaengeMenge(TempIndex) = 1
            Else
                ' Reset for each row, so a match found for one row never carries over to the next.
                IstSchonEingetragen = False
                For icount = 1 To MaxZahlungseingaenge
                    If ZahlungseingaengeZahlart(icount) = aktzahlart Then 'wenn die zahlart bereits vorkam
                        ZahlungseingaengeSumme(icount) += aktbetrag 'dann addiere betrag zur summe dazu
                        ZahlungseingaengeMenge(icount) += 1
                        IstSchonEingetragen = True
                        Exit For
                    End If
                Next
                If Not IstSchonEingetragen Then
                    'zahlart hinzufügen
                    For icount = 1 To MaxZahlungseingaenge
                        If ZahlungseingaengeZahlart(icount) = "" Then
                            ZahlungseingaengeZahlart(icount) = aktzahlart
                            ZahlungseingaengeSumme(icount) = aktbetrag
                            ZahlungseingaengeMenge(icount) = 1
                            Exit For
                        End If
                    Next
                End If
            End If
            TempIndex += 1
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
    End Sub

    Sub SpeichereZBericht()

        ' Stores the report staged in ZBerichte(0); LadeZBerichte fills from slot 1, so slot 0 is
        ' free for staging. vonBeleg and bisBeleg are integers in the text. The other values go
        ' through the placeholders as text, with the fiscal code passed through SZENTF.
        Dim sSQL As String
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "rechnungen.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDBConn.Open()

        sSQL = "INSERT INTO zberichte (BerichtsDatum, vonDatum, bisDatum, vonBeleg, bisBeleg, Benutzer, Summe, Fiscal_SN, FiscalCode_Memo, Fiscal_Z) values (?,?,?," & ZBerichte(0).vonBeleg.ToString & "," & ZBerichte(0).bisBeleg.ToString & ",?,?,?,?,?);"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        FuegeParameterHinzu(objDbcommand, ZBerichte(0).BerichtsDatum.ToString, ZBerichte(0).vonDatum.ToString, ZBerichte(0).bisDatum.ToString, ZBerichte(0).Benutzer.ToString, ZBerichte(0).Summe.ToString, ZBerichte(0).Fiscal_SN.ToString, SZENTF(ZBerichte(0).FiscalCode_Memo.ToString), ZBerichte(0).Fiscal_Z.ToString)
        objDbcommand.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        objDbcommand.Dispose()

        EtwasFuerAppWurdeGeaendert = True
        Exit Sub

    End Sub

    Sub LadeBuchungenMitSQLString(sql As String, ParamArray Werte() As Object)
        ' Runs a caller-supplied query on the bookings file and loads the rows into Reservierungen
        ' from slot 1, as LadeBuchungen does. The query must return every column read below. An
        ' empty query shows a message and leaves the array and the count as they were.
        If sql = "" Then
            MsgBox("Keine Abfrage definiert")
            Exit Sub
        End If

        ReDim Reservierungen(MaxReservierungen)
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = sql
        ' Each value in Werte is bound in order to the next "?". With no values, the query runs as
        ' given.
        For Each Wert In Werte
            objDbcommand.Parameters.AddWithValue("?", Wert)
        Next
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        MaxReservierungengeladen = 0
        Do While objDBReader.Read()
            MaxReservierungengeladen = MaxReservierungengeladen + 1
            Reservierungen(MaxReservierungengeladen).reservierungsnummer = objDBReader("reservierungsnummer").ToString
            Reservierungen(MaxReservierungengeladen).von = CDate(objDBReader("von"))
            Reservierungen(MaxReservierungengeladen).bis = CDate(objDBReader("bis"))
            Reservierungen(MaxReservierungengeladen).status = CInt(objDBReader("status"))
            Reservierungen(MaxReservierungengeladen).zimmernummer = CInt(objDBReader("Zimmernummer"))
            Reservierungen(MaxReservierungengeladen).buttonbezeichnung = objDBReader("buttonbezeichnung").ToString
            Reservierungen(MaxReservierungengeladen).bemerkungmemo = objDBReader("bemerkungmemo").ToString
            Reservierungen(MaxReservierungengeladen).EarlyLate = CInt(objDBReader("EarlyLate"))
            Reservierungen(MaxReservierungengeladen).GruppenReservierungsnummer = objDBReader("GruppenReservierungsnummer").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
    End Sub

    Sub LadeBuchungenMitSQLStringFuerApp(sql As String)
        ' Same as LadeBuchungenMitSQLString but fills ReservierungenfuerAPP and
        ' MaxReservierungengeladenFuerApp, leaving Reservierungen untouched. It binds no parameter
        ' values, so the query must carry any values inline.
        If sql = "" Then
            MsgBox("Keine Abfrage definiert")
            Exit Sub
        End If

        ReDim ReservierungenfuerAPP(MaxReservierungen)
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = sql
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        MaxReservierungengeladenFuerApp = 0
        Do While objDBReader.Read()
            MaxReservierungengeladenFuerApp = MaxReservierungengeladenFuerApp + 1
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).reservierungsnummer = objDBReader("reservierungsnummer").ToString
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).von = CDate(objDBReader("von"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).bis = CDate(objDBReader("bis"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).status = CInt(objDBReader("status"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).zimmernummer = CInt(objDBReader("Zimmernummer"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).buttonbezeichnung = objDBReader("buttonbezeichnung").ToString
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).bemerkungmemo = objDBReader("bemerkungmemo").ToString
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).EarlyLate = CInt(objDBReader("EarlyLate"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).GruppenReservierungsnummer = objDBReader("GruppenReservierungsnummer").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()
    End Sub

    Sub LadeReservierungsNurDetails(ResNr As String)

        ' Reads only adults, children, the birthday flag, marketing code, origin, CMUniqueID and
        ' ReserveDBL of one booking into ReservierungenDetails(1). ReDim clears every other field,
        ' and unlike LadeReservierungsDetails, slot 0 is not set.
        ReDim ReservierungenDetails(2)
        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungenDetails.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        objDbcommand.CommandText = "SELECT TOP 1 * FROM reservierungenDetails WHERE Reservierungsnummer=?"
        objDbcommand.Parameters.AddWithValue("?", If(ResNr, ""))

        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            ReservierungenDetails(1).Erwachsene = CInt(objDBReader("Erwachsene"))
            ReservierungenDetails(1).Kinder = CInt(objDBReader("Kinder"))
            ReservierungenDetails(1).Geburtstag = CBool(objDBReader("Geburtstag"))
            ReservierungenDetails(1).Marketingcode = objDBReader("Marketingcode").ToString & ""
            ReservierungenDetails(1).Herkunft = objDBReader("Herkunft").ToString & ""
            ReservierungenDetails(1).CMUniqueID = objDBReader("CMUniqueID").ToString & ""
            ReservierungenDetails(1).ReserveDBL = CDbl(objDBReader("ReserveDBL"))
            If ReservierungenDetails(1).ReserveDBL < 0 Then ReservierungenDetails(1).ReserveDBL = 0
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

    End Sub

    Sub LadeCM(Optional Suchstring As String = "", Optional ArchivierteAnzeigen As Boolean = False)

        ' Loads the rows of cm.sh2 into CMResFormDatabase from slot 0, oldest creation time first,
        ' with MaxCMLokalUnbearbeitet as the count. Without ArchivierteAnzeigen, only rows with an
        ' empty ReservierungsnummerInSH are loaded; with it, all rows are loaded.
        Dim objDBConn As OleDbConnection
        Dim objDbcommand As OleDbCommand
        Dim objDBReader As OleDbDataReader

        ReDim CMResFormDatabase(MaxCMResMoeglich)
        'DB check ist verfügbar
        objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "cm.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        objDbcommand = New OleDbCommand()
        objDbcommand.Connection = objDBConn
        If ArchivierteAnzeigen = False Then
            If Not Suchstring = "" Then
                ' A search term matches UniqueID exactly or any of seven text columns as a
                ' substring. The first placeholder gets the plain term and the other seven get the
                ' term wrapped in %.
                objDbcommand.CommandText = "SELECT * FROM cm WHERE (UniqueID =? OR Vorname LIKE ? OR Nachname LIKE ? OR ResGuestRPH LIKE ? OR StrasseNummer LIKE ? OR Stadt LIKE ? OR Telefon LIKE ? OR Email LIKE ?) AND ReservierungsnummerInSH='' ORDER by CreateDateTime;"
                objDbcommand.Parameters.AddWithValue("?", Suchstring)
                For iParameter = 1 To 7
                    objDbcommand.Parameters.AddWithValue("?", "%" & Suchstring & "%")
                Next
            Else
                objDbcommand.CommandText = "SELECT * FROM cm WHERE (ReservierungsnummerInSH='') ORDER by CreateDateTime;"
            End If
        Else
            If Not Suchstring = "" Then
                objDbcommand.CommandText = "SELECT * FROM cm WHERE (UniqueID =? OR Vorname LIKE ? OR Nachname LIKE ? OR ResGuestRPH LIKE ? OR StrasseNummer LIKE ? OR Stadt LIKE ? OR Telefon LIKE ? OR Email LIKE ?) ORDER by CreateDateTime;"
                objDbcommand.Parameters.AddWithValue("?", Suchstring)
                For iParameter = 1 To 7
                    objDbcommand.Parameters.AddWithValue("?", "%" & Suchstring & "%")
                Next
            Else
                objDbcommand.CommandText = "SELECT * FROM cm ORDER by CreateDateTime;"
            End If
        End If
        objDBConn.Open()
        ' Index starts at 0, so after the loop it equals the number of rows read.
        Dim Index As Integer
        objDBReader = objDbcommand.ExecuteReader()
        Do While objDBReader.Read()
            CMResFormDatabase(Index).UniqueID = objDBReader("UniqueID").ToString
            CMResFormDatabase(Index).Start = CDate(objDBReader("Start"))
            CMResFormDatabase(Index).Ende = CDate(objDBReader("Ende"))
            CMResFormDatabase(Index).CreateDateTime = CDate(objDBReader("CreateDateTime"))
            CMResFormDatabase(Index).RoomCount = CInt(objDBReader("RoomCount"))
            CMResFormDatabase(Index).RoomTypeCode = objDBReader("RoomTypeCode").ToString
            CMResFormDatabase(Index).Kategorie = CInt(objDBReader("Kategorie"))
            CMResFormDatabase(Index).RoomTypeName = objDBReader("RoomTypeName").ToString
            CMResFormDatabase(Index).AmmountAfterTaxPerRoom = CDbl(objDBReader("AmmountAfterTaxPerRoom"))
            CMResFormDatabase(Index).AmmountAfterTaxPerTotal = CDbl(objDBReader("AmmountAfterTaxPerTotal"))
            CMResFormDatabase(Index).ResGuestRPH = objDBReader("ResGuestRPH").ToString
            CMResFormDatabase(Index).CompanyName = objDBReader("CompanyName").ToString
            CMResFormDatabase(Index).Vorname = objDBReader("Vorname").ToString
            CMResFormDatabase(Index).Nachname = objDBReader("Nachname").ToString
            CMResFormDatabase(Index).Telefon = objDBReader("Telefon").ToString
            CMResFormDatabase(Index).Email = objDBReader("Email").ToString
            CMResFormDatabase(Index).StrasseNummer = objDBReader("StrasseNummer").ToString
            CMResFormDatabase(Index).Stadt = objDBReader("Stadt").ToString
            CMResFormDatabase(Index).Postleitzahl = objDBReader("Postleitzahl").ToString
            CMResFormDatabase(Index).LaenderCode = objDBReader("LaenderCode").ToString
            CMResFormDatabase(Index).ReservierungsnummerInSH = objDBReader("ReservierungsnummerInSH").ToString
            CMResFormDatabase(Index).StornoGrund = objDBReader("StornoGrund").ToString
            CMResFormDatabase(Index).StornoType = objDBReader("StornoType").ToString
            Index = Index + 1
        Loop
        MaxCMLokalUnbearbeitet = Index

        objDBReader.Close()
        objDbcommand.Dispose()
        objDBConn.Close()

        Exit Sub

    End Sub

    Sub SchreibeCMEintrag(EintragIndex As Integer)

        Dim sSQL As String

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "cm.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Inserts CMRes(EintragIndex) into cm.sh2 unless a row with the same UniqueID,
        ' RoomTypeCode and RoomCount exists. In that case nothing is written, so storing the same
        ' entry twice leaves one row.
        objDBConn.Open()

        Dim PresTemp As Long

        sSQL = "SELECT COUNT(UniqueID) FROM cm WHERE (UniqueID=? AND RoomTypeCode=? AND RoomCount=" & CMRes(EintragIndex).RoomCount.ToString & ")"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(CMRes(EintragIndex).UniqueID, ""))
        objDbcommand.Parameters.AddWithValue("?", If(CMRes(EintragIndex).RoomTypeCode, ""))
        PresTemp = CLng(objDbcommand.ExecuteScalar)
        objDbcommand.Dispose()
        ' The connection is closed and disposed before the early exit.
        If Not PresTemp = 0 Then
            objDBConn.Close()
            objDBConn.Dispose()
            Exit Sub
        End If
        sSQL = "INSERT INTO cm (UniqueID, Start, Ende, CreateDateTime, RoomCount, RoomTypeCode, Kategorie, RoomTypeName, AmmountAfterTaxPerRoom, AmmountAfterTaxPerTotal, ResGuestRPH, CompanyName, Vorname, Nachname, Telefon, Email, StrasseNummer, Stadt, Postleitzahl, LaenderCode, ReservierungsnummerInSH, StornoGrund, StornoType) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);"
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, objDBConn)
        ' 23 values in column order; dates and numbers go as culture-formatted text.
        FuegeParameterHinzu(cmd, CMRes(EintragIndex).UniqueID, CMRes(EintragIndex).Start.ToString, CMRes(EintragIndex).Ende.ToString, CMRes(EintragIndex).CreateDateTime.ToString, CMRes(EintragIndex).RoomCount.ToString, CMRes(EintragIndex).RoomTypeCode, CMRes(EintragIndex).Kategorie.ToString, CMRes(EintragIndex).RoomTypeName, CMRes(EintragIndex).AmmountAfterTaxPerRoom.ToString, CMRes(EintragIndex).AmmountAfterTaxPerTotal.ToString, CMRes(EintragIndex).ResGuestRPH, CMRes(EintragIndex).CompanyName, CMRes(EintragIndex).Vorname, CMRes(EintragIndex).Nachname, CMRes(EintragIndex).Telefon, CMRes(EintragIndex).Email, CMRes(EintragIndex).StrasseNummer, CMRes(EintragIndex).Stadt, CMRes(EintragIndex).Postleitzahl, CMRes(EintragIndex).LaenderCode, CMRes(EintragIndex).ReservierungsnummerInSH, CMRes(EintragIndex).StornoGrund, CMRes(EintragIndex).StornoType)
        cmd.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        cmd.Dispose()
        Exit Sub

    End Sub

    Sub AktualisiereCMEintrag(EintragIndex As Integer)

        Dim sSQL As String

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "cm.sh2") & "; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        ' Replaces the stored row for CMResFormDatabase(EintragIndex), the array LadeCM fills,
        ' keyed on UniqueID, RoomTypeCode and RoomCount. If any of these three was changed in
        ' memory, the old row stays and a second row is inserted.
        objDBConn.Open()

        'check ob postion existiert - wenn ja dann löschen - wenn nein dann nur einfügen
        Dim PresTemp As Long

        sSQL = "SELECT COUNT(UniqueID) FROM cm WHERE (UniqueID=? AND RoomTypeCode=? AND RoomCount=" & CMResFormDatabase(EintragIndex).RoomCount.ToString & ")"
        Dim objDbcommand = New OleDbCommand(sSQL, objDBConn)
        objDbcommand.Parameters.AddWithValue("?", If(CMResFormDatabase(EintragIndex).UniqueID, ""))
        objDbcommand.Parameters.AddWithValue("?", If(CMResFormDatabase(EintragIndex).RoomTypeCode, ""))
        PresTemp = CLng(objDbcommand.ExecuteScalar)
        objDbcommand.Dispose()
        ' A stored row with that key is deleted first; with none, the entry is simply inserted.
        If Not PresTemp = 0 Then
            sSQL = "DELETE FROM cm WHERE (UniqueID=? AND RoomTypeCode=? AND RoomCount=" & CMResFormDatabase(EintragIndex).RoomCount.ToString & ")"
            Dim objDbcommand2 = New OleDbCommand(sSQL, objDBConn)
            objDbcommand2.Parameters.AddWithValue("?", If(CMResFormDatabase(EintragIndex).UniqueID, ""))
            objDbcommand2.Parameters.AddWithValue("?", If(CMResFormDatabase(EintragIndex).RoomTypeCode, ""))
            objDbcommand2.ExecuteNonQuery()
            objDbcommand2.Dispose()
        End If
        sSQL = "INSERT INTO cm (UniqueID, Start, Ende, CreateDateTime, RoomCount, RoomTypeCode, Kategorie, RoomTypeName, AmmountAfterTaxPerRoom, AmmountAfterTaxPerTotal, ResGuestRPH, CompanyName, Vorname, Nachname, Telefon, Email, StrasseNummer, Stadt, Postleitzahl, LaenderCode, ReservierungsnummerInSH, StornoGrund, StornoType) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);"
        Dim cmd As OleDbCommand = New OleDbCommand(sSQL, objDBConn)
        FuegeParameterHinzu(cmd, CMResFormDatabase(EintragIndex).UniqueID, CMResFormDatabase(EintragIndex).Start.ToString, CMResFormDatabase(EintragIndex).Ende.ToString, CMResFormDatabase(EintragIndex).CreateDateTime.ToString, CMResFormDatabase(EintragIndex).RoomCount.ToString, CMResFormDatabase(EintragIndex).RoomTypeCode, CMResFormDatabase(EintragIndex).Kategorie.ToString, CMResFormDatabase(EintragIndex).RoomTypeName, CMResFormDatabase(EintragIndex).AmmountAfterTaxPerRoom.ToString, CMResFormDatabase(EintragIndex).AmmountAfterTaxPerTotal.ToString, CMResFormDatabase(EintragIndex).ResGuestRPH, CMResFormDatabase(EintragIndex).CompanyName, CMResFormDatabase(EintragIndex).Vorname, CMResFormDatabase(EintragIndex).Nachname, CMResFormDatabase(EintragIndex).Telefon, CMResFormDatabase(EintragIndex).Email, CMResFormDatabase(EintragIndex).StrasseNummer, CMResFormDatabase(EintragIndex).Stadt, CMResFormDatabase(EintragIndex).Postleitzahl, CMResFormDatabase(EintragIndex).LaenderCode, CMResFormDatabase(EintragIndex).ReservierungsnummerInSH, CMResFormDatabase(EintragIndex).StornoGrund, CMResFormDatabase(EintragIndex).StornoType)
        cmd.ExecuteNonQuery()
        objDBConn.Close()
        objDBConn.Dispose()
        cmd.Dispose()
        Exit Sub

    End Sub

    Sub LadeBuchungenFuerAPP(von As DateTime, bis As DateTime)

        ' Same range query, and the same End on a missing file, as LadeBuchungen, but it fills
        ' ReservierungenfuerAPP and MaxReservierungengeladenFuerApp, so the main Reservierungen
        ' array is left as it is.
        If Not File.Exists(System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2")) Then
            MessageBox.Show("Der Datenpfad zu den Simply Hotel 2 Daten und der Buchungsdatenbank ist nicht erreichbar:" & vbNewLine & vbNewLine & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2"), "Pfad/Datei nicht erreichbar", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ReDim ReservierungenfuerAPP(MaxReservierungen)

        'DB check ist verfügbar
        Dim objDBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & System.IO.Path.Combine(SH2_Datenordner, "reservierungen.sh2") & ";Mode=Read; Jet OLEDB:Database Password=" & DatenbankPasswort & ";")
        Dim objDbcommand = New OleDbCommand()
        With objDbcommand
            .Connection = objDBConn
            .CommandText = "SELECT TOP " & MaxReservierungen.ToString & " * FROM reservierungen WHERE (von BETWEEN #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) OR (bis BETWEEN #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) OR (von < #" & von.ToString("yyyy-MM-dd") & " 00:00:00# AND bis > #" & bis.ToString("yyyy-MM-dd") & " 23:59:59#) ORDER BY Zimmernummer"
        End With
        objDBConn.Open()
        Dim objDBReader = objDbcommand.ExecuteReader()
        MaxReservierungengeladenFuerApp = 0
        Do While objDBReader.Read()
            MaxReservierungengeladenFuerApp = MaxReservierungengeladenFuerApp + 1
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).reservierungsnummer = objDBReader("reservierungsnummer").ToString
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).von = CDate(objDBReader("von"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).bis = CDate(objDBReader("bis"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).status = CInt(objDBReader("status"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).zimmernummer = CInt(objDBReader("Zimmernummer"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).buttonbezeichnung = objDBReader("buttonbezeichnung").ToString
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).bemerkungmemo = objDBReader("bemerkungmemo").ToString
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).EarlyLate = CInt(objDBReader("EarlyLate"))
            ReservierungenfuerAPP(MaxReservierungengeladenFuerApp).GruppenReservierungsnummer = objDBReader("GruppenReservierungsnummer").ToString
        Loop
        objDBReader.Close()
        objDBConn.Close()
        objDbcommand.Dispose()

        Exit Sub

    End Sub

    Sub PruefereservierungVonBis()

        ' Checks each loaded booking for von later than bis. For each one found, it shows a
        ' message, logs it and loads the booking's details. It then swaps the two dates in both
        ' Reservierungen and ReservierungenDetails(1), opens the booking dialog modally and
        ' reloads the main form.
        For i = 1 To MaxReservierungengeladen
            If Reservierungen(i).von > Reservierungen(i).bis Then
                MessageBox.Show("Beim Speichern der Buchung " & Reservierungen(i).reservierungsnummer.ToString & " gab es ein Problem. Bitte überprüfen Sie die Buchung und speichern diese erneut!", "Überprüfung erforderlich!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ErrorLog("Reservierung " & Reservierungen(i).reservierungsnummer.ToString & " hatte ein verkehrtes von<>bis Datum: " & Reservierungen(i).von.ToString & " > " & Reservierungen(i).bis.ToString)
                'übernehme ein paar alte daten aus der db um nichts zu überschreiben
                LadeReservierungsDetails(Reservierungen(i).reservierungsnummer)
                Dim FehlerHafterReservierungsBis As DateTime
                ' A stay stored as day 15 to day 12 becomes day 12 to day 15.
                FehlerHafterReservierungsBis = Reservierungen(i).von
                Reservierungen(i).von = Reservierungen(i).bis
                Reservierungen(i).bis = FehlerHafterReservierungsBis
                ReservierungenDetails(1).von = Reservierungen(i).von
                ReservierungenDetails(1).bis = Reservierungen(i).bis
                ' ShowDialog blocks until the dialog closes, so the reload below runs after
                ' anything saved there.
                Frm_buchung.ShowDialog()
                ' The For bound was evaluated once at the start, so a reload that changes
                ' MaxReservierungengeladen does not change how many slots this loop visits.
                Frm_Hauptform.LadeBuchungenUndRefresh()
            End If
        Next

    End Sub


End Module
