Imports Telerik.Reporting.Drawing
''' <summary>
''' Hour columns line up only because header and detail use the same grid: 3 cm for the point column
''' plus 24 one-centimetre hour columns, which gives the 27 cm report width. That fits landscape A4
''' with 0.7 cm side margins (29.7 - 1.4 = 28.3 cm).
''' </summary>
Public Class rpt시간별순찰기록_F1
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' This header belongs to a group with no grouping expression and is set to print on every
    ''' page, so the hour labels repeat above the rows on each page.
    ''' </summary>
    Friend WithEvents labelsGroupHeader As Telerik.Reporting.GroupHeaderSection
    ''' <summary>
    ''' The footer is 0.13 cm high and hidden, so each group closes without printing anything below
    ''' the last row.
    ''' </summary>
    Friend WithEvents labelsGroupFooter As Telerik.Reporting.GroupFooterSection
    ''' <summary>
    ''' The report's Groups list holds only this group, which pairs the hour-label header with the
    ''' hidden footer.
    ''' </summary>
    Friend WithEvents labelsGroup As Telerik.Reporting.Group
    ''' <summary>
    ''' Adds 1.15 cm at the bottom of every page, which holds only the page-number box.
    ''' </summary>
    Friend WithEvents pageFooter As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Each data record prints as one 0.71 cm row of 25 boxes. Every box has CanGrow off, so long
    ''' values cannot stretch a row and push it out of line with the header.
    ''' </summary>
    Friend WithEvents detail As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' The point-column header is 3 cm wide at x 0, the same as the detail box bound to
    ''' Fields.순찰지점.
    ''' </summary>
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The detail box numbers do not follow hour order (TextBox17 shows hour 03, TextBox18 shows
    ''' hour 02). Find a cell by its bound field, not by its name.
    ''' </summary>
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The hour-00 header starts the hour grid at 3 cm. Each hour label sits at 3 + hour cm, so
    ''' hour 05 is at 8 cm.
    ''' </summary>
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' The header label names are not in hour order either. TextBox11 shows 04 and TextBox10 shows
    ''' 05, and TextBox39 down to TextBox29 run from 12 to 22.
    ''' </summary>
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox19 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox25 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox26 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Hour 23 is the only header cell with a solid right border, which closes the grid at 27 cm.
    ''' All other header cells end in a dotted line.
    ''' </summary>
    Friend WithEvents TextBox27 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox30 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox31 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox32 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox33 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox34 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox35 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox36 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox37 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox38 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox39 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Hour 23's detail cell is at 26 cm and, like its header, is the only detail cell with a solid
    ''' right border.
    ''' </summary>
    Friend WithEvents TextBox42 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox41 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox40 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox43 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox44 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox45 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox46 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox47 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox48 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox49 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox50 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox51 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Prints once, before the first page's rows. It is 5.2 cm high and holds the title, the
    ''' sign-off table and the search condition lines.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    ''' <summary>
    ''' Shows "페이지 " followed by the page number. It is 27 cm wide to match the report width, and
    ''' its font size is set to 8 pt on the box itself.
    ''' </summary>
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The text set here, such as "9999건", is what prints unless other code in the assembly
    ''' replaces it through these Friend fields.
    ''' </summary>
    Friend WithEvents tbCond3 As Telerik.Reporting.TextBox
    Friend WithEvents tbCond4 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' A 2 cm right-aligned label ending at about 24 cm, so it meets tbCond4 on the same 4.60 cm
    ''' line.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The label for tbCond3, on the 4.10 cm line, one row above the count.
    ''' </summary>
    Friend WithEvents TextBox52 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' A 2 × 4 grid. Its row heights of 0.718 + 1.459 cm give the 2.177 cm table height, starting
    ''' at 1.19 cm, just under the 1.1 cm title.
    ''' </summary>
    Friend WithEvents Table1 As Telerik.Reporting.Table
    ''' <summary>
    ''' There are four 1.8 cm sign-off columns (7.2 cm), placed at 19.8 cm so the box ends at the 27
    ''' cm right edge.
    ''' </summary>
    Friend WithEvents tbSign1 As Telerik.Reporting.TextBox
    Friend WithEvents tbSign2 As Telerik.Reporting.TextBox
    Friend WithEvents tbSign3 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The lower row's cells are 1.46 cm tall, about twice the height of the upper row's cells.
    ''' </summary>
    Friend WithEvents tbRect1 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect2 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect3 As Telerik.Reporting.TextBox
    Friend WithEvents tbRect4 As Telerik.Reporting.TextBox
    Friend WithEvents tbSign4 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Starts the condition line at x 0, y 4.60 cm; the value box begins at 2.06 cm, just past this
    ''' label's 2 cm width.
    ''' </summary>
    Friend WithEvents tbTitle2 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The 11.5 cm width ends near 13.6 cm, clear of the labels that start at 22 cm.
    ''' </summary>
    Friend WithEvents tbCond2 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Spans the full 27 cm, so centred text is centred on the printed grid.
    ''' </summary>
    Friend WithEvents tbTitle As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Every section and binding is built here, so the report is empty until this runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

    End Sub

    Private Sub InitializeComponent()
        Dim TableGroup1 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup2 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup3 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup4 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup5 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim TableGroup6 As Telerik.Reporting.TableGroup = New Telerik.Reporting.TableGroup()
        Dim StyleRule1 As StyleRule = New StyleRule()
        Dim StyleRule2 As StyleRule = New StyleRule()
        Dim StyleRule3 As StyleRule = New StyleRule()
        Dim StyleRule4 As StyleRule = New StyleRule()
        Me.labelsGroupHeader = New Telerik.Reporting.GroupHeaderSection()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.TextBox39 = New Telerik.Reporting.TextBox()
        Me.TextBox38 = New Telerik.Reporting.TextBox()
        Me.TextBox37 = New Telerik.Reporting.TextBox()
        Me.TextBox36 = New Telerik.Reporting.TextBox()
        Me.TextBox35 = New Telerik.Reporting.TextBox()
        Me.TextBox34 = New Telerik.Reporting.TextBox()
        Me.TextBox33 = New Telerik.Reporting.TextBox()
        Me.TextBox32 = New Telerik.Reporting.TextBox()
        Me.TextBox31 = New Telerik.Reporting.TextBox()
        Me.TextBox30 = New Telerik.Reporting.TextBox()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.TextBox27 = New Telerik.Reporting.TextBox()
        Me.labelsGroupFooter = New Telerik.Reporting.GroupFooterSection()
        Me.labelsGroup = New Telerik.Reporting.Group()
        Me.pageFooter = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.detail = New Telerik.Reporting.DetailSection()
        Me.TextBox28 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.TextBox19 = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.TextBox21 = New Telerik.Reporting.TextBox()
        Me.TextBox22 = New Telerik.Reporting.TextBox()
        Me.TextBox23 = New Telerik.Reporting.TextBox()
        Me.TextBox24 = New Telerik.Reporting.TextBox()
        Me.TextBox25 = New Telerik.Reporting.TextBox()
        Me.TextBox26 = New Telerik.Reporting.TextBox()
        Me.TextBox42 = New Telerik.Reporting.TextBox()
        Me.TextBox41 = New Telerik.Reporting.TextBox()
        Me.TextBox40 = New Telerik.Reporting.TextBox()
        Me.TextBox43 = New Telerik.Reporting.TextBox()
        Me.TextBox44 = New Telerik.Reporting.TextBox()
        Me.TextBox45 = New Telerik.Reporting.TextBox()
        Me.TextBox46 = New Telerik.Reporting.TextBox()
        Me.TextBox47 = New Telerik.Reporting.TextBox()
        Me.TextBox48 = New Telerik.Reporting.TextBox()
        Me.TextBox49 = New Telerik.Reporting.TextBox()
        Me.TextBox50 = New Telerik.Reporting.TextBox()
        Me.TextBox51 = New Telerik.Reporting.TextBox()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.tbCond3 = New Telerik.Reporting.TextBox()
        Me.tbCond4 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox52 = New Telerik.Reporting.TextBox()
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
        Me.tbTitle = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'labelsGroupHeader
        '
        Me.labelsGroupHeader.Height = New Unit(0.7000998854637146R, UnitType.Cm)
        Me.labelsGroupHeader.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.TextBox4, Me.TextBox2, Me.TextBox3, Me.TextBox6, Me.TextBox11, Me.TextBox10, Me.TextBox9, Me.TextBox8, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox39, Me.TextBox38, Me.TextBox37, Me.TextBox36, Me.TextBox35, Me.TextBox34, Me.TextBox33, Me.TextBox32, Me.TextBox31, Me.TextBox30, Me.TextBox29, Me.TextBox27})
        Me.labelsGroupHeader.Name = "labelsGroupHeader"
        Me.labelsGroupHeader.PrintOnEveryPage = True
        '
        'TextBox7
        '
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New SizeU(New Unit(3.0R, UnitType.Cm), New Unit(0.6999998092651367R, UnitType.Cm))
        Me.TextBox7.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox7.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox7.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox7.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox7.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox7.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox7.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox7.Value = "순찰지점"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New PointU(New Unit(3.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox4.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox4.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox4.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox4.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox4.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox4.Style.Font.Bold = False
        Me.TextBox4.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox4.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox4.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox4.Value = "00"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New PointU(New Unit(4.0R, UnitType.Cm), New Unit(0.00010011057747760788R, UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox2.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox2.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox2.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox2.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox2.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox2.Style.Font.Bold = False
        Me.TextBox2.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox2.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox2.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox2.Value = "01"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New PointU(New Unit(5.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox3.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox3.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox3.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox3.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox3.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox3.Style.Font.Bold = False
        Me.TextBox3.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox3.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox3.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox3.Value = "02"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New PointU(New Unit(6.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox6.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox6.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox6.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox6.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox6.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox6.Style.Font.Bold = False
        Me.TextBox6.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox6.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox6.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox6.Value = "03"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New PointU(New Unit(6.999999523162842R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox11.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox11.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox11.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox11.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox11.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox11.Style.Font.Bold = False
        Me.TextBox11.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox11.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox11.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox11.Value = "04"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New PointU(New Unit(8.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox10.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox10.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox10.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox10.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox10.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox10.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox10.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox10.Value = "05"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New PointU(New Unit(9.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox9.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox9.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox9.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox9.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox9.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox9.Style.Font.Bold = False
        Me.TextBox9.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox9.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox9.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox9.Value = "06"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New PointU(New Unit(9.999999046325684R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox8.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox8.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox8.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox8.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox8.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox8.Style.Font.Bold = False
        Me.TextBox8.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox8.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox8.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox8.Value = "07"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New PointU(New Unit(11.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox12.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox12.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox12.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox12.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox12.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox12.Style.Font.Bold = False
        Me.TextBox12.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox12.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox12.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox12.Value = "08"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New PointU(New Unit(12.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox13.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox13.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox13.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox13.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox13.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox13.Style.Font.Bold = False
        Me.TextBox13.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox13.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox13.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox13.Value = "09"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New PointU(New Unit(13.000000953674316R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox14.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox14.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox14.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox14.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox14.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox14.Style.Font.Bold = False
        Me.TextBox14.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox14.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox14.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox14.Value = "10"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New PointU(New Unit(14.000000953674316R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox15.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox15.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox15.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox15.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox15.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox15.Style.Font.Bold = False
        Me.TextBox15.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox15.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox15.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox15.Value = "11"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New PointU(New Unit(15.000000953674316R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox39.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox39.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox39.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox39.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox39.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox39.Style.Font.Bold = False
        Me.TextBox39.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox39.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox39.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox39.Value = "12"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New PointU(New Unit(16.000001907348633R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox38.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox38.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox38.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox38.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox38.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox38.Style.Font.Bold = False
        Me.TextBox38.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox38.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox38.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox38.Value = "13"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New PointU(New Unit(17.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox37.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox37.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox37.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox37.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox37.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox37.Style.Font.Bold = False
        Me.TextBox37.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox37.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox37.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox37.Value = "14"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New PointU(New Unit(18.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox36.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox36.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox36.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox36.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox36.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox36.Style.Font.Bold = False
        Me.TextBox36.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox36.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox36.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox36.Value = "15"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New PointU(New Unit(19.000001907348633R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox35.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox35.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox35.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox35.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox35.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox35.Style.Font.Bold = False
        Me.TextBox35.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox35.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox35.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox35.Value = "16"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New PointU(New Unit(20.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox34.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox34.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox34.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox34.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox34.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox34.Style.Font.Bold = False
        Me.TextBox34.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox34.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox34.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox34.Value = "17"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New PointU(New Unit(21.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox33.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox33.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox33.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox33.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox33.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox33.Style.Font.Bold = False
        Me.TextBox33.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox33.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox33.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox33.Value = "18"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New PointU(New Unit(22.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox32.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox32.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox32.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox32.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox32.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox32.Style.Font.Bold = False
        Me.TextBox32.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox32.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox32.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox32.Value = "19"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New PointU(New Unit(23.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox31.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox31.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox31.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox31.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox31.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox31.Style.Font.Bold = False
        Me.TextBox31.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox31.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox31.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox31.Value = "20"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New PointU(New Unit(24.000001907348633R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox30.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox30.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox30.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox30.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox30.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox30.Style.Font.Bold = False
        Me.TextBox30.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox30.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox30.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox30.Value = "21"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New PointU(New Unit(25.0R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox29.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox29.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox29.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox29.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox29.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox29.Style.Font.Bold = False
        Me.TextBox29.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox29.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox29.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox29.Value = "22"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New PointU(New Unit(26.000001907348633R, UnitType.Cm), New Unit(0.0R, UnitType.Cm))
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox27.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox27.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox27.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox27.Style.BorderStyle.Right = BorderType.Solid
        Me.TextBox27.Style.BorderStyle.Top = BorderType.Solid
        Me.TextBox27.Style.Font.Bold = False
        Me.TextBox27.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox27.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox27.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox27.Value = "23"
        '
        'labelsGroupFooter
        '
        Me.labelsGroupFooter.Height = New Unit(0.13227513432502747R, UnitType.Cm)
        Me.labelsGroupFooter.Name = "labelsGroupFooter"
        Me.labelsGroupFooter.Style.Visible = False
        '
        'labelsGroup
        '
        Me.labelsGroup.GroupFooter = Me.labelsGroupFooter
        Me.labelsGroup.GroupHeader = Me.labelsGroupHeader
        '
        'pageFooter
        '
        Me.pageFooter.Height = New Unit(1.153541088104248R, UnitType.Cm)
        Me.pageFooter.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox})
        Me.pageFooter.Name = "pageFooter"
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New SizeU(New Unit(27.0R, UnitType.Cm), New Unit(0.6789377927780151R, UnitType.Cm))
        Me.pageInfoTextBox.Style.BorderStyle.Top = BorderType.Solid
        Me.pageInfoTextBox.Style.BorderWidth.Default = New Unit(0.5R, UnitType.Point)
        Me.pageInfoTextBox.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.pageInfoTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "='페이지 ' + PageNumber "
        '
        'detail
        '
        Me.detail.Height = New Unit(0.714084267616272R, UnitType.Cm)
        Me.detail.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox28, Me.TextBox5, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox42, Me.TextBox41, Me.TextBox40, Me.TextBox43, Me.TextBox44, Me.TextBox45, Me.TextBox46, Me.TextBox47, Me.TextBox48, Me.TextBox49, Me.TextBox50, Me.TextBox51})
        Me.detail.Name = "detail"
        '
        'TextBox28
        '
        Me.TextBox28.CanGrow = False
        Me.TextBox28.Format = "{0}"
        Me.TextBox28.Location = New PointU(New Unit(0.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New SizeU(New Unit(3.0R, UnitType.Cm), New Unit(0.6998999714851379R, UnitType.Cm))
        Me.TextBox28.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox28.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox28.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox28.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox28.Style.Padding.Left = New Unit(0.0R, UnitType.Cm)
        Me.TextBox28.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox28.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox28.Value = "=Fields.순찰지점"
        '
        'TextBox5
        '
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Format = "{0}"
        Me.TextBox5.Location = New PointU(New Unit(3.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox5.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox5.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox5.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox5.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox5.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox5.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox5.Value = "=Fields.순찰시간_00"
        '
        'TextBox16
        '
        Me.TextBox16.CanGrow = False
        Me.TextBox16.Format = "{0}"
        Me.TextBox16.Location = New PointU(New Unit(3.999800205230713R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox16.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox16.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox16.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox16.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox16.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox16.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox16.Value = "=Fields.순찰시간_01"
        '
        'TextBox17
        '
        Me.TextBox17.CanGrow = False
        Me.TextBox17.Format = "{0}"
        Me.TextBox17.Location = New PointU(New Unit(6.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox17.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox17.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox17.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox17.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox17.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox17.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox17.Value = "=Fields.순찰시간_03"
        '
        'TextBox18
        '
        Me.TextBox18.CanGrow = False
        Me.TextBox18.Format = "{0}"
        Me.TextBox18.Location = New PointU(New Unit(5.000200271606445R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox18.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox18.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox18.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox18.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox18.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox18.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox18.Value = "=Fields.순찰시간_02"
        '
        'TextBox19
        '
        Me.TextBox19.CanGrow = False
        Me.TextBox19.Format = "{0}"
        Me.TextBox19.Location = New PointU(New Unit(9.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox19.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox19.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox19.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox19.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox19.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox19.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox19.Value = "=Fields.순찰시간_06"
        '
        'TextBox20
        '
        Me.TextBox20.CanGrow = False
        Me.TextBox20.Format = "{0}"
        Me.TextBox20.Location = New PointU(New Unit(9.999999046325684R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox20.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox20.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox20.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox20.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox20.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox20.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox20.Value = "=Fields.순찰시간_07"
        '
        'TextBox21
        '
        Me.TextBox21.CanGrow = False
        Me.TextBox21.Format = "{0}"
        Me.TextBox21.Location = New PointU(New Unit(8.000004768371582R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox21.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox21.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox21.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox21.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox21.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox21.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox21.Value = "=Fields.순찰시간_05"
        '
        'TextBox22
        '
        Me.TextBox22.CanGrow = False
        Me.TextBox22.Format = "{0}"
        Me.TextBox22.Location = New PointU(New Unit(6.999999523162842R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox22.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox22.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox22.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox22.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox22.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox22.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox22.Value = "=Fields.순찰시간_04"
        '
        'TextBox23
        '
        Me.TextBox23.CanGrow = False
        Me.TextBox23.Format = "{0}"
        Me.TextBox23.Location = New PointU(New Unit(13.000000953674316R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox23.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox23.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox23.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox23.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox23.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox23.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox23.Value = "=Fields.순찰시간_10"
        '
        'TextBox24
        '
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Format = "{0}"
        Me.TextBox24.Location = New PointU(New Unit(14.000000953674316R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox24.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox24.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox24.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox24.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox24.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox24.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox24.Value = "=Fields.순찰시간_11"
        '
        'TextBox25
        '
        Me.TextBox25.CanGrow = False
        Me.TextBox25.Format = "{0}"
        Me.TextBox25.Location = New PointU(New Unit(12.000012397766113R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox25.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox25.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox25.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox25.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox25.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox25.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox25.Value = "=Fields.순찰시간_09"
        '
        'TextBox26
        '
        Me.TextBox26.CanGrow = False
        Me.TextBox26.Format = "{0}"
        Me.TextBox26.Location = New PointU(New Unit(11.000012397766113R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox26.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox26.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox26.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox26.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox26.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox26.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox26.Value = "=Fields.순찰시간_08"
        '
        'TextBox42
        '
        Me.TextBox42.CanGrow = False
        Me.TextBox42.Format = "{0}"
        Me.TextBox42.Location = New PointU(New Unit(26.000001907348633R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox42.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox42.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox42.Style.BorderStyle.Right = BorderType.Solid
        Me.TextBox42.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox42.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox42.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox42.Value = "=Fields.순찰시간_23"
        '
        'TextBox41
        '
        Me.TextBox41.CanGrow = False
        Me.TextBox41.Format = "{0}"
        Me.TextBox41.Location = New PointU(New Unit(24.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox41.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox41.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox41.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox41.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox41.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox41.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox41.Value = "=Fields.순찰시간_21"
        '
        'TextBox40
        '
        Me.TextBox40.CanGrow = False
        Me.TextBox40.Format = "{0}"
        Me.TextBox40.Location = New PointU(New Unit(23.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox40.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox40.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox40.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox40.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox40.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox40.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox40.Value = "=Fields.순찰시간_20"
        '
        'TextBox43
        '
        Me.TextBox43.CanGrow = False
        Me.TextBox43.Format = "{0}"
        Me.TextBox43.Location = New PointU(New Unit(25.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox43.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox43.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox43.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox43.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox43.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox43.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox43.Value = "=Fields.순찰시간_22"
        '
        'TextBox44
        '
        Me.TextBox44.CanGrow = False
        Me.TextBox44.Format = "{0}"
        Me.TextBox44.Location = New PointU(New Unit(19.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox44.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox44.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox44.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox44.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox44.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox44.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox44.Value = "=Fields.순찰시간_16"
        '
        'TextBox45
        '
        Me.TextBox45.CanGrow = False
        Me.TextBox45.Format = "{0}"
        Me.TextBox45.Location = New PointU(New Unit(20.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox45.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox45.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox45.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox45.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox45.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox45.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox45.Value = "=Fields.순찰시간_17"
        '
        'TextBox46
        '
        Me.TextBox46.CanGrow = False
        Me.TextBox46.Format = "{0}"
        Me.TextBox46.Location = New PointU(New Unit(22.000001907348633R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox46.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox46.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox46.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox46.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox46.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox46.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox46.Value = "=Fields.순찰시간_19"
        '
        'TextBox47
        '
        Me.TextBox47.CanGrow = False
        Me.TextBox47.Format = "{0}"
        Me.TextBox47.Location = New PointU(New Unit(21.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox47.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox47.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox47.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox47.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox47.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox47.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox47.Value = "=Fields.순찰시간_18"
        '
        'TextBox48
        '
        Me.TextBox48.CanGrow = False
        Me.TextBox48.Format = "{0}"
        Me.TextBox48.Location = New PointU(New Unit(17.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox48.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox48.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox48.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox48.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox48.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox48.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox48.Value = "=Fields.순찰시간_14"
        '
        'TextBox49
        '
        Me.TextBox49.CanGrow = False
        Me.TextBox49.Format = "{0}"
        Me.TextBox49.Location = New PointU(New Unit(18.0R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox49.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox49.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox49.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox49.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox49.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox49.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox49.Value = "=Fields.순찰시간_15"
        '
        'TextBox50
        '
        Me.TextBox50.CanGrow = False
        Me.TextBox50.Format = "{0}"
        Me.TextBox50.Location = New PointU(New Unit(16.000001907348633R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox50.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox50.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox50.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox50.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox50.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox50.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox50.Value = "=Fields.순찰시간_13"
        '
        'TextBox51
        '
        Me.TextBox51.CanGrow = False
        Me.TextBox51.Format = "{0}"
        Me.TextBox51.Location = New PointU(New Unit(15.000000953674316R, UnitType.Cm), New Unit(0.014184215106070042R, UnitType.Cm))
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New SizeU(New Unit(1.0R, UnitType.Cm), New Unit(0.699999988079071R, UnitType.Cm))
        Me.TextBox51.Style.BorderStyle.Bottom = BorderType.Solid
        Me.TextBox51.Style.BorderStyle.Left = BorderType.Solid
        Me.TextBox51.Style.BorderStyle.Right = BorderType.Dotted
        Me.TextBox51.Style.Font.Size = New Unit(8.0R, UnitType.Point)
        Me.TextBox51.Style.TextAlign = HorizontalAlign.Center
        Me.TextBox51.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox51.Value = "=Fields.순찰시간_12"
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Unit(1.0000001192092896R, UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Unit(5.199999809265137R, UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.tbCond3, Me.tbCond4, Me.TextBox1, Me.TextBox52, Me.Table1, Me.tbTitle2, Me.tbCond2, Me.tbTitle})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'tbCond3
        '
        Me.tbCond3.Location = New PointU(New Unit(24.0R, UnitType.Cm), New Unit(4.100628852844238R, UnitType.Cm))
        Me.tbCond3.Name = "tbCond3"
        Me.tbCond3.Size = New SizeU(New Unit(3.0000007152557373R, UnitType.Cm), New Unit(0.500200092792511R, UnitType.Cm))
        Me.tbCond3.Style.Font.Bold = False
        Me.tbCond3.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.tbCond3.Style.TextAlign = HorizontalAlign.Left
        Me.tbCond3.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbCond3.Value = "2015-01-01"
        '
        'tbCond4
        '
        Me.tbCond4.Location = New PointU(New Unit(24.0R, UnitType.Cm), New Unit(4.603274345397949R, UnitType.Cm))
        Me.tbCond4.Name = "tbCond4"
        Me.tbCond4.Size = New SizeU(New Unit(3.0000007152557373R, UnitType.Cm), New Unit(0.500200092792511R, UnitType.Cm))
        Me.tbCond4.Style.Font.Bold = False
        Me.tbCond4.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.tbCond4.Style.TextAlign = HorizontalAlign.Left
        Me.tbCond4.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbCond4.Value = "9999건"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New PointU(New Unit(22.015872955322266R, UnitType.Cm), New Unit(4.603274345397949R, UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New SizeU(New Unit(1.999999761581421R, UnitType.Cm), New Unit(0.500200092792511R, UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox1.Style.TextAlign = HorizontalAlign.Right
        Me.TextBox1.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox1.Value = "검색건수 :"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New PointU(New Unit(22.015872955322266R, UnitType.Cm), New Unit(4.100628852844238R, UnitType.Cm))
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New SizeU(New Unit(1.999999761581421R, UnitType.Cm), New Unit(0.500200092792511R, UnitType.Cm))
        Me.TextBox52.Style.Font.Bold = False
        Me.TextBox52.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.TextBox52.Style.TextAlign = HorizontalAlign.Right
        Me.TextBox52.Style.VerticalAlign = VerticalAlign.Middle
        Me.TextBox52.Value = "작성일자 :"
        '
        'Table1
        '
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
        Me.Table1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.tbSign1, Me.tbSign2, Me.tbSign3, Me.tbRect1, Me.tbRect2, Me.tbRect3, Me.tbRect4, Me.tbSign4})
        Me.Table1.Location = New PointU(New Unit(19.80000114440918R, UnitType.Cm), New Unit(1.1905763149261475R, UnitType.Cm))
        Me.Table1.Name = "Table1"
        TableGroup6.Name = "detailGroup"
        Me.Table1.RowGroups.Add(TableGroup5)
        Me.Table1.RowGroups.Add(TableGroup6)
        Me.Table1.Size = New SizeU(New Unit(7.199999809265137R, UnitType.Cm), New Unit(2.1770966053009033R, UnitType.Cm))
        Me.Table1.Style.BorderStyle.Default = BorderType.Solid
        '
        'tbSign1
        '
        Me.tbSign1.Name = "tbSign1"
        Me.tbSign1.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(0.7181774973869324R, UnitType.Cm))
        Me.tbSign1.Style.BorderStyle.Default = BorderType.Solid
        Me.tbSign1.Style.TextAlign = HorizontalAlign.Center
        Me.tbSign1.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbSign1.Value = "TextBox20"
        '
        'tbSign2
        '
        Me.tbSign2.Name = "tbSign2"
        Me.tbSign2.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(0.7181774973869324R, UnitType.Cm))
        Me.tbSign2.Style.BorderStyle.Default = BorderType.Solid
        Me.tbSign2.Style.TextAlign = HorizontalAlign.Center
        Me.tbSign2.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbSign2.Value = "TextBox20"
        '
        'tbSign3
        '
        Me.tbSign3.Name = "tbSign3"
        Me.tbSign3.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(0.7181774973869324R, UnitType.Cm))
        Me.tbSign3.Style.BorderStyle.Default = BorderType.Solid
        Me.tbSign3.Style.TextAlign = HorizontalAlign.Center
        Me.tbSign3.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbSign3.Value = "TextBox20"
        '
        'tbRect1
        '
        Me.tbRect1.Name = "tbRect1"
        Me.tbRect1.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(1.4589191675186157R, UnitType.Cm))
        Me.tbRect1.Style.BorderStyle.Default = BorderType.Solid
        Me.tbRect1.Style.TextAlign = HorizontalAlign.Center
        Me.tbRect1.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbRect1.Value = "TextBox2"
        '
        'tbRect2
        '
        Me.tbRect2.Name = "tbRect2"
        Me.tbRect2.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(1.4589191675186157R, UnitType.Cm))
        Me.tbRect2.Style.BorderStyle.Default = BorderType.Solid
        Me.tbRect2.Style.TextAlign = HorizontalAlign.Center
        Me.tbRect2.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbRect2.Value = "TextBox2"
        '
        'tbRect3
        '
        Me.tbRect3.Name = "tbRect3"
        Me.tbRect3.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(1.4589191675186157R, UnitType.Cm))
        Me.tbRect3.Style.BorderStyle.Default = BorderType.Solid
        Me.tbRect3.Style.TextAlign = HorizontalAlign.Center
        Me.tbRect3.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbRect3.Value = "TextBox2"
        '
        'tbRect4
        '
        Me.tbRect4.Name = "tbRect4"
        Me.tbRect4.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(1.4589191675186157R, UnitType.Cm))
        Me.tbRect4.Style.BorderStyle.Default = BorderType.Solid
        Me.tbRect4.Style.TextAlign = HorizontalAlign.Center
        Me.tbRect4.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbRect4.Value = "TextBox20"
        '
        'tbSign4
        '
        Me.tbSign4.Name = "tbSign4"
        Me.tbSign4.Size = New SizeU(New Unit(1.7999999523162842R, UnitType.Cm), New Unit(0.7181774973869324R, UnitType.Cm))
        Me.tbSign4.Style.BorderStyle.Default = BorderType.Solid
        Me.tbSign4.Style.TextAlign = HorizontalAlign.Center
        Me.tbSign4.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbSign4.Value = "TextBox20"
        '
        'tbTitle2
        '
        Me.tbTitle2.Location = New PointU(New Unit(0.0R, UnitType.Cm), New Unit(4.603274345397949R, UnitType.Cm))
        Me.tbTitle2.Name = "tbTitle2"
        Me.tbTitle2.Size = New SizeU(New Unit(1.999999761581421R, UnitType.Cm), New Unit(0.500200092792511R, UnitType.Cm))
        Me.tbTitle2.Style.Font.Bold = False
        Me.tbTitle2.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.tbTitle2.Style.TextAlign = HorizontalAlign.Right
        Me.tbTitle2.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbTitle2.Value = "검색기간 :"
        '
        'tbCond2
        '
        Me.tbCond2.Location = New PointU(New Unit(2.0582008361816406R, UnitType.Cm), New Unit(4.603274345397949R, UnitType.Cm))
        Me.tbCond2.Name = "tbCond2"
        Me.tbCond2.Size = New SizeU(New Unit(11.546890258789062R, UnitType.Cm), New Unit(0.500200092792511R, UnitType.Cm))
        Me.tbCond2.Style.Font.Bold = False
        Me.tbCond2.Style.Font.Size = New Unit(9.0R, UnitType.Point)
        Me.tbCond2.Style.TextAlign = HorizontalAlign.Left
        Me.tbCond2.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbCond2.Value = "기간"
        '
        'tbTitle
        '
        Me.tbTitle.Name = "tbTitle"
        Me.tbTitle.Size = New SizeU(New Unit(27.000001907348633R, UnitType.Cm), New Unit(1.100000023841858R, UnitType.Cm))
        Me.tbTitle.Style.Font.Bold = True
        Me.tbTitle.Style.Font.Size = New Unit(20.0R, UnitType.Point)
        Me.tbTitle.Style.TextAlign = HorizontalAlign.Center
        Me.tbTitle.Style.VerticalAlign = VerticalAlign.Middle
        Me.tbTitle.Value = "시간별 순찰보고서"
        '
        'rpt시간별순찰기록_F1
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.labelsGroup})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.labelsGroupHeader, Me.labelsGroupFooter, Me.pageFooter, Me.detail, Me.PageHeaderSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = True
        Me.PageSettings.Margins.Bottom = New Unit(1.0R, UnitType.Cm)
        Me.PageSettings.Margins.Left = New Unit(0.699999988079071R, UnitType.Cm)
        Me.PageSettings.Margins.Right = New Unit(0.699999988079071R, UnitType.Cm)
        Me.PageSettings.Margins.Top = New Unit(1.0R, UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.BackgroundColor = System.Drawing.Color.White
        StyleRule1.Selectors.AddRange(New ISelector() {New StyleSelector("Title")})
        StyleRule1.Style.Color = System.Drawing.Color.Black
        StyleRule1.Style.Font.Bold = True
        StyleRule1.Style.Font.Italic = False
        StyleRule1.Style.Font.Name = "Tahoma"
        StyleRule1.Style.Font.Size = New Unit(20.0R, UnitType.Point)
        StyleRule1.Style.Font.Strikeout = False
        StyleRule1.Style.Font.Underline = False
        StyleRule2.Selectors.AddRange(New ISelector() {New StyleSelector("Caption")})
        StyleRule2.Style.Color = System.Drawing.Color.Black
        StyleRule2.Style.Font.Name = "Tahoma"
        StyleRule2.Style.Font.Size = New Unit(11.0R, UnitType.Point)
        StyleRule2.Style.VerticalAlign = VerticalAlign.Middle
        StyleRule3.Selectors.AddRange(New ISelector() {New StyleSelector("Data")})
        StyleRule3.Style.Font.Name = "Tahoma"
        StyleRule3.Style.Font.Size = New Unit(11.0R, UnitType.Point)
        StyleRule3.Style.VerticalAlign = VerticalAlign.Middle
        StyleRule4.Selectors.AddRange(New ISelector() {New StyleSelector("PageInfo")})
        StyleRule4.Style.Font.Name = "Tahoma"
        StyleRule4.Style.Font.Size = New Unit(11.0R, UnitType.Point)
        StyleRule4.Style.VerticalAlign = VerticalAlign.Middle
        Me.StyleSheet.AddRange(New StyleRule() {StyleRule1, StyleRule2, StyleRule3, StyleRule4})
        Me.Width = New Unit(27.0R, UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
