Imports Telerik.Reporting

''' <summary>
''' The patrol records that f순찰보고서 finds in its 기기별 kind, the device first on each row, under
''' the title, the sign boxes and the search conditions.
''' </summary>
Public Class rpt기기별순찰보고서_F1
    Inherits Telerik.Reporting.Report

    Friend WithEvents tbTitle As TextBox
    ''' <summary>
    ''' Kept as a field so the label "검색조건 :" can be reached, unlike the other reports.
    ''' </summary>
    Friend WithEvents tbTitle1 As TextBox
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
    ''' Columns total 27.0 cm, over 19.6, so AddDetail sets landscape, and the sign table starts at
    ''' 27.0-7.2 = 19.8 cm.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tbTitle = New TextBox With {.Name = "tbTitle", .Value = "기기별 순찰보고서"}
        Me.tbTitle1 = New TextBox With {.Name = "tbTitle1", .Value = "검색조건 :"}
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
        Me.Name = "rpt기기별순찰보고서_F1"
        AddDetail(Me, {"No", "순찰기기", "순찰일자", "순찰시간", "순찰지점", "순찰지점ID", "순찰자", "이상상황", "회차", "조치결과"},
                  {1.2R, 3.0R, 2.4R, 2.0R, 4.0R, 2.6R, 2.6R, 3.0R, 1.2R, 5.0R})
        Me.Table1 = AddSignHeader(Me, tbTitle, {tbSign1, tbSign2, tbSign3, tbSign4}, {tbRect1, tbRect2, tbRect3, tbRect4},
                                  tbTitle1, tbCond1, tbCond2, tbCond3, tbCond4)
    End Sub
End Class

''' <summary>rpt기기별순찰보고서_F1 in its denser form.</summary>
Public Class rpt기기별순찰보고서_F2
    Inherits rpt기기별순찰보고서_F1

    ''' <summary>
    ''' Runs after the F1 constructor, so MakeDense shrinks heads and rows already built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.Name = "rpt기기별순찰보고서_F2"
        MakeDense(Me)
    End Sub
End Class
