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
