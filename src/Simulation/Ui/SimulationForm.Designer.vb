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
