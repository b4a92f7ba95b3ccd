Imports Telerik.Reporting

''' <summary>
''' f일자별미순찰보고서's grid: for each day, the patrol points with no scan that day.
''' </summary>
Public Class rpt일자별미순찰기록_F1
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' AddSignHeader places these four boxes as the search condition, period, date written and row
    ''' count.
    ''' </summary>
    Friend WithEvents tbTitle As TextBox
    Friend WithEvents tbCond1 As TextBox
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
    ''' Columns total 3.0+3.5+5.0+7.5 = 19.0 cm, under 19.6, so the page stays upright and the sign
    ''' table starts at 11.8 cm.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tbTitle = New TextBox With {.Name = "tbTitle", .Value = "일자별 미순찰보고서"}
        Me.tbCond1 = New TextBox With {.Name = "tbCond1"}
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
        Me.Name = "rpt일자별미순찰기록_F1"
        AddDetail(Me, {"순찰일자", "미순찰지점ID", "미순찰지점", "참조사항"}, {3.0R, 3.5R, 5.0R, 7.5R})
        Me.Table1 = AddSignHeader(Me, tbTitle, {tbSign1, tbSign2, tbSign3, tbSign4}, {tbRect1, tbRect2, tbRect3, tbRect4},
                                  New TextBox With {.Value = "검색조건 :"}, tbCond1, tbCond2, tbCond3, tbCond4)
    End Sub
End Class

''' <summary>rpt일자별미순찰기록_F1 in its denser form.</summary>
Public Class rpt일자별미순찰기록_F2
    Inherits rpt일자별미순찰기록_F1

    ''' <summary>
    ''' The base constructor builds the F1 layout first; MakeDense then shrinks it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Name = "rpt일자별미순찰기록_F2"
        MakeDense(Me)
    End Sub
End Class
