''' <summary>
''' Computes fixed and movable holidays and other notable days of one year and stores their names in
''' a shared array indexed by day of the year. GetAlleFeiertag fills that array and records in
''' Feiertageberechnetfuer which year it describes. The movable feasts are offsets from the Easter
''' Sunday returned by Ostern. The Sunday-based days come from short searches for the nearest Sunday
''' to a fixed date.
''' </summary>
Module Mdl_Feiertage
    Public Function Ostern(year As Integer) As Date
        ' Diese Funktion gibt ein Date zurück, und zwar den Ostersonntag von year.
        Dim goldeneZahl As Integer = (year Mod 19) + 1
        ' Gregorian Easter computation built from the golden number, solar and lunar century
        ' corrections, a Sunday number and the epact.
        Dim jahrhundert As Integer = (year \ 100) + 1
        Dim sonnenKorrektur As Integer = (3 * jahrhundert \ 4) - 12
        Dim mondKorrektur As Integer = (8 * jahrhundert + 5) \ 25 - 5
        Dim sonntagsZahl As Integer = (5 * year) \ 4 - sonnenKorrektur - 10
        Dim epakte As Integer = ((11 * goldeneZahl + 20) + mondKorrektur - sonnenKorrektur) Mod 30
        ' VB's Mod keeps the sign of the dividend, so a negative sum leaves a negative remainder
        ' that must be brought back into 0 to 29.
        If epakte < 0 Then
            epakte = epakte + 30
        End If
        ' Epact 24, and epact 25 when the golden number exceeds 11, are raised by one; this
        ' standard adjustment of the Gregorian computus keeps the Paschal full moon no later than
        ' 18 April.
        If (epakte = 25 And goldeneZahl > 11) Or epakte = 24 Then
            epakte = epakte + 1
        End If
        ' maerzTag is the Paschal full moon counted as days of March, so 32 means 1 April. Values
        ' below 21 move a lunar month later so the date is not before 21 March.
        Dim maerzTag As Integer = 44 - epakte
        If maerzTag < 21 Then
            maerzTag = maerzTag + 30
        End If
        ' Moves to the first Sunday strictly after the full moon, 1 to 7 days later. For 2024 the
        ' golden number is 11, the corrections are 3 and 1, the Sunday number is 2517, the epact
        ' is 19 and maerzTag is 25. Then 25 + 7 - (2542 mod 7) = 31, which gives 31 March.
        maerzTag = maerzTag + 7 - ((sonntagsZahl + maerzTag) Mod 7)
        Dim monat As Integer
        Dim tag As Integer
        ' Days past 31 spill into April; for example, 35 becomes 4 April.
        If maerzTag > 31 Then
            monat = 4
            tag = maerzTag - 31
        Else
            monat = 3
            tag = maerzTag
        End If
        Ostern = New Date(year, monat, tag)
    End Function

    Public Sub GetAlleFeiertag(ByVal JahrA As Integer)
        Feiertageberechnetfuer = JahrA
        ' 367 slots let DayOfYear values 1 to 366 index directly, including 31 December of a leap
        ' year, and slot 0 stays unused. ReDim also clears every entry left from a previously
        ' computed year.
        ReDim FeiertagA(366)
        Dim OsterDatumA As Date = Ostern(JahrA)
        Dim ViertenAdventA As Date = GetViertenAdvent(JahrA)
        FeiertagA(GetMuttertag(JahrA).DayOfYear) = "Muttertag"
        ' The literal strings are in day.month.year order, so Date.Parse relies on a current
        ' culture that reads dates in that order.
        FeiertagA(Date.Parse("01.01." & JahrA).DayOfYear) = "Neujahr"
        FeiertagA(Date.Parse("06.01." & JahrA).DayOfYear) = "Heiligen drei Könige"
        ' Entries that share a day overwrite each other, and the later assignment wins. On 1 May
        ' the stored name is "Tag der Arbeit (D)", and a Pfingstsonntag that falls on Mother's Day
        ' replaces "Muttertag".
        FeiertagA(Date.Parse("01.05." & JahrA).DayOfYear) = "Staatsfeiertag (Ö)"
        FeiertagA(Date.Parse("03.10." & JahrA).DayOfYear) = "Tag der Deutschen Einheit (D)"
        FeiertagA(Date.Parse("24.12." & JahrA).DayOfYear) = "Heiligabend"
        FeiertagA(Date.Parse("25.12." & JahrA).DayOfYear) = "1. Weihnachtstag"
        FeiertagA(Date.Parse("26.12." & JahrA).DayOfYear) = "2. Weihnachtstag"
        FeiertagA(Date.Parse("31.12." & JahrA).DayOfYear) = "Silvester"
        FeiertagA(Date.Parse("31.10." & JahrA).DayOfYear) = "Reformationstag"
        FeiertagA(Date.Parse("01.11." & JahrA).DayOfYear) = "Allerheiligen"
        FeiertagA(Date.Parse("15.08." & JahrA).DayOfYear) = "Maria Himmelfahrt"
        FeiertagA(Date.Parse("14.02." & JahrA).DayOfYear) = "Valentinstag"
        FeiertagA(Date.Parse("01.05." & JahrA).DayOfYear) = "Tag der Arbeit (D)"
        FeiertagA(Date.Parse("06.12." & JahrA).DayOfYear) = "Nikolaus"
        FeiertagA(OsterDatumA.DayOfYear) = "Ostersonntag"
        ' Easter lies between 22 March and 25 April, so every offset used here, from -46 to +60
        ' days, stays inside the same year and indexes that year's slots.
        FeiertagA(DateAdd("d", 1, OsterDatumA).DayOfYear) = "Ostermontag"
        FeiertagA(DateAdd("d", -2, OsterDatumA).DayOfYear) = "Karfreitag"
        FeiertagA(DateAdd("d", 49, OsterDatumA).DayOfYear) = "Pfingstsonntag"
        FeiertagA(DateAdd("d", 50, OsterDatumA).DayOfYear) = "Pfingstmontag"
        FeiertagA(DateAdd("d", 39, OsterDatumA).DayOfYear) = "Christi Himmelfahrt"
        FeiertagA(DateAdd("d", -46, OsterDatumA).DayOfYear) = "Aschermittwoch"
        FeiertagA(DateAdd("d", 60, OsterDatumA).DayOfYear) = "Fronleichnam"
        FeiertagA(GetBeginnSommerzeit(JahrA).DayOfYear) = "Beginn der Sommerzeit"
        FeiertagA(GetBeginnWinterzeit(JahrA).DayOfYear) = "Beginn der Winterzeit"
        FeiertagA(Date.Parse("08.12." & JahrA).DayOfYear) = "Unbefleckte Empfängnis Mariens"
        FeiertagA(Date.Parse("2.11." & JahrA).DayOfYear) = "Allerseelen"
        FeiertagA(DateAdd("d", -1, OsterDatumA).DayOfYear) = "Karsamstag"
        FeiertagA(Date.Parse("26.10." & JahrA).DayOfYear) = "Nationalfeiertag (Ö)"
    End Sub

    Private Function GetBeginnSommerzeit(ByVal JahrA As Long) As Date
        Dim DatumA As Date = Date.Parse("31.03." & JahrA.ToString)
        For i = 0 To 10
            ' Searches backwards from 31 March. A Sunday always appears within seven steps, so the
            ' result is the last Sunday of March and the 1900 fallback is not reached.
            If Weekday(DatumA.AddDays(i * -1), FirstDayOfWeek.Sunday) = 1 Then
                Return DatumA.AddDays(i * -1)
            End If
        Next
        Return Date.Parse("01.01.1900")
    End Function

    Private Function GetBeginnWinterzeit(ByVal JahrA As Long) As Date
        Dim DatumA As Date = Date.Parse("31.10." & JahrA.ToString)
        For i = 0 To 10
            ' The same backward search from 31 October, giving the last Sunday of October.
            If Weekday(DatumA.AddDays(i * -1), FirstDayOfWeek.Sunday) = 1 Then
                Return DatumA.AddDays(i * -1)
            End If
        Next
        Return Date.Parse("01.01.1900")
    End Function

    Private Function GetMuttertag(ByVal JahrA As Long) As Date
        Dim DatumA As Date = Date.Parse("01.05." & JahrA.ToString)
        Dim SonntagZaelerI As Integer
        ' Counts Sundays from 1 May inclusive and returns the second one, which always falls
        ' between 8 and 14 May.
        For i = 0 To 20
            If Weekday(DatumA.AddDays(i), FirstDayOfWeek.Sunday) = 1 Then
                SonntagZaelerI += 1
                If SonntagZaelerI = 2 Then
                    Return DatumA.AddDays(i)
                End If
            End If
        Next
        Return Date.Parse("01.01.1900")
    End Function

    Private Function GetViertenAdvent(ByVal JahrA As Integer) As Date
        Dim DatumA As Date = Date.Parse("24.12." & JahrA.ToString)
        For i = 0 To 30
            ' Returns 24 December itself when it is a Sunday, otherwise the last Sunday before it.
            If Weekday(DatumA.AddDays(i * -1), FirstDayOfWeek.Sunday) = 1 Then
                Return DatumA.AddDays(i * -1)
            End If
        Next
        Return Date.Parse("01.01.1900")
    End Function

End Module
