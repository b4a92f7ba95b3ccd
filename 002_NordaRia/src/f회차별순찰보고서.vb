''' <summary>
''' Builds a per-round patrol report from scan records in an Access database. On load it reads the
''' default report time window from the config table and fills the reader selector. A search expands
''' the enabled patrol schedule slots into dated time ranges, at most 12, that fit inside the chosen
''' window, then places each patrol scan in the grid row of its point and the column of the slot it
''' falls in. The grid is the state the other handlers share: Excel export and print preview both
''' read from it, so their buttons stay disabled until a search has filled it. Printing copies the
''' grid into a DataTable and binds it to one of two report layouts chosen by a config value, with
''' the confirmation boxes set by another config value.
''' </summary>
Public Class f회차별순찰보고서
    ''' <summary>
    ''' Raised by the close button after the form closes, carrying Title, so a subscriber can tell
    ''' which tab was closed.
    ''' </summary>
    Public Event TabClose(ByVal szButton As String)

    Private Structure stPatrolSchedule
        Dim nSeqNo As Integer
        Dim nUsed As Integer
        Dim szStartTime As String
        Dim szEndTime As String
    End Structure

    Private Structure stSchedule
        Dim nPatrolSeq As Integer
        Dim szStartTime As String
        Dim szEndTime As String
    End Structure

    Private htPatrolSchedule As New Hashtable

    ''' <summary>
    ''' Passed back through TabClose, so it should hold whatever text the subscriber uses to find
    ''' this form's tab.
    ''' </summary>
    Public Property Title() As String = ""

    ''' <summary>
    ''' Sets the default search times from config and fills the reader selector before any search is
    ''' run.
    ''' </summary>
    Private Sub f회차별순찰보고서_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim msDb As New CLibrary.MSACCESS(modVariant.DB_FILE, "DB_PASSWORD_PLACEHOLDER")
        Dim szSql As String = ""

        ' 보고서 시간구간 구하기
        Dim szPrintStartTime, szPrintEndTime As String
        ' A missing config row still yields a string here, because the result is concatenated with
        ' an empty string.
        szSql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_START'"
        szPrintStartTime = msDb.GetDataValue(szSql, 0, Nothing, Nothing) & ""

        szSql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_END'"
        szPrintEndTime = msDb.GetDataValue(szSql, 0, Nothing, Nothing) & ""

        ' Only the time part of these pickers is used later (they are formatted as HHmmss), so a
        ' fixed date is prefixed just to make a parseable date-time.
        DateTimePicker8.Value = "2015-01-01 " & szPrintStartTime
        DateTimePicker10.Value = "2015-01-01 " & szPrintEndTime

        ' Export and print read straight from the grid, so they stay off until btnSearch_Click has
        ' filled it and re-enables them.
        btnExcel.Enabled = False
        btnPrint.Enabled = False

        '순찰리더기
        szSql = "SELECT PT_NID, PT_NAME FROM TBPATROLMC ORDER BY PT_NID"
        ' Added ahead of the readers and checked by default, so a first search covers all readers.
        CheckBoxComboBox1.Items.Add("전체순찰리더기")
        CheckBoxComboBox1.CheckBoxItems("전체순찰리더기").Checked = True

        Using dt As DataTable = msDb.GetDataTable(szSql, Nothing, Nothing)
            For Each tr As DataRow In dt.Rows
                ' Each reader item has the form "[id] name"; the search later cuts the id back out
                ' by position, so this format and that Substring must change together.
                CheckBoxComboBox1.Items.Add(String.Format("[{0}] {1}", tr(0), tr(1)))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the chosen date and time window: first it computes up to 12 dated
    ''' schedule slots, then it assigns each matching scan to a point row and a slot column.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        ' Only rows are cleared; the columns built on the first search are reused for later ones.
        DataGridView3.Rows.Clear()

        ' Column setup runs only when the grid has no columns yet, which is the first search after
        ' the form opens.
        If DataGridView3.ColumnCount <= 0 Then
            DataGridView3.Columns.Add("순찰지점", "순찰지점")

            ' Column 0 holds the point name and columns 1 to 12 hold one patrol round each, so at
            ' most 12 schedule slots can be shown.
            For i = 1 To 12
                DataGridView3.Columns.Add(String.Format("순찰시간_{0}", i), "순찰시간")
            Next

            For i = 0 To DataGridView3.ColumnCount - 1
                DataGridView3.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            DataGridView3.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView3.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
            DataGridView3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView3.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

            DataGridView3.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DataGridView3.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            DataGridView3.Columns(0).DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

            For i = 1 To DataGridView3.ColumnCount - 1
                DataGridView3.Columns(i).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Next
        End If

        ' Columns are left unsized while rows are added and set to Fill once filling is done.
        DataGridView3.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        Dim msDb As New CLibrary.MSACCESS(modVariant.DB_FILE, "DB_PASSWORD_PLACEHOLDER")
        Dim szSql As String = ""
        Dim szErrDetail As String = ""

        Dim szErrMsg As String = ""
        Dim nCount As Integer = 0

        Dim alPatrolSchedule As New ArrayList

        Dim dtStart As DateTime = DateTimePicker7.Value '검색시작일
        Dim tmStart As DateTime = DateTimePicker8.Value '검색시작시간
        Dim dtEnd As DateTime = DateTimePicker9.Value '검색종료일
        Dim tmEnd As DateTime = DateTimePicker10.Value '검색종료시간
        ' Both bounds become 14-digit yyyyMMddHHmmss strings, so ordinary string comparison orders
        ' them in time, e.g. 2015-01-01 09:00:00 gives "20150101090000".
        Dim szDbStartTime As String = Format(dtStart, "yyyyMMdd") & Format(tmStart, "HHmmss")
        Dim szDbEndTime As String = Format(dtEnd, "yyyyMMdd") & Format(tmEnd, "HHmmss")

        '순찰스케줄리스트 읽어오기
        szSql = "SELECT StartTime, EndTime FROM tbPatrolSchedule WHERE ScheduleUsed = 1 ORDER BY ScheduleNo"
        ' Expands each enabled schedule slot, in ScheduleNo order, onto every day from the start
        ' date to the end date, keeping only occurrences that lie fully inside the search window.
        Using dt As DataTable = msDb.GetDataTable(szSql, Nothing, Nothing)
            ' Day cursor for the expansion; it starts at the start date and is advanced one day
            ' after each pass over the slots.
            Dim dtTmp As DateTime = dtStart

            Do
                For Each tr As DataRow In dt.Rows
                    ' Colons are stripped so a stored "22:00:00" becomes "220000" and can be
                    ' appended to a yyyyMMdd date.
                    Dim szStartTime As String = tr("StartTime").ToString.Replace(":", "")
                    Dim szEndTime As String = tr("EndTime").ToString.Replace(":", "")

                    Dim szCmpStartTime As String = Format(dtTmp, "yyyyMMdd") & tr("StartTime").ToString.Replace(":", "")
                    Dim szCmpEndTime As String = Format(dtTmp, "yyyyMMdd") & tr("EndTime").ToString.Replace(":", "")

                    ' A start later than the end means the slot crosses midnight, so its end is
                    ' dated the next day: 22:00-02:00 on 2015-01-01 becomes "20150101220000" to
                    ' "20150102020000".
                    If szStartTime > szEndTime Then
                        szCmpEndTime = Format(DateAdd(DateInterval.Day, 1, dtTmp), "yyyyMMdd") & tr("EndTime").ToString.Replace(":", "")
                    End If

                    szCmpStartTime = szCmpStartTime.Trim
                    szCmpEndTime = szCmpEndTime.Trim

                    ' A slot counts only if both its start and its end fall inside the window; a
                    ' slot cut by the window edge is left out.
                    If szDbStartTime <= szCmpStartTime And szCmpEndTime <= szDbEndTime Then
                        Dim sp As New stSchedule
                        ' Accepted slots are numbered 0, 1, 2... in acceptance order, which is the
                        ' order of days and then ScheduleNo, and this number later picks the grid
                        ' column.
                        sp.nPatrolSeq = nCount
                        sp.szStartTime = szCmpStartTime
                        sp.szEndTime = szCmpEndTime
                        alPatrolSchedule.Add(sp)

                        nCount += 1

                        ' Exit Do leaves the outer day loop as well, so no more than 12 slots are
                        ' ever collected, matching the 12 round columns.
                        If nCount >= 12 Then Exit Do
                    End If
                Next

                dtTmp = DateAdd(DateInterval.Day, 1, dtTmp)

                ' Expansion also stops after the end date's day has been processed, even with
                ' fewer than 12 slots.
                If dtTmp.Date > dtEnd.Date Then
                    Exit Do
                End If
            Loop While nCount < 12
        End Using

        ' Selects patrol-type scans joined to their patrol point by reader name, filtered on date
        ' and time concatenated as text; Access FORMAT with '00:00:00' turns a numeric time such
        ' as 93015 into "09:30:15".
        szSql = String.Format("SELECT TBPATROLPOINT.PT_NO, TBRCVDATA.RDR_NM, FORMAT(TBRCVDATA.RCV_TM,'00:00:00') AS PTIME, RCV_DT, PATROLSEQ " _
                              & "FROM TBRCVDATA INNER JOIN TBPATROLPOINT ON TBRCVDATA.RDR_NM = TBPATROLPOINT.PT_PNAME " _
                              & "WHERE TBRCVDATA.RCV_TY = 'P' AND TBRCVDATA.RCV_DT & RCV_TM >= '{0}{1}' AND TBRCVDATA.RCV_DT & RCV_TM <= '{2}{3}' ", Format(DateTimePicker7.Value, "yyyyMMdd"), Format(DateTimePicker8.Value, "HHmmss"),
                                                                                                                                                      Format(DateTimePicker9.Value, "yyyyMMdd"), Format(DateTimePicker10.Value, "HHmmss"))

        '순찰리더기 체크되어 있지 않으면 검색시 필터링 한다.
        If CheckBoxComboBox1.CheckBoxItems(1).Checked = False Then
            ' Builds a quoted, comma-separated list of the checked readers, starting at index 2,
            ' when the item at index 1 is not checked.
            Dim szSearchList As String = ""
            For i = 2 To CheckBoxComboBox1.CheckBoxItems.Count - 1
                If CheckBoxComboBox1.CheckBoxItems(i).Checked Then
                    If szSearchList.Length > 0 Then szSearchList &= ", "
                    ' Takes the three characters after "[" as the reader id, so "[001] Gate" gives
                    ' '001'; ids of another length would be cut wrongly.
                    szSearchList &= String.Format("'{0}'", CheckBoxComboBox1.Items(i).ToString.Substring(1, 3).Replace("'", "''"))
                End If
            Next

            ' If nothing is checked, no reader condition is added and every reader's scans are
            ' returned.
            If szSearchList.Length > 0 Then
                szSql &= String.Format(" AND (CRD_RDR IN ({0})) ", szSearchList)
            End If
        End If

        ' Sorting by point and reader name puts all scans for the same point next to each other,
        ' which the row grouping below depends on.
        szSql &= " ORDER BY TBPATROLPOINT.PT_NO, TBRCVDATA.RDR_NM, RCV_DT, RCV_TM"
        Using dt As DataTable = msDb.GetDataTable(szSql, szErrMsg, szErrDetail)
            Dim szLastCaption As String = ""
            Dim nRow As Integer = 0

            For Each tr As DataRow In dt.Rows
                Dim nNo As Integer = Val(tr(0) & "")
                Dim szPointName As String = tr(1) & ""
                Dim szPTime As String = tr(2) & ""
                Dim szPDate As String = tr(3) & ""
                Dim szIdx As String = Val(tr(4) & "")

                Dim szCmpPTime As String = ""
                Dim nPatrolSeq As Integer = 0

                ' Rebuilds the scan's time as yyyyMMddHHmmss so it can be compared with the slot
                ' bounds as strings.
                szCmpPTime = szPDate & szPTime.Replace(":", "")

                ' The first slot whose range holds the scan wins; nPatrolSeq is the slot number
                ' plus one, because column 0 is the point name.
                For Each p As stSchedule In alPatrolSchedule
                    If p.szStartTime <= szCmpPTime And szCmpPTime <= p.szEndTime Then
                        nPatrolSeq = p.nPatrolSeq + 1
                        Exit For
                    End If
                Next

                ' Scans outside every collected slot leave nPatrolSeq at 0 and are not shown.
                If nPatrolSeq > 0 Then
                    Dim szCaption As String = String.Format("{0}. {1}", nNo, szPointName)
                    szCaption = szPointName

                    ' A new grid row starts only when the point name changes from the previous
                    ' record; this relies on the ORDER BY above keeping equal names together.
                    If szLastCaption <> szCaption Then
                        nRow = DataGridView3.Rows.Add()

                        DataGridView3.Rows(nRow).Cells(0).Value = szCaption
                    End If

                    szLastCaption = szCaption

                    ' An empty cell takes the scan time as it is.
                    If DataGridView3.Rows(nRow).Cells(nPatrolSeq).Value & "" = "" Then
                        DataGridView3.Rows(nRow).Cells(nPatrolSeq).Value = szPTime
                    Else
                        ' A filled cell keeps its first 8 characters, the first time, and adds the
                        ' new one on a new line, so scans at 09:01:00, 09:05:00 and 09:10:00 end
                        ' up as "09:01:00" over "09:10:00".
                        Dim szTime As String = DataGridView3.Rows(nRow).Cells(nPatrolSeq).Value.ToString.Substring(0, 8) & vbCrLf & szPTime
                        DataGridView3.Rows(nRow).Cells(nPatrolSeq).Value = szTime
                        DataGridView3.Rows(nRow).Cells(nPatrolSeq).Style.WrapMode = DataGridViewTriState.True
                    End If
                End If
            Next
        End Using

        ' After filling, the round columns share the width and the name column sizes to its text.
        DataGridView3.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DataGridView3.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        ' The grid now holds results, so export and print are allowed.
        btnExcel.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Exports the current grid contents, with the chosen date range as a condition line, through
    ''' frmExportExcel.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        ' The wait cursor covers building the export and the export dialog; it is restored only
        ' after ShowDialog returns.
        Cursor = Cursors.WaitCursor

        Dim szTitle As String = "회차별 순찰보고서"
        Dim szCondition(1, 1) As String
        szCondition(0, 0) = "순찰기간 :"
        ' Only the dates go into the condition text; the time pickers are not part of it.
        szCondition(0, 1) = String.Format("{0} - {1}", Format(DateTimePicker7.Value, "yyyy년 MM월 dd일"), Format(DateTimePicker9.Value, "yyyy년 MM월 dd일"))

        szTitle = GetReportTitle(szTitle)

        ' ExportToString is called before ShowDialog, so the dialog opens with the data already
        ' loaded.
        Dim f As New frmExportExcel
        f.ExportToString(szTitle, szCondition, DataGridView3)
        f.ShowDialog()

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closes the form, then raises TabClose with Title.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

        RaiseEvent TabClose(Title)
    End Sub

    ''' <summary>
    ''' Builds a print preview from the grid, choosing the report layout and the confirmation box
    ''' set from config values.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim msDb As New CLibrary.MSACCESS(modVariant.DB_FILE, "DB_PASSWORD_PLACEHOLDER")
        Dim szSql As String

        ' 확인란 표시개수 구하기
        Dim nConfirmCount As Integer
        ' Val turns a missing or non-numeric value into 0, which takes the branch that hides the
        ' confirmation table.
        szSql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_COUNT'"
        nConfirmCount = Val(msDb.GetDataValue(szSql, 0, Nothing, Nothing) & "")

        ' 확인란 타이틀 읽기
        Dim szTitle(4) As String

        ' Titles are stored at indexes 1 to 4 to match the CONFIRM_TITLE_1 to CONFIRM_TITLE_4
        ' keys.
        For i = 1 To 4
            szSql = String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_{0}'", i)
            szTitle(i) = msDb.GetDataValue(szSql, 0, Nothing, Nothing) & ""
        Next

        ' 보고서 양식구하기
        Dim nReportForm As Integer
        ' REPORT_FORM equal to 1 selects the F1 layout; any other value, including a missing row
        ' read as 0, selects F2.
        szSql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"
        nReportForm = Val(msDb.GetDataValue(szSql, 0, Nothing, Nothing) & "")

        Dim fPreview As New f출력미리보기

        ' Both branches do the same work on different report classes, so a change to one usually
        ' needs the same change in the other.
        If nReportForm = 1 Then
            Dim r As New rpt회차별순찰기록_F1

            Dim dt As New DataTable

            ' The DataTable copies the grid's column names, so the report fields must bind to
            ' names such as "순찰지점" and "순찰시간_1".
            For i = 0 To DataGridView3.ColumnCount - 1
                dt.Columns.Add(DataGridView3.Columns(i).Name)
            Next

            For Each gridRow As DataGridViewRow In DataGridView3.Rows
                Dim dr As DataRow = dt.NewRow

                For i = 0 To DataGridView3.ColumnCount - 1
                    Dim szColName As String = DataGridView3.Columns(i).Name

                    dr(szColName) = gridRow.Cells(szColName).Value
                Next

                dt.Rows.Add(dr)
            Next

            ' The report reads a snapshot of the grid taken here; later grid changes do not reach
            ' this report instance.
            r.DataSource = dt

            ' 확인란 숨김
            r.tbSign1.Value = ""
            r.tbSign2.Value = ""
            r.tbSign3.Value = ""
            r.tbSign4.Value = ""

            ' 비고란 숨김
            r.tbRect1.Value = ""
            r.tbRect2.Value = ""
            r.tbRect3.Value = ""
            r.tbRect4.Value = ""

            r.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

            ' CONFIRM_COUNT picks how many confirmation boxes get borders and titles; a value with
            ' no Case, such as 1 or 5, leaves the table visible with every box blank.
            Select Case nConfirmCount
                Case 0
                    r.Table1.Visible = False
                Case 2
                    ' 확인란 표시 (확인) (서명)
                    r.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    r.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    ' 비고란 표시
                    r.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    r.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    ' With two boxes, the titles go into sign boxes 3 and 4 while boxes 1 and 2
                    ' only get borders.
                    r.tbSign3.Value = szTitle(1)
                    r.tbSign4.Value = szTitle(2)
                Case 3
                    ' 확인란 표시 (확인) (선임감시자) (서명)
                    r.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    ' 비고란 표시
                    r.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    ' With three boxes, titles 1 to 3 fill sign boxes 2 to 4 and box 1 only gets a
                    ' border.
                    r.tbSign2.Value = szTitle(1)
                    r.tbSign3.Value = szTitle(2)
                    r.tbSign4.Value = szTitle(3)
                ' With four boxes, the four titles fill the sign boxes in order and no borders are
                ' set here.
                Case 4
                    ' 확인란 표시 (확인) (학생회장) (부장) (선생님)
                    r.tbSign1.Value = szTitle(1)
                    r.tbSign2.Value = szTitle(2)
                    r.tbSign3.Value = szTitle(3)
                    r.tbSign4.Value = szTitle(4)
            End Select

            ' 보고서 조건 입력
            r.tbCond2.Value = String.Format("{0} {1} - {2} {3}", Format(DateTimePicker7.Value, "yyyy-MM-dd"), Format(DateTimePicker8.Value, "HH:mm:ss"),
                                                                 Format(DateTimePicker9.Value, "yyyy-MM-dd"), Format(DateTimePicker10.Value, "HH:mm:ss"))

            r.tbCond3.Value = Format(Now, "yyyy-MM-dd")
            ' The count printed is the grid's row count, i.e. the number of point rows, not the
            ' number of scans.
            r.tbCond4.Value = String.Format("{0}건", DataGridView3.RowCount)

            r.tbTitle.Value = GetReportTitle(r.tbTitle.Value)

            ' The report instance is handed to the preview's viewer; it is displayed only when the
            ' preview is shown at the end.
            Dim reportSource As New Telerik.Reporting.InstanceReportSource()
            reportSource.ReportDocument = r
            fPreview.ReportViewer1.ReportSource = reportSource
        Else
            ' F2 layout: same data copy, box set and conditions as the F1 branch above.
            Dim r As New rpt회차별순찰기록_F2

            Dim dt As New DataTable

            For i = 0 To DataGridView3.ColumnCount - 1
                dt.Columns.Add(DataGridView3.Columns(i).Name)
            Next

            For Each gridRow As DataGridViewRow In DataGridView3.Rows
                Dim dr As DataRow = dt.NewRow

                For i = 0 To DataGridView3.ColumnCount - 1
                    Dim szColName As String = DataGridView3.Columns(i).Name

                    dr(szColName) = gridRow.Cells(szColName).Value
                Next

                dt.Rows.Add(dr)
            Next

            r.DataSource = dt

            ' 확인란 숨김
            r.tbSign1.Value = ""
            r.tbSign2.Value = ""
            r.tbSign3.Value = ""
            r.tbSign4.Value = ""

            ' 비고란 숨김
            r.tbRect1.Value = ""
            r.tbRect2.Value = ""
            r.tbRect3.Value = ""
            r.tbRect4.Value = ""

            r.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

            Select Case nConfirmCount
                Case 0
                    r.Table1.Visible = False
                Case 2
                    ' 확인란 표시 (확인) (서명)
                    r.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    r.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    ' 비고란 표시
                    r.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    r.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    r.tbSign3.Value = szTitle(1)
                    r.tbSign4.Value = szTitle(2)
                Case 3
                    ' 확인란 표시 (확인) (선임감시자) (서명)
                    r.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    ' 비고란 표시
                    r.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
                    r.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.Solid

                    r.tbSign2.Value = szTitle(1)
                    r.tbSign3.Value = szTitle(2)
                    r.tbSign4.Value = szTitle(3)
                Case 4
                    ' 확인란 표시 (확인) (학생회장) (부장) (선생님)
                    r.tbSign1.Value = szTitle(1)
                    r.tbSign2.Value = szTitle(2)
                    r.tbSign3.Value = szTitle(3)
                    r.tbSign4.Value = szTitle(4)
            End Select

            ' 보고서 조건 입력
            r.tbCond2.Value = String.Format("{0} {1} - {2} {3}", Format(DateTimePicker7.Value, "yyyy-MM-dd"), Format(DateTimePicker8.Value, "HH:mm:ss"),
                                                                 Format(DateTimePicker9.Value, "yyyy-MM-dd"), Format(DateTimePicker10.Value, "HH:mm:ss"))

            r.tbCond3.Value = Format(Now, "yyyy-MM-dd")
            r.tbCond4.Value = String.Format("{0}건", DataGridView3.RowCount)

            r.tbTitle.Value = GetReportTitle(r.tbTitle.Value)

            Dim reportSource As New Telerik.Reporting.InstanceReportSource()
            reportSource.ReportDocument = r
            fPreview.ReportViewer1.ReportSource = reportSource
        End If

        ' The cursor is restored before the modal preview opens, so the preview is not shown with
        ' the wait cursor.
        Cursor = Cursors.Arrow

        fPreview.ShowDialog()
    End Sub

    ''' <summary>
    ''' Quick-range buttons set only the two date pickers to a period ending now; the time pickers
    ''' keep their values. This one selects today only.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker9.Value = Now
        DateTimePicker7.Value = Now
    End Sub

    ''' <summary>
    ''' Start date seven days back.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DateTimePicker9.Value = Now
        DateTimePicker7.Value = DateAdd(DateInterval.Day, -7, Now)
    End Sub

    ''' <summary>
    ''' Start date one month back.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        DateTimePicker9.Value = Now
        DateTimePicker7.Value = DateAdd(DateInterval.Month, -1, Now)
    End Sub

    ''' <summary>
    ''' Start date three months back.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        DateTimePicker9.Value = Now
        DateTimePicker7.Value = DateAdd(DateInterval.Month, -3, Now)
    End Sub

    ''' <summary>
    ''' Start date six months back.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        DateTimePicker9.Value = Now
        DateTimePicker7.Value = DateAdd(DateInterval.Month, -6, Now)
    End Sub

    ''' <summary>
    ''' Start date one year back.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        DateTimePicker9.Value = Now
        DateTimePicker7.Value = DateAdd(DateInterval.Year, -1, Now)
    End Sub
End Class
