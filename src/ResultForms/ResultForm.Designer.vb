Namespace ResultForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResultForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        FirstBindingSource = New BindingSource
        SecondBindingSource = New BindingSource
        StatisticsGrid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        FirstChart = New DataVisualization.Charting.Chart With {.Dock = DockStyle.Fill}
        FirstChart.ChartAreas.Add(New DataVisualization.Charting.ChartArea)
        FirstChart.Series.Add(New DataVisualization.Charting.Series With {.ChartType = DataVisualization.Charting.SeriesChartType.Line})
        SecondChart = New DataVisualization.Charting.Chart With {.Dock = DockStyle.Fill}
        SecondChart.ChartAreas.Add(New DataVisualization.Charting.ChartArea)
        SecondChart.Series.Add(New DataVisualization.Charting.Series With {.ChartType = DataVisualization.Charting.SeriesChartType.Column})
        ThirdChart = New DataVisualization.Charting.Chart With {.Dock = DockStyle.Fill}
        ThirdChart.ChartAreas.Add(New DataVisualization.Charting.ChartArea)
        ThirdChart.Series.Add(New DataVisualization.Charting.Series With {.ChartType = DataVisualization.Charting.SeriesChartType.Column})
        FirstTab = New TabPage With {.Text = "日別"}
        FirstTab.Controls.Add(StatisticsGrid)
        SecondTab = New TabPage With {.Text = "推移"}
        SecondTab.Controls.Add(FirstChart)
        ThirdTab = New TabPage With {.Text = "人別"}
        ThirdTab.Controls.Add(SecondChart)
        FourthTab = New TabPage With {.Text = "分布"}
        FourthTab.Controls.Add(ThirdChart)
        ResultTabs = New TabControl With {.Location = New Point(8, 8), .Size = New Size(620, 380)}
        ResultTabs.TabPages.AddRange({FirstTab, SecondTab, ThirdTab, FourthTab})
        FirstLabel = NewLabel(8, 400, "")
        SecondLabel = NewLabel(260, 400, "")
        OkButton = New Button With {.Location = New Point(553, 396), .Text = "閉じる"}
        ClientSize = New Size(636, 428)
        Text = "結果"
        Controls.AddRange({ResultTabs, FirstLabel, SecondLabel, OkButton})
    End Sub

    Friend WithEvents StatisticsGrid As DataGridView
    Friend WithEvents OkButton As Button
    Friend WithEvents FirstLabel As Label
    Friend WithEvents SecondLabel As Label
    Friend WithEvents ResultTabs As TabControl
    Friend WithEvents FirstTab As TabPage
    Friend WithEvents SecondTab As TabPage
    Friend WithEvents FirstBindingSource As BindingSource
    Friend WithEvents SecondBindingSource As BindingSource
    Friend WithEvents FirstChart As DataVisualization.Charting.Chart
    Friend WithEvents ThirdTab As TabPage
    Friend WithEvents SecondChart As DataVisualization.Charting.Chart
    Friend WithEvents FourthTab As TabPage
    Friend WithEvents ThirdChart As DataVisualization.Charting.Chart
    Private DataGrid1 As DataGrid
End Class
End Namespace
