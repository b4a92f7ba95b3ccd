Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

''' <summary>
''' Builds what the report classes (rpt*) share: the report header with the title, the sign table and
''' the search conditions, the column heads over the detail row, and the denser (_F2) and two-record
''' (_2단) layouts of their variants.
''' </summary>
Friend Module modReport

    ''' <summary>Places pBox at x, y with width and height in cm, in dPoint type, vertically centred.</summary>
    Friend Function Place(ByVal pBox As TextBox, ByVal dX As Double, ByVal dY As Double, ByVal dWidth As Double, ByVal dHeight As Double,
                          Optional ByVal dPoint As Double = 9.0R, Optional ByVal nAlign As HorizontalAlign = HorizontalAlign.Center) As TextBox
        pBox.Location = New PointU(Unit.Cm(dX), Unit.Cm(dY))
        pBox.Size = New SizeU(Unit.Cm(dWidth), Unit.Cm(dHeight))
        pBox.Style.Font.Size = Unit.Point(dPoint)
        pBox.Style.TextAlign = nAlign
        pBox.Style.VerticalAlign = VerticalAlign.Middle
        Return pBox
    End Function

    ''' <summary>
    ''' Column heads (szHeads, or else the field names) in a group header printed on every page, the
    ''' detail row binding each field in szFields, side by side in dWidths (cm), and the page number at
    ''' the foot. The report takes the columns' width, landscape A4 when they don't fit upright (19.6 cm).
    ''' </summary>
    Friend Sub AddDetail(ByVal pReport As Report, ByVal szFields() As String, ByVal dWidths() As Double, Optional ByVal szHeads() As String = Nothing)
        Dim labelsGroupHeader As New GroupHeaderSection With {.Name = "labelsGroupHeader", .Height = Unit.Cm(0.6R), .PrintOnEveryPage = True}
        Dim detail As New DetailSection With {.Name = "detail", .Height = Unit.Cm(0.55R)}
        Dim dX As Double = 0
        For i As Integer = 0 To szFields.Length - 1
            Dim pHead As TextBox = Place(New TextBox With {.Value = If(szHeads, szFields)(i)}, dX, 0, dWidths(i), 0.6R)
            pHead.Style.BackgroundColor = System.Drawing.Color.WhiteSmoke
            pHead.Style.BorderStyle.Default = BorderType.Solid
            Dim pCell As TextBox = Place(New TextBox With {.Name = szFields(i), .Value = "=Fields." & szFields(i), .CanGrow = False}, dX, 0, dWidths(i), 0.55R, 8.0R)
            pCell.Style.BorderStyle.Default = BorderType.Solid
            labelsGroupHeader.Items.Add(pHead)
            detail.Items.Add(pCell)
            dX += dWidths(i)
        Next
        Dim pageFooter As New PageFooterSection With {.Name = "pageFooter", .Height = Unit.Cm(1.0R)}
        pageFooter.Items.Add(Place(New TextBox With {.Name = "pageInfoTextBox", .Value = "='페이지 ' + PageNumber"}, 0, 0, dX, 0.68R, 8.0R, HorizontalAlign.Right))
        pReport.Groups.Add(New Group With {.GroupHeader = labelsGroupHeader})
        pReport.Items.AddRange({labelsGroupHeader, detail, pageFooter})
        pReport.Width = Unit.Cm(dX)
        pReport.PageSettings.Landscape = dX > 19.6R
        pReport.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        pReport.PageSettings.Margins = New MarginsU(Unit.Cm(0.7R), Unit.Cm(0.7R), Unit.Cm(1.0R), Unit.Cm(1.0R))
        pReport.Style.BackgroundColor = System.Drawing.Color.White
    End Sub

    ''' <summary>Adds the report header of dHeight cm with tbTitle (20 pt, bold) over the report's width.</summary>
    Friend Function AddTitle(ByVal pReport As Report, ByVal tbTitle As TextBox, ByVal dHeight As Double) As ReportHeaderSection
        Dim ReportHeaderSection1 As New ReportHeaderSection With {.Name = "ReportHeaderSection1", .Height = Unit.Cm(dHeight)}
        Place(tbTitle, 0, 0, pReport.Width.Value, 1.1R, 20.0R).Style.Font.Bold = True
        ReportHeaderSection1.Items.Add(tbTitle)
        pReport.Items.Add(ReportHeaderSection1)
        Return ReportHeaderSection1
    End Function

    ''' <summary>
    ''' The header of the patrol reports (after AddDetail): the title, the sign table at the right
    ''' (pSigns, the signers' titles, over pRects, the room to sign), and two lines of conditions, each
    ''' value after its label: the search condition (tbTitle1, tbCond1; left out when Nothing) and the
    ''' period (tbCond2) at the left, the date written (tbCond3) and the row count (tbCond4) at the right.
    ''' </summary>
    Friend Function AddSignHeader(ByVal pReport As Report, ByVal tbTitle As TextBox, ByVal pSigns() As TextBox, ByVal pRects() As TextBox,
                                  ByVal tbTitle1 As TextBox, ByVal tbCond1 As TextBox, ByVal tbCond2 As TextBox, ByVal tbCond3 As TextBox, ByVal tbCond4 As TextBox) As Table
        Dim dWidth As Double = pReport.Width.Value
        Dim pSection As ReportHeaderSection = AddTitle(pReport, tbTitle, 5.2R)

        Dim Table1 As New Table With {.Name = "Table1", .Location = New PointU(Unit.Cm(dWidth - 7.2R), Unit.Cm(1.2R)),
                                      .Size = New SizeU(Unit.Cm(7.2R), Unit.Cm(2.18R))}
        Table1.Style.BorderStyle.Default = BorderType.Solid
        Table1.Body.Rows.Add(New TableBodyRow(Unit.Cm(0.72R)))
        Table1.Body.Rows.Add(New TableBodyRow(Unit.Cm(1.46R)))
        For i As Integer = 0 To 3
            Table1.Body.Columns.Add(New TableBodyColumn(Unit.Cm(1.8R)))
            Table1.ColumnGroups.Add(New TableGroup())
            Place(pSigns(i), 0, 0, 1.8R, 0.72R).Style.BorderStyle.Default = BorderType.Solid
            Place(pRects(i), 0, 0, 1.8R, 1.46R).Style.BorderStyle.Default = BorderType.Solid
            Table1.Body.SetCellContent(0, i, pSigns(i))
            Table1.Body.SetCellContent(1, i, pRects(i))
            Table1.Items.AddRange({pSigns(i), pRects(i)})
        Next
        Table1.RowGroups.Add(New TableGroup())
        Table1.RowGroups.Add(New TableGroup With {.Name = "detailGroup"})
        pSection.Items.Add(Table1)

        Dim pConds(,) As TextBox = {{tbTitle1, tbCond1, New TextBox With {.Value = "작성일자 :"}, tbCond3},
                                    {New TextBox With {.Value = "검색기간 :"}, tbCond2, New TextBox With {.Value = "검색건수 :"}, tbCond4}}
        For nLine As Integer = 0 To 1
            For nCol As Integer = 0 To 2 Step 2
                If pConds(nLine, nCol) Is Nothing Then Continue For
                Dim dX As Double = If(nCol = 0, 0, dWidth - 5.0R)
                Dim dY As Double = 4.1R + 0.5R * nLine
                pSection.Items.Add(Place(pConds(nLine, nCol), dX, dY, 2.0R, 0.5R, 9.0R, HorizontalAlign.Right))
                pSection.Items.Add(Place(pConds(nLine, nCol + 1), dX + 2.0R, dY, If(nCol = 0, 11.5R, 3.0R), 0.5R, 9.0R, HorizontalAlign.Left))
            Next
        Next
        Return Table1
    End Function

    Private Function BodySections(ByVal pReport As Report) As IEnumerable(Of ReportSectionBase)
        Return pReport.Items.OfType(Of ReportSectionBase)().Where(Function(p) TypeOf p Is GroupHeaderSection OrElse TypeOf p Is DetailSection)
    End Function

    ''' <summary>The _F2 layouts: column heads and rows in 7 pt type, 0.45 cm high.</summary>
    Friend Sub MakeDense(ByVal pReport As Report)
        For Each pSection In BodySections(pReport)
            pSection.Height = Unit.Cm(0.45R)
            For Each pItem In pSection.Items
                pItem.Style.Font.Size = Unit.Point(7.0R)
                pItem.Size = New SizeU(pItem.Size.Width, Unit.Cm(0.45R))
            Next
        Next
    End Sub

    ''' <summary>The _2단 layouts: two records side by side on a line, each in half the width.</summary>
    Friend Sub MakeTwoColumns(ByVal pReport As Report)
        pReport.PageSettings.ColumnCount = 2
        For Each pSection In BodySections(pReport)
            For Each pItem In pSection.Items
                pItem.Location = New PointU(Unit.Cm(pItem.Location.X.Value / 2), pItem.Location.Y)
                pItem.Size = New SizeU(Unit.Cm(pItem.Size.Width.Value / 2), pItem.Size.Height)
            Next
        Next
    End Sub
End Module
