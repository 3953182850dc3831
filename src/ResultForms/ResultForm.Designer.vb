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
        StatisticsGrid = New DataGridView With {.Dock = DockStyle.Fill}
        FirstChart = NewChart(SeriesChartType.Line)
        SecondChart = NewChart(SeriesChartType.Column)
        ThirdChart = NewChart(SeriesChartType.Column)
        FirstTab = New TabPage("日別")
        FirstTab.Controls.Add(StatisticsGrid)
        SecondTab = New TabPage("推移")
        SecondTab.Controls.Add(FirstChart)
        ThirdTab = New TabPage("人別")
        ThirdTab.Controls.Add(SecondChart)
        FourthTab = New TabPage("分布")
        FourthTab.Controls.Add(ThirdChart)
        ResultTabs = Place(New TabControl With {.Size = New Size(620, 380)}, 8, 8)
        ResultTabs.TabPages.AddRange({FirstTab, SecondTab, ThirdTab, FourthTab})
        FirstLabel = NewLabel(8, 400)
        SecondLabel = NewLabel(260, 400)
        OkButton = Place(New Button, 553, 396, "閉じる")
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
