' Maintains the patrol reader records in table TBPATROLMC of an Access database. It lists them in
' a grid, copies a clicked row into the edit boxes, proposes the next free ID, and saves each
' record by insert or update. It can also delete a record, export the grid to Excel, print it as a
' report, and take the device ID from a connected reader. On load it subscribes to
' f메인화면.evtFormClose so the main screen can close it, and it unsubscribes in FormClosed. Each
' handler opens its own MSACCESS object, and a successful save or delete reloads the grid and
' calls InitReadername.
Imports CLibrary

Public Class f순찰리더기등록

    ''' <summary>
    ''' Sent with TabClose so a listener can tell which tab this form occupies.
    ''' </summary>
    Public Property Title As String = ""

    Public Event TabClose(ByVal szButton As String)

    ''' <summary>
    ''' Attached to the main screen's evtFormClose in Load and detached in FormClosed, so a closed
    ''' form stops receiving that event.
    ''' </summary>
    Public Sub OnEvtFormClose()
        Me.Close()
    End Sub

    Private Sub f순찰리더기등록_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler f메인화면.evtFormClose, AddressOf OnEvtFormClose
    End Sub

    Private Sub f순찰리더기등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler f메인화면.evtFormClose, AddressOf OnEvtFormClose

        ' Runs before the list loads so the edit boxes start with the next free ID; it is called
        ' directly with a Nothing sender.
        btnNew_Click(Nothing, EventArgs.Empty)
        LoadReaderList()
    End Sub

    ''' <summary>
    ''' The column aliases become the grid column names that CellClick and the Fill setting below
    ''' look up by name, so renaming an alias breaks those lookups.
    ''' </summary>
    Private Sub LoadReaderList()
        Dim DBMgt As MSACCESS = New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = "SELECT PT_NID AS 순찰기ID, PT_NAME AS 순찰기명, DeviceID AS 등록번호, PT_ADMIN1 AS 순찰기관리자정, PT_ADMIN2 AS 순찰기관리자부, PT_REMARK AS 참조사항 FROM TBPATROLMC ORDER BY PT_NID"
        DataGridView1.DataSource = DBMgt.GetDataTable(szSQL)
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Every column is sized to its content, then the remark column is switched to Fill so it
        ' takes the remaining width.
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        DataGridView1.Columns("참조사항").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' RowIndex is -1 for a header click, which is ignored.
        If e.RowIndex >= 0 Then
            Dim DR As DataGridViewRow = DataGridView1.Rows(e.RowIndex)

            TextBox5.Text = DR.Cells("순찰기ID").Value
            ' Appending "" turns a DBNull cell into an empty string before it reaches the text
            ' box.
            TextBox1.Text = DR.Cells("순찰기명").Value & ""
            TextBox6.Text = DR.Cells("등록번호").Value & ""
            TextBox2.Text = DR.Cells("순찰기관리자정").Value & ""
            TextBox3.Text = DR.Cells("순찰기관리자부").Value & ""
            TextBox4.Text = DR.Cells("참조사항").Value & ""
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Dim DBMgt As MSACCESS = New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = "SELECT MAX(PT_NID) FROM TBPATROLMC"
        ' When the table is empty, MAX returns null, so Val("") gives 0 and the proposal is "001";
        ' a MAX of "017" gives 17 and the proposal "018".
        Dim iID As Integer = Val(DBMgt.GetDataValue(szSQL) & "")

        TextBox5.Text = (iID + 1).ToString("000")
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox6.Text = ""

        TextBox1.Focus()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If pUserGrant.Grant_Save = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Exit Sub
        End If

        ' Normalizes the typed ID to the stored three-digit form, so "7" becomes "007";
        ' non-numeric text becomes 0 and fails the range check below.
        Dim szNID As String = Val(TextBox5.Text).ToString("000")
        Dim szName As String = TextBox1.Text
        Dim szAdmin1 As String = TextBox2.Text
        Dim szAdmin2 As String = TextBox3.Text
        Dim szRemark As String = TextBox4.Text
        Dim szDeviceID As String = TextBox6.Text

        ' Compared as a number: an ID of 1000 or more has four digits and would sort below "255" as
        ' text.
        If Val(szNID) < 1 Or Val(szNID) > 255 Then
            MsgBox("순찰리더기ID는 001부터 255까지 가능합니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "저장실패")
            TextBox5.Text = ""
            TextBox5.Focus()
            Exit Sub
        End If

        If szName = "" Then
            MsgBox("순찰기명을 입력하여 주십시오.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "저장실패")
            TextBox1.Focus()
            Exit Sub
        End If


        ' The count decides between insert and update, so saving an existing ID overwrites that
        ' record; it is taken before the confirmation prompt.
        Dim iCount As Integer = 0
        Dim DBMgt As MSACCESS = New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = String.Format("SELECT COUNT(*) FROM TBPATROLMC WHERE PT_NID = '{0}'", szNID)

        iCount = Val(DBMgt.GetDataValue(szSQL) & "")

        If MsgBox("단말기 정보를 저장하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "단말기 저장") = MsgBoxResult.Yes Then
            If iCount = 0 Then
                ' Single quotes in the free text are doubled so they stay inside the SQL string
                ' literals; szNID holds only digits and is inserted as is.
                szSQL = String.Format("INSERT INTO TBPATROLMC (PT_NID, PT_NAME, PT_ADMIN1, PT_ADMIN2, PT_REMARK, DeviceID) VALUES ('{0}', '{1}', '{2}', '{3}', '{4}', '{5}')", szNID, szName.Replace("'", "''"), szAdmin1.Replace("'", "''"), szAdmin2.Replace("'", "''"), szRemark.Replace("'", "''"), szDeviceID.Replace("'", "''"))
            Else
                szSQL = String.Format("UPDATE TBPATROLMC SET PT_NAME = '{1}', PT_ADMIN1 = '{2}', PT_ADMIN2 = '{3}', PT_REMARK = '{4}', DeviceID = '{5}' WHERE PT_NID = '{0}'", szNID, szName.Replace("'", "''"), szAdmin1.Replace("'", "''"), szAdmin2.Replace("'", "''"), szRemark.Replace("'", "''"), szDeviceID.Replace("'", "''"))
            End If


            ' The grid reload and InitReadername happen only on success, and the edit boxes keep
            ' what was saved.
            If DBMgt.ExecuteSQL(szSQL) = True Then
                LoadReaderList()
                InitReadername()
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If pUserGrant.Grant_Delete = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Exit Sub
        End If

        ' Uses the same ID normalization and 1 to 255 range check as btnSave_Click, so both
        ' handlers address the same PT_NID string.
        Dim szNID As String = Val(TextBox5.Text).ToString("000")
        Dim szName As String = TextBox1.Text
        Dim szAdmin1 As String = TextBox2.Text
        Dim szAdmin2 As String = TextBox3.Text
        Dim szRemark As String = TextBox4.Text

        If Val(szNID) < 1 Or Val(szNID) > 255 Then
            MsgBox("순찰리더기ID는 001부터 255까지 가능합니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "저장실패")
            TextBox5.Text = ""
            TextBox5.Focus()
            Exit Sub
        End If

        Dim DBMgt As MSACCESS = New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = String.Format("SELECT COUNT(*) FROM TBPATROLMC WHERE PT_NID = '{0}'", szNID)
        Dim iCount As Integer = Val(DBMgt.GetDataValue(szSQL) & "")
        ' Refuses to delete an ID that has no record in the table.
        If iCount = 0 Then
            MsgBox("등록된 순찰리더기ID가 아닙니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "삭제실패")
            Exit Sub
        End If

        ' DefaultButton2 makes No the default button, so pressing Enter does not delete.
        If MsgBox("선택하신 순찰리더기를 삭제하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "삭제확인") = MsgBoxResult.Yes Then
            szSQL = String.Format("DELETE FROM TBPATROLMC WHERE PT_NID = '{0}'", szNID)


            If DBMgt.ExecuteSQL(szSQL) = True Then
                LoadReaderList()
                InitReadername()
                ' After a deletion the edit boxes are reset to a new proposed ID, not left showing
                ' the deleted record.
                btnNew_Click(Nothing, EventArgs.Empty)
            End If
        End If
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Try
            ' An empty two-by-two array is passed along with the title and the grid.
            Dim szData(1, 1) As String

            Dim szTitle As String = "순찰리더기 등록 정보"
            ' The base title is passed through GetReportTitle, as btnPrint_Click also does for the
            ' report title.
            szTitle = GetReportTitle(szTitle)

            Dim frmExcel As New frmExportExcel()
            frmExcel.ExportToString(szTitle, szData, DataGridView1)
            frmExcel.ShowDialog()
        Catch ex As Exception
            MsgBox("엑셀저장 실패!!!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "엑셀저장")
        End Try

        ' This line is still reached when the export throws, because the Catch ends normally.
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' The form is closed first and TabClose is raised afterwards, carrying Title.
        Me.Close()
        RaiseEvent TabClose(Me.Title)
    End Sub

    Private Sub btnGetID_Click(sender As Object, e As EventArgs) Handles btnGetID.Click
        ' The device ID only fills the text box; it reaches the database when the record is saved.
        If pDeviceComm.IsDeviceConnect = True Then
            Dim szDeviceID As String = pDeviceComm.DeviceID

            TextBox6.Text = szDeviceID

            MsgBox("순찰리더기ID 가져오기를 완료하였습니다.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "알림")
        Else
            MsgBox("순찰리더기가 연결되어 있지 않습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If pUserGrant.Grant_Print = False Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "알림")
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Dim frmView As New f출력미리보기
        Dim rpt As New rpt순찰리더기
        ' The report is bound to the same DataTable the grid shows, so it prints the list in
        ' PT_NID order as last loaded.
        rpt.DataSource = DataGridView1.DataSource

        Dim DBMAN As New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        ' Takes the alphabetically first COM_NM; appending "" yields an empty name when the table
        ' has no row.
        rpt.tbCompany.Value = DBMAN.GetDataValue("SELECT COM_NM FROM TBCOMPANY ORDER BY COM_NM ") & ""
        rpt.tbTitle.Value = GetReportTitle(rpt.tbTitle.Value)

        Dim sources As New Telerik.Reporting.InstanceReportSource()
        sources.ReportDocument = rpt
        frmView.ReportViewer1.ReportSource = sources

        ' The cursor is restored before ShowDialog, which blocks until the preview window is
        ' closed.
        Cursor = Cursors.Arrow
        frmView.ShowDialog()
    End Sub
End Class
