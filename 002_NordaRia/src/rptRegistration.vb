Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

''' <summary>The patrol members as f순찰자등록 lists them, under the title and the company name.</summary>
Public Class rpt순찰자
    Inherits Telerik.Reporting.Report

    Friend WithEvents tbTitle As TextBox
    ''' <summary>
    ''' tbCompany gets no Value in this class; it goes into the item that AddTitle returns, below
    ''' tbTitle.
    ''' </summary>
    Friend WithEvents tbCompany As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tbTitle = New TextBox With {.Name = "tbTitle", .Value = "순찰자 등록 정보"}
        Me.tbCompany = New TextBox With {.Name = "tbCompany"}
        Me.Name = "rpt순찰자"
        AddDetail(Me, {"순찰자ID", "순찰자성명", "순찰자연락처", "참조사항"}, {3.0R, 4.0R, 4.0R, 8.0R})
        AddTitle(Me, tbTitle, 2.2R).Items.Add(Place(tbCompany, 0, 1.3R, 19.0R, 0.6R, 10.0R, HorizontalAlign.Left))
    End Sub
End Class

''' <summary>The patrol points as f순찰지점등록 lists them, under the title and the company name.</summary>
Public Class rpt순찰지점
    Inherits Telerik.Reporting.Report

    Friend WithEvents tbTitle As TextBox
    Friend WithEvents tbCompany As TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tbTitle = New TextBox With {.Name = "tbTitle", .Value = "순찰지점 등록 정보"}
        Me.tbCompany = New TextBox With {.Name = "tbCompany"}
        Me.Name = "rpt순찰지점"
        AddDetail(Me, {"순찰지점ID", "순찰순번", "순찰지점명칭", "참조사항"}, {3.5R, 2.0R, 5.5R, 8.0R})
        AddTitle(Me, tbTitle, 2.2R).Items.Add(Place(tbCompany, 0, 1.3R, 19.0R, 0.6R, 10.0R, HorizontalAlign.Left))
    End Sub
End Class

''' <summary>The patrol readers as f순찰리더기등록 lists them, under the title and the company name.</summary>
Public Class rpt순찰리더기
    Inherits Telerik.Reporting.Report

    Friend WithEvents tbTitle As TextBox
    Friend WithEvents tbCompany As TextBox

    ''' <summary>
    ''' Only this report passes AddDetail a third array of captions, matched to the six field names
    ''' by position, so 순찰기관리자정 is headed 관리자(정).
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.tbTitle = New TextBox With {.Name = "tbTitle", .Value = "순찰리더기 등록 정보"}
        Me.tbCompany = New TextBox With {.Name = "tbCompany"}
        Me.Name = "rpt순찰리더기"
        AddDetail(Me, {"순찰기ID", "순찰기명", "등록번호", "순찰기관리자정", "순찰기관리자부", "참조사항"},
                  {2.5R, 3.5R, 3.0R, 3.0R, 3.0R, 4.0R}, {"순찰기ID", "순찰기명", "등록번호", "관리자(정)", "관리자(부)", "참조사항"})
        AddTitle(Me, tbTitle, 2.2R).Items.Add(Place(tbCompany, 0, 1.3R, 19.0R, 0.6R, 10.0R, HorizontalAlign.Left))
    End Sub
End Class
