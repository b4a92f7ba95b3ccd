Imports CLibrary
''' <summary>
''' Search and report screen for patrol records. The form's Text, set from Title, decides the filter
''' list, the filter column and the report class.
''' </summary>
Public Class f순찰보고서
    '순찰기록
    Public Property Title As String = ""

    ''' <summary>
    ''' The only RaiseEvent for this event is in btnClose_Click, which passes Title as the szButton
    ''' argument and raises it after Me.Close has been called, so a handler runs once the close
    ''' request has already been processed.
    ''' </summary>
    Public Event TabClose(ByVal szButton As String)

    '폼의 로드
    Private Sub f순찰보고서_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' InitControl and every later branch pick the report kind by comparing Text to four exact
        ' strings, so Text must be set from Title first.
        Text = Title

        ' InitControl sets DateTimePicker3, DateTimePicker4, Label1 and ComboBox1, which
        ' btnSearch_Click, btnExcel_Click and btnPrint_Click all read later, so it must run before
        ' any of those buttons is used; Text has to be set on the line above because InitControl
        ' chooses its branch from Text.
        Call InitControl()

        '각종 버튼 사용불가
        btnExcel.Enabled = False
        ' Export and print read from DataGridView1, so they stay disabled until a search has
        ' filled it.
        btnPrint.Enabled = False
    End Sub

    '화면 초기화
    Private Sub InitControl()


        ' InitControl, btnSearch_Click and btnPrint_Click each build their own MSACCESS instance
        ' from DB_FILE, so no database object is kept as form state between calls.
        Dim msDb As New MSACCESS(DB_FILE, "DB_PASSWORD_PLACEHOLDER")        'MSAccess DB 인스턴스 생성
        ' Reused in turn for the start-time lookup, the end-time lookup and then the list query
        ' picked by Text.
        Dim sQuery As String = ""                                           'SQL 문 생성


        '시간을 세팅하기 위해 환경설정에 저장된 시간 불러오기
        sQuery = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_START'"
        ' Appending "" turns a missing config value into an empty string instead of Nothing.
        Dim szStartTime As String = msDb.GetDataValue(sQuery, 0, Nothing, Nothing) & ""
        ' The end time is read the same way as the start; each value is joined to a fixed date and
        ' passed to CDate, which throws InvalidCastException if the joined text is not a date and
        ' time it can parse.
        sQuery = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_END'"
        Dim szEndTime As String = msDb.GetDataValue(sQuery, 0, Nothing, Nothing) & ""
        ' Only the time part of these pickers is used, formatted as HHmmss in the search. The
        ' fixed date just carries the value. A stored "09:00:00" becomes 09:00:00 here and
        ' "090000" in the query.
        DateTimePicker3.Value = CDate("2015-01-01 " & szStartTime)
        ' Because btnSearch_Click joins date and time into one key, these two times bound only the
        ' first and last day of the range, not each day: with start 09:00:00 on 2015-01-01 and end
        ' 18:00:00 on 2015-01-07, a record at 23:00 on 2015-01-03 is included.
        DateTimePicker4.Value = CDate("2015-01-01 " & szEndTime)

        '순찰기기 콤보박스 초기화
        If Text = "순찰자별 순찰보고서" Then            '폼의 Text로 보고서 종류 구분
            ' Label1 also becomes the filter caption in the printed report (tbTitle1), so this
            ' text labels the list both on screen and on paper.
            Label1.Text = "순찰자 :"
            ' Names come from TBMEMBER, but the search matches TBRCVDATA.EMP_NM, so a record
            ' matches only when its stored name is exactly the same text; there is no DISTINCT, so
            ' two members with one name give two identical items that filter alike.
            sQuery = "SELECT EMP_NM FROM TBMEMBER ORDER BY EMP_NM"
        ElseIf Text = "기기별 순찰보고서" Then
            Label1.Text = "순찰기기 :"
            ' The list is ordered by PT_NID, the key the search joins to TBRCVDATA.Crd_Rdr, while
            ' the text shown and matched is PT_NAME.
            sQuery = "SELECT PT_NAME FROM TBPATROLMC ORDER BY PT_NID"
        ElseIf Text = "기간별 순찰보고서" Then
            Label1.Text = "순찰지점 :"
            ' Points are listed by PT_NO and then PT_PNAME, and the chosen name is matched against
            ' TBRCVDATA.RDR_NM as stored on each record.
            sQuery = "SELECT PT_PNAME FROM TBPATROLPOINT ORDER BY PT_NO, PT_PNAME"
        ElseIf Text = "기간별 이상상황 순찰보고서" Then
            Label1.Text = "이상상황 :"
            ' CHECKNAME items are matched against TBRCVDATA.DEPT_NM, the column the search shows
            ' as 이상상황, and they are listed in CHECKCODE order.
            sQuery = "SELECT CHECKNAME FROM TBCHECKCD ORDER BY CHECKCODE"
        End If

        ' When Text matches none of the four kinds, sQuery still holds the REPORT_TIME_END query,
        ' so the list is filled from that config value.
        ComboBox1.Items.Clear()                                             '콤보박스 아이템 클리어
        ' "전체" must stay at index 0, because the search treats SelectedIndex 0 as no filter.
        ComboBox1.Items.Add("전체")

        ' Only the first column of each row is copied, as text, so the table is not needed after
        ' the loop and Using disposes it.
        Using dt As DataTable = msDb.GetDataTable(sQuery, Nothing, Nothing) '데이터테이블 인스턴스 호출
            For Each row As DataRow In dt.Rows
                ' Appending "" turns a DBNull name into an empty item.
                ComboBox1.Items.Add(row(0) & "")
            Next
        End Using
        ' Index 0 makes the first search unfiltered, and it is also why an unchanged list prints
        ' 전체 as the filter value in the report.
        ComboBox1.SelectedIndex = 0

    End Sub

    '날짜 라벨 초기화
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        ' DateTimePicker1 is the start and DateTimePicker2 the end. Only their date parts are
        ' used, so the time pickers keep their values.
        DateTimePicker2.Value = Now
        ' Both ends set to today give a one-day range, from today's start time to today's end
        ' time.
        DateTimePicker1.Value = Now
    End Sub

    ''' <summary>
    ''' This and the next four presets set the end date to today and move the start date back by a
    ''' fixed span; none of them touches the time pickers or runs a search.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        DateTimePicker2.Value = Now
        ' Seven days back from the same moment, e.g. on the 10th the start becomes the 3rd, so
        ' eight calendar dates fall in the range when both ends are counted.
        DateTimePicker1.Value = DateAdd(DateInterval.Day, -7, Now)
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        ' Every preset reads Now for both ends, so the end date is always the day the button is
        ' pressed.
        DateTimePicker2.Value = Now
        ' DateAdd clamps to the last valid day, e.g. 31 March minus one month gives the last day
        ' of February.
        DateTimePicker1.Value = DateAdd(DateInterval.Month, -1, Now)
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        DateTimePicker2.Value = Now
        ' Three months back, clamped like the one-month preset, e.g. 31 May gives the last day of
        ' February.
        DateTimePicker1.Value = DateAdd(DateInterval.Month, -3, Now)
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        DateTimePicker2.Value = Now
        ' Six months back, e.g. 31 August gives the last day of February.
        DateTimePicker1.Value = DateAdd(DateInterval.Month, -6, Now)
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        DateTimePicker2.Value = Now
        ' One year back; from 29 February the start becomes 28 February of the year before, since
        ' that year has no 29th.
        DateTimePicker1.Value = DateAdd(DateInterval.Year, -1, Now)
    End Sub

    ''' <summary>
    ''' Builds one SQL statement from the four pickers and the list choice, binds the result to
    ''' DataGridView1 and numbers its rows; it reads only form state, not sender or e, which lets
    ''' CellDoubleClick call it with Nothing to refresh after an edit.
    ''' </summary>
    Private Sub btnSearch_Click(sender As System.Object, e As System.EventArgs) Handles btnSearch.Click

        ' The check comes before the cursor change and the query, so a refused search, including a
        ' refresh requested by CellDoubleClick, leaves the grid and the buttons as they were.
        If pUserGrant.Grant_Search = False Then
            ' btnExcel_Click and btnPrint_Click show this same message for their print permission
            ' check.
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If

        ' The wait cursor spans the query, the numbering loop and the column setup; Arrow is set
        ' again only after the Using block.
        Me.Cursor = Cursors.WaitCursor

        Dim dbtemp As New MSACCESS(DB_FILE, "DB_PASSWORD_PLACEHOLDER")
        ' The WHERE part below compares RCV_DT+RCV_TM with 14-digit yyyyMMddHHmmss bounds, both
        ' inclusive, e.g. 20150101 with 090000 gives 20150101090000; if the start date is after
        ' the end date, or one date has a start time after its end time, no row matches and the
        ' grid is simply empty.
        Dim sQuery As String = ""


        ' The Format calls turn the raw keys into display text, e.g. RCV_DT 20150101 becomes
        ' 2015-01-01 and RCV_TM 093000 becomes 09:30:00. CellDoubleClick strips "-" and ":" to get
        ' the raw keys back, so both sides must change together.
        sQuery = "SELECT 0 as [No], Format(RCV_DT,'0000-00-00') AS 순찰일자, Format(RCV_TM,'00\:00\:00') AS 순찰시간, TBPATROLMC.PT_NAME as 순찰기기, " _
            & "TBRCVDATA.RDR_NM AS 순찰지점, TBRCVDATA.Crd_Nb AS 순찰지점ID, TBRCVDATA.EMP_NM AS 순찰자, TBRCVDATA.DEPT_NM AS 이상상황, TBRCVDATA.PatrolSeq AS 회차, " _
            & "TBRCVDATA.COM_NM AS 조치결과, TBRCVDATA.CRD_RDR " _
            & "FROM TBRCVDATA LEFT JOIN tbPatrolMC ON TBRCVDATA.Crd_Rdr = tbPatrolMC.PT_NID "
        '날짜, 시간
        sQuery = sQuery & String.Format("WHERE (RCV_DT+RCV_TM >= '{0}{1}' AND RCV_DT+RCV_TM <= '{2}{3}') ",
                                        Format(DateTimePicker1.Value, "yyyyMMdd"), Format(DateTimePicker3.Value, "HHmmss"),
                                        Format(DateTimePicker2.Value, "yyyyMMdd"), Format(DateTimePicker4.Value, "HHmmss"))
        '콤보박스 조건
        If ComboBox1.SelectedIndex > 0 Then
            ' Each filter column must hold the same text as the list loaded for this kind in
            ' InitControl, since matching is by name. Quotes are doubled for the Access string
            ' literal, e.g. O'Neil becomes O''Neil.
            If Text = "순찰자별 순찰보고서" Then
                ' The value is the item text as shown in the list; 전체 never reaches this block
                ' because index 0 skips it, and CStr of SelectedItem & "" turns a Nothing item
                ' into empty text before the quotes are doubled.
                sQuery = sQuery & String.Format(" AND EMP_NM = '{0}' ", CStr(ComboBox1.SelectedItem & "").Replace("'", "''"))
            ElseIf Text = "기기별 순찰보고서" Then
                ' This kind filters on the joined TBPATROLMC.PT_NAME, so a record whose Crd_Rdr
                ' finds no row in the LEFT JOIN has a null device name and is left out whenever a
                ' device is chosen, though it still appears under 전체.
                sQuery = sQuery & String.Format(" AND TBPATROLMC.PT_NAME = '{0}' ", CStr(ComboBox1.SelectedItem & "").Replace("'", "''"))
            ElseIf Text = "기간별 순찰보고서" Then
                ' RDR_NM is the point name stored on each received record, compared as text with
                ' the TBPATROLPOINT name picked in the list.
                sQuery = sQuery & String.Format(" AND TBRCVDATA.RDR_NM = '{0}' ", CStr(ComboBox1.SelectedItem & "").Replace("'", "''"))
            ElseIf Text = "기간별 이상상황 순찰보고서" Then
                ' A record whose DEPT_NM is null never equals any item, so it appears only when 전체
                ' is selected.
                sQuery = sQuery & String.Format(" AND TBRCVDATA.DEPT_NM = '{0}' ", CStr(ComboBox1.SelectedItem & "").Replace("'", "''"))
            End If
        End If
        '정렬조건을 추가한다.
        sQuery = sQuery & "ORDER BY RCV_DT, RCV_TM"

        ' The ORDER BY text has no leading space and relies on the WHERE and AND fragments each
        ' ending in one; the SELECT gives every row No = 0, which the loop below replaces with the
        ' row's position.
        Using dt As DataTable = dbtemp.GetDataTable(sQuery, Nothing, Nothing)
            '정렬순서 재설정
            For ii As Integer = 0 To dt.Rows.Count - 1
                ' Rows arrive ordered by RCV_DT, RCV_TM, so No runs 1..n in time order.
                dt.Rows(ii)("No") = CStr(ii + 1)
            Next
            '데이터그리드뷰에 DataSource 세팅
            DataGridView1.DataSource = dt

            ' Column기본정렬, Column사이즈 재조정
            DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' NotSet lets headers and cells inherit their wrap mode instead of forcing wrapping on
            ' or off.
            DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

            ' Every data cell is centred here; 조치결과 is switched to left alignment below, after
            ' AllCells sizing is set.
            DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

            ' AllCells measures the header and every row, not only the rows on screen, so layout
            ' work grows with the number of rows returned.
            DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            ' These names are the SQL aliases. Renaming an alias in the query makes this lookup
            ' fail.
            DataGridView1.Columns("조치결과").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' All other columns size to their content, and 조치결과 takes the remaining width.
            DataGridView1.Columns("조치결과").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            ' The column stays in the table because CellDoubleClick reads it to identify the
            ' record.
            DataGridView1.Columns("CRD_RDR").Visible = False
        End Using
        ' Reset only after binding and column setup, so the wait cursor also covers the refreshes
        ' that CellDoubleClick starts.
        Me.Cursor = Cursors.Arrow

        '엑셀버튼, 인쇄버튼 사용
        btnExcel.Enabled = True
        ' The buttons are enabled even when the search returns zero rows.
        btnPrint.Enabled = True

    End Sub

    ''' <summary>
    ''' Hands the grid itself, not a query, to frmExportExcel, so the export works from whatever
    ''' DataGridView1 holds when the button is clicked, together with the title and the date and
    ''' time conditions.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        ' Export is gated by the print permission, not the search permission.
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Text holds the report kind; GetReportTitle turns it into the export title below without
        ' changing Text or Title.
        Dim sTitle As String = Me.Text
        ' The bounds are upper limits, so the array is 3x3. Only [0..1, 0..1] is filled, and the
        ' rest stays Nothing.
        Dim sCondition(2, 2) As String

        ' Row 0 carries the date range in Korean date format, e.g. 2015년 01월 01일 - 2015년 01월 07일.
        sCondition(0, 0) = "순찰기간 :"
        sCondition(0, 1) = String.Format("{0} - {1}",
                                            Format(DateTimePicker1.Value, "yyyy년 MM월 dd일"),
                                            Format(DateTimePicker2.Value, "yyyy년 MM월 dd일"))
        ' Row 1 carries the time-of-day bounds, e.g. 09시 00분 00초 - 18시 00분 00초; no row holds the
        ' ComboBox1 choice, so the filter is not among the export conditions.
        sCondition(1, 0) = "순찰시간 :"
        sCondition(1, 1) = String.Format("{0} - {1}",
                                            Format(DateTimePicker3.Value, "HH시 mm분 ss초"),
                                            Format(DateTimePicker4.Value, "HH시 mm분 ss초"))

        ' The print path passes the same kind text through GetReportTitle, so the export title and
        ' the printed title come from one conversion.
        sTitle = GetReportTitle(sTitle)
        ' The dialog is created by With New and disposed explicitly after ShowDialog returns,
        ' since a form shown with ShowDialog is not disposed when it closes.
        With New frmExportExcel
            ' ExportToString is called before ShowDialog, so the dialog receives the title, the
            ' conditions and the grid before it becomes visible.
            .ExportToString(sTitle, sCondition, DataGridView1)
            ' The dialog is modal, so the cursor here is reset only after it closes.
            .ShowDialog()
            .Dispose()
        End With

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        ' Title is the same string that set Text on load, so the event carries the report kind.
        RaiseEvent TabClose(Title)
    End Sub

    ''' <summary>
    ''' Opens f순찰기록수정 for the double-clicked record and then acts on its DialogResult: OK refreshes
    ''' the grid and reselects the edited record, Retry only refreshes, and any other result leaves
    ''' the grid as it is.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' RowIndex is -1 for a header double-click, which is ignored.
        If e.RowIndex >= 0 Then
            ' The row's keys are read before the dialog opens, because the refresh afterwards
            ' rebinds DataGridView1 and regenerates its rows.
            Dim dgvrow As DataGridViewRow = DataGridView1.Rows(e.RowIndex)

            '수정할 순찰기록
            Dim szDate As String = dgvrow.Cells("순찰일자").Value & ""
            ' Date and time are read back from the formatted display columns, so their text
            ' depends on the Format masks in the search query.
            Dim szTime As String = dgvrow.Cells("순찰시간").Value & ""
            ' CRD_RDR is hidden but still present in Cells, so it can be read by name; it holds
            ' the device key that the search joins to tbPatrolMC.PT_NID.
            Dim szDevice As String = dgvrow.Cells("CRD_RDR").Value & ""
            ' This reverses the SQL formatting, e.g. "2015-01-01" becomes "20150101" and
            ' "09:30:00" becomes "093000".
            szDate = szDate.Replace("-", "")
            szTime = szTime.Replace(":", "")

            ' Date, time and device (CRD_RDR) together identify the record passed to the edit
            ' form.
            Dim fEdit As New f순찰기록수정 With {
                .szDate = szDate,
                .szTime = szTime,
                .szDevice = szDevice
            }
            ' The result is kept in dr before Dispose, so it can still be tested after the edit
            ' form is released.
            Dim dr As DialogResult = fEdit.ShowDialog
            fEdit.Dispose()

            If dr = Windows.Forms.DialogResult.OK Then
                ' The re-search reuses the current criteria and the Grant_Search check. If the
                ' edit moved the record outside the range, no row matches below and nothing is
                ' reselected.
                Call btnSearch_Click(Nothing, EventArgs.Empty)

                '수정했던 줄을 찾아서 이동한다.
                For Each row As DataGridViewRow In DataGridView1.Rows
                    ' Each refreshed row is reduced to raw keys the same way as the clicked row,
                    ' so both sides of the comparison are unformatted strings, e.g. 20150101 and
                    ' 093000.
                    Dim szRowDate As String = row.Cells("순찰일자").Value & ""
                    Dim szRowTime As String = row.Cells("순찰시간").Value & ""
                    szRowDate = szRowDate.Replace("-", "")
                    szRowTime = szRowTime.Replace(":", "")
                    ' The first row with the same date, time and device is chosen, so among
                    ' duplicates the earliest in grid order wins.
                    If szDate = szRowDate And szTime = szRowTime And szDevice = row.Cells("CRD_RDR").Value & "" Then
                        ' Cell 0 is the visible No column. Setting CurrentCell selects the row and
                        ' scrolls it into view.
                        DataGridView1.CurrentCell = row.Cells(0)
                        Exit For
                    End If
                Next

            ElseIf dr = Windows.Forms.DialogResult.Retry Then
                ' Retry refreshes the grid without reselecting a row.
                Call btnSearch_Click(Nothing, EventArgs.Empty)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the confirmer count, up to four confirmer titles and the layout setting from TBCONFIG,
    ''' picks one of six report classes from RadioButton1, Text and REPORT_FORM, fills its sign
    ''' boxes and header fields, binds it to the grid's DataTable and shows it in f출력미리보기.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        ' Printing is gated by the same Grant_Print flag as the Excel export.
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If

        ' The wait cursor covers the six TBCONFIG reads and the report setup, and it is reset just
        ' before the preview opens.
        Me.Cursor = Cursors.WaitCursor
        '확인자 수와 제목을 DB에서 가져온다.
        Dim msDb As New MSACCESS(DB_FILE, "DB_PASSWORD_PLACEHOLDER")
        ' Val reads only a leading number, e.g. "3" gives 3 and "3명" also gives 3, and a
        ' fractional value such as "2.6" rounds to 3 when stored in the Integer.
        Dim sQuery As String = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_COUNT'"
        ' Val gives 0 for a missing value. Only 0, 2, 3 and 4 have cases below. Any other count
        ' leaves all four sign boxes empty with their borders kept.
        Dim nConfirmCount As Integer = Val(msDb.GetDataValue(sQuery, 0, Nothing, Nothing) & "")
        ' Slot 0 is unused, so index n matches CONFIRM_TITLE_n.
        Dim sTitleStr(4) As String

        ' All four titles are read whatever the count; a missing title becomes empty text through
        ' & "" and then prints as an empty sign box.
        For i As Integer = 1 To 4
            ' i goes into the ID, e.g. i = 3 reads CONFIRM_TITLE_3 into sTitleStr(3).
            sQuery = String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_{0}'", i)
            sTitleStr(i) = msDb.GetDataValue(sQuery, 0, Nothing, Nothing) & ""
        Next i

        '보고서 양식 가져온다. 1단or2단
        sQuery = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"
        ' Only 1 selects the _F1 layouts. Every other value, including 0 from a missing setting,
        ' selects _F2.
        Dim nForm As Integer = Val(msDb.GetDataValue(sQuery, 0, Nothing, Nothing) & "")


        ' One preview form is created before branching; each of the six branches gives its viewer
        ' a report source, and the form is shown once at the end.
        Dim oReport As f출력미리보기 = New f출력미리보기

        '1단리포트
        If RadioButton1.Checked = True Then
            ' Only the 기기별 kind has its own report classes. The other three kinds share rpt순찰기록.
            If Text = "기기별 순찰보고서" Then
                '기기별순찰보고서
                If nForm = 1 Then
                    ' 1단 layout for the 기기별 kind when REPORT_FORM is 1.
                    Dim rpt As New rpt기기별순찰보고서_F1

                    ' The report reads the same DataTable the grid is bound to, so it prints the
                    ' rows of the last search; the print button is enabled only after a search.
                    rpt.DataSource = DataGridView1.DataSource
                    ' The designer text is cleared first so unused boxes print empty.
                    rpt.tbSign1.Value = ""
                    rpt.tbSign2.Value = ""
                    rpt.tbSign3.Value = ""
                    rpt.tbSign4.Value = ""

                    ' No case assigns a value to the rect boxes; they only lose or keep their
                    ' borders, so they print as empty frames under the titles.
                    rpt.tbRect1.Value = ""
                    rpt.tbRect2.Value = ""
                    rpt.tbRect3.Value = ""
                    rpt.tbRect4.Value = ""

                    'Table보더 거둔다.
                    rpt.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None

                    ' Titles fill the boxes from the right. With count c, title n goes into box 4
                    ' - c + n, e.g. count 3 puts title 1 in box 2. The unused left boxes lose
                    ' their borders.
                    Select Case nConfirmCount
                        Case 0
                            ' The 1단 layouts hide the whole sign table. The 2단 layouts below hide
                            ' each box instead.
                            rpt.Table1.Visible = False

                        ' With count 2 the two left columns, sign boxes 1 and 2 and rects 1 and 2,
                        ' lose every border, so only columns 3 and 4 print as framed boxes holding
                        ' titles 1 and 2.
                        Case 2
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign3.Value = sTitleStr(1)
                            rpt.tbSign4.Value = sTitleStr(2)

                        ' With count 3 only column 1 loses its borders, and titles 1 to 3 fill
                        ' boxes 2 to 4.
                        Case 3
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Value = sTitleStr(1)
                            rpt.tbSign3.Value = sTitleStr(2)
                            rpt.tbSign4.Value = sTitleStr(3)

                        ' With count 4 every box keeps its borders and titles 1 to 4 go in order.
                        Case 4
                            rpt.tbSign1.Value = sTitleStr(1)
                            rpt.tbSign2.Value = sTitleStr(2)
                            rpt.tbSign3.Value = sTitleStr(3)
                            rpt.tbSign4.Value = sTitleStr(4)

                    End Select

                    rpt.tbTitle.Value = Text
                    ' tbTitle1 gets the caption InitControl chose, e.g. 순찰기기 :, and tbCond1 below
                    ' gets the selected item, which is 전체 when no filter is chosen.
                    rpt.tbTitle1.Value = Label1.Text
                    rpt.tbCond1.Value = ComboBox1.SelectedItem & ""
                    ' Only the dates are printed; the time-of-day bounds that also limit the
                    ' search do not appear among these conditions.
                    rpt.tbCond2.Value = String.Format("{0} - {1}",
                                                      Format(DateTimePicker1.Value, "yyyy-MM-dd"),
                                                      Format(DateTimePicker2.Value, "yyyy-MM-dd"))
                    ' tbCond3 is the day the print button is pressed, not the day the search ran.
                    rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
                    ' AllowUserToAddRows is False, so RowCount equals the number of result rows.
                    rpt.tbCond4.Value = String.Format("{0}건", DataGridView1.RowCount)
                    ' GetReportTitle receives the Text assigned above, so that assignment must
                    ' come first.
                    rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

                    ' InstanceReportSource wraps the report object built above, so the viewer
                    ' shows this instance with the values already set.
                    Dim reportSource = New Telerik.Reporting.InstanceReportSource

                    reportSource.ReportDocument = rpt

                    ' Assigning the source only prepares the viewer; the preview is shown by
                    ' ShowDialog at the end of the method.
                    oReport.ReportViewer1.ReportSource = reportSource

                    '기기별순찰보고서2단
                Else
                    ' 2단-form counterpart for the 기기별 kind, used for every REPORT_FORM value
                    ' except 1; the steps match the F1 branch above.
                    Dim rpt As New rpt기기별순찰보고서_F2

                    rpt.DataSource = DataGridView1.DataSource
                    rpt.tbSign1.Value = ""
                    rpt.tbSign2.Value = ""
                    rpt.tbSign3.Value = ""
                    rpt.tbSign4.Value = ""

                    rpt.tbRect1.Value = ""
                    rpt.tbRect2.Value = ""
                    rpt.tbRect3.Value = ""
                    rpt.tbRect4.Value = ""

                    'Table보더 거둔다.
                    rpt.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None

                    '확인자 수 설정
                    Select Case nConfirmCount
                        ' As in the F1 branch, count 0 hides the whole sign table.
                        Case 0
                            rpt.Table1.Visible = False

                        ' Count 2 strips both left columns and puts titles 1 and 2 in boxes 3 and
                        ' 4.
                        Case 2
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign3.Value = sTitleStr(1)
                            rpt.tbSign4.Value = sTitleStr(2)

                        ' Count 3 strips column 1 only, and titles 1 to 3 go to boxes 2 to 4.
                        Case 3
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Value = sTitleStr(1)
                            rpt.tbSign3.Value = sTitleStr(2)
                            rpt.tbSign4.Value = sTitleStr(3)

                        Case 4
                            rpt.tbSign1.Value = sTitleStr(1)
                            rpt.tbSign2.Value = sTitleStr(2)
                            rpt.tbSign3.Value = sTitleStr(3)
                            rpt.tbSign4.Value = sTitleStr(4)

                    End Select

                    ' Header fields are filled exactly as in the F1 branch, including the total
                    ' taken from DataGridView1.RowCount.
                    rpt.tbTitle.Value = Text
                    rpt.tbTitle1.Value = Label1.Text
                    rpt.tbCond1.Value = ComboBox1.SelectedItem & ""
                    rpt.tbCond2.Value = String.Format("{0} - {1}",
                                                      Format(DateTimePicker1.Value, "yyyy-MM-dd"),
                                                      Format(DateTimePicker2.Value, "yyyy-MM-dd"))
                    rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
                    rpt.tbCond4.Value = String.Format("{0}건", DataGridView1.RowCount)
                    rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

                    Dim reportSource = New Telerik.Reporting.InstanceReportSource

                    reportSource.ReportDocument = rpt

                    ' The viewer now holds the F2 report, and the remaining branches are skipped.
                    oReport.ReportViewer1.ReportSource = reportSource
                End If

            Else
                '순찰기록1단
                If nForm = 1 Then
                    ' Shared 1단 class used with REPORT_FORM 1 when Text is 순찰자별, 기간별, 이상상황 or any
                    ' other text.
                    Dim rpt As New rpt순찰기록_F1

                    ' Bound to the grid's DataTable before the sign boxes are set, as in the 기기별
                    ' branches.
                    rpt.DataSource = DataGridView1.DataSource
                    rpt.tbSign1.Value = ""
                    rpt.tbSign2.Value = ""
                    rpt.tbSign3.Value = ""
                    rpt.tbSign4.Value = ""

                    rpt.tbRect1.Value = ""
                    rpt.tbRect2.Value = ""
                    rpt.tbRect3.Value = ""
                    rpt.tbRect4.Value = ""

                    'Table보더 거둔다.
                    rpt.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None

                    '확인자 수 설정
                    Select Case nConfirmCount
                        ' Count 0 hides Table1, matching the other 1단 branches.
                        Case 0
                            rpt.Table1.Visible = False

                        ' Count 2 leaves only columns 3 and 4 framed, holding titles 1 and 2.
                        Case 2
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign3.Value = sTitleStr(1)
                            rpt.tbSign4.Value = sTitleStr(2)

                        ' Count 3 leaves columns 2 to 4 framed, with titles 1 to 3.
                        Case 3
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Value = sTitleStr(1)
                            rpt.tbSign3.Value = sTitleStr(2)
                            rpt.tbSign4.Value = sTitleStr(3)

                        Case 4
                            rpt.tbSign1.Value = sTitleStr(1)
                            rpt.tbSign2.Value = sTitleStr(2)
                            rpt.tbSign3.Value = sTitleStr(3)
                            rpt.tbSign4.Value = sTitleStr(4)

                    End Select


                    ' tbTitle receives the kind text, e.g. 기간별 순찰보고서, before GetReportTitle
                    ' converts it on the last header line.
                    rpt.tbTitle.Value = Text
                    rpt.tbTitle1.Value = Label1.Text
                    rpt.tbCond1.Value = ComboBox1.SelectedItem & ""
                    rpt.tbCond2.Value = String.Format("{0} - {1}",
                                                      Format(DateTimePicker1.Value, "yyyy-MM-dd"),
                                                      Format(DateTimePicker2.Value, "yyyy-MM-dd"))
                    rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
                    ' The total is the grid's row count, e.g. 25 rows print as 25건.
                    rpt.tbCond4.Value = String.Format("{0}건", DataGridView1.RowCount)
                    rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

                    Dim reportSource = New Telerik.Reporting.InstanceReportSource

                    reportSource.ReportDocument = rpt

                    oReport.ReportViewer1.ReportSource = reportSource

                    '순찰기록2단
                Else
                    ' F2 counterpart of the shared class, chosen for any REPORT_FORM value other
                    ' than 1; the steps match the branch above.
                    Dim rpt As New rpt순찰기록_F2

                    rpt.DataSource = DataGridView1.DataSource
                    rpt.tbSign1.Value = ""
                    rpt.tbSign2.Value = ""
                    rpt.tbSign3.Value = ""
                    rpt.tbSign4.Value = ""

                    rpt.tbRect1.Value = ""
                    rpt.tbRect2.Value = ""
                    rpt.tbRect3.Value = ""
                    rpt.tbRect4.Value = ""

                    'Table보더 거둔다.
                    rpt.Table1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.None

                    '확인자 수 설정
                    Select Case nConfirmCount
                        ' Count 0 hides the sign table here too.
                        Case 0
                            rpt.Table1.Visible = False

                        Case 2
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign3.Value = sTitleStr(1)
                            rpt.tbSign4.Value = sTitleStr(2)

                        Case 3
                            rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                            rpt.tbSign2.Value = sTitleStr(1)
                            rpt.tbSign3.Value = sTitleStr(2)
                            rpt.tbSign4.Value = sTitleStr(3)

                        Case 4
                            rpt.tbSign1.Value = sTitleStr(1)
                            rpt.tbSign2.Value = sTitleStr(2)
                            rpt.tbSign3.Value = sTitleStr(3)
                            rpt.tbSign4.Value = sTitleStr(4)

                    End Select


                    ' Header values repeat those of the other branches, so a change to one
                    ' branch's header has to be made in all six to keep the reports alike.
                    rpt.tbTitle.Value = Text
                    rpt.tbTitle1.Value = Label1.Text
                    rpt.tbCond1.Value = ComboBox1.SelectedItem & ""
                    rpt.tbCond2.Value = String.Format("{0} - {1}",
                                                      Format(DateTimePicker1.Value, "yyyy-MM-dd"),
                                                      Format(DateTimePicker2.Value, "yyyy-MM-dd"))
                    rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
                    rpt.tbCond4.Value = String.Format("{0}건", DataGridView1.RowCount)
                    rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

                    Dim reportSource = New Telerik.Reporting.InstanceReportSource

                    reportSource.ReportDocument = rpt

                    oReport.ReportViewer1.ReportSource = reportSource
                End If

            End If

        Else
            '순찰기록1단(2건씩)
            If nForm = 1 Then
                ' The 2단 radio choice selects the _2단 reports for every kind. REPORT_FORM still
                ' chooses between F1 and F2.
                Dim rpt As New rpt순찰기록_F1_2단

                ' Unlike the 1단 branches, the 2단 branches never touch Table1 and set DataSource
                ' only after the header fields.
                rpt.tbSign1.Value = ""
                rpt.tbSign2.Value = ""
                rpt.tbSign3.Value = ""
                rpt.tbSign4.Value = ""

                rpt.tbRect1.Value = ""
                rpt.tbRect2.Value = ""
                rpt.tbRect3.Value = ""
                rpt.tbRect4.Value = ""

                '확인자 수 설정
                Select Case nConfirmCount
                    ' With no Table1 handling here, count 0 hides all eight boxes one by one.
                    Case 0
                        rpt.tbSign1.Visible = False
                        rpt.tbSign2.Visible = False
                        rpt.tbSign3.Visible = False
                        rpt.tbSign4.Visible = False
                        rpt.tbRect1.Visible = False
                        rpt.tbRect2.Visible = False
                        rpt.tbRect3.Visible = False
                        rpt.tbRect4.Visible = False

                    ' Count 2 strips the left two columns, as in the 1단 layouts.
                    Case 2
                        rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign3.Value = sTitleStr(1)
                        rpt.tbSign4.Value = sTitleStr(2)

                    ' Count 3 leaves column 1 borderless and puts titles 1 to 3 in boxes 2 to 4.
                    Case 3
                        rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Value = sTitleStr(1)
                        rpt.tbSign3.Value = sTitleStr(2)
                        rpt.tbSign4.Value = sTitleStr(3)

                    ' Count 4 fills all boxes and keeps every border.
                    Case 4
                        rpt.tbSign1.Value = sTitleStr(1)
                        rpt.tbSign2.Value = sTitleStr(2)
                        rpt.tbSign3.Value = sTitleStr(3)
                        rpt.tbSign4.Value = sTitleStr(4)

                End Select


                ' These are the same header fields as in the 1단 reports, so both radio choices
                ' print the same conditions.
                rpt.tbTitle.Value = Text
                rpt.tbTitle1.Value = Label1.Text
                rpt.tbCond1.Value = ComboBox1.SelectedItem & ""
                rpt.tbCond2.Value = String.Format("{0} - {1}",
                                                  Format(DateTimePicker1.Value, "yyyy-MM-dd"),
                                                  Format(DateTimePicker2.Value, "yyyy-MM-dd"))
                rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
                ' The total is the grid's row count, the same figure the 1단 reports print.
                rpt.tbCond4.Value = String.Format("{0}건", DataGridView1.RowCount)
                rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

                ' Bound to the same DataTable as the grid, here after the text boxes rather than
                ' before them as in the 1단 branches.
                rpt.DataSource = DataGridView1.DataSource


                Dim reportSource = New Telerik.Reporting.InstanceReportSource

                reportSource.ReportDocument = rpt

                oReport.ReportViewer1.ReportSource = reportSource

                '순찰기록2단
            Else
                ' F2 counterpart of the 2단 report, used for every REPORT_FORM value except 1; the
                ' steps match the F1_2단 branch above.
                Dim rpt As New rpt순찰기록_F2_2단

                rpt.tbSign1.Value = ""
                rpt.tbSign2.Value = ""
                rpt.tbSign3.Value = ""
                rpt.tbSign4.Value = ""

                rpt.tbRect1.Value = ""
                rpt.tbRect2.Value = ""
                rpt.tbRect3.Value = ""
                rpt.tbRect4.Value = ""

                '확인자 수 설정
                Select Case nConfirmCount
                    ' Count 0 hides each of the eight boxes, as in the F1_2단 branch.
                    Case 0
                        rpt.tbSign1.Visible = False
                        rpt.tbSign2.Visible = False
                        rpt.tbSign3.Visible = False
                        rpt.tbSign4.Visible = False
                        rpt.tbRect1.Visible = False
                        rpt.tbRect2.Visible = False
                        rpt.tbRect3.Visible = False
                        rpt.tbRect4.Visible = False

                    ' Count 2 frames only columns 3 and 4.
                    Case 2
                        rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect2.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign3.Value = sTitleStr(1)
                        rpt.tbSign4.Value = sTitleStr(2)

                    ' Count 3 frames columns 2 to 4.
                    Case 3
                        rpt.tbSign1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Left = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbRect1.Style.BorderStyle.Right = Telerik.Reporting.Drawing.BorderType.None
                        rpt.tbSign2.Value = sTitleStr(1)
                        rpt.tbSign3.Value = sTitleStr(2)
                        rpt.tbSign4.Value = sTitleStr(3)

                    Case 4
                        rpt.tbSign1.Value = sTitleStr(1)
                        rpt.tbSign2.Value = sTitleStr(2)
                        rpt.tbSign3.Value = sTitleStr(3)
                        rpt.tbSign4.Value = sTitleStr(4)

                End Select


                ' The header fields match every other branch.
                rpt.tbTitle.Value = Text
                rpt.tbTitle1.Value = Label1.Text
                rpt.tbCond1.Value = ComboBox1.SelectedItem & ""
                rpt.tbCond2.Value = String.Format("{0} - {1}",
                                                  Format(DateTimePicker1.Value, "yyyy-MM-dd"),
                                                  Format(DateTimePicker2.Value, "yyyy-MM-dd"))
                rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
                rpt.tbCond4.Value = String.Format("{0}건", DataGridView1.RowCount)
                rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

                ' DataSource is set after the header fields here, as in the F1_2단 branch.
                rpt.DataSource = DataGridView1.DataSource


                Dim reportSource = New Telerik.Reporting.InstanceReportSource

                reportSource.ReportDocument = rpt

                oReport.ReportViewer1.ReportSource = reportSource
            End If
        End If


        ' ShowDialog blocks until the preview closes, so the cursor is reset before it opens.
        Me.Cursor = Cursors.Arrow

        ' The preview is modal, and a form shown this way is not disposed on closing, so Dispose
        ' then releases it together with its child controls, including ReportViewer1.
        oReport.ShowDialog()
        oReport.Dispose()

    End Sub
End Class
