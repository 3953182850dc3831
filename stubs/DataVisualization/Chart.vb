' Stand-in for System.Windows.Forms.DataVisualization, whose Mono build throws NotImplementedException:
' only the members the program calls. A Chart paints its series as lines or columns, scaled to its size.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line = 3
        Column = 10
    End Enum

    Public Class ChartArea
    End Class

    Public Class DataPointCollection
        Inherits List(Of PointF)

        Public Sub AddXY(x As Double, y As Double)
            Add(New PointF(CSng(x), CSng(y)))
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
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
            Dim x0 = all.Min(Function(p) p.X) - 1, x1 = all.Max(Function(p) p.X) + 1
            Dim y0 = Math.Min(0, all.Min(Function(p) p.Y)), y1 = Math.Max(1, all.Max(Function(p) p.Y))
            Dim toScreen = Function(x As Single, y As Single) New PointF((x - x0) / (x1 - x0) * Width, (y1 - y) / (y1 - y0) * Height)
            Dim zero = toScreen(0, 0).Y
            e.Graphics.DrawLine(Pens.Gray, 0, zero, Width, zero)
            For Each s In Series
                Dim points = s.Points.Select(Function(p) toScreen(p.X, p.Y)).ToArray()
                If s.ChartType = SeriesChartType.Column Then
                    Dim w = CSng(Width / (x1 - x0) * 0.8)
                    For Each p In points
                        e.Graphics.FillRectangle(Brushes.SteelBlue, p.X - w / 2, Math.Min(p.Y, zero), w, Math.Abs(zero - p.Y))
                    Next
                ElseIf points.Length > 1 Then
                    e.Graphics.DrawLines(Pens.Blue, points)
                End If
            Next
        End Sub
    End Class

End Namespace
