Namespace Simulation.Ui
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimulationForm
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
        TitleLabel = NewLabel(8, 8)
        ValueLabel2 = NewLabel(8, 22, "通常 1/")
        NormalBox = NewNumber(100, 20, 319.7D, 9999, 1)
        ValueLabel12 = NewLabel(8, 50, "確変 1/")
        DenSelectBox = NewNumber(100, 48, 39.9D, 9999, 1)
        ValueLabel13 = NewLabel(190, 50, "高確")
        ValueLabel14 = NewLabel(8, 78, "時短 1/")
        DenSelectNormalBox = NewNumber(100, 76, 319.7D, 9999, 1)
        ValueLabel15 = NewLabel(190, 78, "電サポ")
        ValueLabel5 = NewLabel(8, 106, "回転率")
        SpinRateBox = NewNumber(100, 104, 18, 100, 1)
        ValueLabel7 = NewLabel(190, 106, "回/千円")
        ValueLabel10 = NewLabel(8, 134, "賞球")
        AttackBox1 = NewNumber(100, 132, 15)
        ValueLabel11 = NewLabel(8, 162, "カウント")
        AttackBox2 = NewNumber(100, 160, 10)
        ValueLabel9 = NewLabel(8, 190, "出玉率 %")
        DedamaRateBox = NewNumber(100, 188, 100, 999)
        ValueLabel6 = NewLabel(290, 22, "ベース %")
        DenRateBox = NewNumber(390, 20, 100, 999)
        ValueLabel17 = NewLabel(290, 50, "発射数")
        DenKBox = NewNumber(390, 48, 5)
        ValueLabel8 = NewLabel(290, 78, "換金率")
        ExchangeRateBox = NewNumber(390, 76, 4, 100, 2)
        ValueLabel18 = NewLabel(290, 106, "台数")
        QuantityBox = NewNumber(390, 104, 1, 999)
        ValueLabel3 = NewLabel(290, 134, "稼働日数")
        OperatingDayBox = NewNumber(390, 132, 30, 999)
        ValueLabel4 = NewLabel(290, 162, "稼働人数")
        OperatingHumanBox = NewNumber(390, 160, 3)
        ValueLabel16 = NewLabel(290, 190, "稼働率 %")
        CoefficientKBox = NewNumber(390, 188, 80)
        SettingsGroup = NewGroup(8, 30, 560, 220, "設定")
        SettingsGroup.Controls.AddRange({ValueLabel2, NormalBox, ValueLabel12, DenSelectBox, ValueLabel13, ValueLabel14, DenSelectNormalBox, ValueLabel15, ValueLabel5, SpinRateBox, ValueLabel7, ValueLabel10, AttackBox1, ValueLabel11, AttackBox2, ValueLabel9, DedamaRateBox, ValueLabel6, DenRateBox, ValueLabel17, DenKBox, ValueLabel8, ExchangeRateBox, ValueLabel18, QuantityBox, ValueLabel3, OperatingDayBox, ValueLabel4, OperatingHumanBox, ValueLabel16, CoefficientKBox})
        StRadio = Place(New RadioButton With {.Checked = True}, 8, 18, "ST")
        JikaiRadio = Place(New RadioButton, 8, 42, "次回")
        TenrakuRadio = Place(New RadioButton, 8, 66, "転落")
        StockRemainBox = NewNumber(120, 18, 100, 99999)
        GroupBox3 = NewGroup(580, 30, 250, 96, "確変タイプ")
        GroupBox3.Controls.AddRange({StRadio, JikaiRadio, TenrakuRadio, StockRemainBox})
        LimitRadio = Place(New RadioButton With {.Checked = True}, 8, 18, "持ち玉")
        LimitBox = NewNumber(120, 18, 5000, 99999)
        DentyuRadio = Place(New RadioButton, 8, 42, "電サポ終了")
        TorikiriRadio = Place(New RadioButton, 8, 66, "取り切り")
        GroupBox6 = NewGroup(840, 30, 250, 96, "ヤメ")
        GroupBox6.Controls.AddRange({LimitRadio, LimitBox, DentyuRadio, TorikiriRadio})
        ValueLabel23 = NewLabel(8, 22, "開店")
        OperatingOpenBox = NewNumber(60, 20, 10, 23)
        ValueLabel24 = NewLabel(122, 22, ":")
        OperatingOpenFBox = NewNumber(132, 20, 0, 59)
        ValueLabel25 = NewLabel(200, 22, "閉店")
        OperatingEndIBox = NewNumber(240, 20, 22, 24)
        ValueLabel26 = NewLabel(302, 22, ":")
        OperatingEndFBox = NewNumber(312, 20, 45, 59)
        ValueLabel27 = NewLabel(380, 22, "時:分")
        CheckBox3 = Place(New CheckBox, 8, 46, "時間指定")
        ValueLabel19 = NewLabel(120, 50, "開始")
        StartBox = NewNumber(160, 48, 10, 23)
        ValueLabel20 = NewLabel(222, 50, ":00")
        ValueLabel21 = NewLabel(260, 50, "終了")
        EndBox = NewNumber(300, 48, 22, 24)
        ValueLabel22 = NewLabel(362, 50, ":")
        EndFunBox = NewNumber(372, 48, 0, 59)
        ValueLabel28 = NewLabel(8, 78, "稼働時間")
        TimeLabel = NewLabel(160, 78)
        GroupBox4 = NewGroup(580, 132, 510, 100, "営業時間")
        GroupBox4.Controls.AddRange({ValueLabel23, OperatingOpenBox, ValueLabel24, OperatingOpenFBox, ValueLabel25, OperatingEndIBox, ValueLabel26, OperatingEndFBox, ValueLabel27, CheckBox3, ValueLabel19, StartBox, ValueLabel20, ValueLabel21, EndBox, ValueLabel22, EndFunBox, ValueLabel28, TimeLabel})
        ValueLabel31 = NewLabel(8, 22, "通常")
        NormalIntervalBox = NewNumber(60, 20, 7)
        ValueLabel32 = NewLabel(122, 22, "秒")
        ValueLabel33 = NewLabel(150, 22, "電サポ")
        SapoItemBox = NewNumber(210, 20, 4)
        ValueLabel34 = NewLabel(272, 22, "秒")
        ValueLabel35 = NewLabel(300, 22, "1R")
        AtariItemBox = NewNumber(330, 20, 10)
        ValueLabel36 = NewLabel(392, 22, "秒")
        GroupBox5 = NewGroup(580, 238, 510, 50, "所要時間")
        GroupBox5.Controls.AddRange({ValueLabel31, NormalIntervalBox, ValueLabel32, ValueLabel33, SapoItemBox, ValueLabel34, ValueLabel35, AtariItemBox, ValueLabel36})
        CheckBox1 = Place(New CheckBox, 8, 262, "乱数固定")
        CheckBox2 = Place(New CheckBox With {.Checked = True}, 120, 262, "結果画面")
        SpecButton = Place(New Button, 8, 298, "スペック")
        SimulateButton = Place(New Button, 104, 298, "開始")
        SaveButton1 = Place(New Button, 200, 298, "条件保存")
        OpenButton = Place(New Button, 296, 298, "条件読込")
        SaveButton2 = Place(New Button, 392, 298, "結果保存")
        DatabaseButton = Place(New Button With {.Width = 90}, 488, 298, "データベース")
        ExitButton = Place(New Button, 584, 298, "終了")
        ProgressBar = Place(New ProgressBar, 690, 298)
        ProgressLabel = NewLabel(800, 302)
        ProgressLabel2 = NewLabel(880, 302)
        Column1 = NewColumn("項目")
        Column2 = NewColumn("値")
        SimResultGrid = Place(New DataGridView With {.Size = New Size(300, 220), .AllowUserToAddRows = False}, 8, 20)
        SimResultGrid.Columns.AddRange(Column1, Column2)
        TouseColumn = NewColumn("当選")
        DedamaColumn = NewColumn("出玉")
        AttackColumn = NewColumn("回数")
        DedamaGrid = Place(New DataGridView With {.Size = New Size(400, 220), .AllowUserToAddRows = False}, 320, 20)
        DedamaGrid.Columns.AddRange(TouseColumn, DedamaColumn, AttackColumn)
        NormalLabel = NewLabel(740, 24)
        NormalSenLabel = NewLabel(740, 50)
        ResultNormalLabel = NewLabel(740, 76)
        ResultJitanLabel = NewLabel(740, 102)
        ResultSentLabel = NewLabel(740, 128)
        ResultTimeLabel = NewLabel(740, 154)
        ResultGroup = NewGroup(8, 332, 1082, 250, "結果")
        ResultGroup.Controls.AddRange({SimResultGrid, DedamaGrid, NormalLabel, NormalSenLabel, ResultNormalLabel, ResultJitanLabel, ResultSentLabel, ResultTimeLabel})
        Timer = New Timer
        OpenFileDialog = New OpenFileDialog With {.Filter = "*.txt|*.txt"}
        SaveFileDialog = New SaveFileDialog With {.Filter = "*.txt|*.txt"}
        ClientSize = New Size(1100, 590)
        Text = "シミュレーション"
        Controls.AddRange({TitleLabel, SettingsGroup, GroupBox3, GroupBox6, GroupBox4, GroupBox5, CheckBox1, CheckBox2, SpecButton, SimulateButton, SaveButton1, OpenButton, SaveButton2, DatabaseButton, ExitButton, ProgressBar, ProgressLabel, ProgressLabel2, ResultGroup})
    End Sub

    Friend WithEvents SettingsGroup As GroupBox
    Friend WithEvents ResultGroup As GroupBox
    Friend WithEvents TitleLabel As Label
    Friend WithEvents SimResultGrid As DataGridView
    Friend WithEvents DedamaRateBox As NumericUpDown
    Friend WithEvents ExchangeRateBox As NumericUpDown
    Friend WithEvents DenRateBox As NumericUpDown
    Friend WithEvents SpinRateBox As NumericUpDown
    Friend WithEvents OperatingHumanBox As NumericUpDown
    Friend WithEvents OperatingDayBox As NumericUpDown
    Friend WithEvents NormalBox As NumericUpDown
    Friend WithEvents ValueLabel9 As Label
    Friend WithEvents ValueLabel8 As Label
    Friend WithEvents ValueLabel6 As Label
    Friend WithEvents ValueLabel5 As Label
    Friend WithEvents ValueLabel4 As Label
    Friend WithEvents ValueLabel3 As Label
    Friend WithEvents ValueLabel2 As Label
    Friend WithEvents SimulateButton As Button
    Friend WithEvents SpecButton As Button
    Friend WithEvents SaveButton1 As Button
    Friend WithEvents SaveButton2 As Button
    Friend WithEvents OpenButton As Button
    Friend WithEvents ExitButton As Button
    Friend WithEvents DedamaGrid As DataGridView
    Friend WithEvents AttackBox2 As NumericUpDown
    Friend WithEvents AttackBox1 As NumericUpDown
    Friend WithEvents ValueLabel11 As Label
    Friend WithEvents ValueLabel10 As Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents TouseColumn As DataGridViewTextBoxColumn
    Friend WithEvents DedamaColumn As DataGridViewTextBoxColumn
    Friend WithEvents AttackColumn As DataGridViewTextBoxColumn
    Friend WithEvents ValueLabel7 As Label
    Friend WithEvents ProgressLabel As Label
    Friend WithEvents DenSelectBox As NumericUpDown
    Friend WithEvents ValueLabel12 As Label
    Friend WithEvents ValueLabel13 As Label
    Friend WithEvents ProgressLabel2 As Label
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents DenSelectNormalBox As NumericUpDown
    Friend WithEvents ValueLabel14 As Label
    Friend WithEvents ValueLabel15 As Label
    Friend WithEvents DenKBox As NumericUpDown
    Friend WithEvents ValueLabel17 As Label
    Friend WithEvents CoefficientKBox As NumericUpDown
    Friend WithEvents ValueLabel16 As Label
    Friend WithEvents QuantityBox As NumericUpDown
    Friend WithEvents ValueLabel18 As Label
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents NormalLabel As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents StockRemainBox As NumericUpDown
    Friend WithEvents TenrakuRadio As RadioButton
    Friend WithEvents StRadio As RadioButton
    Friend WithEvents JikaiRadio As RadioButton
    Friend WithEvents NormalSenLabel As Label
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents ResultSentLabel As Label
    Friend WithEvents ResultJitanLabel As Label
    Friend WithEvents ResultNormalLabel As Label
    Friend WithEvents ResultTimeLabel As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents ValueLabel35 As Label
    Friend WithEvents AtariItemBox As NumericUpDown
    Friend WithEvents ValueLabel36 As Label
    Friend WithEvents ValueLabel33 As Label
    Friend WithEvents SapoItemBox As NumericUpDown
    Friend WithEvents ValueLabel34 As Label
    Friend WithEvents ValueLabel32 As Label
    Friend WithEvents NormalIntervalBox As NumericUpDown
    Friend WithEvents ValueLabel31 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents ValueLabel26 As Label
    Friend WithEvents OperatingEndFBox As NumericUpDown
    Friend WithEvents ValueLabel27 As Label
    Friend WithEvents OperatingEndIBox As NumericUpDown
    Friend WithEvents ValueLabel28 As Label
    Friend WithEvents ValueLabel25 As Label
    Friend WithEvents OperatingOpenFBox As NumericUpDown
    Friend WithEvents ValueLabel23 As Label
    Friend WithEvents OperatingOpenBox As NumericUpDown
    Friend WithEvents ValueLabel24 As Label
    Friend WithEvents ValueLabel22 As Label
    Friend WithEvents EndFunBox As NumericUpDown
    Friend WithEvents ValueLabel21 As Label
    Friend WithEvents EndBox As NumericUpDown
    Friend WithEvents ValueLabel20 As Label
    Friend WithEvents StartBox As NumericUpDown
    Friend WithEvents ValueLabel19 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents TimeLabel As Label
    Friend WithEvents LimitRadio As RadioButton
    Friend WithEvents LimitBox As NumericUpDown
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents DentyuRadio As RadioButton
    Friend WithEvents TorikiriRadio As RadioButton
    Friend WithEvents DatabaseButton As Button
End Class
End Namespace
