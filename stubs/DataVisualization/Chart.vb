' Stand-in for Mono's unimplemented System.Windows.Forms.DataVisualization: only the members the program calls.
Namespace Charting

    Public Enum SeriesChartType
        Line
        Column
    End Enum

    Public Class DataPointCollection
        Inherits List(Of PointF)

        ''' <summary>
        ''' Stores single-precision PointF and returns nothing; the library's AddXY keeps doubles in
        ''' a DataPoint and returns its index.
        ''' </summary>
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

        Public ReadOnly Property Series As New List(Of Series)

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            For Each s In Series
                Dim top = s.Points.Select(Function(p) Math.Abs(p.Y)).DefaultIfEmpty().Max() * 2 + 1, gap = Width / (s.Points.Count + 1)
                Dim points = s.Points.Select(Function(p, i) New PointF((i + 1) * gap, Height * (0.5 - p.Y / top))).ToArray()
                If s.ChartType = SeriesChartType.Line AndAlso points.Length > 1 Then e.Graphics.DrawLines(Pens.Blue, points)
                For Each p In points.Where(Function(q) s.ChartType = SeriesChartType.Column)
                    e.Graphics.DrawLine(New Pen(Color.SteelBlue, 6), p.X, Height \ 2, p.X, p.Y)
                Next
            Next
        End Sub
    End Class

End Namespace
