Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Convert
Imports System.Math

Namespace Simulation.Ui
Partial Public Class SimulationForm

#Region "定数"
    Public Const Mode1 As Integer = 1
    Public Const Mode2 As Integer = 2
    Public Const Mode3 As Integer = 3
    Public Const Mode4 As Integer = 4
    Public Const Mode5 As Integer = 5
    Public Const Mode6 As Integer = 6
    Public Const Mode7 As Integer = 7
    Public Const Mode8 As Integer = 8
    Public Const Mode9 As Integer = 9
    Public Const Mode10 As Integer = 10
    Public Const Mode11 As Integer = 11
    Public Const Mode12 As Integer = 12
    Public Const Mode13 As Integer = 13
    Public Const Mode14 As Integer = 14
    Public Const Mode15 As Integer = 15
#End Region

    Public SymbolInfos() As SymbolInfo
    Public TextEntries() As TextEntry
    Public RateTable() As RateEntry
    Public AltRateTable() As RateEntry
    Public ShortRecords() As ShortRecord
    Public StringPairs() As StringPair
    Public DedamaCount As Integer

    Public ExchangeCount As Integer
    Public DenCount As Integer
    Public ExchangeRate As Double
    Public DenRate As Double
    Public SpinsDone As Integer
    Public HumanCount As Integer
    Public DayCount As Integer
    Public NormalLimit As Integer
    Public CycleIndex As Integer
    Public TimingRecords() As TimingRecord
    Public ElapsedTicks As Long
    Public Phase As Integer
    Public IsRunning As Boolean
    Public ChanceRatio As Double
    Public TotalBalls As Long
    Public SimResultA As Double
    Public SimResultB As Double
    Public Round As Integer
    Public LastTicks As Long
    Public WinCount As Integer
    Public LossCount As Integer
    Public SkipCount As Integer
    Public IsPaused As Boolean
    Public HitCount As Integer
    Public MissCount As Integer
    Public StopCount As Integer
    Public ResetCount As Integer
    Public RateList As New List(Of RateEntry)
    Public AltRateList As New List(Of RateEntry)
    Public ResultTicks As Long
    Public IsSaving, IsLoaded, IsLimited As Boolean
    Public TotalPayout As Double
    Public PayoutRate As Double
    Public NetProfit As Double
    Public SpinLimit As Integer
    Public AverageGain As Double
    Public AverageLoss As Double
    Public Variance As Double
    Public Mode As Short
    Public MaxTicks As Long
    Public SlotCount As Integer
    Public TotalTicks As Long
    Public PendingTicks As Long
    Public ResumeTicks As Long
    Public ReturnRatio As Double
    Public HitRatio As Double
    Public MissRatio As Double
    Public Tolerance As Single
    Public RowCount As Integer
    Public ColumnCounts(8) As Integer
    Public SampleCount As Long
    Public SlotCounts(26) As Integer
    Public ReportTicks As Long
    Public ReportRatio As Double


    ''' <summary>
    ''' One dialog instance lives as long as this form, so it keeps the last loaded spec. ApplySpec
    ''' copies values out of it, and SaveConditions writes its SpecText.
    ''' </summary>
    Public ReadOnly SpecForm As New Forms.RateCalc.RateCalcForm
    ''' <summary>
    ''' StartSimulation rebuilds all of these on each run. MachineState holds one state string per
    ''' machine. MachineSpins holds the spins left in a non-通常 state.
    ''' </summary>
    Private Dice As Random, Days, Players As DataTable, MachineState() As String, MachineSpins() As Integer
    ''' <summary>
    ''' Hits gets one entry per jackpot, with its row name, payout in balls and whether it came from
    ''' the 通常 state. PlaySeconds sums play time across every session. ShareSeconds is each player's
    ''' time budget.
    ''' </summary>
    Private Hits As New List(Of (Name As String, Pay As Double, First As Boolean)), PlaySeconds, ShareSeconds As Double

    Private Sub SpecButton_Click(sender As Object, e As EventArgs) Handles SpecButton.Click
        If SpecForm.ShowDialog() = DialogResult.OK Then ApplySpec()
    End Sub

    ''' <summary>
    ''' When text is given, it is loaded into SpecForm first, so the copies below read the new spec
    ''' rather than the old one.
    ''' </summary>
    Public Sub ApplySpec(Optional text As String = Nothing)
        If text IsNot Nothing Then SpecForm.LoadSpec(text)
        NormalBox.Value = SpecForm.TujyouBox.Text
        DenSelectNormalBox.Value = NormalBox.Value
        DenSelectBox.Value = SpecForm.KoukakuBox.Text
        ' Picks the radio button at the combo's index, so the order of GroupBox3's controls must
        ' match the combo's items.
        CType(GroupBox3.Controls(SpecForm.KakuhenCombo.SelectedIndex), RadioButton).Checked = True
        StockRemainBox.Value = SpecForm.StkaisuBox.Value
        TitleLabel.Text = SpecForm.NameBox.Text
    End Sub

    Private Sub SimulateButton_Click(sender As Object, e As EventArgs) Handles SimulateButton.Click
        If Not StartSimulation() Then MessageBox.Show("ヘソ振り分けなし")
    End Sub

    ''' <summary>
    ''' Returns False and leaves earlier results untouched when HesoGrid has no rows. Otherwise it
    ''' resets per-run state and starts Timer, which simulates one day per tick.
    ''' </summary>
    Public Function StartSimulation() As Boolean
        If Rows(SpecForm.HesoGrid).Count = 0 Then Return False
        ' A fixed seed of 0 makes runs repeatable.
        Dice = If(CheckBox1.Checked, New Random(0), New Random())
        Days = New DataTable
        Players = New DataTable
        Days.Columns.AddRange("日 投資 回収 粗利".Split().Select(Function(c) New DataColumn(c, GetType(Double))).ToArray())
        Players.Columns.AddRange("台 日 人 投資 回収 収支".Split().Select(Function(c) New DataColumn(c, GetType(Double))).ToArray())
        ' Machines start in 通常, and nothing resets them between days, so a state carries over to
        ' the next player and the next day.
        MachineState = Enumerable.Repeat("通常", QuantityBox.Value).ToArray()
        ReDim MachineSpins(QuantityBox.Value - 1)
        Hits.Clear()
        DayCount = 0 : SpinsDone = 0 : DenCount = 0 : PlaySeconds = 0 : LastTicks = Now.Ticks
        ' Example with CheckBox3 off: open 10:00, end 22:30 and coefficient 80 give
        ' ((22-10)*60+30-0)*80/100 = 600 minutes.
        Dim minutes = If(CheckBox3.Checked, (EndBox.Value - StartBox.Value) * 60 + EndFunBox.Value, (OperatingEndIBox.Value - OperatingOpenBox.Value) * 60 + OperatingEndFBox.Value - OperatingOpenFBox.Value) * CoefficientKBox.Value / 100
        TimeLabel.Text = minutes & "分"
        ' Continuing the example, 3 players per machine get 600*60/3 = 12000 seconds each.
        ShareSeconds = minutes * 60 / OperatingHumanBox.Value
        SimulateButton.Enabled = False
        Timer.Start()
        Return True
    End Function

    ''' <summary>
    ''' Plays every machine for OperatingHumanBox.Value players in turn, each through Play, then
    ''' adds one row to Days.
    ''' </summary>
    Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
        DayCount += 1
        Dim dayIn = 0.0, dayOut = 0.0
        For m = 0 To MachineState.Length - 1
            For h = 1 To OperatingHumanBox.Value
                Dim result = Play(m)
                Players.Rows.Add(m + 1, DayCount, h, result(0), result(1), result(1) - result(0))
                dayIn += result(0) : dayOut += result(1)
            Next
        Next
        ' 粗利 is invest minus return, the reverse sign of the player's 収支.
        Days.Rows.Add(DayCount, dayIn, dayOut, dayIn - dayOut)
        ' Integer division: day 3 of 7 gives 42.
        ProgressBar.Value = DayCount * 100 \ OperatingDayBox.Value
        ProgressLabel.Text = DayCount & "/" & OperatingDayBox.Value & "日"
        ProgressLabel2.Text = (Now.Ticks - LastTicks) \ TimeSpan.TicksPerSecond & "秒"
        ' FinishSimulation stops Timer, so no further ticks add days.
        If DayCount >= OperatingDayBox.Value Then FinishSimulation()
    End Sub

    ''' <summary>
    ''' Runs one player session on machine m and returns {yen invested, value of balls left}. Each
    ''' loop pass checks for a stop, pays for one spin, draws, and then pays out or moves the state
    ''' on.
    ''' </summary>
    Private Function Play(m As Integer) As Double()
        Dim balls = 0.0, invest = 0.0, t = 0.0
        Do
            Dim state = MachineState(m), normal = state = "通常"
            ' With TorikiriRadio checked, an expired player keeps going until the machine is back
            ' in 通常.
            If t >= ShareSeconds AndAlso (normal OrElse Not TorikiriRadio.Checked) Then Exit Do
            ' Balls per spin: SpinRateBox 20 gives 250/20 = 12.5 in 通常. In other states it is
            ' DenKBox reduced by DenRateBox percent.
            Dim cost = If(normal, 250 / SpinRateBox.Value, DenKBox.Value * (100 - DenRateBox.Value) / 100)
            ' Buys 250 balls for 1000 yen, and only when the balls left can't cover this spin.
            If balls < cost Then balls += 250 : invest += 1000
            balls -= cost
            ' In a single-line If, every statement after Then belongs to Then, and every one after
            ' Else to Else.
            If normal Then SpinsDone += 1 : t += NormalIntervalBox.Value Else DenCount += 1 : t += SapoItemBox.Value
            ' NextDouble()*N < 1 has chance 1/N. 確変 uses DenSelectBox, while any other non-通常
            ' state uses DenSelectNormalBox.
            If Dice.NextDouble() * If(normal, NormalBox.Value, If(state = "確変", DenSelectBox.Value, DenSelectNormalBox.Value)) < 1 Then
                ' Candidates are spec rows whose column 0 matches the state, with an empty column
                ' 0 counting as 通常. Failing that, DenGrid rows are reshaped to the same seven
                ' columns, and failing that, all of HesoGrid is used.
                Dim choices = Rows(SpecForm.HesoGrid).Where(Function(r) If(r(0), "通常") = state).ToList()
                If choices.Count = 0 Then choices = Rows(SpecForm.DenGrid).Select(Function(r) {"", "電チュー " & r(1), r(0), "", r(1), r(2), r(3)}).ToList()
                If choices.Count = 0 Then choices = Rows(SpecForm.HesoGrid)
                ' Weighted pick on column 2. With weights 50, 30, 20 and a pick of 65: 65-50=15,
                ' then 15-30<0, so the second row wins. hit starts as the last row in case the
                ' loop never goes below zero.
                Dim pick = Dice.NextDouble() * choices.Sum(Function(r) CDbl(r(2))), hit = choices.Last()
                For Each r In choices
                    pick -= r(2)
                    If pick < 0 Then hit = r : Exit For
                Next
                ' Column 6 scales the payout, and AtariItemBox turns it into time. For example,
                ' 10*15*10*90/100 gives 1350 balls.
                Dim pay = hit(6) * AttackBox1.Value * AttackBox2.Value * DedamaRateBox.Value / 100
                balls += pay : t += hit(6) * AtariItemBox.Value
                Hits.Add((hit(1), pay, normal))
                ' Column 4 is the next state. 時短 takes its spin count from column 5, and other
                ' states take it from StockRemainBox.
                MachineState(m) = hit(4)
                MachineSpins(m) = If(hit(4) = "時短", CInt(hit(5)), StockRemainBox.Value)
            ElseIf Not normal Then
                ' AndAlso binds tighter than OrElse. 時短, or any state under StRadio, ends when its
                ' spins run out. 確変 under TenrakuRadio falls back with chance 1/StockRemainBox on
                ' each miss.
                MachineSpins(m) -= 1
                If (state = "時短" OrElse StRadio.Checked) AndAlso MachineSpins(m) <= 0 OrElse state = "確変" AndAlso TenrakuRadio.Checked AndAlso Dice.NextDouble() * StockRemainBox.Value < 1 Then MachineState(m) = "通常"
            End If
            ' normal is the state at the start of this pass. Under DentyuRadio, the session
            ' therefore ends right after a non-通常 run drops back to 通常.
            If LimitRadio.Checked AndAlso balls >= LimitBox.Value OrElse DentyuRadio.Checked AndAlso Not normal AndAlso MachineState(m) = "通常" Then Exit Do
        Loop
        PlaySeconds += t
        ' Leftover balls are floored and valued at ExchangeRateBox each, while invest grows in
        ' steps of 1000.
        Return {invest, Floor(balls) * ExchangeRateBox.Value}
    End Function

    Private Sub FinishSimulation()
        Timer.Stop()
        SimulateButton.Enabled = True
        Dim invest As Double = Days.Compute("Sum([投資])", ""), back As Double = Days.Compute("Sum([回収])", "")
        HitCount = Hits.Count
        ' First hits are jackpots drawn while in 通常.
        Dim firstHits = Hits.Where(Function(h) h.First).Count()
        ' 還元率 is back/invest*100 rounded to one decimal, so 850000/1000000 gives 85.0.
        Dim items = {"大当たり", "初当たり", "投資", "回収", "粗利", "還元率"}, values = {HitCount, firstHits, invest, back, invest - back, Math.Round(back / invest * 100, 1)}
        SimResultGrid.Rows.Clear()
        DedamaGrid.Rows.Clear()
        For i = 0 To 5
            SimResultGrid.Rows.Add(items(i), values(i))
        Next
        ' One DedamaGrid row per hit name, holding its rounded total payout and how many times it
        ' hit.
        For Each g In Hits.GroupBy(Function(h) h.Name)
            DedamaGrid.Rows.Add(g.Key, Math.Round(g.Sum(Function(h) h.Pay)), g.Count())
        Next
        ' 6400 spins with 20 first hits gives 1/320.0.
        NormalLabel.Text = "初当たり 1/" & Format(SpinsDone / firstHits, "0.0")
        NormalSenLabel.Text = Format(SpinsDone / invest * 1000, "0.0") & "回/千円"
        ResultNormalLabel.Text = "通常 " & SpinsDone & "回転"
        ResultJitanLabel.Text = "電サポ " & DenCount & "回転"
        ResultSentLabel.Text = "投資 " & invest / 1000 & "千円"
        ResultTimeLabel.Text = Format(PlaySeconds / 3600, "0.0") & "時間"
        ' The result form is always built and bound, but shown only when CheckBox2 is checked.
        With New ResultForms.ResultForm
            .FirstBindingSource.DataSource = Days
            .SecondBindingSource.DataSource = Players
            If CheckBox2.Checked Then .Show()
        End With
    End Sub

    ''' <summary>
    ''' The sender decides which save runs, after one shared file dialog.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton1.Click, SaveButton2.Click
        If SaveFileDialog.ShowDialog() <> DialogResult.OK Then Return
        If sender Is SaveButton1 Then SaveConditions(SaveFileDialog.FileName) Else SaveResults(SaveFileDialog.FileName)
    End Sub

    ''' <summary>
    ''' Any exception from reading a file or querying the database ends up in a message box.
    ''' </summary>
    Private Sub OpenButton_Click(sender As Object, e As EventArgs) Handles OpenButton.Click, DatabaseButton.Click
        Try
            If sender Is OpenButton Then
                If OpenFileDialog.ShowDialog() = DialogResult.OK Then OpenConditions(OpenFileDialog.FileName)
            Else
                Dim list = ListKisyu()
                ' The chosen row's Tag holds the spec text that ListKisyu stored.
                If list.ShowDialog() = DialogResult.OK Then ApplySpec(list.Chosen().Tag)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ExitButton_Click(sender As Object, e As EventArgs) Handles ExitButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Gathers the form's controls and their direct children, NumericUpDowns first, then radio
    ''' buttons and checkboxes. The order of the Controls collections sets the column order of saved
    ''' files, so adding or moving a control shifts every later value.
    ''' </summary>
    Private Function Settings() As List(Of Object)
        Dim all = Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(c.Controls.Cast(Of Control)))
        Return all.Where(Function(c) TypeOf c Is NumericUpDown).Concat(all.Where(Function(c) TypeOf c Is RadioButton OrElse TypeOf c Is CheckBox)).Cast(Of Object).ToList()
    End Function

    Public Sub SaveConditions(path As String)
        ' The file holds the spec text, then a last line of "S" followed by tab-separated values
        ' in Settings order.
        IO.File.WriteAllText(path, SpecForm.SpecText() & vbLf & "S" & vbTab & String.Join(vbTab, Settings().Select(Function(c) If(TypeOf c Is NumericUpDown, c.Value, c.Checked))))
    End Sub

    Public Sub OpenConditions(path As String)
        Dim lines = IO.File.ReadAllLines(path), controls = Settings(), values = lines.Last().Split(vbTab)
        ' The i+1 skips the "S" marker. All values are converted before any control changes, so a
        ' bad value throws with nothing altered.
        Dim parsed = controls.Select(Function(c, i) If(TypeOf c Is NumericUpDown, CObj(CDec(values(i + 1))), CBool(values(i + 1)))).ToList()
        ' ApplySpec sets NormalBox and other boxes from the spec first, so the saved control
        ' values written next take precedence.
        ApplySpec(String.Join(vbLf, lines.Take(lines.Length - 1)))
        For i = 0 To controls.Count - 1
            If TypeOf controls(i) Is NumericUpDown Then controls(i).Value = parsed(i) Else controls(i).Checked = parsed(i)
        Next
    End Sub

    Public Sub SaveResults(path As String)
        ' Writes one comma-joined line per row, SimResultGrid first and then DedamaGrid.
        IO.File.WriteAllLines(path, Rows(SimResultGrid).Concat(Rows(DedamaGrid)).Select(Function(r) String.Join(",", r)))
    End Sub

    Public Function ListKisyu() As InputForms.InputForm
        Dim list As New InputForms.InputForm
        ' The connection string named "kisyu" comes from the configuration file. Each name is
        ' shown in the grid, with its spec text kept in the row's Tag.
        For Each row As DataRow In MySqlHelper.ExecuteDataset(Configuration.ConfigurationManager.ConnectionStrings("kisyu").ConnectionString, "SELECT name, spec FROM kisyu ORDER BY name").Tables(0).Rows
            list.Grid.Rows(list.Grid.Rows.Add(row(0))).Tag = row(1)
        Next
        Return list
    End Function

