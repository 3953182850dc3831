Module ControlFactory

    Function NewLabel(x As Integer, y As Integer, text As String) As Label
        Return New Label With {.Location = New Point(x, y), .AutoSize = True, .Text = text}
    End Function

    Function NewNumber(x As Integer, y As Integer, value As Decimal, Optional maximum As Decimal = 100, Optional places As Integer = 0, Optional width As Integer = 60) As NumericUpDown
        Return New NumericUpDown With {.Location = New Point(x, y), .Width = width, .Maximum = maximum, .DecimalPlaces = places, .Minimum = If(value > 0, 1, 0), .Value = value}
    End Function

    Function NewColumn(header As String, Optional isReadOnly As Boolean = False) As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn With {.HeaderText = header, .ReadOnly = isReadOnly}
    End Function

End Module
