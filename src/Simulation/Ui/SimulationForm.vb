Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Convert
Imports System.Math

Namespace Simulation.Ui
Partial Public Class SimulationForm

#Region "定数"
    ''' <summary>
    ''' The values run 1 to 15 with no zero, so a Short field still at its default 0 matches none of
    ''' them.
    ''' </summary>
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

    ''' <summary>
    ''' These arrays are Nothing until sized with ReDim, so check for Nothing before indexing or
    ''' reading Length.
    ''' </summary>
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
    ''' <summary>
    ''' Mode is Short and the constants are Integer; assigning one works because each is a constant
    ''' within Short range.
    ''' </summary>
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
    ''' <summary>
    ''' The bound is the upper index, so this holds nine counts, 0 to 8.
    ''' </summary>
    Public ColumnCounts(8) As Integer
    Public SampleCount As Long
    ''' <summary>
    ''' The upper bound of 26 gives 27 slots, indices 0 to 26.
    ''' </summary>
    Public SlotCounts(26) As Integer
    Public ReportTicks As Long
    Public ReportRatio As Double


#Region "条件構造体"


    ''' <summary>
    ''' Members declared with Dim in a Structure are Public. A structure is a value type, so an
    ''' array element read into a variable or a For Each variable is a copy, and changes must be
    ''' written back through the index.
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

    ''' <summary>
    ''' Kind, Group, Level, Stage and Flag are SByte, so they hold only -128 to 127.
    ''' </summary>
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
