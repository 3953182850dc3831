Namespace InputForms
Public Class InputForm

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf InputForm_Load
        ' Wired after InitializeComponent; before it these controls are still Nothing.
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler KisyuKenBox.KeyPress, AddressOf KisyuKenBox_KeyPress
    End Sub

End Class
End Namespace
