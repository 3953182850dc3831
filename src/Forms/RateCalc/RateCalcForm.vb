Namespace Forms.RateCalc
Partial Public Class RateCalcForm

    Public Sub New()
        InitializeComponent()
        ' Handlers are attached after InitializeComponent, because the controls they reference are
        ' created there.
        AddHandler Me.Load, AddressOf RateCalcForm_Load
        AddHandler KakuhenCombo.SelectedIndexChanged, AddressOf KakuhenCombo_SelectedIndexChanged
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler HesoGrid.CellContentClick, AddressOf HesoGrid_CellContentClick
    End Sub

End Class
End Namespace
