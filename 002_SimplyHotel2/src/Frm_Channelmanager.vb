Public Class Frm_Channelmanager

    Private Sub Frm_Channelmanager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimePicker_Von.Value = Today
        ZeigeVorschau()
    End Sub

    Private Sub Zeitraum_Geaendert(sender As Object, e As EventArgs) Handles DateTimePicker_Von.ValueChanged, NumericUpDown_Tage.ValueChanged
        If Visible Then ZeigeVorschau()
    End Sub

    ''' <summary>
    ''' One row per day, one column per category with rooms: free online rooms and the price, as
    ''' GetFreieZimmerInZeitaum computes them for the channel manager. The column header shows the
    ''' rooms of the category and, in brackets, how many of them are offered online.
    ''' </summary>
    Private Sub ZeigeVorschau()
        Me.Cursor = Cursors.WaitCursor
        GetFreieZimmerInZeitaum(DateTimePicker_Von.Value.Date, DateTimePicker_Von.Value.Date.AddDays(CInt(NumericUpDown_Tage.Value) - 1), True)
        Dim Spalten As New List(Of Integer)
        With ListView_Vorschau
            .BeginUpdate()
            .Clear()
            .Columns.Add("Datum", 110, HorizontalAlignment.Left)
            For k = 1 To MaxKategorien
                If Kategorien(k).Bezeichnung <> "" And Kategorien(k).RoomCount > 0 Then
                    Spalten.Add(k)
                    .Columns.Add(Kategorien(k).Bezeichnung & If(Kategorien(k).InventoryCode <> "", " [" & Kategorien(k).InventoryCode & "]", "") & " " & Kategorien(k).RoomCount.ToString & "(" & Kategorien(k).OnlineFrei.ToString & ")", 170, HorizontalAlignment.Right)
                End If
            Next
            For t = 0 To ZimmerFreiArray.GetUpperBound(1)
                Dim Tag As Date = DateTimePicker_Von.Value.Date.AddDays(t)
                Dim Zeile As ListViewItem = .Items.Add(WochentageKurz(Weekday(Tag)) & " " & Tag.ToString("dd.MM.yyyy"))
                For Each k In Spalten
                    Zeile.SubItems.Add(ZimmerFreiArray(k, t) & " frei | " & FormatNumber(ZimmerFreiArrayEndPreis(k, t), 2) & " " & Firmendaten(1).WaehrungsKuerzelHauptwaehrung)
                Next
            Next
            .EndUpdate()
        End With
        Me.Cursor = Cursors.Default
    End Sub

End Class
