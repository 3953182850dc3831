Namespace Forms.RateCalc
Partial Public Class RateCalcForm

    ''' <summary>
    ''' The handlers are attached here. The load event, grid clicks and OK all recompute through
    ''' Calculate.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.Load, AddressOf RateCalcForm_Load
        AddHandler KakuhenCombo.SelectedIndexChanged, AddressOf KakuhenCombo_SelectedIndexChanged
        AddHandler OkButton.Click, AddressOf OkButton_Click
        AddHandler HesoGrid.CellContentClick, AddressOf HesoGrid_CellContentClick
    End Sub

    Private Sub RateCalcForm_Load(sender As Object, e As EventArgs)
        ' Forcing a selection gives Continuation a mode. Index 0 is the default per-spin formula
        ' over the ST count.
        If KakuhenCombo.SelectedIndex < 0 Then KakuhenCombo.SelectedIndex = 0
        Calculate()
    End Sub

    Private Sub KakuhenCombo_SelectedIndexChanged(sender As Object, e As EventArgs)
        ' Index 1 makes 確変 last until the next hit, so the ST count is ignored. Index 2 reuses the
        ' box as a drop-out denominator.
        StkaisuBox.Enabled = KakuhenCombo.SelectedIndex <> 1
        Label2.Text = If(KakuhenCombo.SelectedIndex = 2, "転落 1/", "ST回数")
    End Sub

    Private Sub HesoGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = NextStateColumn.Index Then
            Dim cell = HesoGrid(e.ColumnIndex, e.RowIndex), states = {"確変", "時短", "通常"}
            ' Cycles the cell through the three states. An empty or unknown value gives IndexOf
            ' -1, so it becomes 確変, the first state.
            cell.Value = states((Array.IndexOf(states, cell.Value) + 1) Mod 3)
        End If
        Calculate()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs)
        Dim message = Calculate()
        ' An empty result means every input parsed. Otherwise the error text is shown and the
        ' dialog stays open.
        If message = "" Then DialogResult = DialogResult.OK Else MessageBox.Show(message)
    End Sub

    Public Function Calculate() As String
        Dim heso = Rows(HesoGrid), den = Rows(DenGrid)
        ' Both denominators must be numbers above 1. Heso columns 2, 5 and 6 and den columns 0, 2
        ' and 3 must all be numeric.
        If Not {TujyouBox.Text, KoukakuBox.Text}.All(Function(t) IsNumeric(t) AndAlso t > 1) OrElse Not heso.All(Function(r) {r(2), r(5), r(6)}.All(AddressOf IsNumeric)) OrElse Not den.All(Function(r) {r(0), r(2), r(3)}.All(AddressOf IsNumeric)) Then Return "数値が正しくありません"
        Dim n = CDbl(TujyouBox.Text), total = den.Sum(Function(r) CDbl(r(0)))
        ' Averages den continuation weighted by column 0. Weights 50 (確変, continuation 1) and 50
        ' (通常, 0) give d = 0.5.
        Dim d = If(total > 0, den.Sum(Function(r) r(0) * Continuation(r(1), r(2))) / total, 0)
        StateGrid.Rows.Clear()
        StateGrid.Rows.Add("通常", "1/" & n, "無")
        StateGrid.Rows.Add("確変", "1/" & KoukakuBox.Text, "有", "継続 " & Format(Continuation("確変", 0), "0.0%"))
        StateGrid.Rows.Add("時短", "1/" & n, "有")
        For i = 0 To heso.Count - 1
            Dim r = heso(i), c = Continuation(r(4), r(5))
            ' With n = 300 and r(2) = 50, column 3 shows 1/600.0. The last three columns are c,
            ' c·d and c·d².
            HesoGrid.Rows(i).SetValues(r(0), r(1), r(2), "1/" & Format(n / r(2) * 100, "0.0"), r(4), r(5), r(6), Format(c, "0.0%"), Format(c * d, "0.0%"), Format(c * d * d, "0.0%"))
        Next
        Return ""
    End Function

    Private Function Continuation(nextState As String, jitan As Double) As Double
        Dim k = CDbl(KoukakuBox.Text), x = CDbl(StkaisuBox.Value)
        ' The chance of at least one 1/n hit within jitan spins. With n = 100 and jitan = 100 this
        ' gives about 63.4%.
        If nextState = "時短" Then Return 1 - (1 - 1 / CDbl(TujyouBox.Text)) ^ jitan
        If nextState <> "確変" Then Return 0
        If KakuhenCombo.SelectedIndex = 1 Then Return 1
        ' A hit at 1/k races a drop-out at 1/x. With k = x = 100 the hit comes first about 50.3%
        ' of the time.
        If KakuhenCombo.SelectedIndex = 2 Then Return (1 / k) / (1 / k + 1 / x - 1 / (k * x))
        Return 1 - (1 - 1 / k) ^ x
    End Function

    Public Function SpecText() As String
        ' Drops computed column 3, so Fill can rebuild each row around a blank cell.
        Dim heso = Rows(HesoGrid).Select(Function(r) "H" & vbTab & String.Join(vbTab, r.Take(3).Concat(r.Skip(4).Take(3))))
        Return String.Join(vbLf, {String.Join(vbTab, NameBox.Text, TujyouBox.Text, KoukakuBox.Text, KakuhenCombo.SelectedIndex, StkaisuBox.Value)}.Concat(heso).Concat(Rows(DenGrid).Select(Function(r) "D" & vbTab & String.Join(vbTab, r))))
    End Function

    Public Sub LoadSpec(text As String)
        ' Malformed text throws from the scratch form before this form's fields change.
        Dim check As New RateCalcForm
        check.Fill(text)
        If check.Calculate() <> "" Then Throw New FormatException
        Fill(text)
        Calculate()
    End Sub

    Private Sub Fill(text As String)
        Dim fields = text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split(vbTab)).ToList(), head = fields(0)
        ' Setting the index fires the change handler, which updates the box and the label.
        KakuhenCombo.SelectedIndex = head(3)
        StkaisuBox.Value = head(4)
        NameBox.Text = head(0)
        TujyouBox.Text = head(1)
        KoukakuBox.Text = head(2)
        HesoGrid.Rows.Clear()
        DenGrid.Rows.Clear()
        For Each f In fields.Skip(1)
            ' Every line not tagged H becomes a four-value den row.
            If f(0) = "H" Then HesoGrid.Rows.Add(f(1), f(2), f(3), Nothing, f(4), f(5), f(6)) Else DenGrid.Rows.Add(f(1), f(2), f(3), f(4))
        Next
    End Sub

End Class
End Namespace
