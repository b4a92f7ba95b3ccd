Imports Telerik.Reporting

''' <summary>
''' f회차별순찰보고서's grid: a row per patrol point with the scan times of each of the 12 rounds.
''' </summary>
Public Class rpt회차별순찰기록_F1
    Inherits Telerik.Reporting.Report

    Friend WithEvents tbTitle As TextBox
    ''' <summary>
    ''' There is no tbCond1 or label box here, so AddSignHeader gets Nothing in those two places.
    ''' </summary>
    Friend WithEvents tbCond2 As TextBox
    Friend WithEvents tbCond3 As TextBox
    Friend WithEvents tbCond4 As TextBox
    Friend WithEvents Table1 As Table
    Friend WithEvents tbSign1 As TextBox
    Friend WithEvents tbSign2 As TextBox
    Friend WithEvents tbSign3 As TextBox
    Friend WithEvents tbSign4 As TextBox
    Friend WithEvents tbRect1 As TextBox
    Friend WithEvents tbRect2 As TextBox
    Friend WithEvents tbRect3 As TextBox
    Friend WithEvents tbRect4 As TextBox

    ''' <summary>
    ''' All three arrays follow the same Enumerable.Range(1, 12), so field 순찰시간_5 gets width 2.0 and
    ''' the caption 5회.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tbTitle = New TextBox With {.Name = "tbTitle", .Value = "회차별 순찰보고서"}
        Me.tbCond2 = New TextBox With {.Name = "tbCond2"}
        Me.tbCond3 = New TextBox With {.Name = "tbCond3"}
        Me.tbCond4 = New TextBox With {.Name = "tbCond4"}
        Me.tbSign1 = New TextBox With {.Name = "tbSign1"}
        Me.tbSign2 = New TextBox With {.Name = "tbSign2"}
        Me.tbSign3 = New TextBox With {.Name = "tbSign3"}
        Me.tbSign4 = New TextBox With {.Name = "tbSign4"}
        Me.tbRect1 = New TextBox With {.Name = "tbRect1"}
        Me.tbRect2 = New TextBox With {.Name = "tbRect2"}
        Me.tbRect3 = New TextBox With {.Name = "tbRect3"}
        Me.tbRect4 = New TextBox With {.Name = "tbRect4"}
        Me.Name = "rpt회차별순찰기록_F1"
        ' 순찰지점 3 cm, then 순찰시간_1 .. 순찰시간_12 headed 1회 .. 12회, 2 cm each: 27 cm, landscape.
        Dim nRounds As IEnumerable(Of Integer) = Enumerable.Range(1, 12)
        AddDetail(Me, {"순찰지점"}.Concat(nRounds.Select(Function(n) "순찰시간_" & n)).ToArray(),
                  {3.0R}.Concat(nRounds.Select(Function(n) 2.0R)).ToArray(),
                  {"순찰지점"}.Concat(nRounds.Select(Function(n) n & "회")).ToArray())
        Me.Table1 = AddSignHeader(Me, tbTitle, {tbSign1, tbSign2, tbSign3, tbSign4}, {tbRect1, tbRect2, tbRect3, tbRect4},
                                  Nothing, Nothing, tbCond2, tbCond3, tbCond4)
    End Sub
End Class

''' <summary>rpt회차별순찰기록_F1 in its denser form.</summary>
Public Class rpt회차별순찰기록_F2
    Inherits rpt회차별순찰기록_F1

    ''' <summary>
    ''' MyBase.New builds the F1 grid first; this then renames it and applies MakeDense.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Name = "rpt회차별순찰기록_F2"
        MakeDense(Me)
    End Sub
End Class
