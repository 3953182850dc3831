Namespace InputForms
Public Class InputForm

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf InputForm_Load
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler KisyuKenBox.KeyPress, AddressOf KisyuKenBox_KeyPress
    End Sub

    Private Sub InputForm_Load(sender As Object, e As EventArgs)
        DetailLabel.Text = Grid.Rows.Count & "件"
    End Sub

    Private Sub KisyuKenBox_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Only the Enter key applies the filter. Each row stays visible only if its first cell's
        ' text contains the box text, so an empty box shows every row again.
        If e.KeyChar <> vbCr Then Return
        For Each r As DataGridViewRow In Grid.Rows
            r.Visible = CStr(r.Cells(0).Value).Contains(KisyuKenBox.Text)
        Next
        ' The label counts only the rows still visible after filtering, not the grid total shown
        ' on load.
        DetailLabel.Text = Grid.Rows.GetRowCount(DataGridViewElementStates.Visible) & "件"
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs)
        If Chosen() Is Nothing Then MessageBox.Show("選択してください") Else DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Hidden rows are skipped, so a selection the filter has hidden counts as no choice.
    ''' OkButton_Click treats Nothing as no choice.
    ''' </summary>
    Public Function Chosen() As DataGridViewRow
        Return Grid.SelectedRows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) r.Visible)
    End Function

End Class
End Namespace
