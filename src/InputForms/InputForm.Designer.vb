Namespace InputForms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputForm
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
        KisyuKenBox = Place(New TextBox, 8, 8)
        GridColumn = NewColumn("機種名")
        Grid = Place(New DataGridView With {.Size = New Size(300, 260), .AllowUserToAddRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect}, 8, 36)
        Grid.Columns.Add(GridColumn)
        DetailLabel = NewLabel(8, 306)
        OkButton = Place(New Button, 233, 302, "OK")
        ClientSize = New Size(316, 334)
        Text = "機種検索"
        Controls.AddRange({KisyuKenBox, Grid, DetailLabel, OkButton})
    End Sub

    Friend WithEvents Grid As DataGridView
    Friend WithEvents GridColumn As DataGridViewTextBoxColumn
    Friend WithEvents OkButton As Button
    Friend WithEvents KisyuKenBox As TextBox
    Friend WithEvents DetailLabel As Label
End Class
End Namespace
