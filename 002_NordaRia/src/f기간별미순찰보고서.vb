' Lists the patrol points that have no received records between the two chosen dates, then exports
' that list to Excel or prints it as a report. A search reads every row of tbPatrolPoint and runs
' one COUNT query per point against tbRcvData. Only points whose count is zero are added to the
' grid. The Excel and print handlers read only the grid, never the database rows directly, so they
' stay disabled until a search has filled it. The print path also reads configuration rows that
' choose the report layout and the confirmation boxes.
Imports System.Data.OleDb
Imports CLibrary
Imports CommFunction
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

''' <summary>
''' Hosted as a tab page: Title identifies the page, and TabClose reports its closing to the host.
''' </summary>
Public Class f기간별미순찰보고서
    ''' <summary>
    ''' Passed back through TabClose, so the host must set it before the user closes the page.
    ''' </summary>
    Public Property Title As String = ""
    ''' <summary>
    ''' Raised after the form has closed, carrying the value of Title.
    ''' </summary>
    Public Event TabClose(ByVal szButton As String)

    Private Sub f기간별미순찰보고서_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call InitControl()
    End Sub

    ''' <summary>
    ''' Builds the three grid columns and starts with export and print disabled, because both read
    ''' from the grid.
    ''' </summary>
    Private Sub InitControl()
        Dim nIndex As Integer

        ' The spaces around each header widen the AllCells auto-size of the first two columns
        ' beyond the header text.
        DataGridView2.Columns.Add("미순찰지점ID", "     미순찰지점ID     ")
        DataGridView2.Columns.Add("미순찰지점", "     미순찰지점     ")
        DataGridView2.Columns.Add("참조사항", "     참조사항     ")

        ' Sorting is turned off so rows stay in the point-name order of the search query.
        For nIndex = 0 To DataGridView2.ColumnCount - 1
            DataGridView2.Columns(nIndex).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        DataGridView2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView2.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        DataGridView2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        ' Only the third column (the remark text) is left-aligned. It also takes the remaining
        ' width through Fill below.
        DataGridView2.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        DataGridView2.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView2.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView2.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Enabled again only by a finished search.
        btnExcel.Enabled = False
        btnPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with every patrol point that has no tbRcvData rows for its ID within the
    ''' selected date range.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim Con As MSACCESS
        Dim szQuery As String = ""
        Dim PT_ID As String
        Dim PT_Name As String
        Dim PT_Remark As String
        Dim Cnt As Integer

        ' Searching requires the search grant. Without it the grid keeps its earlier contents.
        If Not pUserGrant.Grant_Search Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        ' Cleared first, so an earlier result never mixes with the new one.
        DataGridView2.Rows.Clear()

        Con = New MSACCESS(DB_FILE, "patrol4580")

        ' One open connection is shared by the point query and by every per-point count query
        ' inside the loop.
        Using conn As OleDbConnection = Con.GetConnection
            conn.Open()

            ' Ordered by name, so the grid lists points alphabetically.
            szQuery = "SELECT PT_PName, PT_PRemark, PT_ID FROM tbPatrolPoint ORDER BY PT_PName"

            Using rs As DataTable = Con.GetDataTable(szQuery, conn)
                For Each row As DataRow In rs.Rows
                    Dim rowIndex As Integer

                    ' Appending "" turns a DBNull field into an empty string instead of failing
                    ' the String assignment.
                    PT_Name = row(0) & ""
                    PT_Remark = row(1) & ""
                    PT_ID = row(2) & ""

                    ' OleDb binds "?" markers by position, not by name. The three AddWithValue
                    ' calls must therefore stay in this order: point ID, from date, to date.
                    szQuery = "SELECT COUNT(*) FROM tbRcvData WHERE Crd_Nb = ? AND RCV_DT >= ? AND RCV_DT <= ? "
                    Using cmd As New OleDbCommand(szQuery, conn)
                        cmd.Parameters.AddWithValue("@Crd_Nb", PT_ID)
                        ' Both bounds are sent as eight-digit yyyyMMdd strings with no time part,
                        ' and both comparisons include their bound.
                        cmd.Parameters.AddWithValue("@FromDate", DateTimePicker5.Value.ToString("yyyyMMdd"))
                        cmd.Parameters.AddWithValue("@ToDate", DateTimePicker6.Value.ToString("yyyyMMdd"))
                        ' A null scalar becomes "" and Val("") is 0, so a missing count is handled
                        ' the same as zero records.
                        Cnt = Val("" & cmd.ExecuteScalar())
                    End Using

                    ' A point with even one record in the range is left out. Each point with none
                    ' gets one row.
                    If Cnt <= 0 Then
                        rowIndex = DataGridView2.Rows.Add()
                        DataGridView2.Rows(rowIndex).Cells(0).Value = PT_ID
                        DataGridView2.Rows(rowIndex).Cells(1).Value = PT_Name
                        DataGridView2.Rows(rowIndex).Cells(2).Value = PT_Remark
                    End If
                Next

            End Using
        End Using

        ' Enabled even when no rows were found. Export and print then work on an empty grid.
        btnExcel.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the grid to the Excel export dialog, with the date range as the single condition line.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        If Not pUserGrant.Grant_Print Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        ' Excel 변환 중 커서 변경
        Cursor = Cursors.WaitCursor

        Dim frm As frmExportExcel
        Dim szTitle As String = "기간별 미순찰보고서"

        ' Declares a 2×3 array, indexes 0–1 by 0–2. Only the label and value cells of the first
        ' row are filled, and the rest stay Nothing.
        Dim szCondition(1, 2) As String

        szCondition(0, 0) = "순찰기간 : "
        szCondition(0, 1) = String.Format("{0} - {1}", Format(Me.DateTimePicker5.Value, "yyyy년 MM월 dd일"), Format(Me.DateTimePicker6.Value, "yyyy년 MM월 dd일"))

        ' The fixed title passes through GetReportTitle before export, as the print path does with
        ' its report title.
        szTitle = GetReportTitle(szTitle)

        frm = New frmExportExcel()
        frm.ExportToString(szTitle, szCondition, DataGridView2)
        ' Modal, so the wait cursor is reset only after the dialog closes.
        frm.ShowDialog()

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closes the form first, then tells the host which tab to remove.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()

        RaiseEvent TabClose(Title)
    End Sub

    ''' <summary>
    ''' Copies the grid into a DataTable, binds it to one of two report layouts chosen by
    ''' REPORT_FORM, and shows it in a preview dialog.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Not pUserGrant.Grant_Print Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        Dim Con As MSACCESS
        Dim szQuery As String
        Dim nCnt As Integer
        Dim szConfirm() As String
        Dim frm As f출력미리보기
        Dim szOther As String
        Dim nIndex As Integer
        Dim nReportForm As Integer

        Con = New MSACCESS(DB_FILE, "patrol4580")

        ' 확인란 수
        szQuery = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_COUNT'"
        ' CONFIRM_COUNT sets how many confirmation boxes the report shows. A missing or
        ' non-numeric value gives 0 through Val.
        nCnt = Val("" & Con.GetDataValue(szQuery, 0) & "")

        ' The array holds indexes 0–4. Index 0 is never filled, so titles sit at 1–4 to match
        ' their config IDs.
        ReDim szConfirm(4)

        For nIndex = 1 To 4
            szQuery = String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'CONFIRM_TITLE_{0}'", nIndex)

            szConfirm(nIndex) = "" & Con.GetDataValue(szQuery, 0) & ""
        Next

        szQuery = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"
        ' Only the value 1 selects the first layout. Every other value, a missing one included,
        ' selects the second.
        nReportForm = Val("" & Con.GetDataValue(szQuery, 0) & "")

        frm = New f출력미리보기

        If nReportForm = 1 Then
            ' sub_form 1
            Dim rpt As New rpt기간별미순찰기록_F1()
            Dim dt As DataTable

            dt = New DataTable()

            ' The DataTable columns take the grid column names, so the report fields must use
            ' those same names.
            For nIndex = 0 To DataGridView2.ColumnCount - 1
                dt.Columns.Add(DataGridView2.Columns(nIndex).Name)
            Next

            ' Copies each grid row cell by cell, matched by column name, so column order has no
            ' effect here.
            For Each row As DataGridViewRow In DataGridView2.Rows
                Dim drow As DataRow

                drow = dt.NewRow

                For nIndex = 0 To DataGridView2.ColumnCount - 1
                    Dim szColName As String = DataGridView2.Columns(nIndex).Name

                    drow(szColName) = row.Cells(szColName).Value
                Next

                dt.Rows.Add(drow)
            Next

            rpt.DataSource = dt  '데이터 바인딩

            ' All sign and box fields start blank. The Select below then fills only the boxes that
            ' the count needs.
            rpt.tbSign1.Value = ""
            rpt.tbSign2.Value = ""
            rpt.tbSign3.Value = ""
            rpt.tbSign4.Value = ""
            rpt.tbRect1.Value = ""
            rpt.tbRect2.Value = ""
            rpt.tbRect3.Value = ""
            rpt.tbRect4.Value = ""

            rpt.Table1.Style.BorderStyle.Default = BorderType.Solid

            ' The titles fill the rightmost boxes. With a count of 3, tbSign2–4 get titles 1–3 and
            ' tbSign1 stays an empty bordered box. Count 0 hides the table. Any other count, such
            ' as 1 or 5, leaves the table visible with every box blank.
            Select Case nCnt
                Case 0
                    rpt.Table1.Visible = False
                ' With two boxes, the first two sign and rect cells become bordered blanks, and
                ' titles 1 and 2 go into tbSign3 and tbSign4.
                Case 2
                    rpt.tbSign1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbSign2.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbRect2.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbSign3.Value = szConfirm(1)
                    rpt.tbSign4.Value = szConfirm(2)
                Case 3
                    rpt.tbSign1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbSign2.Value = szConfirm(1)
                    rpt.tbSign3.Value = szConfirm(2)
                    rpt.tbSign4.Value = szConfirm(3)
                ' With four boxes, every sign cell gets a title in order and no extra borders are
                ' added.
                Case 4
                    rpt.tbSign1.Value = szConfirm(1)
                    rpt.tbSign2.Value = szConfirm(2)
                    rpt.tbSign3.Value = szConfirm(3)
                    rpt.tbSign4.Value = szConfirm(4)
            End Select

            szOther = ""


            rpt.tbCond1.Value = "미순찰지점"
            rpt.tbCond2.Value = String.Format("{0} - {1}", Format(Me.DateTimePicker5.Value, "yyyy-MM-dd"), Format(Me.DateTimePicker6.Value, "yyyy-MM-dd"))
            rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
            ' RowCount counts the grid rows, which are the unvisited points found by the last
            ' search.
            rpt.tbCond4.Value = String.Format("{0}건", DataGridView2.RowCount)

            ' The designer's own title is passed through GetReportTitle, just as the Excel title
            ' is.
            rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

            ' Wraps the report object that was just filled, so the viewer renders this prepared
            ' instance and its bound data.
            Dim instanceRpt As New Telerik.Reporting.InstanceReportSource()
            instanceRpt.ReportDocument = rpt

            frm.ReportViewer1.ReportSource = instanceRpt
        Else
            ' sub_form 2
            Dim rpt As New rpt기간별미순찰기록_F2()
            Dim dt As DataTable

            ' The second layout is filled exactly like the first. Any change to one branch has to
            ' be repeated in the other.
            dt = New DataTable()

            For nIndex = 0 To DataGridView2.ColumnCount - 1
                dt.Columns.Add(DataGridView2.Columns(nIndex).Name)
            Next

            For Each row As DataGridViewRow In DataGridView2.Rows
                Dim drow As DataRow

                drow = dt.NewRow

                For nIndex = 0 To DataGridView2.ColumnCount - 1
                    Dim szColName As String = DataGridView2.Columns(nIndex).Name

                    drow(szColName) = row.Cells(szColName).Value
                Next

                dt.Rows.Add(drow)
            Next

            rpt.DataSource = dt  '데이터 바인딩

            rpt.tbSign1.Value = ""
            rpt.tbSign2.Value = ""
            rpt.tbSign3.Value = ""
            rpt.tbSign4.Value = ""
            rpt.tbRect1.Value = ""
            rpt.tbRect2.Value = ""
            rpt.tbRect3.Value = ""
            rpt.tbRect4.Value = ""

            rpt.Table1.Style.BorderStyle.Default = BorderType.Solid

            ' Applies the same rules for the confirmation count as the first layout.
            Select Case nCnt
                Case 0
                    rpt.Table1.Visible = False
                Case 2
                    rpt.tbSign1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbSign2.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbSign2.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbRect2.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbRect2.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbSign3.Value = szConfirm(1)
                    rpt.tbSign4.Value = szConfirm(2)
                Case 3
                    rpt.tbSign1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbSign1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbRect1.Style.BorderStyle.Top = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Left = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Bottom = BorderType.Solid
                    rpt.tbRect1.Style.BorderStyle.Right = BorderType.Solid

                    rpt.tbSign2.Value = szConfirm(1)
                    rpt.tbSign3.Value = szConfirm(2)
                    rpt.tbSign4.Value = szConfirm(3)
                Case 4
                    rpt.tbSign1.Value = szConfirm(1)
                    rpt.tbSign2.Value = szConfirm(2)
                    rpt.tbSign3.Value = szConfirm(3)
                    rpt.tbSign4.Value = szConfirm(4)
            End Select

            szOther = ""


            rpt.tbCond1.Value = "미순찰지점"
            rpt.tbCond2.Value = String.Format("{0} - {1}", Format(Me.DateTimePicker5.Value, "yyyy-MM-dd"), Format(Me.DateTimePicker6.Value, "yyyy-MM-dd"))
            rpt.tbCond3.Value = Format(Now, "yyyy-MM-dd")
            rpt.tbCond4.Value = String.Format("{0}건", DataGridView2.RowCount)

            rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

            Dim instanceRpt As New Telerik.Reporting.InstanceReportSource()
            instanceRpt.ReportDocument = rpt

            frm.ReportViewer1.ReportSource = instanceRpt
        End If

        ' Resets the cursor before the modal preview opens, so it does not stay busy while the
        ' preview is shown.
        Cursor = Cursors.Arrow
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets both pickers to today, so the search covers a single day.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker5.Value = Now
        DateTimePicker6.Value = Now
    End Sub

    ''' <summary>
    ''' Sets the start date seven days back, keeping the current time of day. The search sends only
    ''' the date part.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.DateTimePicker6.Value = Now
        Me.DateTimePicker5.Value = DateAdd(DateInterval.Day, -7, Now)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.DateTimePicker6.Value = Now
        ' Moving back one month with DateAdd clamps to the last valid day when the earlier month
        ' is shorter.
        Me.DateTimePicker5.Value = DateAdd(DateInterval.Month, -1, Now)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.DateTimePicker6.Value = Now
        Me.DateTimePicker5.Value = DateAdd(DateInterval.Month, -3, Now)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Me.DateTimePicker6.Value = Now
        Me.DateTimePicker5.Value = DateAdd(DateInterval.Month, -6, Now)
    End Sub

    ''' <summary>
    ''' Sets the start one year back, and the end to today.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Me.DateTimePicker6.Value = Now
        Me.DateTimePicker5.Value = DateAdd(DateInterval.Year, -1, Now)
    End Sub
End Class