#Region "条件構造体"


    ''' <summary>
    ''' These are value types, so copying an element out of an array such as SymbolInfos and
    ''' changing the copy leaves the array unchanged.
    ''' </summary>
    Public Structure SymbolInfo
        Dim Name As String
        Dim Weight As Single
        Dim Chance As Single
        Dim Tier As SByte
        Dim Payout As Single
        Dim Index As Short
    End Structure

    Public Structure TextEntry
        Dim Kind As SByte
        Dim Group As SByte
        Dim Level As SByte
        Dim Text As String
    End Structure

    Public Structure RateEntry
        Dim Kind As SByte
        Dim Group As SByte
        Dim Rate As Single
        Dim Level As SByte
        Dim Stage As SByte
        Dim Order As Short
        Dim Flag As SByte
    End Structure

    Public Structure ShortRecord
        Dim Field1 As Short
        Dim Field2 As Short
        Dim Field3 As Short
        Dim Field4 As Long
    End Structure

    Public Structure StringPair
        Dim First As String
        Dim Second As String
    End Structure

    Public Structure TimingRecord
        Dim Value1 As Single
        Dim Value2 As Double
        Dim Value3 As Double
        Dim Value4 As Single
        Dim Value5 As Double
    End Structure

#End Region

End Class
End Namespace
