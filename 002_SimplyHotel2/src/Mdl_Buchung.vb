''' <summary>
''' Keeps the booking positions in BuchungsPositionen as 1-based slots, where an empty
''' Artikelbezeichnung marks a free slot. BerechneLogisPositionen regenerates the open lodging and
''' tourist-tax lines from category prices and rewrites the whole array compactly; the other
''' routines edit single slots by finding the slot after the last used one, swapping, blanking or
''' splitting. A position with a Rechnungsnummer is treated as fixed: it is never moved, blanked or
''' split, and an invoiced lodging line stops the rebuild. MaxPositionengeladen is set by the
''' rebuild and raised by a split.
''' </summary>
Module Mdl_Buchung

    ''' <summary>
    ''' Rebuilds the not yet invoiced lodging positions (ArtDerPosition 0) of ReservierungenDetails(1)
    ''' night by night from GetKatPreis, one position per run of nights with the same price, and, when
    ''' the tourist tax is automatic, the tax (ArtDerPosition 1). Only for prices from categories
    ''' (Zimmerpreisgestaltung 0); once a lodging position is invoiced nothing is recomputed.
    ''' </summary>
    Sub BerechneLogisPositionen()
        ' R is a copy, so the PreisProPerson assignment in the loop does not change it.
        Dim R As ResDetails_struct = ReservierungenDetails(1)
        If R.Zimmerpreisgestaltung <> 0 Then Exit Sub
        ' A single invoiced lodging line stops the whole rebuild, leaving every position as it is.
        For i = 1 To MaxBuchungsPositionen
            If BuchungsPositionen(i).Artikelbezeichnung <> "" And BuchungsPositionen(i).ArtDerPosition = ArtDerLeistung.logis And BuchungsPositionen(i).Rechnungsnummer <> "" Then Exit Sub
        Next

        Dim MitTaxe As Boolean = Firmendaten(1).OrtstaxeAutomatisch
        Dim Neu As New List(Of BuchungsPositionen_struct)
        ' Only the dates count, not the times; with departure on or before arrival no lodging line
        ' and no tax is built.
        Dim Naechte As Integer = CInt(R.bis.Date.Subtract(R.von.Date).TotalDays)
        Dim Start As Date = R.von.Date
        Dim Preis As Double
        Dim Anzahl As Integer
        For n = 0 To Naechte - 1
            Dim Kp As KatBerechnung_struct = GetKatPreis(R.zimmernummer, R.von.Date.AddDays(n))
            Dim p As Double = Kp.preis
            ' Per-person prices are multiplied by adults only; children add nothing.
            If Kp.PreisProPerson Then p = p * R.Erwachsene
            ' After the loop the flag holds the value of the last night.
            ReservierungenDetails(1).PreisProPerson = Kp.PreisProPerson
            ' Nights with equal prices form one run, e.g. 80, 80, 95 gives 2 nights at 80 from the
            ' arrival date and then 1 night at 95 from arrival plus 2.
            If Anzahl > 0 And p <> Preis Then
                Neu.Add(LogisPosition(R, Start, Anzahl, Preis))
                Start = Start.AddDays(Anzahl)
                Anzahl = 0
            End If
            Preis = p
            Anzahl += 1
        Next
        ' Closes the last run, which the loop never writes itself.
        If Anzahl > 0 Then Neu.Add(LogisPosition(R, Start, Anzahl, Preis))

        If MitTaxe And Not R.KeineOrtstaxe And Naechte > 0 Then
            Dim T As New BuchungsPositionen_struct
            T.ArtDerPosition = ArtDerLeistung.isteinetaxe
            T.Artikelbezeichnung = If(Firmendaten(1).OrtstaxeBezeichnung <> "", Firmendaten(1).OrtstaxeBezeichnung, "Tourismusabgabe")
            ' The tax is per adult and night, e.g. 3 nights with 2 adults gives a quantity of 6.
            T.Menge = Naechte * R.Erwachsene
            T.Preis = If(Firmendaten(1).OrtstaxeNull, 0, Firmendaten(1).Ortstaxe)
            T.Steuersatz = 0
            T.Rechnungsnummer = ""
            ' New lines are marked, so ZeigeRechnung picks them up for the preview.
            T.Markierung_NoDB = "1"
            Neu.Add(T)
        End If

        ' The new positions take the place of the first replaced one; the others keep their order.
        Dim Alle As New List(Of BuchungsPositionen_struct)
        Dim Eingefuegt As Boolean = False
        For i = 1 To MaxBuchungsPositionen
            Dim B As BuchungsPositionen_struct = BuchungsPositionen(i)
            If B.Artikelbezeichnung = "" Then Continue For
            ' Open lodging lines, and open tax lines only while the tax is automatic, are
            ' replaced; all other positions are kept.
            If B.Rechnungsnummer = "" And (B.ArtDerPosition = ArtDerLeistung.logis Or (MitTaxe And B.ArtDerPosition = ArtDerLeistung.isteinetaxe)) Then
                If Not Eingefuegt Then Alle.AddRange(Neu) : Eingefuegt = True
            Else
                Alle.Add(B)
            End If
        Next
        ' With no old line to replace, the new lines go to the top.
        If Not Eingefuegt Then Alle.InsertRange(0, Neu)

        ' Clearing every slot makes sure no leftovers remain beyond the new count.
        ReDim BuchungsPositionen(MaxBuchungsPositionen)
        ' Gaps are closed and positions renumbered from 1; anything past MaxBuchungsPositionen is
        ' dropped.
        For i = 0 To Math.Min(Alle.Count, MaxBuchungsPositionen) - 1
            BuchungsPositionen(i + 1) = Alle(i)
            BuchungsPositionen(i + 1).PositionsNummer = i + 1
            BuchungsPositionen(i + 1).Reservierungsnummer = R.reservierungsnummer
        Next
        MaxPositionengeladen = Math.Min(Alle.Count, MaxBuchungsPositionen)
    End Sub

    Private Function LogisPosition(R As ResDetails_struct, Von As Date, Naechte As Integer, Preis As Double) As BuchungsPositionen_struct
        Dim P As New BuchungsPositionen_struct
        Dim Name As String = Zimmer(R.zimmernummer).Rechnungstext
        If Name = "" Then Name = Kategorien(Zimmer(R.zimmernummer).KategorieId).Bezeichnung
        P.ArtDerPosition = ArtDerLeistung.logis
        ' The end date is the day after the run's last night, i.e. Von plus the number of nights.
        P.Artikelbezeichnung = "Übernachtung im " & Name & vbNewLine & "(" & Naechte.ToString & If(Naechte = 1, " Nacht", " Nächte") & " | " & Von.ToShortDateString & " - " & Von.AddDays(Naechte).ToShortDateString & " | " & Personentext(R.Erwachsene, R.Kinder) & ")"
        P.Menge = Naechte
        P.Preis = Preis
        P.Steuersatz = Firmendaten(1).SteuersatzFuerLogis
        P.Rechnungsnummer = ""
        P.Markierung_NoDB = "1"
        Return P
    End Function

    Function Personentext(Erwachsene As Integer, Kinder As Integer) As String
        ' Any count other than 1, including 0, takes the plural.
        Personentext = Erwachsene.ToString & If(Erwachsene = 1, " Erwachsener", " Erwachsene")
        If Kinder > 0 Then Personentext &= " | " & Kinder.ToString & If(Kinder = 1, " Kind", " Kinder")
    End Function

    ''' <summary>The slot after the last used one (positions keep their order); 0 when all are used.</summary>
    Function FreieBuchungsPosition() As Integer
        ' Gaps below the last used slot are not reused, e.g. slots 1, 2 and 5 in use give 6; an
        ' empty list gives 1.
        For i = MaxBuchungsPositionen To 1 Step -1
            ' When the last slot is used, the result is 0 even if earlier slots are free.
            If BuchungsPositionen(i).Artikelbezeichnung <> "" Then Return If(i < MaxBuchungsPositionen, i + 1, 0)
        Next
        Return 1
    End Function

    ''' <summary>Swaps an open position with the next used slot above (Richtung -1) or below (+1); returns its new slot.</summary>
    Function VerschiebeBuchungsPosition(Slot As Integer, Richtung As Integer) As Integer
        If BuchungsPositionen(Slot).Rechnungsnummer <> "" Then Return Slot
        Dim Ziel As Integer = Slot + Richtung
        ' Empty slots are skipped until a used one or the end of the array is reached.
        Do While Ziel >= 1 And Ziel <= MaxBuchungsPositionen
            If BuchungsPositionen(Ziel).Artikelbezeichnung <> "" Then Exit Do
            Ziel += Richtung
        Loop
        If Ziel < 1 Or Ziel > MaxBuchungsPositionen Then Return Slot
        ' An invoiced neighbour blocks the move.
        If BuchungsPositionen(Ziel).Rechnungsnummer <> "" Then Return Slot
        Dim Tausch As BuchungsPositionen_struct = BuchungsPositionen(Ziel)
        BuchungsPositionen(Ziel) = BuchungsPositionen(Slot)
        BuchungsPositionen(Slot) = Tausch
        ' Numbers follow the slots, so both swapped entries are renumbered.
        BuchungsPositionen(Ziel).PositionsNummer = Ziel
        BuchungsPositionen(Slot).PositionsNummer = Slot
        Return Ziel
    End Function

    ''' <summary>Blanks an open position, and with an arrangement header its parts too.</summary>
    Sub LoescheBuchungsPosition(Slot As Integer)
        Dim B As BuchungsPositionen_struct = BuchungsPositionen(Slot)
        If B.Artikelbezeichnung = "" Or B.Rechnungsnummer <> "" Then Exit Sub
        For i = 1 To MaxBuchungsPositionen
            ' Only a header, where ArrangementID is nonzero and equals ArrangementSubID, also
            ' blanks the open positions of the same arrangement and kind; invoiced parts are kept.
            If i = Slot Or (B.ArrangementID <> 0 And B.ArrangementID = B.ArrangementSubID And BuchungsPositionen(i).ArrangementID = B.ArrangementID And BuchungsPositionen(i).ArtDerPosition = B.ArtDerPosition And BuchungsPositionen(i).Rechnungsnummer = "") Then
                BuchungsPositionen(i).Artikelbezeichnung = ""
                BuchungsPositionen(i).Menge = 0
                BuchungsPositionen(i).Preis = 0
            End If
        Next
    End Sub

    ''' <summary>Splits Menge off an open position into a new slot right below it.</summary>
    Function TeileBuchungsPosition(Slot As Integer, Menge As Double) As Boolean
        Dim B As BuchungsPositionen_struct = BuchungsPositionen(Slot)
        If B.Artikelbezeichnung = "" Or B.Rechnungsnummer <> "" Then Return False
        ' The amount must lie strictly between 0 and the current quantity, e.g. 5 split by 2
        ' leaves 3 here and puts 2 below.
        If Menge <= 0 Or Menge >= B.Menge Then Return False
        ' When every slot is used, FreieBuchungsPosition returns 0, so Letzte is -1 and the split
        ' is refused.
        Dim Letzte As Integer = FreieBuchungsPosition() - 1
        If Letzte < 1 Then Return False
        ' Shifting from the bottom up moves each entry one slot down without overwriting one that
        ' has not moved yet.
        For i = Letzte To Slot + 1 Step -1
            BuchungsPositionen(i + 1) = BuchungsPositionen(i)
            BuchungsPositionen(i + 1).PositionsNummer = i + 1
        Next
        BuchungsPositionen(Slot).Menge = B.Menge - Menge
        ' B is a copy of the original, so the new slot keeps its description, price, tax rate and
        ' marking.
        B.Menge = Menge
        B.PositionsNummer = Slot + 1
        BuchungsPositionen(Slot + 1) = B
        ' The counter is raised by one here rather than recounted.
        MaxPositionengeladen += 1
        Return True
    End Function

End Module
