' Stand-in for System.Windows.Forms.DataVisualization, whose Mono build throws NotImplementedException:
' only the members the program calls. A Chart paints its series as lines or columns, scaled to its size.
Namespace Charting

    Public Enum SeriesChartType
        Line
        Column
    End Enum

    Public Class ChartArea
    End Class

    Public Class DataPointCollection
        Inherits List(Of PointF)

        Public Sub AddXY(x As Double, y As Double)
            Add(New PointF(x, y))
        End Sub
    End Class

    Public Class Series
        Public Property ChartType As SeriesChartType
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Series As New List(Of Series)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim all = Series.SelectMany(Function(s) s.Points).ToList()
            If all.Count = 0 Then Return
            Dim x0 = all.Min(Function(p) p.X) - 1, xs = Width / (all.Max(Function(p) p.X) + 1 - x0)
            Dim y1 = Math.Max(0, all.Max(Function(p) p.Y)), ys = Height / (y1 - Math.Min(0, all.Min(Function(p) p.Y)) + 1)
            For Each s In Series
                Dim points = s.Points.Select(Function(p) New PointF((p.X - x0) * xs, (y1 - p.Y) * ys)).ToArray()
                If s.ChartType = SeriesChartType.Line AndAlso points.Length > 1 Then e.Graphics.DrawLines(Pens.Blue, points)
                For Each p In points.Where(Function(q) s.ChartType = SeriesChartType.Column)
                    e.Graphics.FillRectangle(Brushes.SteelBlue, p.X - xs / 3, Math.Min(p.Y, y1 * ys), xs * 2 / 3, Math.Abs(y1 * ys - p.Y))
                Next
            Next
        End Sub
    End Class

End Namespace
