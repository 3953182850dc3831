Namespace ResultForms
Public Class ResultForm

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf ResultForm_Load
        ' Attached after InitializeComponent, since grid, button, tabs and chart are Nothing until
        ' it runs.
        AddHandler StatisticsGrid.CellPainting, AddressOf StatisticsGrid_CellPainting
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler ResultTabs.Selecting, AddressOf ResultTabs_Selecting
        AddHandler FirstChart.Click, AddressOf FirstChart_Click
    End Sub

End Class
End Namespace
