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

    Private Sub InitializeComponent()
        Label4 = NewLabel(8, 12, "機種名")
        NameBox = Place(New TextBox, 110, 8)
        Label1 = NewLabel(8, 40, "確変タイプ")
        KakuhenCombo = Place(New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 110, 36)
        KakuhenCombo.Items.AddRange({"ST", "次回", "転落"})
        Label2 = NewLabel(240, 40, "ST回数")
        StkaisuBox = NewNumber(300, 36, 100, 99999)
        Label3 = NewLabel(8, 68, "通常・高確 1/")
        TujyouBox = Place(New TextBox, 110, 64, "319.7")
        KoukakuBox = Place(New TextBox, 215, 64, "39.9")
        StateNameColumn = NewColumn("状態")
        KakuritsuColumn = NewColumn("確率")
        DenSapoColumn = NewColumn("電サポ")
        KomentColumn = NewColumn("コメント")
        StateGrid = New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        StateGrid.Columns.AddRange(StateNameColumn, KakuritsuColumn, DenSapoColumn, KomentColumn)
        StateGroup = NewGroup(370, 4, 460, 120, "状態")
        StateGroup.Controls.Add(StateGrid)
        NowStateColumn = NewColumn("現状態")
        TousenColumn = NewColumn("当選")
        FuriwakeColumn = NewColumn("振分")
        RateColumn = NewColumn("確率", True)
        NextStateColumn = NewColumn("次状態")
        JitanColumn = NewColumn("時短")
        AtakaColumn = NewColumn("R")
        FirstColumn = NewColumn("1連", True)
        SecondColumn = NewColumn("2連", True)
        ThirdColumn = NewColumn("3連", True)
        HesoGrid = New DataGridView With {.Dock = DockStyle.Fill}
        HesoGrid.Columns.AddRange(NowStateColumn, TousenColumn, FuriwakeColumn, RateColumn, NextStateColumn, JitanColumn, AtakaColumn, FirstColumn, SecondColumn, ThirdColumn)
        HesoGroup = NewGroup(8, 130, 1060, 200, "ヘソ振り分け")
        HesoGroup.Controls.Add(HesoGrid)
        RateDenColumn = NewColumn("振分")
        KindColumn = NewColumn("次状態")
        JitanDenColumn = NewColumn("時短")
        Ataka2Column = NewColumn("R")
        DenGrid = New DataGridView With {.Dock = DockStyle.Fill}
        DenGrid.Columns.AddRange(RateDenColumn, KindColumn, JitanDenColumn, Ataka2Column)
        DenGroup = NewGroup(8, 336, 500, 160, "電チュー振り分け")
        DenGroup.Controls.Add(DenGrid)
        OkButton = Place(New Button, 990, 470, "OK")
        ClientSize = New Size(1076, 504)
        Text = "スペック"
        Controls.AddRange({Label4, NameBox, Label1, KakuhenCombo, Label2, StkaisuBox, Label3, TujyouBox, KoukakuBox, StateGroup, HesoGroup, DenGroup, OkButton})
    End Sub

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
