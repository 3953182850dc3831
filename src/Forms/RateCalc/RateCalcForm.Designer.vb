Namespace Forms.RateCalc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RateCalcForm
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KakuhenCombo As System.Windows.Forms.ComboBox
    Friend WithEvents StkaisuBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents HesoGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HesoGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DenGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DenGrid As System.Windows.Forms.DataGridView
    Friend WithEvents StateGroup As System.Windows.Forms.GroupBox
    Friend WithEvents StateGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TujyouBox As System.Windows.Forms.TextBox
    Friend WithEvents KoukakuBox As System.Windows.Forms.TextBox
    Friend WithEvents StateNameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KakuritsuColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DenSapoColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KomentColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NameBox As System.Windows.Forms.TextBox
    Friend WithEvents NowStateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TousenColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FuriwakeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NextStateColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JitanColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AtakaColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FirstColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SecondColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ThirdColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RateDenColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KindColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JitanDenColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ataka2Column As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
End Namespace
