' Fills the booking list view with every named booking position and then appends a summary: gross
' total, net and tax per configured VAT rate, payments made, the amount still open, and the
' invoices tied to the booking. It works on shared arrays and totals (BuchungsPositionen,
' Rechnung(1), Zahlungen, RechnungenZurBuchung, Firmendaten(1), Gesamt_Preis, Gesamt_Zahlungen).
' It resets and rebuilds them on each call, but it only reads Gesamt_Zahlungen, so that total must
' be current before the call. The paint handlers draw gradient backgrounds and thin borders on
' panels. The tab buttons first call ResetteAllePanels and then show and highlight exactly one
' panel.
Partial Public Class Frm_buchung
    Inherits Form

    Public Sub ZeigeBuchungsPositionen()

        ' Both totals are rebuilt from scratch on every call. Gesamt_Preis sums every listed
        ' position. Gesamt_Preis_Selected sums only marked positions.
        Gesamt_Preis = 0
        Gesamt_Preis_Selected = 0
        ' Holds distinct invoice numbers at indices 1 to AnzaulRechnungeigezeigt. Index 0 is never
        ' written, so there is room for 100 numbers.
        Dim RechnungAufgezeigt(100) As String
        ' Count of entries in RechnungAufgezeigt. It starts at 0 and grows only when a new number
        ' is appended.
        Dim AnzaulRechnungeigezeigt As Integer
        ' Becomes True as soon as any listed position carries an invoice number. At the end it
        ' decides whether the group-booking button is struck out.
        Dim ErrechnungAufgezeigt As Boolean

        ' The list is stretched to fill its surrounding panel, leaving a 1-pixel margin on each
        ' side.
        With ListView_Buchungspositionen
            .Left = 1
            .Top = 1
            .Width = Panel_RundUmBuchungsPositionen.Width - 2
            .Height = Panel_RundUmBuchungsPositionen.Height - 2

            ' Suppresses repainting while rows are added. The matching EndUpdate comes after the
            ' last summary row.
            .BeginUpdate()
            ' ListView.Clear removes columns as well as items, so the five columns must be added
            ' again on every call.
            .Clear()

            ' Zero-width hidden column. The item text (the position number) lands here.
            .Columns.Add("ID", 0, HorizontalAlignment.Left) 'RowId, 0

            ' Visible columns are index 1 mark, 2 description, 3 VAT rate and 4 gross sum. The
            ' styling loops over 0 To 4 touch all five cells.
            .Columns.Add(" ", 24, HorizontalAlignment.Left)
            .Columns.Add(" ", 215, HorizontalAlignment.Left)
            .Columns.Add("MwSt.", 55, HorizontalAlignment.Right)
            .Columns.Add("Summe.", 70, HorizontalAlignment.Right)

        End With

        ' Rechnung(1) serves as the accumulator for the five net buckets, so they are cleared
        ' before the loop.
        Rechnung(1).NettoA = 0
        Rechnung(1).NettoB = 0
        Rechnung(1).NettoC = 0
        Rechnung(1).NettoD = 0
        Rechnung(1).NettoE = 0

        ' Positions with an empty Artikelbezeichnung are skipped completely. They are neither
        ' listed nor counted in any total.
        For G = 1 To MaxBuchungsPositionen
            If BuchungsPositionen(G).Artikelbezeichnung <> "" Then

                ' Invoiced positions are collected so that each invoice number can later appear
                ' once as a Sammelrechnung row.
                If BuchungsPositionen(G).Rechnungsnummer <> "" Then

                    ErrechnungAufgezeigt = True

                    Dim Gefunden As Boolean = False
                    ' Checks whether this invoice number is already in RechnungAufgezeigt, so each
                    ' invoice number is listed only once.
                    For a = 1 To AnzaulRechnungeigezeigt
                        If RechnungAufgezeigt(a) = BuchungsPositionen(G).Rechnungsnummer Then
                            Gefunden = True
                            Exit For
                        End If
                    Next

                    'vergleich ob schon in sammelrechnung gelistet
                    For e = 0 To 99
                        ' An invoice number already present in RechnungenZurBuchung slots 0 to 99
                        ' is not listed again. That invoice gets its own row further down instead.
                        If RechnungenZurBuchung(e).Rechnungsnummer = BuchungsPositionen(G).Rechnungsnummer Then Gefunden = True : Exit For
                    Next
                    ' Appends a new number only when neither lookup found it.
                    If Gefunden = False Then
                        AnzaulRechnungeigezeigt = AnzaulRechnungeigezeigt + 1
                        RechnungAufgezeigt(AnzaulRechnungeigezeigt) = BuchungsPositionen(G).Rechnungsnummer
                    End If
                End If

                ' The cases are tested in order and the first equal rate wins. If two configured
                ' rates are equal, only the earlier bucket receives the amount. Net is gross /
                ' (100 + rate) * 100. Example: Menge 2, Preis 59.50, rate 19 gives 119 / 119 * 100
                ' = 100.
                Select Case BuchungsPositionen(G).Steuersatz
                    Case Firmendaten(1).Steuersatz1
                        Rechnung(1).NettoA += BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis / (100 + BuchungsPositionen(G).Steuersatz) * 100
                    Case Firmendaten(1).Steuersatz2
                        Rechnung(1).NettoB += BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis / (100 + BuchungsPositionen(G).Steuersatz) * 100
                    Case Firmendaten(1).Steuersatz3
                        Rechnung(1).NettoC += BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis / (100 + BuchungsPositionen(G).Steuersatz) * 100
                    Case Firmendaten(1).Steuersatz4
                        Rechnung(1).NettoD += BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis / (100 + BuchungsPositionen(G).Steuersatz) * 100
                End Select
                'nur Übernachtungen
                If Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz1 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz2 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz3 And Firmendaten(1).SteuersatzFuerLogis <> Firmendaten(1).Steuersatz4 And Firmendaten(1).SteuersatzFuerLogis = BuchungsPositionen(G).Steuersatz Then
                    ' Bucket E is used only when the lodging rate differs from all four configured
                    ' rates and equals this position's rate, so an amount is never counted in both
                    ' E and A to D. A rate matching none of the five is listed but goes into no
                    ' net bucket.
                    Rechnung(1).NettoE += BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis / (100 + BuchungsPositionen(G).Steuersatz) * 100
                End If

                With ListView_Buchungspositionen
                    ' The position number becomes the item text in the hidden column 0.
                    Dim p As ListViewItem = .Items.Add(BuchungsPositionen(G).PositionsNummer.ToString) 'nr

                    ' Has to be set before the per-cell ForeColor and Font changes below,
                    ' otherwise those changes are ignored.
                    p.UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------

                    ' The check mark appears only for marked positions that are not yet invoiced.
                    If BuchungsPositionen(G).Markierung_NoDB = "" Or BuchungsPositionen(G).Rechnungsnummer <> "" Then
                        p.SubItems.Add("") 'Selected
                    Else
                        p.SubItems.Add("✔") 'Selected
                    End If
                    ' A component of an arrangement (a nonzero SubID that differs from
                    ' ArrangementID) is indented with an arrow. The arrangement head and normal
                    ' positions are not.
                    If (BuchungsPositionen(G).ArrangementID <> BuchungsPositionen(G).ArrangementSubID) And BuchungsPositionen(G).ArrangementSubID <> 0 Then
                        p.SubItems.Add("→  " & BuchungsPositionen(G).Menge.ToString & "x " & BuchungsPositionen(G).Artikelbezeichnung) 'Artikelname 'Menge x artikelbezeichnung.
                    Else
                        p.SubItems.Add(BuchungsPositionen(G).Menge.ToString & "x " & BuchungsPositionen(G).Artikelbezeichnung) 'Artikelname 'Menge x artikelbezeichnung.
                    End If

                    ' Zero-priced arrangement components show blank VAT and sum cells. Their
                    ' amount is still added to the totals, where it contributes 0.
                    If (BuchungsPositionen(G).ArrangementID <> BuchungsPositionen(G).ArrangementSubID) And BuchungsPositionen(G).ArrangementSubID <> 0 And BuchungsPositionen(G).Preis = 0 Then
                        p.SubItems.Add("")
                        p.SubItems.Add("")
                    Else
                        p.SubItems.Add(FormatNumber(BuchungsPositionen(G).Steuersatz, 2) & "%") 'MwSt
                        ' The sum column shows the gross amount Preis * Menge, formatted to two
                        ' decimals.
                        p.SubItems.Add(FormatNumber(BuchungsPositionen(G).Preis * BuchungsPositionen(G).Menge, 2)) 'Summe brutto, Formatnummer(2 stellen), mit anführdn 0 weglassen, mit endnullen weh
                    End If
                    ' Invoiced positions are included too, so the gross total covers the whole
                    ' booking and not just the open part.
                    Gesamt_Preis = Gesamt_Preis + BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis
                    ' Depends only on the mark. Invoiced positions that are still marked count
                    ' here even though no check mark is shown for them.
                    If BuchungsPositionen(G).Markierung_NoDB <> "" Then Gesamt_Preis_Selected = Gesamt_Preis_Selected + BuchungsPositionen(G).Menge * BuchungsPositionen(G).Preis

                    ' Colouring by ArtDerPosition: 4 is blue, 3 is dark blue, 1 is dark goldenrod.
                    ' Any other value keeps the default colour.
                    If BuchungsPositionen(G).ArtDerPosition = 4 Then 'text
                        For i = 0 To 4
                            p.SubItems(i).ForeColor = Color.Blue
                        Next
                    End If

                    If BuchungsPositionen(G).ArtDerPosition = 3 Then
                        ' An arrangement head (ID equal to SubID) is bold. Its components are
                        ' italic.
                        If BuchungsPositionen(G).ArrangementID = BuchungsPositionen(G).ArrangementSubID Then 'arragement
                            For i = 0 To 4
                                p.SubItems(i).Font = New Font(p.SubItems(i).Font.Name, p.SubItems(i).Font.Size, FontStyle.Bold)
                                p.SubItems(i).ForeColor = Color.DarkBlue
                            Next
                        Else
                            For i = 0 To 4
                                p.SubItems(i).Font = New Font(p.SubItems(i).Font.Name, p.SubItems(i).Font.Size, FontStyle.Italic)
                                p.SubItems(i).ForeColor = Color.DarkBlue
                            Next
                        End If
                    End If

                    If BuchungsPositionen(G).ArtDerPosition = 1 Then 'text
                        For i = 0 To 4
                            p.SubItems(i).ForeColor = Color.DarkGoldenrod
                        Next
                    End If

                    If BuchungsPositionen(G).Rechnungsnummer <> "" Then
                        For i = 0 To 4
                            ' The new font carries only Strikeout, so it replaces any bold or
                            ' italic set above. The colours are kept.
                            p.SubItems(i).Font = New Font(p.SubItems(i).Font.Name, p.SubItems(i).Font.Size, FontStyle.Strikeout)

                        Next
                    End If

                End With
            End If
        Next

        'leerzeile
        With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
            ' Blank separator row: the item text plus four empty subitems fill all five columns.
            .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
            .SubItems.Add("") 'Selected
            .SubItems.Add("")
            .SubItems.Add("")

            .SubItems.Add("")

        End With

        'brutto summe=================================================================================================
        With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
            .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
            .SubItems.Add("") 'Selected
            ' Gross total row. The loop below makes all five cells bold.
            .SubItems.Add("Gesamt brutto:")

            .SubItems.Add("")
            .SubItems.Add(FormatNumber(Gesamt_Preis, 2))

            For i = 0 To 4
                .SubItems(i).Font = New Font(.SubItems(i).Font.Name, .SubItems(i).Font.Size, FontStyle.Bold)
            Next
        End With
        'netto A=================================================================================================
        If Rechnung(1).NettoA <> 0 Then
            ' A bucket row appears only if its net sum is nonzero. The description shows the net
            ' base and the sum column shows the tax amount.
            With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                .SubItems.Add("") 'Selected
                .SubItems.Add("A: " & FormatNumber(Firmendaten(1).Steuersatz1, 2) & "% MwSt. auf " & FormatNumber(Rechnung(1).NettoA, 2))

                .SubItems.Add("")
                ' Tax is net / 100 * rate. Example: net 100 at rate 19 gives 19.00.
                .SubItems.Add(FormatNumber(Rechnung(1).NettoA / 100 * Firmendaten(1).Steuersatz1, 2))

            End With
        End If
        'netto b=================================================================================================
        If Rechnung(1).NettoB <> 0 Then
            ' Same layout as the A row, for the second configured rate.
            With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                .SubItems.Add("") 'Selected
                .SubItems.Add("B: " & FormatNumber(Firmendaten(1).Steuersatz2, 2) & "% MwSt. auf " & FormatNumber(Rechnung(1).NettoB, 2))

                .SubItems.Add("")
                .SubItems.Add(FormatNumber(Rechnung(1).NettoB / 100 * Firmendaten(1).Steuersatz2, 2))

            End With
        End If
        'netto c=================================================================================================
        If Rechnung(1).NettoC <> 0 Then
            ' Same layout for the third configured rate.
            With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                .SubItems.Add("") 'Selected
                .SubItems.Add("C: " & FormatNumber(Firmendaten(1).Steuersatz3, 2) & "% MwSt. auf " & FormatNumber(Rechnung(1).NettoC, 2))

                .SubItems.Add("")
                .SubItems.Add(FormatNumber(Rechnung(1).NettoC / 100 * Firmendaten(1).Steuersatz3, 2))

            End With
        End If
        'netto d=================================================================================================
        If Rechnung(1).NettoD <> 0 Then
            ' Same layout for the fourth configured rate.
            With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                .SubItems.Add("") 'Selected
                .SubItems.Add("D: " & FormatNumber(Firmendaten(1).Steuersatz4, 2) & "% MwSt. auf " & FormatNumber(Rechnung(1).NettoD, 2))

                .SubItems.Add("")
                .SubItems.Add(FormatNumber(Rechnung(1).NettoD / 100 * Firmendaten(1).Steuersatz4, 2))

            End With
        End If
        'netto e=================================================================================================
        If Rechnung(1).NettoE <> 0 Then
            ' Bucket E is labelled with the lodging rate and taxed at it, matching how NettoE was
            ' collected.
            With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                .SubItems.Add("") 'Selected
                .SubItems.Add("E: " & FormatNumber(Firmendaten(1).SteuersatzFuerLogis, 2) & "% MwSt. auf " & FormatNumber(Rechnung(1).NettoE, 2))

                .SubItems.Add("")
                .SubItems.Add(FormatNumber(Rechnung(1).NettoE / 100 * Firmendaten(1).SteuersatzFuerLogis, 2))

            End With
        End If
        '===================================================
        'leerzeile
        With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
            .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
            .SubItems.Add("") 'Selected
            .SubItems.Add("")
            .SubItems.Add("")

            .SubItems.Add("")

        End With
        '=================================================================================================

        With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
            .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
            .SubItems.Add("") 'Selected
            .SubItems.Add("Geleistete Zahlungen:")
            .SubItems.Add("")
            ' Shows Gesamt_Zahlungen as it stands. This method never recomputes it.
            .SubItems.Add(FormatNumber(Gesamt_Zahlungen, 2))

            For i = 0 To 4
                .SubItems(i).Font = New Font(.SubItems(i).Font.Name, .SubItems(i).Font.Size, FontStyle.Bold)
            Next
        End With

        '=================================================================================================

        For a = 1 To Maxzahlungen
            ' Payment slots 1 to Maxzahlungen with a zero Betrag are treated as empty and skipped.
            If Zahlungen(a).Betrag <> 0 Then
                With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                    .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                    .SubItems.Add("") 'Selected
                    ' Formats the date with the current culture's short date pattern.
                    .SubItems.Add("→  " & Zahlungen(a).Zahlart & " " & Zahlungen(a).Datum.ToShortDateString & ":")
                    .SubItems.Add("")
                    .SubItems.Add(FormatNumber(Zahlungen(a).Betrag, 2))
                End With
            End If
        Next

        '=================================================================================================

        With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
            .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
            .SubItems.Add("") 'Selected
            .SubItems.Add("Noch offener Zahlbetrag:")
            .SubItems.Add("")
            ' Gross total minus payments. The result is negative when more was paid than booked.
            ' The row is shown in red.
            .SubItems.Add(FormatNumber(Gesamt_Preis - Gesamt_Zahlungen, 2))

            For i = 0 To 4
                .SubItems(i).ForeColor = Color.Red
            Next
        End With
        '=================================================================================================

        'leerzeile
        With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
            .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
            .SubItems.Add("") 'Selected
            .SubItems.Add("")
            .SubItems.Add("")

            .SubItems.Add("")

        End With

        'rechnungen
        '=================================================================================================
        If RechnungenZurBuchung(0).Rechnungsnummer <> "" Then
            ' The invoice header row is added only when slot 0 of RechnungenZurBuchung holds a
            ' number.
            With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                .SubItems.Add("") 'Selected
                .SubItems.Add("Rechnungsdatum:")
                ' The header reuses the VAT column for the invoice number and the sum column for
                ' the amount.
                .SubItems.Add("Nr.")
                .SubItems.Add("Summe")
                For i = 0 To 4
                    .SubItems(i).Font = New Font(.SubItems(i).Font.Name, .SubItems(i).Font.Size, FontStyle.Bold)

                Next

            End With


        End If

        'sammelrechnung
        If AnzaulRechnungeigezeigt > 0 Then

            ' One row per collected invoice number, with the number in column 3 and no amount.
            For a = 1 To AnzaulRechnungeigezeigt
                If RechnungAufgezeigt(a) <> "" Then
                    With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                        .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                        .SubItems.Add("") 'Selected
                        .SubItems.Add("→  " & "Sammelrechnung")
                        .SubItems.Add(RechnungAufgezeigt(a))
                        .SubItems.Add("")

                    End With
                End If
            Next

        End If

        '=================================================================================================

        For a = 0 To 99
            ' All 100 slots are scanned. Slots with an empty number are skipped, wherever they
            ' lie.
            If RechnungenZurBuchung(a).Rechnungsnummer <> "" Then

                With ListView_Buchungspositionen.Items.Add(CStr("")) 'new row, pos nummer
                    .UseItemStyleForSubItems = False '----jede cell kann eine andere schriftfarbe haben!------
                    .SubItems.Add("") 'Selected
                    .SubItems.Add("→  " & RechnungenZurBuchung(a).Formular & " vom " & RechnungenZurBuchung(a).Datum.ToString & ":")
                    .SubItems.Add(RechnungenZurBuchung(a).Rechnungsnummer)
                    .SubItems.Add(FormatNumber(RechnungenZurBuchung(a).Betrag, 2))

                End With

            End If
        Next

        ' Rounds to cents so that tiny floating-point remainders count as fully paid. The payment
        ' button is struck out once nothing is open.
        If Math.Round(Gesamt_Preis - Gesamt_Zahlungen, 2) = 0 Then
            Button_Zahlungeingeben.Font = New Font(Button_Zahlungeingeben.Font.Name, Button_Zahlungeingeben.Font.Size, FontStyle.Strikeout)
        Else
            Button_Zahlungeingeben.Font = New Font(Button_Zahlungeingeben.Font.Name, Button_Zahlungeingeben.Font.Size, FontStyle.Regular)
        End If

        ' Repaints the list once with all rows in place.
        ListView_Buchungspositionen.EndUpdate()
        ListView_Buchungspositionen.Visible = True

        ' Strikes out the group-booking button when at least one listed position is already
        ' invoiced.
        If ErrechnungAufgezeigt = True Then
            Button_GruppenBuchung.Font = New Font(Button_GruppenBuchung.Font.Name, Button_GruppenBuchung.Font.Size, FontStyle.Strikeout)
        Else
            Button_GruppenBuchung.Font = New Font(Button_GruppenBuchung.Font.Name, Button_GruppenBuchung.Font.Size, FontStyle.Regular)
        End If
        ' Refreshes the invoice preview only when it is open and no reprint entry is chosen in the
        ' combo box.
        If Panel_Rechnungsvorschau.Visible = True And ComboBox_Rechnungsnachdruck.Text = "" Then
            ZeigeRechnung("")
        End If

    End Sub
    ''' <summary>
    ''' Fills the control with a horizontal gradient from its BackColor toward white, then draws a
    ''' gray 1-pixel frame. The gradient ends at twice the width, so the right edge reaches only
    ''' about halfway to white. Example: width 201 gives Breite 200 and a gradient end at x = 400.
    ''' </summary>
    Private Sub FarbverlaufMitRahmen_Paint(sender As Object, e As PaintEventArgs)
        Dim Panel As Control = CType(sender, Control)

        ' Reduced by 1 because DrawRectangle covers width + 1 pixels, which keeps the right and
        ' bottom frame lines inside the control.
        Dim Breite As Integer = Panel.Width - 1
        Dim Höhe As Integer = Panel.Height - 1

        Dim X As Integer = 0
        Dim Y As Integer = 0

        Using Verlauf As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(X, Y), New Point(X + (Breite * 2), Y), Panel.BackColor, Color.White), RahmenStift As New Pen(Color.Gray, 1)
            e.Graphics.FillRectangle(Verlauf, X, Y, Breite, Höhe)
            e.Graphics.DrawRectangle(RahmenStift, New Rectangle(X, Y, Breite, Höhe))
        End Using

    End Sub
    ''' <summary>
    ''' Same gradient fill as FarbverlaufMitRahmen_Paint, without the frame.
    ''' </summary>
    Private Sub Farbverlauf_Paint(sender As Object, e As PaintEventArgs)
        Dim Panel As Control = CType(sender, Control)

        Dim Breite As Integer = Panel.Width - 1
        Dim Höhe As Integer = Panel.Height - 1

        Dim X As Integer = 0
        Dim Y As Integer = 0

        Using Verlauf As New System.Drawing.Drawing2D.LinearGradientBrush(New Point(X, Y), New Point(X + (Breite * 2), Y), Panel.BackColor, Color.White)
            e.Graphics.FillRectangle(Verlauf, X, Y, Breite, Höhe)
        End Using

    End Sub

    ''' <summary>
    ''' Shared Paint handler for the listed panels. It replaces the standard border with a
    ''' light-gray 1-pixel frame.
    ''' </summary>
    Private Sub PaintEventAllerPanelsFuerRahmenSilber(sender As Object, e As PaintEventArgs) Handles Panel_RundumListViewLeistungen.Paint, Panel_Deposit.Paint, Panel_PreisPro.Paint, Panel_RechnungErstellen.Paint, Panel_Rabatt.Paint, Panel_RundUmVPEDokument.Paint, Panel_RundUmGruppenVorschlag.Paint
        Dim Panel As Panel = CType(sender, Panel) 'Type cast 

        ' Turning off the built-in border keeps it from being drawn in addition to the custom
        ' frame. It is reapplied on every paint.
        Panel.BorderStyle = BorderStyle.None 'Anschliessend BorderStyle auf None

        ' Width and height minus 1 so the whole frame, including the right and bottom lines, stays
        ' visible.
        Dim Rechteck As Rectangle = New Rectangle(0, 0, Panel.Width - 1, Panel.Height - 1) 'Die Grösse vom Rechteck definieren

        Using RahmenStift As New Pen(Color.FromArgb(224, 224, 224), 1)
            e.Graphics.DrawRectangle(RahmenStift, Rechteck) 'Zeichne Rahmen mit der Pen
        End Using

    End Sub
    ''' <summary>
    ''' Shows the basic-data tab: clears all tab states, highlights this button and places the panel
    ''' at fixed coordinates.
    ''' </summary>
    Private Sub Button_Grunddaten_Click(sender As Object, e As EventArgs) Handles Button_Grunddaten.Click

        ResetteAllePanels()

        Button_Grunddaten.ForeColor = Color.White
        Button_Grunddaten.BackColor = Color.LimeGreen

        With Panel_Grunddaten
            .Left = 16
            .Top = 101
            .Height = 641
            .Width = 823
            .Visible = True
        End With

        ' The combo box is filled before its Text is set. Its colour and label both come from
        ' Buchungsbalken, indexed by the status of ReservierungenDetails(1).
        BefuelleComboMitBuchungsstatus(ComboBox_Buchungsstatus)
        ComboBox_Buchungsstatus.BackColor = Buchungsbalken(ReservierungenDetails(1).status).Farbe
        ComboBox_Buchungsstatus.Text = Buchungsbalken(ReservierungenDetails(1).status).Bezeichnung

    End Sub

    ''' <summary>
    ''' Returns all four tab buttons to black on white and hides the four content panels, so the
    ''' calling handler can show exactly one.
    ''' </summary>
    Public Sub ResetteAllePanels()
        Button_Grunddaten.ForeColor = Color.Black
        Button_Grunddaten.BackColor = Color.White
        Button_Leistungen.ForeColor = Color.Black
        Button_Leistungen.BackColor = Color.White
        Button_GruppenBuchung.ForeColor = Color.Black
        Button_GruppenBuchung.BackColor = Color.White
        Button_Rechnungsvorschau.ForeColor = Color.Black
        Button_Rechnungsvorschau.BackColor = Color.White

        Panel_Grunddaten.Visible = False
        Panel_Leistungen.Visible = False
        Panel_Sonstiges.Visible = False
        Panel_Rechnungsvorschau.Visible = False

    End Sub
    ''' <summary>
    ''' Shows the services tab in the same way as the basic-data tab.
    ''' </summary>
    Private Sub Button_Leistungen_Click(sender As Object, e As EventArgs) Handles Button_Leistungen.Click

        ResetteAllePanels()

        Button_Leistungen.ForeColor = Color.White
        Button_Leistungen.BackColor = Color.LimeGreen

        With Panel_Leistungen
            .Left = 16
            .Top = 101
            .Height = 641
            .Width = 823
            .Visible = True
        End With

        ' Clears the group filter and search text before reloading, so the services list starts
        ' unfiltered. Focus then moves to the search box.
        ComboBox_Gruppe.Text = ""
        TextBox_LeistungenSuche.Text = ""

        ZeigeLeistungenInDerBuchungListview()
        TextBox_LeistungenSuche.Focus()
    End Sub

End Class
