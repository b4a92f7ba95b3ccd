''' <summary>
''' Detail column edges (0, 0.8, 3.9 and 8.681 cm, ending at 19.0 cm) must match labelsGroupHeader
''' so the heads line up. The 19.028 cm width fits A4's 21 cm less two 0.7 cm margins (19.6 cm).
''' </summary>
Public Class rpt기간별미순찰기록_F1
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Builds an A4 portrait Telerik report of unpatrolled points. The constructor runs
    ''' InitializeComponent, which creates each section and text box, sets their sizes and styles,
    ''' and attaches them to the report. The report header holds the title, the search rows and a
    ''' sign table; the group header holds the column heads; detail rows bind three fields plus a
    ''' row number; the page footer shows the page number.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim TableGroup1 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup2 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup3 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup4 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup5 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup6 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim Group1 As Telerik.Reporting.Group = New Telerik.Reporting.Group()
        Dim StyleRule1 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Dim StyleRule2 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Dim StyleRule3 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Dim StyleRule4 As Telerik.Reporting.Drawing.StyleRule = New Telerik.Reporting.Drawing.StyleRule()
        Me.labelsGroupFooter = New Telerik.Reporting.GroupFooterSection()
        Me.labelsGroupHeader = New Telerik.Reporting.GroupHeaderSection()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.pageFooter = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.detail = New Telerik.Reporting.DetailSection()
        Me.TextBox24 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.TextBox28 = New Telerik.Reporting.TextBox()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.tbCond3 = New Telerik.Reporting.TextBox()
        Me.tbCond4 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.Table1 = New Telerik.Reporting.Table()
        Me.tbSign1 = New Telerik.Reporting.TextBox()
        Me.tbSign2 = New Telerik.Reporting.TextBox()
        Me.tbSign3 = New Telerik.Reporting.TextBox()
        Me.tbRect1 = New Telerik.Reporting.TextBox()
        Me.tbRect2 = New Telerik.Reporting.TextBox()
        Me.tbRect3 = New Telerik.Reporting.TextBox()
        Me.tbRect4 = New Telerik.Reporting.TextBox()
        Me.tbSign4 = New Telerik.Reporting.TextBox()
        Me.tbTitle2 = New Telerik.Reporting.TextBox()
        Me.tbCond2 = New Telerik.Reporting.TextBox()
        Me.tbCond1 = New Telerik.Reporting.TextBox()
        Me.tbTitle1 = New Telerik.Reporting.TextBox()
        Me.tbTitle = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        'labelsGroupFooter
        Me.labelsGroupFooter.Height = Telerik.Reporting.Drawing.Unit.Cm(0.132R)
        Me.labelsGroupFooter.Name = "labelsGroupFooter"
        Me.labelsGroupFooter.Style.Visible = False
        'labelsGroupHeader
        Me.labelsGroupHeader.Height = Telerik.Reporting.Drawing.Unit.Cm(0.614R)
        Me.labelsGroupHeader.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox1, Me.TextBox10, Me.TextBox11, Me.TextBox7})
        Me.labelsGroupHeader.Name = "labelsGroupHeader"
        Me.labelsGroupHeader.PrintOnEveryPage = True
        'TextBox1
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0.014R))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.8R), Telerik.Reporting.Drawing.Unit.Cm(0.586R))
        Me.TextBox1.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox1.Value = "No"
        'TextBox10
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(3.9R), Telerik.Reporting.Drawing.Unit.Cm(0.014R))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.781R), Telerik.Reporting.Drawing.Unit.Cm(0.586R))
        Me.TextBox10.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox10.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox10.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox10.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox10.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox10.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox10.Value = "미순찰지점"
        'TextBox7
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0.8R), Telerik.Reporting.Drawing.Unit.Cm(0.014R))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.1R), Telerik.Reporting.Drawing.Unit.Cm(0.586R))
        Me.TextBox7.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox7.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox7.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox7.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox7.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.TextBox7.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox7.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox7.Value = "미순찰지점ID"
        'TextBox11
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(8.681R), Telerik.Reporting.Drawing.Unit.Cm(0.014R))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(10.319R), Telerik.Reporting.Drawing.Unit.Cm(0.586R))
        Me.TextBox11.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox11.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox11.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox11.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox11.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox11.Style.Font.Bold = False
        Me.TextBox11.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox11.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox11.Value = "참조사항"
        'pageFooter
        Me.pageFooter.Height = Telerik.Reporting.Drawing.Unit.Cm(1.168R)
        Me.pageFooter.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox})
        Me.pageFooter.Name = "pageFooter"
        'pageInfoTextBox
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(19.028R), Telerik.Reporting.Drawing.Unit.Cm(0.679R))
        Me.pageInfoTextBox.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.pageInfoTextBox.Style.BorderWidth.Default = Telerik.Reporting.Drawing.Unit.Point(0.5R)
        Me.pageInfoTextBox.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "='페이지 ' + PageNumber "
        'detail
        Me.detail.Height = Telerik.Reporting.Drawing.Unit.Cm(0.572R)
        Me.detail.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox24, Me.TextBox14, Me.TextBox18, Me.TextBox28})
        Me.detail.Name = "detail"
        'TextBox24
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(8.681R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(10.319R), Telerik.Reporting.Drawing.Unit.Cm(0.572R))
        Me.TextBox24.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox24.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox24.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox24.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox24.Style.Padding.Left = Telerik.Reporting.Drawing.Unit.Cm(0.1R)
        Me.TextBox24.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.TextBox24.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox24.Value = "=Fields.참조사항"
        'TextBox14
        Me.TextBox14.CanGrow = False
        Me.TextBox14.Format = "{0:yy-MM-dd hh:mm:ss}"
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(3.9R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(4.781R), Telerik.Reporting.Drawing.Unit.Cm(0.572R))
        Me.TextBox14.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox14.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox14.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox14.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox14.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox14.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox14.Value = "=Fields.미순찰지점"
        'TextBox18
        Me.TextBox18.CanGrow = False
        Me.TextBox18.Format = "{0}"
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(0.8R), Telerik.Reporting.Drawing.Unit.Cm(0.572R))
        Me.TextBox18.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox18.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox18.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox18.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox18.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox18.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox18.Value = "=RowNumber()"
        'TextBox28
        Me.TextBox28.CanGrow = False
        Me.TextBox28.Format = "{0}"
        Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0.8R), Telerik.Reporting.Drawing.Unit.Cm(0R))
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.1R), Telerik.Reporting.Drawing.Unit.Cm(0.572R))
        Me.TextBox28.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox28.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox28.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
        Me.TextBox28.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(8.0R)
        Me.TextBox28.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox28.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox28.Value = "=Fields.미순찰지점ID"
        'PageHeaderSection1
        Me.PageHeaderSection1.Height = Telerik.Reporting.Drawing.Unit.Cm(1.0R)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        'ReportHeaderSection1
        Me.ReportHeaderSection1.Height = Telerik.Reporting.Drawing.Unit.Cm(5.6R)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.tbCond3, Me.tbCond4, Me.TextBox17, Me.TextBox16, Me.Table1, Me.tbTitle2, Me.tbCond2, Me.tbCond1, Me.tbTitle1, Me.tbTitle})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        'tbCond3
        Me.tbCond3.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.926R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.tbCond3.Name = "tbCond3"
        Me.tbCond3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.tbCond3.Style.Font.Bold = False
        Me.tbCond3.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.tbCond3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.tbCond3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbCond3.Value = "2015-01-01"
        'tbCond4
        Me.tbCond4.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(15.926R), Telerik.Reporting.Drawing.Unit.Cm(4.803R))
        Me.tbCond4.Name = "tbCond4"
        Me.tbCond4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(3.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.tbCond4.Style.Font.Bold = False
        Me.tbCond4.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.tbCond4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.tbCond4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbCond4.Value = "9999건"
        'TextBox17
        Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(13.942R), Telerik.Reporting.Drawing.Unit.Cm(4.803R))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.TextBox17.Style.Font.Bold = False
        Me.TextBox17.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox17.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox17.Value = "검색건수 :"
        'TextBox16
        Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(13.942R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.TextBox16.Style.Font.Bold = False
        Me.TextBox16.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox16.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox16.Value = "작성일자 :"
        'Table1
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.8R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.8R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.8R)))
        Me.Table1.Body.Columns.Add(New Telerik.Reporting.TableBodyColumn(Telerik.Reporting.Drawing.Unit.Cm(1.8R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Cm(0.718R)))
        Me.Table1.Body.Rows.Add(New Telerik.Reporting.TableBodyRow(Telerik.Reporting.Drawing.Unit.Cm(1.459R)))
        Me.Table1.Body.SetCellContent(0, 0, Me.tbSign1)
        Me.Table1.Body.SetCellContent(0, 1, Me.tbSign2)
        Me.Table1.Body.SetCellContent(0, 2, Me.tbSign3)
        Me.Table1.Body.SetCellContent(1, 0, Me.tbRect1)
        Me.Table1.Body.SetCellContent(1, 1, Me.tbRect2)
        Me.Table1.Body.SetCellContent(1, 2, Me.tbRect3)
        Me.Table1.Body.SetCellContent(1, 3, Me.tbRect4)
        Me.Table1.Body.SetCellContent(0, 3, Me.tbSign4)
        Me.Table1.ColumnGroups.Add(TableGroup1)
        Me.Table1.ColumnGroups.Add(TableGroup2)
        Me.Table1.ColumnGroups.Add(TableGroup3)
        Me.Table1.ColumnGroups.Add(TableGroup4)
        Me.Table1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.tbSign1, Me.tbSign2, Me.tbSign3, Me.tbSign4, Me.tbRect1, Me.tbRect2, Me.tbRect3, Me.tbRect4})
        Me.Table1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(11.746R), Telerik.Reporting.Drawing.Unit.Cm(1.39R))
        Me.Table1.Name = "Table1"
        TableGroup6.Name = "detailGroup"
        Me.Table1.RowGroups.Add(TableGroup5)
        Me.Table1.RowGroups.Add(TableGroup6)
        Me.Table1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(7.2R), Telerik.Reporting.Drawing.Unit.Cm(2.177R))
        Me.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        'tbSign1
        Me.tbSign1.Name = "tbSign1"
        Me.tbSign1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(0.718R))
        Me.tbSign1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbSign1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbSign1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbSign1.Value = "TextBox20"
        'tbSign2
        Me.tbSign2.Name = "tbSign2"
        Me.tbSign2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(0.718R))
        Me.tbSign2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbSign2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbSign2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbSign2.Value = "TextBox20"
        'tbSign3
        Me.tbSign3.Name = "tbSign3"
        Me.tbSign3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(0.718R))
        Me.tbSign3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbSign3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbSign3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbSign3.Value = "TextBox20"
        'tbRect1
        Me.tbRect1.Name = "tbRect1"
        Me.tbRect1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(1.459R))
        Me.tbRect1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbRect1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbRect1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbRect1.Value = "TextBox2"
        'tbRect2
        Me.tbRect2.Name = "tbRect2"
        Me.tbRect2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(1.459R))
        Me.tbRect2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbRect2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbRect2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbRect2.Value = "TextBox2"
        'tbRect3
        Me.tbRect3.Name = "tbRect3"
        Me.tbRect3.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(1.459R))
        Me.tbRect3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbRect3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbRect3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbRect3.Value = "TextBox2"
        'tbRect4
        Me.tbRect4.Name = "tbRect4"
        Me.tbRect4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(1.459R))
        Me.tbRect4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbRect4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbRect4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbRect4.Value = "TextBox20"
        'tbSign4
        Me.tbSign4.Name = "tbSign4"
        Me.tbSign4.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(1.8R), Telerik.Reporting.Drawing.Unit.Cm(0.718R))
        Me.tbSign4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.tbSign4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbSign4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbSign4.Value = "TextBox20"
        'tbTitle2
        Me.tbTitle2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(4.803R))
        Me.tbTitle2.Name = "tbTitle2"
        Me.tbTitle2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.tbTitle2.Style.Font.Bold = False
        Me.tbTitle2.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.tbTitle2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.tbTitle2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbTitle2.Value = "검색기간 :"
        'tbCond2
        Me.tbCond2.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.984R), Telerik.Reporting.Drawing.Unit.Cm(4.803R))
        Me.tbCond2.Name = "tbCond2"
        Me.tbCond2.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(11.547R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.tbCond2.Style.Font.Bold = False
        Me.tbCond2.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.tbCond2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.tbCond2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbCond2.Value = "기간"
        'tbCond1
        Me.tbCond1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(1.984R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.tbCond1.Name = "tbCond1"
        Me.tbCond1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(11.547R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.tbCond1.Style.Font.Bold = False
        Me.tbCond1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.tbCond1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.tbCond1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbCond1.Value = "기간"
        'tbTitle1
        Me.tbTitle1.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(4.3R))
        Me.tbTitle1.Name = "tbTitle1"
        Me.tbTitle1.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(2.0R), Telerik.Reporting.Drawing.Unit.Cm(0.5R))
        Me.tbTitle1.Style.Font.Bold = False
        Me.tbTitle1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(9.0R)
        Me.tbTitle1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.tbTitle1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbTitle1.Value = "검색조건 :"
        'tbTitle
        Me.tbTitle.Location = New Telerik.Reporting.Drawing.PointU(Telerik.Reporting.Drawing.Unit.Cm(0R), Telerik.Reporting.Drawing.Unit.Cm(0.014R))
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.Size = New Telerik.Reporting.Drawing.SizeU(Telerik.Reporting.Drawing.Unit.Cm(18.975R), Telerik.Reporting.Drawing.Unit.Cm(1.1R))
        Me.tbTitle.Style.Font.Bold = True
        Me.tbTitle.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(20.0R)
        Me.tbTitle.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.tbTitle.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.tbTitle.Value = "기간별 미순찰보고서"
        'Group1
        Group1.GroupFooter = Me.labelsGroupFooter
        Group1.GroupHeader = Me.labelsGroupHeader
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.labelsGroupHeader, Me.labelsGroupFooter, Me.pageFooter, Me.detail, Me.PageHeaderSection1, Me.ReportHeaderSection1})
        Me.Name = "rpt기간별미순찰기록_F1"
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins = New Telerik.Reporting.Drawing.MarginsU(Telerik.Reporting.Drawing.Unit.Cm(0.7R), Telerik.Reporting.Drawing.Unit.Cm(0.7R), Telerik.Reporting.Drawing.Unit.Cm(1.0R), Telerik.Reporting.Drawing.Unit.Cm(1.0R))
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.BackgroundColor = System.Drawing.Color.White
        StyleRule1.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.StyleSelector("Title")})
        StyleRule1.Style.Color = System.Drawing.Color.Black
        StyleRule1.Style.Font.Bold = True
        StyleRule1.Style.Font.Italic = False
        StyleRule1.Style.Font.Name = "Tahoma"
        StyleRule1.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(20.0R)
        StyleRule1.Style.Font.Strikeout = False
        StyleRule1.Style.Font.Underline = False
        StyleRule2.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.StyleSelector("Caption")})
        StyleRule2.Style.Color = System.Drawing.Color.Black
        StyleRule2.Style.Font.Name = "Tahoma"
        StyleRule2.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        StyleRule2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        StyleRule3.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.StyleSelector("Data")})
        StyleRule3.Style.Font.Name = "Tahoma"
        StyleRule3.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        StyleRule3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        StyleRule4.Selectors.AddRange(New Telerik.Reporting.Drawing.ISelector() {New Telerik.Reporting.Drawing.StyleSelector("PageInfo")})
        StyleRule4.Style.Font.Name = "Tahoma"
        StyleRule4.Style.Font.Size = Telerik.Reporting.Drawing.Unit.Point(11.0R)
        StyleRule4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.StyleSheet.AddRange(New Telerik.Reporting.Drawing.StyleRule() {StyleRule1, StyleRule2, StyleRule3, StyleRule4})
        Me.Width = Telerik.Reporting.Drawing.Unit.Cm(19.028R)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' This prints on every page, so the column heads repeat after each page break.
    ''' </summary>
    Friend WithEvents labelsGroupHeader As Telerik.Reporting.GroupHeaderSection
    ''' <summary>
    ''' Only 0.132 cm high and hidden, so the end of the group adds no visible row.
    ''' </summary>
    Friend WithEvents labelsGroupFooter As Telerik.Reporting.GroupFooterSection
    Friend WithEvents labelsGroup As Telerik.Reporting.Group
    Friend WithEvents pageFooter As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Every detail box has CanGrow off, so each row keeps its 0.572 cm height instead of growing
    ''' to fit long text.
    ''' </summary>
    Friend WithEvents detail As Telerik.Reporting.DetailSection
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The hh in its format is the 12-hour clock.
    ''' </summary>
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    ''' <summary>
    ''' These are Friend, so calling code can set their Value before rendering.
    ''' </summary>
    Friend WithEvents tbCond3 As Telerik.Reporting.TextBox
    Friend WithEvents tbCond4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Four 1.8 cm columns give 7.2 cm, and rows of 0.718 and 1.459 cm give 2.177 cm; at x 11.746
    ''' cm its right edge lands at 18.946 cm, inside the 19.028 cm report width.
    ''' </summary>
    Friend WithEvents Table1 As Telerik.Reporting.Table
    Friend WithEvents tbSign1 As Telerik.Reporting.TextBox
    Friend WithEvents tbSign2 As Telerik.Reporting.TextBox
    Friend WithEvents tbSign3 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect1 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect2 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect3 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect4 As Telerik.Reporting.TextBox
    Friend WithEvents tbSign4 As Telerik.Reporting.TextBox
    Friend WithEvents tbTitle2 As Telerik.Reporting.TextBox
    Friend WithEvents tbCond2 As Telerik.Reporting.TextBox
    Friend WithEvents tbCond1 As Telerik.Reporting.TextBox
    Friend WithEvents tbTitle1 As Telerik.Reporting.TextBox
    Friend WithEvents tbTitle As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Fills the No column with =RowNumber(), a running count of detail rows.
    ''' </summary>
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
End Class
