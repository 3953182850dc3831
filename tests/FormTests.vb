Imports App
Imports App.Simulation.Ui
Imports MySql.Data.MySqlClient

Public Class FormTests

    ''' <summary>
    ''' Tab-separated spec text over three lines; the tests derive variants by replacing substrings
    ''' of it, so its exact characters matter.
    ''' </summary>
    Private Const Spec = "機種X	319.7	39.9	0	100
H	通常	確変	100	確変	0	10
D	100	確変	0	16"

    ''' <summary>
    ''' Loads a spec, sets the limit and starts a simulation, then pumps the message loop until
    ''' SimulateButton is enabled again, which marks the end of the run.
    ''' </summary>
    Private Shared Function Run(text As String, Optional limit As Integer = 5000) As SimulationForm
        Dim main As New SimulationForm
        main.ApplySpec(text)
        main.CheckBox1.Checked = True
        main.LimitBox.Value = limit
        main.StartSimulation()
        While Not main.SimulateButton.Enabled
            Application.DoEvents()
        End While
        Return main
    End Function

    Private Shared Sub Raise(form As Form, handler As String, e As EventArgs)
        ' Calls a non-public instance event handler by name through reflection with a Nothing
        ' sender, for handlers that have no public trigger.
        form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Nothing, e})
    End Sub

    <Fact>
    Public Sub SpecDialogAndSimulationFollowTheirRules()
        Dim dialog = New SimulationForm().SpecForm
        dialog.LoadSpec(Spec)
        dialog.Show()
        Assert.Equal("継続 92.1%", dialog.StateGrid(3, 1).Value)
        dialog.KakuhenCombo.SelectedIndex = 1
        Assert.False(dialog.StkaisuBox.Enabled)
        Raise(dialog, "HesoGrid_CellContentClick", New DataGridViewCellEventArgs(4, 0))
        Assert.Equal("時短", dialog.HesoGrid(4, 0).Value)
        dialog.OkButton.PerformClick()
        Assert.Equal(DialogResult.OK, dialog.DialogResult)
        dialog.TujyouBox.Text = "x"
        Assert.NotEqual("", dialog.Calculate())
        ' Reads column 1 of the result grid as doubles; the next line expects row 4 to equal row 2
        ' minus row 3.
        Dim values = Rows(Run(Spec).SimResultGrid).Select(Function(r) CDbl(r(1))).ToArray()
        Assert.Equal(values(2) - values(3), values(4))
        ' Takes the last opened ResultForm, which is expected to be the one shown by the Run
        ' above.
        Dim result = Application.OpenForms.OfType(Of ResultForms.ResultForm).Last()
        Assert.Contains(values(4).ToString("#,0"), result.FirstLabel.Text)
        result.ResultTabs.SelectedIndex = 1
        Assert.NotEmpty(result.FirstChart.Series(0).Points)
        Raise(result, "FirstChart_Click", Nothing)
        Assert.Equal(CSng(values(4)), result.FirstChart.Series(0).Points.Last().Y)
        ' A new form with no spec applied is expected to refuse to start.
        Assert.False(New SimulationForm().StartSimulation())
        For Each type In {0, 1}
            ' Replaces three header fields so that the middle one is the loop value; DenCount must
            ' exceed HitCount exactly when that value is 1.
            Dim main = Run(Spec.Replace("39.9	0	100", "9999	" & type & "	1"))
            Assert.Equal(type = 1, main.DenCount > main.HitCount)
        Next
        Assert.Equal("90000", Rows(Run(Spec, 1).SimResultGrid)(2)(1))
    End Sub

    <Fact>
    Public Sub FilesAndDatabaseBringSpecsBack()
        Dim main = Run(Spec), path = IO.Path.GetTempFileName()
        main.SaveResults(path)
        Assert.Equal(8, IO.File.ReadAllLines(path).Length)
        main.SaveConditions(path)
        ' Changes the limit and the radio choice after saving, so the asserts below show that
        ' OpenConditions restores both from the file.
        main.LimitBox.Value = 1
        main.DentyuRadio.Checked = True
        main.OpenConditions(path)
        Assert.True(main.LimitBox.Value = 5000 AndAlso main.LimitRadio.Checked)
        Assert.Equal(Spec, main.SpecForm.SpecText())
        IO.File.WriteAllText(path, "x")
        Assert.ThrowsAny(Of Exception)(Sub() main.OpenConditions(path))
        ' Needs a reachable MySQL server under the "kisyu" connection string; resets the table to
        ' two rows that share a spec with X replaced by Y.
        MySqlHelper.ExecuteNonQuery(Configuration.ConfigurationManager.ConnectionStrings("kisyu").ConnectionString, "DELETE FROM kisyu; INSERT INTO kisyu VALUES ('A', @spec), ('B', @spec)", New MySqlParameter("@spec", Spec.Replace("X", "Y")))
        Dim list = main.ListKisyu()
        list.Show()
        Assert.Equal("2件", list.DetailLabel.Text)
        list.KisyuKenBox.Text = "B"
        ' Pressing Enter in the search box filters the list down to row B.
        Raise(list, "KisyuKenBox_KeyPress", New KeyPressEventArgs(vbCr))
        Assert.Equal("1件", list.DetailLabel.Text)
        Assert.Null(list.Chosen())
        list.Grid.Rows(1).Selected = True
        list.OkButton.PerformClick()
        ' The chosen row's Tag carries the spec text, so applying it sets the title from that
        ' spec.
        main.ApplySpec(list.Chosen().Tag)
        Assert.Equal("機種Y", main.TitleLabel.Text)
    End Sub
End Class
