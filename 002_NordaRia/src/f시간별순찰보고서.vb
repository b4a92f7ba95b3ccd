' Builds an hourly patrol report: for a chosen date range it counts patrol reads per patrol point
' and per hour of the day, and lays them out as a point-by-hour grid. A search must run first,
' because the Excel and Print handlers read whatever DataGridView2 holds and only become enabled
' after a search. Searching ends by adding two summary rows, patrol count and missed-point count.
' Both outputs rely on those rows being the last two in the grid. Print copies the grid into one
' of two Telerik reports, chosen by a TBCONFIG value, and fills in the approval boxes from further
' config entries.
Imports CLibrary
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WinForms

Public Class f시간별순찰보고서

    Private Sub f시간별순찰보고서_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both outputs read the grid as it stands, so they stay disabled until btnSearch_Click has
        ' filled it at least once.
        btnExcel.Enabled = False
        btnPrint.Enabled = False
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If pUserGrant.Grant_Search = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Return
        End If

        ' Only the rows are cleared on each search; the columns persist across searches and are
        ' built only on the first one.
        DataGridView2.Rows.Clear()

        ' Column 0 holds the point label and columns 1 to 24 hold hours 00 to 23, so hour h always
        ' lands in column h + 1. Print looks cells up by the names given here.
        If DataGridView2.ColumnCount <= 0 Then
            DataGridView2.Columns.Add("순찰지점", "순찰지점")
            For i As Integer = 0 To 23
                Dim name As String = i.ToString("00")
                DataGridView2.Columns.Add("순찰시간_" + name, name)
            Next

            For i As Integer = 0 To DataGridView2.ColumnCount - 1
                DataGridView2.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            DataGridView2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If

        ' Auto-sizing is switched off while rows are added and set back to Fill at the end, so the
        ' grid is not resized on every cell write.
        DataGridView2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        Dim ms As New MSACCESS(DB_FILE, "<db-password>")

        'Recv Data
        Dim sql = String.Format("SELECT PT_NO, RDR_NM, PHOUR, COUNT(*) " +
                                "FROM ( " + vbTab +
                                "SELECT TBPATROLPOINT.PT_NO, TBRCVDATA.RDR_NM, LEFT(TBRCVDATA.RCV_TM, 2) AS PHOUR " + vbTab +
                                "FROM TBRCVDATA INNER JOIN TBPATROLPOINT ON TBRCVDATA.RDR_NM = TBPATROLPOINT.PT_PNAME " + vbTab +
                                "WHERE TBRCVDATA.RCV_TY = 'P' " +
                                "AND TBRCVDATA.RCV_DT >= '{0}' AND TBRCVDATA.RCV_DT <= '{1}' ) " +
                                "GROUP BY PT_NO, RDR_NM, PHOUR ORDER BY PT_NO, RDR_NM, PHOUR",
                                Format(DateTimePicker5.Value, "yyyyMMdd"),
                                Format(DateTimePicker6.Value, "yyyyMMdd"))
        Dim errDetail As String = ""
        Dim err As String = ""

        ' The query returns one row per point, reader name and two-character hour prefix of
        ' RCV_TM, with a count of 'P' receipts. Dates are compared as yyyyMMdd strings, so both
        ' ends of the range count as whole days. The ORDER BY keeps each point's rows together,
        ' and the loop below depends on that.
        Using dt As DataTable = ms.GetDataTable(sql, err, errDetail)
            ' A failed query (a locked or missing database) is told, not shown as an empty report.
            If err <> "" Then
                MsgBox(err, MsgBoxStyle.Exclamation, "알림")
                Exit Sub
            End If
            ' lastPoint and ridx track the grid row being filled. A new row is added only when the
            ' label changes, so each point gets one row however many hours it has.
            Dim lastPoint As String = ""
            Dim ridx As Integer = 0
            For Each dr As DataRow In dt.Rows
                ' Appending "" turns a DBNull into an empty string before Val, so a null field
                ' reads as 0 instead of throwing.
                Dim no As Integer = Val(dr(0) & "")
                Dim pname As String = dr(1) & ""
                Dim hour As Integer = Val(dr(2) & "")
                Dim count As Integer = Val(dr(3) & "")

                Dim point As String = String.Format("{0}. {1}", no, pname)
                point = pname

                ' The point label is the reader name alone. Rows sharing a name in sequence
                ' therefore go into the same grid row.
                If lastPoint <> point Then
                    ridx = DataGridView2.Rows.Add()
                    DataGridView2.Rows(ridx).Cells(0).Value = point
                    lastPoint = point
                End If

                ' The hour comes from Val of the two-character prefix. For example, RCV_TM
                ' "0930..." gives "09", which is hour 9 and column 10. Hours with no reads are
                ' left empty.
                DataGridView2.Rows(ridx).Cells(hour + 1).Value = count.ToString()
            Next
        End Using

        ' The two summary rows are added after the data rows, so they are always the last two
        ' rows. The column loop, tbCond4 and the report copy all depend on that order.
        Dim rc1 = DataGridView2.Rows.Add()
        DataGridView2.Rows(rc1).Cells(0).Value = "순찰횟수"
        Dim rc2 = DataGridView2.Rows.Add()
        DataGridView2.Rows(rc2).Cells(0).Value = "누락지점수"

        ' Every hour column is summed over the data rows only, stopping two rows short of RowCount
        ' so the summary rows are left out. A point with count 0 or an empty cell counts as
        ' missed. For example, counts 3, empty and 1 in the 09 column give 4 patrols and 1 missed
        ' point.
        For cellIdx As Integer = 1 To DataGridView2.Columns.Count - 1
            Dim totalPatrol As Integer = 0
            Dim missingPoint As Integer = 0
            For rowIdx As Integer = 0 To DataGridView2.RowCount - 1 - 2
                Dim count As Integer = Val(DataGridView2.Rows(rowIdx).Cells(cellIdx).Value & "")
                If count > 0 Then
                    totalPatrol += count
                Else
                    missingPoint += 1
                End If
            Next
            DataGridView2.Rows(rc1).Cells(cellIdx).Value = totalPatrol
            DataGridView2.Rows(rc2).Cells(cellIdx).Value = missingPoint
        Next
        DataGridView2.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Hour columns share the remaining width, while the label column sizes to its longest
        ' point name.
        DataGridView2.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        btnExcel.Enabled = True
        btnPrint.Enabled = True
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' Export falls under the print permission, not a separate export right.
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim subTitle = "시간별 순찰보고서"

        ' The declaration gives a 2 by 2 array (bounds 0..1), but only row 0 is filled, with a
        ' label in column 0 and the date range in column 1.
        Dim conditions(1, 1) As String
        conditions(0, 0) = "순찰기간 :"
        conditions(0, 1) = String.Format("{0} - {1}",
                                         Format(DateTimePicker5.Value, "yyyy년 MM월 dd일"),
                                         Format(DateTimePicker6.Value, "yyyy년 MM월 dd일"))

        Dim reportTitle = GetReportTitle(subTitle)

        Dim exportExcel As New frmExportExcel
        ' The export form is given the grid itself, summary rows included, before it is shown
        ' modally. The wait cursor is cleared only after that dialog closes.
        exportExcel.ExportToString(reportTitle, conditions, Me.DataGridView2)
        exportExcel.ShowDialog()

        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' TabClose is raised after Close and passes Title, so subscribers get the string this form was
    ''' given.
    ''' </summary>
    Public Event TabClose(ByVal szButton As String)
    Public Property Title As String = ""
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

        RaiseEvent TabClose(Title)
    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Configuration is read before any report is built. CONFIRM_COUNT sets how many approval
        ' boxes are shown, CONFIRM_TITLE_1..4 give their captions, and REPORT_FORM picks the
        ' report layout. A missing value reads as 0 or an empty string.
        Dim MS As New MSACCESS(DB_FILE, "<db-password>")
        Dim sql As String = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_COUNT'"
        Dim cntConfirm As Integer = Val(MS.GetDataValue(sql) & "")
        ' The array is filled from index 1 to 4 to match the config keys; index 0 is unused.
        Dim title(4) As String
        For i As Integer = 1 To 4
            sql = String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_{0}'", i)
            title(i) = MS.GetDataValue(sql) & ""
        Next
        sql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"
        Dim report_form As Integer = Val(MS.GetDataValue(sql) & "")

        Dim fPreview As New f출력미리보기
        ' REPORT_FORM 1 selects the F1 layout, and any other value, including a missing one,
        ' selects F2. The two branches are otherwise line for line the same, so a change to one
        ' needs the same change in the other.
        If report_form = 1 Then
            Dim report = New rpt시간별순찰기록_F1()

            Dim dt As New DataTable()
            ' The DataTable takes the grid's column names (순찰지점, 순찰시간_00..23) and copies every
            ' grid row, summary rows included. The report's fields must use these names.
            For j As Integer = 0 To DataGridView2.ColumnCount - 1
                dt.Columns.Add(DataGridView2.Columns(j).Name)
            Next

            For Each row As DataGridViewRow In DataGridView2.Rows
                Dim tr As DataRow = dt.NewRow()

                For j As Integer = 0 To DataGridView2.ColumnCount - 1
                    Dim name As String = DataGridView2.Columns(j).Name
                    tr(name) = row.Cells(name).Value
                Next

                dt.Rows.Add(tr)
            Next

            report.DataSource = dt

            ' All eight approval cells are cleared first, so any CONFIRM_COUNT not handled below
            ' leaves a bordered but empty approval table.
            report.tbSign1.Value = ""
            report.tbSign2.Value = ""
            report.tbSign3.Value = ""
            report.tbSign4.Value = ""
            report.tbRect1.Value = ""
            report.tbRect2.Value = ""
            report.tbRect3.Value = ""
            report.tbRect4.Value = ""

            report.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

            ' The captions fill the approval cells from the right. With 2, cells 1 and 2 get
            ' borders but no caption and titles 1 and 2 go into cells 3 and 4. With 3, cell 1 is
            ' bordered and titles 1 to 3 fill cells 2 to 4. With 4, all four cells get titles.
            ' With 0, the whole table is hidden.
            Select Case cntConfirm
                Case 0
                    report.Table1.Visible = False
                Case 2
                    report.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbSign3.Value = title(1)
                    report.tbSign4.Value = title(2)
                Case 3
                    report.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbSign2.Value = title(1)
                    report.tbSign3.Value = title(2)
                    report.tbSign4.Value = title(3)
                Case 4
                    report.tbSign1.Value = title(1)
                    report.tbSign2.Value = title(2)
                    report.tbSign3.Value = title(3)
                    report.tbSign4.Value = title(4)
            End Select


            report.tbCond2.Value = String.Format("{0} - {1}",
                                     Format(DateTimePicker5.Value, "yyyy-MM-dd"),
                                     Format(DateTimePicker6.Value, "yyyy-MM-dd"))

            report.tbCond3.Value = Format(Now, "yyyy-MM-dd")

            ' The record count is the grid row count minus the two summary rows, which is the
            ' number of patrol points listed.
            report.tbCond4.Value = String.Format("{0}건", DataGridView2.RowCount - 2)

            ' The title is whatever the report layout holds, passed through GetReportTitle, in the
            ' same way the Excel export builds its title.
            report.tbTitle.Value = GetReportTitle(report.tbTitle.Value)

            ' InstanceReportSource hands the report object built here, with its data and settings,
            ' to the preview viewer.
            Dim instanceReportSource As New Telerik.Reporting.InstanceReportSource()
            instanceReportSource.ReportDocument = report

            fPreview.ReportViewer1.ReportSource = instanceReportSource

        Else
            Dim report = New rpt시간별순찰기록_F2()

            Dim dt As New DataTable()
            For j As Integer = 0 To DataGridView2.ColumnCount - 1
                dt.Columns.Add(DataGridView2.Columns(j).Name)
            Next

            For Each row As DataGridViewRow In DataGridView2.Rows
                Dim tr As DataRow = dt.NewRow()

                For j As Integer = 0 To DataGridView2.ColumnCount - 1
                    Dim name As String = DataGridView2.Columns(j).Name
                    tr(name) = row.Cells(name).Value
                Next

                dt.Rows.Add(tr)
            Next

            ' Same as the F1 branch: the grid copy, summary rows included, becomes the report
            ' data.
            report.DataSource = dt

            report.tbSign1.Value = ""
            report.tbSign2.Value = ""
            report.tbSign3.Value = ""
            report.tbSign4.Value = ""
            report.tbRect1.Value = ""
            report.tbRect2.Value = ""
            report.tbRect3.Value = ""
            report.tbRect4.Value = ""

            report.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

            ' Same approval-box mapping as the F1 branch, by CONFIRM_COUNT: 0 hides the table, 2
            ' and 3 right-align the titles with bordered blanks to their left, and 4 fills all
            ' four cells.
            Select Case cntConfirm
                Case 0
                    report.Table1.Visible = False
                Case 2
                    report.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbSign3.Value = title(1)
                    report.tbSign4.Value = title(2)
                Case 3
                    report.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    report.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    report.tbSign2.Value = title(1)
                    report.tbSign3.Value = title(2)
                    report.tbSign4.Value = title(3)
                Case 4
                    report.tbSign1.Value = title(1)
                    report.tbSign2.Value = title(2)
                    report.tbSign3.Value = title(3)
                    report.tbSign4.Value = title(4)
            End Select

            report.tbCond2.Value = String.Format("{0} - {1}",
                                     Format(DateTimePicker5.Value, "yyyy-MM-dd"),
                                     Format(DateTimePicker6.Value, "yyyy-MM-dd"))

            report.tbCond3.Value = Format(Now, "yyyy-MM-dd")

            ' Same record count as in F1: grid rows minus the two summary rows.
            report.tbCond4.Value = String.Format("{0}건", DataGridView2.RowCount - 2)

            report.tbTitle.Value = GetReportTitle(report.tbTitle.Value)

            Dim instanceReportSource As New Telerik.Reporting.InstanceReportSource()
            instanceReportSource.ReportDocument = report

            fPreview.ReportViewer1.ReportSource = instanceReportSource
        End If


        ' The cursor is reset before ShowDialog, since the modal preview would otherwise open
        ' under a wait cursor.
        Me.Cursor = Cursors.Arrow

        fPreview.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The quick-range buttons set the end date to now and then move the start back. This one
        ' covers today only, and the others cover 7 days, 1, 3 or 6 months, and 1 year.
        DateTimePicker5.Value = Now
        DateTimePicker6.Value = Now
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DateTimePicker6.Value = Now
        ' DateAdd counts back from the same Now. Searching compares only yyyyMMdd, so the range
        ' covers eight calendar days including today.
        DateTimePicker5.Value = DateAdd(DateInterval.Day, -7, Now)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        DateTimePicker6.Value = Now
        ' Monthly subtraction follows DateAdd's calendar rules: from a day missing in the earlier
        ' month it lands on that month's last day.
        DateTimePicker5.Value = DateAdd(DateInterval.Month, -1, Now)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        DateTimePicker6.Value = Now
        ' Three months back from today, applied the same way as the one-month button.
        DateTimePicker5.Value = DateAdd(DateInterval.Month, -3, Now)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DateTimePicker6.Value = Now
        ' Six months back from today.
        DateTimePicker5.Value = DateAdd(DateInterval.Month, -6, Now)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        DateTimePicker6.Value = Now
        ' One year back from today. A start on 29 February moves to 28 February.
        DateTimePicker5.Value = DateAdd(DateInterval.Year, -1, Now)
    End Sub
End Class
