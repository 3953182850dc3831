Namespace ResultForms
Public Class ResultForm

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf ResultForm_Load
        AddHandler StatisticsGrid.CellPainting, AddressOf StatisticsGrid_CellPainting
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler ResultTabs.Selecting, AddressOf ResultTabs_Selecting
        AddHandler FirstChart.Click, AddressOf FirstChart_Click
    End Sub

    ''' <summary>
    ''' Flipped by each click on FirstChart; when set, the first chart plots cumulative profit
    ''' instead of each row's profit.
    ''' </summary>
    Private RunningTotal As Boolean

    Private Sub ResultForm_Load(sender As Object, e As EventArgs)
        Dim profits = Values(FirstBindingSource, "粗利")
        StatisticsGrid.DataSource = FirstBindingSource
        FirstLabel.Text = "粗利 合計 " & Format(profits.Sum(), "#,0")
        SecondLabel.Text = "1日平均 粗利 " & Format(profits.Average(), "#,0")
    End Sub

    Private Sub StatisticsGrid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
        ' The IsNumeric check stops text cells from reaching the comparison, so only negative
        ' numbers turn red.
        If IsNumeric(e.Value) AndAlso e.Value < 0 Then e.CellStyle.ForeColor = Color.Red
    End Sub

    Private Sub ResultTabs_Selecting(sender As Object, e As TabControlCancelEventArgs)
        Dim profits = Values(FirstBindingSource, "粗利"), players = Values(SecondBindingSource, "収支")
        ' Each point sums a prefix of the list, so profits 100, -50, 30 become running totals 100,
        ' 50, 80 at x = 1, 2, 3.
        If e.TabPage Is SecondTab Then Fill(FirstChart, profits.Select(Function(p, i) New PointF(i + 1, If(RunningTotal, profits.Take(i + 1).Sum(), p))))
        If e.TabPage Is ThirdTab Then Fill(SecondChart, players.Select(Function(p, i) New PointF(i + 1, p)))
        ' Builds a histogram in 10000-wide buckets keyed by Floor. For example, 25000 falls in
        ' bucket 2 and -15000 in bucket -2, and each point's Y is that bucket's count.
        If e.TabPage Is FourthTab Then Fill(ThirdChart, players.GroupBy(Function(p) Math.Floor(p / 10000)).OrderBy(Function(b) b.Key).Select(Function(b) New PointF(b.Key, b.Count())))
    End Sub

    Private Sub FirstChart_Click(sender As Object, e As EventArgs)
        RunningTotal = Not RunningTotal
        ' Re-runs the tab handler as if SecondTab were being selected, so the first chart redraws
        ' at once in the new mode.
        ResultTabs_Selecting(sender, New TabControlCancelEventArgs(SecondTab, 1, False, TabControlAction.Selecting))
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub Fill(chart As Chart, points As IEnumerable(Of PointF))
        ' Clearing first keeps points from piling up each time a tab is selected again.
        chart.Series(0).Points.Clear()
        points.ToList().ForEach(Sub(p) chart.Series(0).Points.AddXY(p.X, p.Y))
        chart.Invalidate()
    End Sub

    Private Function Values(source As BindingSource, column As String) As List(Of Double)
        ' The source must be bound to a DataTable, and every value in the column goes through
        ' CDbl.
        Return CType(source.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(column))).ToList()
    End Function

End Class
End Namespace
