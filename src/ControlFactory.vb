''' <summary>
''' Builds Windows Forms controls at given pixel positions. Each builder sets its own defaults and
''' then hands the control to Place for location and text, except NewNumber, which sets its location
''' itself. Rows reads a grid back as string arrays, and NewChart returns a docked chart holding one
''' series.
''' </summary>
Module ControlFactory

    ''' <summary>
    ''' Returns the same instance it receives, so a control can be created, configured and placed in
    ''' one expression; text defaults to empty.
    ''' </summary>
    Function Place(Of T As Control)(control As T, x As Integer, y As Integer, Optional text As String = "") As T
        control.Location = New Point(x, y)
        control.Text = text
        Return control
    End Function

    Function NewLabel(x As Integer, y As Integer, Optional text As String = "") As Label
        Return Place(New Label With {.AutoSize = True}, x, y, text)
    End Function

    Function NewGroup(x As Integer, y As Integer, width As Integer, height As Integer, text As String) As GroupBox
        Return Place(New GroupBox With {.Size = New Size(width, height)}, x, y, text)
    End Function

    Function NewNumber(x As Integer, y As Integer, value As Decimal, Optional maximum As Decimal = 100, Optional places As Integer = 0) As NumericUpDown
        ' The initializer assigns Maximum before Value, so a value above the default ceiling of
        ' 100 is accepted when a larger maximum is passed, since NumericUpDown rejects a Value
        ' outside its range.
        Return New NumericUpDown With {.Location = New Point(x, y), .Width = 60, .Maximum = maximum, .DecimalPlaces = places, .Value = value}
    End Function

    Function NewColumn(header As String, Optional isReadOnly As Boolean = False) As DataGridViewTextBoxColumn
        Return New DataGridViewTextBoxColumn With {.HeaderText = header, .ReadOnly = isReadOnly}
    End Function

    Function Rows(grid As DataGridView) As List(Of String())
        ' Skips the new-row placeholder and yields one array per remaining row, with cell values
        ' converted by CStr in column order.
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()).ToList()
    End Function

    Function NewChart(type As SeriesChartType) As Chart
        Dim chart As New Chart With {.Dock = DockStyle.Fill}
        chart.Series.Add(New Series With {.ChartType = type})
        Return chart
    End Function

End Module
