' Builds a day-by-day report of patrol points that received no patrol record, and lets the user
' view it, export it to Excel or print it. The Load handler sets up the grid columns and disables
' export and print, and the search button fills the grid with one block of rows per day in the
' chosen range. That grid is the only data source after that: the Excel export hands the grid over
' directly, and the print path copies the grid into a DataTable for a Telerik report. Print also
' reads the approval-box count, the approval titles and the report layout from the config table.
' The remaining buttons only set the date pickers or close the tab.
Imports CLibrary

Public Class f일자별미순찰보고서

    ''' <summary>
    ''' Backing field for Title. Title is the value sent with TabClose, so the hosting container
    ''' must set it to whatever key it uses to find this tab.
    ''' </summary>
    Private _Title As String = ""
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
        End Set
    End Property

    ''' <summary>
    ''' Raised after the form closes itself, carrying Title so the host can remove the matching tab.
    ''' </summary>
    Public Event TabClose(ByVal szButton As String)

    Private Sub f일자별미순찰보고서_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call InitControl()
    End Sub

    ''' <summary>
    ''' The grid columns are created in code, not in the designer. The code below reaches columns by
    ''' index (0 to 3) and by these Names, so the order and Names must stay in step with
    ''' btnSearch_Click and the print copy.
    ''' </summary>
    Private Sub InitControl()
        DataGridView2.Columns.Add("순찰일자", "     순찰일자     ")
        DataGridView2.Columns.Add("미순찰지점ID", "     미순찰지점ID     ")
        DataGridView2.Columns.Add("미순찰지점", "     미순찰지점     ")
        DataGridView2.Columns.Add("참조사항", "     참조사항     ")

        ' Turning off sorting keeps the rows in the order the search produced: by day, then by
        ' PT_NO within each day.
        For nIdx = 0 To DataGridView2.ColumnCount - 1
            DataGridView2.Columns(nIdx).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        DataGridView2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView2.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        DataGridView2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        ' The last column holds free-text notes, so it is left-aligned and stretched to fill the
        ' leftover width. The three ID and date columns size to their content.
        DataGridView2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView2.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView2.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView2.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView2.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Export and print stay disabled until a search has run. The search re-enables them even
        ' when it finds no rows.
        btnExcel.Enabled = False
        btnPrint.Enabled = False
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim drSQL As DataRow
        Dim nIdx As Integer

        ' The search needs the Grant_Search right. Without it the grid is left untouched.
        If pUserGrant.Grant_Search = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Return
        End If

        ' Clearing first keeps repeated searches from adding to earlier results.
        DataGridView2.Rows.Clear()


        Dim szSQL As String = ""
        Dim msAccess As New MSACCESS(DB_FILE, "DB_PASSWORD")
        ' One connection is opened and reused for every per-day query in the loop, and it is
        ' closed when the Using block ends.
        Using msConnect = msAccess.GetConnection
            msConnect.Open()

            Dim dtTime As Date                                                       '-- 순찰시작시각
            dtTime = DateTimePicker5.Value
            ' The loop compares yyyy-MM-dd strings, which sort the same way the dates do, so the
            ' time of day on either picker is ignored and the end day is included. A three-day
            ' range runs three queries. If the start picker is later than the end picker, the loop
            ' never runs and the grid stays empty.
            Do While Format(dtTime, "yyyy-MM-dd") <= Format(DateTimePicker6.Value, "yyyy-MM-dd")
                ' For one day, this returns every patrol point whose PT_ID is not among the CRD_NB
                ' values received on that day. RCV_DT is matched as a yyyyMMdd string, so the
                ' stored format must match exactly or every point will look unpatrolled.
                szSQL = String.Format(" SELECT PT_ID, PT_PNAME, PT_PREMARK " &
                                      "FROM TBPATROLPOINT " &
                                      "WHERE PT_ID NOT IN (SELECT CRD_NB FROM TBRCVDATA WHERE RCV_DT = '{0}' GROUP BY CRD_NB ) " &
                                      "ORDER BY PT_NO", Format(dtTime, "yyyyMMdd"))
                Using dTable = msAccess.GetDataTable(szSQL, msConnect)
                    For Each drSQL In dTable.Rows
                        nIdx = DataGridView2.Rows.Add()

                        ' The column 0 value comes from the loop day, not the database, so each
                        ' day's missed points are tagged with that day.
                        DataGridView2.Rows(nIdx).Cells(0).Value = Format(dtTime, "yyyy-MM-dd")
                        ' Appending an empty string turns a database null into an empty string
                        ' rather than leaving DBNull in the cell.
                        DataGridView2.Rows(nIdx).Cells(1).Value = drSQL(0) & ""
                        DataGridView2.Rows(nIdx).Cells(2).Value = drSQL(1) & ""
                        DataGridView2.Rows(nIdx).Cells(3).Value = drSQL(2) & ""
                    Next
                End Using

                ' Moves the loop to the next calendar day. The time part carries through, but the
                ' loop condition ignores it.
                dtTime = DateAdd(DateInterval.Day, 1, dtTime)
            Loop
        End Using

        btnExcel.Enabled = True
        btnPrint.Enabled = True
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Return
        End If

        ' The wait cursor stays on while the export dialog is open and is restored only after
        ' ShowDialog returns.
        Cursor = Cursors.WaitCursor

        Dim szTitle As String = "일자별 미순찰보고서"
        ' Header block for the export. Only row 0 is filled: a period label and the formatted date
        ' range from both pickers.
        Dim strArr(1, 2) As String

        strArr(0, 0) = "순찰기간 : "
        strArr(0, 1) = String.Format("{0} - {1}", Format(DateTimePicker5.Value, "yyyy년 MM월 dd일"), Format(DateTimePicker6.Value, "yyyy년 MM월 dd일"))

        szTitle = GetReportTitle(szTitle)

        Dim frmExportExcel = New frmExportExcel
        ' The export reads straight from the grid, so it shows exactly what the last search put
        ' there.
        frmExportExcel.ExportToString(szTitle, strArr, Me.DataGridView2)
        frmExportExcel.ShowDialog()

        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
        RaiseEvent TabClose(Title)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Return
        End If

        Cursor = Cursors.WaitCursor

        '-- 결재라인 읽어오기
        Dim nLine As Integer
        ' Holds approval titles in slots 1 to 4. Slot 0 is left unused so the slot number matches
        ' the CONFIRM_TITLE_n key it came from.
        Dim szConfirm(4) As String
        Dim szSQL As String = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_COUNT'"

        Dim msAccess As New MSACCESS(DB_FILE, "DB_PASSWORD")
        ' Appending an empty string and then calling Val turns a missing or non-numeric value into
        ' 0. A count of 0 hides the approval table further down.
        nLine = Val(msAccess.GetDataValue(szSQL) & "")
        For Index = 1 To 4
            szSQL = String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_{0}'", Index)
            szConfirm(Index) = msAccess.GetDataValue(szSQL) & ""
        Next

        '-- 보고서 양식
        szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"
        Dim nReportForm As Integer
        ' A REPORT_FORM value of 1 selects the F1 layout. Any other value, including a missing one
        ' (which reads as 0), selects F2. The two branches fill their reports the same way.
        nReportForm = Val(msAccess.GetDataValue(szSQL) & "")

        Dim fPreview As New f출력미리보기
        If nReportForm = 1 Then
            Dim rpt As New rpt일자별미순찰기록_F1

            ' The grid is copied into an untyped DataTable that uses the grid's column Names, not
            ' its space-padded header texts. Each cell is read by those same Names.
            Dim dvUnconfirmList As DataTable = New DataTable
            For iCol = 0 To DataGridView2.ColumnCount - 1
                dvUnconfirmList.Columns.Add(DataGridView2.Columns(iCol).Name)
            Next

            For Each dr As DataGridViewRow In DataGridView2.Rows
                Dim row = dvUnconfirmList.NewRow()
                For iCol = 0 To DataGridView2.ColumnCount - 1
                    Dim szColName = DataGridView2.Columns(iCol).Name
                    row(szColName) = dr.Cells(szColName).Value
                Next
                dvUnconfirmList.Rows.Add(row)
            Next

            rpt.DataSource = dvUnconfirmList

            ' Blanking all eight boxes first means that only the boxes a case below fills will
            ' show a title.
            rpt.tbSign1.Value = ""
            rpt.tbSign2.Value = ""
            rpt.tbSign3.Value = ""
            rpt.tbSign4.Value = ""
            rpt.tbRect1.Value = ""
            rpt.tbRect2.Value = ""
            rpt.tbRect3.Value = ""
            rpt.tbRect4.Value = ""

            rpt.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
            ' Titles are filled from the right. With a count of 2, titles 1 and 2 go into boxes 3
            ' and 4 and boxes 1 and 2 get explicit borders. With 3, box 1 gets borders and boxes 2
            ' to 4 take titles 1 to 3. With 4, boxes 1 to 4 take titles 1 to 4. A count of 0 hides
            ' the table. Any other value leaves the table visible with every box blank.
            Select Case nLine
                Case 0
                    rpt.Table1.Visible = False
                Case 2
                    rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbSign3.Value = szConfirm(1)
                    rpt.tbSign4.Value = szConfirm(2)
                Case 3
                    rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbSign2.Value = szConfirm(1)
                    rpt.tbSign3.Value = szConfirm(2)
                    rpt.tbSign4.Value = szConfirm(3)
                Case 4
                    rpt.tbSign1.Value = szConfirm(1)
                    rpt.tbSign2.Value = szConfirm(2)
                    rpt.tbSign3.Value = szConfirm(3)
                    rpt.tbSign4.Value = szConfirm(4)
            End Select

            rpt.tbCond1.Value = "미순찰지점"
            rpt.tbCond2.Value = String.Format("{0} - {1}", Format(DateTimePicker5.Value, "yyyy-MM-dd"), Format(DateTimePicker6.Value, "yyyy-MM-dd"))
            rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
            ' The row count shown on the report comes from the grid, so it counts one row per
            ' missed point per day.
            rpt.tbCond4.Value = String.Format("{0}건", DataGridView2.RowCount)

            ' The report's own title text is passed through GetReportTitle before display, just as
            ' the Excel title is.
            rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

            ' The report is wrapped in an InstanceReportSource so the viewer renders this
            ' already-filled object rather than a new copy of the report class.
            Dim instanceReportSource = New Telerik.Reporting.InstanceReportSource()
            instanceReportSource.ReportDocument = rpt
            fPreview.ReportViewer1.ReportSource = instanceReportSource
        Else
            ' Same steps as the F1 branch, applied to the F2 layout. Changes to the data copy, the
            ' approval boxes or the header fields need to be made in both branches.
            Dim rpt As New rpt일자별미순찰기록_F2

            Dim dvUnconfirmList As DataTable = New DataTable
            For iCol = 0 To DataGridView2.ColumnCount - 1
                dvUnconfirmList.Columns.Add(DataGridView2.Columns(iCol).Name)
            Next

            For Each dr As DataGridViewRow In DataGridView2.Rows
                Dim row = dvUnconfirmList.NewRow()
                For iCol = 0 To DataGridView2.ColumnCount - 1
                    Dim szColName = DataGridView2.Columns(iCol).Name
                    row(szColName) = dr.Cells(szColName).Value
                Next
                dvUnconfirmList.Rows.Add(row)
            Next

            rpt.DataSource = dvUnconfirmList

            rpt.tbSign1.Value = ""
            rpt.tbSign2.Value = ""
            rpt.tbSign3.Value = ""
            rpt.tbSign4.Value = ""
            rpt.tbRect1.Value = ""
            rpt.tbRect2.Value = ""
            rpt.tbRect3.Value = ""
            rpt.tbRect4.Value = ""

            rpt.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
            ' Same right-filled approval box rules as the F1 branch above.
            Select Case nLine
                Case 0
                    rpt.Table1.Visible = False
                Case 2
                    rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbSign3.Value = szConfirm(1)
                    rpt.tbSign4.Value = szConfirm(2)
                Case 3
                    rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    rpt.tbSign2.Value = szConfirm(1)
                    rpt.tbSign3.Value = szConfirm(2)
                    rpt.tbSign4.Value = szConfirm(3)
                Case 4
                    rpt.tbSign1.Value = szConfirm(1)
                    rpt.tbSign2.Value = szConfirm(2)
                    rpt.tbSign3.Value = szConfirm(3)
                    rpt.tbSign4.Value = szConfirm(4)
            End Select

            rpt.tbCond1.Value = "미순찰지점"
            rpt.tbCond2.Value = String.Format("{0} - {1}", Format(DateTimePicker5.Value, "yyyy-MM-dd"), Format(DateTimePicker6.Value, "yyyy-MM-dd"))
            rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
            rpt.tbCond4.Value = String.Format("{0}건", DataGridView2.RowCount)

            rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

            Dim instanceReportSource = New Telerik.Reporting.InstanceReportSource()
            instanceReportSource.ReportDocument = rpt
            fPreview.ReportViewer1.ReportSource = instanceReportSource
        End If
        ' The cursor is restored before the modal preview opens, so the preview is not shown under
        ' a wait cursor.
        Cursor = Cursors.Arrow
        fPreview.ShowDialog()
    End Sub

    ''' <summary>
    ''' Quick-range buttons set the range to end today. This one sets both pickers to now, for today
    ''' only. The others move the start back by 7 days, then 1, 3 and 6 months, then 1 year.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker5.Value = Now
        DateTimePicker6.Value = Now
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DateTimePicker6.Value = Now
        ' The end picker is set before the start picker, the opposite of the order used for the
        ' today button.
        DateTimePicker5.Value = DateAdd(DateInterval.Day, -7, Now)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        DateTimePicker6.Value = Now
        ' DateAdd by month keeps the day of the month where possible and clamps it to the last day
        ' of a shorter month.
        DateTimePicker5.Value = DateAdd(DateInterval.Month, -1, Now)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        DateTimePicker6.Value = Now
        DateTimePicker5.Value = DateAdd(DateInterval.Month, -3, Now)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DateTimePicker6.Value = Now
        DateTimePicker5.Value = DateAdd(DateInterval.Month, -6, Now)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        DateTimePicker6.Value = Now
        ' A one-year range runs about 365 per-day queries when searched.
        DateTimePicker5.Value = DateAdd(DateInterval.Year, -1, Now)
    End Sub


End Class
