' Stand-in for System.Windows.Forms.DataVisualization.Charting (Mono's assembly throws NotImplementedException):
' the chart keeps its series and points and draws them plainly as bars.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class ChartArea
        Public Property Name As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class BorderSkin
        Public Property BorderColor As Color
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Chart As Chart

        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Add(New DataPoint With {.AxisLabel = Convert.ToString(xValue), .YValues = {Convert.ToDouble(yValue)}})
            Chart?.Invalidate()
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits Collection(Of Legend)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Friend Chart As Chart

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Chart = Chart
            MyBase.InsertItem(index, item)
            Chart.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property BorderSkin As New BorderSkin
        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Legends As New LegendCollection
        Public ReadOnly Property Series As New SeriesCollection With {.Chart = Me}
        Public Property PaletteCustomColors As Color()

        Public Sub New()
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Every series is drawn as grouped vertical bars in one plot area scaled to the largest Y
        ''' value. ChartAreas, Legends and BorderSkin are kept but never consulted, whereas the
        ''' System.Windows.Forms chart places each series in its named chart area, draws it by its
        ''' chart type, and renders legends and border skins.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim anzahl = Series.Select(Function(s) s.Points.Count).DefaultIfEmpty(0).Max()
            If anzahl = 0 Then Return
            Dim maxY = Math.Max(1, Series.SelectMany(Function(s) s.Points).Max(Function(p) p.YValues(0)))
            Dim r As New Rectangle(50, 10, Width - 60, Height - 40)
            g.DrawLine(Pens.Black, r.Left, r.Top, r.Left, r.Bottom)
            g.DrawLine(Pens.Black, r.Left, r.Bottom, r.Right, r.Bottom)
            g.DrawString(maxY.ToString("0.##"), Font, Brushes.Black, 2, r.Top)
            Dim breite = r.Width / anzahl
            For si = 0 To Series.Count - 1
                Dim s = Series(si)
                Dim farbe = If(PaletteCustomColors IsNot Nothing AndAlso si < PaletteCustomColors.Length, PaletteCustomColors(si), Color.SteelBlue)
                Using pinsel As New SolidBrush(farbe)
                    For i = 0 To s.Points.Count - 1
                        Dim h = CSng(Math.Max(0, s.Points(i).YValues(0)) / maxY * r.Height)
                        Dim b = breite * 0.8 / Series.Count
                        g.FillRectangle(pinsel, CSng(r.Left + breite * (i + 0.1) + b * si), r.Bottom - h, CSng(b), h)
                        If si = 0 Then g.DrawString(s.Points(i).AxisLabel, Font, Brushes.Black, CSng(r.Left + breite * i), r.Bottom + 2)
                    Next
                    g.DrawString(s.Name, Font, pinsel, r.Right - 100, r.Top + 14 * si)
                End Using
            Next
        End Sub
    End Class

End Namespace
