Namespace ResultForms
Public Class ResultForm

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf ResultForm_Load
        ' Attached after InitializeComponent, since grid, button, tabs and chart are Nothing until
        ' it runs.
        AddHandler StatisticsGrid.CellPainting, AddressOf StatisticsGrid_CellPainting
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler ResultTabs.Selecting, AddressOf ResultTabs_Selecting
        AddHandler FirstChart.Click, AddressOf FirstChart_Click
    End Sub

    Private RunningTotal As Boolean

    Private Sub ResultForm_Load(sender As Object, e As EventArgs)
        StatisticsGrid.DataSource = FirstBindingSource
        Dim days As DataTable = FirstBindingSource.DataSource
        FirstLabel.Text = "粗利 合計 " & Format(days.Compute("Sum([粗利])", ""), "#,0") & "円"
        SecondLabel.Text = "1日平均 粗利 " & Format(days.Compute("Avg([粗利])", ""), "#,0") & "円"
    End Sub

    Private Sub StatisticsGrid_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs)
        If IsNumeric(e.Value) AndAlso e.Value < 0 Then e.CellStyle.ForeColor = Color.Red
    End Sub

    Private Sub ResultTabs_Selecting(sender As Object, e As TabControlCancelEventArgs)
        Dim players = CType(SecondBindingSource.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CDbl(r("収支"))).ToList()
        If e.TabPage Is SecondTab Then FillFirstChart()
        If e.TabPage Is ThirdTab Then
            SecondChart.Series(0).Points.Clear()
            For i = 0 To players.Count - 1
                SecondChart.Series(0).Points.AddXY(i + 1, players(i))
            Next
        End If
        If e.TabPage Is FourthTab Then
            ThirdChart.Series(0).Points.Clear()
            For Each band In players.GroupBy(Function(p) Math.Floor(p / 10000))
                ThirdChart.Series(0).Points.AddXY(band.Key, band.Count())
            Next
        End If
    End Sub

    Private Sub FirstChart_Click(sender As Object, e As EventArgs)
        RunningTotal = Not RunningTotal
        FillFirstChart()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    ''' <summary>粗利 per day, or its running total.</summary>
    Private Sub FillFirstChart()
        Dim sum = 0.0
        FirstChart.Series(0).Points.Clear()
        For Each r As DataRow In CType(FirstBindingSource.DataSource, DataTable).Rows
            sum = If(RunningTotal, sum, 0) + r("粗利")
            FirstChart.Series(0).Points.AddXY(r("日"), sum)
        Next
        FirstChart.Invalidate()
    End Sub

End Class
End Namespace
