' Maintains the patrol member records in the TBMEMBER table of an Access database, listing them in
' a grid and editing one record at a time through four text boxes. Clicking a grid row copies that
' row into the boxes. Saving inserts or updates by SFT_NB, then reloads the grid and reselects the
' saved row, and deleting follows the same existence check. Export and print both read the grid's
' current data source. The form subscribes to f메인화면.evtFormClose on load and unsubscribes on
' close, and it drives the main window's status text and LED while ID-receive mode is on.
Imports CLibrary

Public Class f순찰자등록
    Inherits System.Windows.Forms.Form

    Event TabClose(ByVal szButton As String)
    Public Delegate Sub ReadTagNoCallback(ByVal szTagNo As String)
    Public Property Title As String = ""

    Public Sub OnEvtFormClose()
        Me.Close()
    End Sub

    Private Sub f순찰자등록_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        f메인화면.StatusText("")
        f메인화면.ShowLED(False)
        RemoveHandler f메인화면.evtFormClose, AddressOf OnEvtFormClose
    End Sub

    Private Sub f순찰자등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        AddHandler f메인화면.evtFormClose, AddressOf OnEvtFormClose

        LoadReaderList()

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal szValue As String) As String
        Return szValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Each call binds a fresh DataTable, so the current selection is lost. The column aliases
    ''' become the grid's column names, which CellClick, btnSave and the Fill setting below look up
    ''' by name, so renaming an alias breaks them.
    ''' </summary>
    Private Sub LoadReaderList()
        Dim ms As New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = "SELECT SFT_NB AS 순찰자ID, EMP_NM AS 순찰자성명, EMP_HP AS 순찰자연락처, EMP_RMK AS 참조사항 FROM TBMEMBER" &
                              " ORDER BY SFT_NB"
        DataGridView1.DataSource = ms.GetDataTable(szSQL, Nothing, Nothing)

        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Column 0 is the ID column, centred while the other cells stay left-aligned.
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        ' Set after AllCells so the remark column alone stretches into the leftover width.
        DataGridView1.Columns("참조사항").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        ' Header clicks report RowIndex -1, so they are ignored.
        If e.RowIndex >= 0 Then
            Dim dgr = DataGridView1.Rows(e.RowIndex)

            ' Appending "" turns a null cell into empty text instead of failing the assignment.
            TextBox1.Text = dgr.Cells("순찰자ID").Value & ""
            TextBox2.Text = dgr.Cells("순찰자성명").Value & ""
            TextBox3.Text = dgr.Cells("순찰자연락처").Value & ""
            TextBox4.Text = dgr.Cells("참조사항").Value & ""

        End If

    End Sub

    Private Sub MelteLioImageButtonBase2_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Also called from btnDelete_Click to clear the boxes after a delete.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Permission is checked before any input validation or prompt.
        If Not pUserGrant.Grant_Save Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Return
        End If

        ' Only the ID and the name are required; phone and remark may be empty.
        Dim szTagNo As String = TextBox1.Text & ""
        Dim szName As String = TextBox2.Text & ""
        Dim szTel As String = TextBox3.Text & ""
        Dim szRemark As String = TextBox4.Text & ""

        If szTagNo = "" Then
            MsgBox("순찰자ID가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "저장실패")
            TextBox1.Focus()
            Exit Sub
        End If

        If szName = "" Then
            MsgBox("순찰자성명이 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "저장실패")
            TextBox2.Focus()
            Exit Sub
        End If

        If MsgBox("순찰자 정보를 저장하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "저장확인") = MsgBoxResult.Yes Then

            Dim ms As New MSACCESS(DB_FILE, "<DB_PASSWORD>")
            Dim szSQL As String = $"SELECT COUNT(*) FROM TBMEMBER WHERE SFT_NB = '{SqlText(szTagNo)}'"
            ' Val yields 0 for an empty or non-numeric result, which sends the record down the
            ' INSERT path.
            Dim nCnt As Integer = Val(ms.GetDataValue(szSQL, 0, Nothing, Nothing) & "")

            If nCnt = 0 Then
                ' CRD_NB is given the same value as SFT_NB in both the INSERT and the UPDATE.
                szSQL = $"INSERT INTO TBMEMBER (SFT_NB, CRD_NB, EMP_NM, EMP_HP, EMP_RMK) VALUES ('{SqlText(szTagNo)}', '{SqlText(szTagNo)}', '{SqlText(szName)}', '{SqlText(szTel)}', '{SqlText(szRemark)}')"
            Else
                szSQL = $"UPDATE TBMEMBER SET CRD_NB = '{SqlText(szTagNo)}', EMP_NM = '{SqlText(szName)}', EMP_HP = '{SqlText(szTel)}', EMP_RMK = '{SqlText(szRemark)}' WHERE SFT_NB = '{SqlText(szTagNo)}'"
            End If
            ms.ExecuteSQL(szSQL, Nothing, Nothing)

            ' After the reload, the loop finds the saved row by ID and makes it current, which
            ' scrolls it into view.
            LoadReaderList()

            For Each dgr As DataGridViewRow In DataGridView1.Rows
                If dgr.Cells("순찰자ID").Value = szTagNo Then
                    DataGridView1.CurrentCell = dgr.Cells(0)
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Not pUserGrant.Grant_Delete Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Return
        End If

        Dim szTagNo As String = TextBox1.Text & ""
        Dim szName As String = TextBox2.Text
        Dim szTel As String = TextBox3.Text
        Dim szRemark As String = TextBox4.Text

        If szTagNo = "" Then
            MsgBox("순찰자ID가 입력되지 않았습니다.", MsgBoxStyle.Exclamation, "저장실패")
            TextBox1.Focus()
            Exit Sub
        End If

        ' The ID's existence is checked before confirmation, so an unknown ID gets a message and
        ' no prompt.
        Dim ms As New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = $"SELECT COUNT(*) FROM TBMEMBER WHERE SFT_NB = '{SqlText(szTagNo)}'"
        Dim nCnt As Integer = Val(ms.GetDataValue(szSQL, 0, Nothing, Nothing) & "")

        If nCnt = 0 Then
            MsgBox("등록된 순찰자ID가 아닙니다.", MsgBoxStyle.Exclamation, "삭제실패")
            Exit Sub
        End If

        If MsgBox("순찰자 정보를 삭제하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "삭제확인") = MsgBoxResult.Yes Then
            szSQL = $"DELETE FROM TBMEMBER WHERE SFT_NB = '{SqlText(szTagNo)}'"
            ms.ExecuteSQL(szSQL, Nothing, Nothing)

            LoadReaderList()

            btnNew_Click(Nothing, System.EventArgs.Empty)
        End If

    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        If Not pUserGrant.Grant_Print Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Return
        End If

        ' The cursor stays busy until the modal export dialog closes, because the restore comes
        ' after ShowDialog and after the Catch.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' An empty 2x2 condition array is passed to the export as it stands.
            Dim szCondition(1, 1) As String
            Dim szTitle As String = "순찰자 등록 정보"
            szTitle = GetReportTitle(szTitle)
            Dim frm As New frmExportExcel
            frm.ExportToString(szTitle, szCondition, DataGridView1)
            frm.ShowDialog()
        Catch ex As Exception
            MsgBox("엑셀저장 실패!!!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "엑셀저장")
        End Try

        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Close runs the FormClosed handler first, and then TabClose is raised with Title so a
        ' listener can identify which tab closed.
        Me.Close()
        RaiseEvent TabClose(Me.Title)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Receive mode disables Button1 and Button2 and enables only Button3, and Button3 reverses
        ' all three. The status text and LED are cleared either by Button3 or on close.
        If pDeviceComm.IsDeviceConnect = True Then

            Button1.Text = " ID 받는중"
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = True

            f메인화면.StatusText("순찰자ID 받는중")
            f메인화면.ShowLED(True)

        Else
            MsgBox("순찰리더기가 연결되어 있지 않습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Button1.Text = " 순찰자ID 받기"
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = False

        f메인화면.StatusText("")
        f메인화면.ShowLED(False)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If pDeviceComm.IsDeviceConnect = True Then
            Dim frm As New f순찰자일괄등록
            frm.ShowDialog()
            ' The grid is reloaded only when the dialog reports that it changed data.
            If frm.bUpdate Then
                LoadReaderList()
            End If
        Else
            MsgBox("순찰리더기가 연결되어 있지 않습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Not pUserGrant.Grant_Print Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Return
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim frm As New f출력미리보기
        Dim vw As New rpt순찰자
        ' The report shares the grid's DataTable, so it prints exactly the rows currently loaded.
        vw.DataSource = DataGridView1.DataSource

        Dim ms As New MSACCESS(DB_FILE, "<DB_PASSWORD>")
        ' The company name is read from TBCOMPANY, ordered by COM_NM.
        vw.tbCompany.Value = ms.GetDataValue("SELECT COM_NM FROM TBCOMPANY ORDER BY COM_NM ", 0, Nothing, Nothing) & ""
        vw.tbTitle.Value = GetReportTitle(vw.tbTitle.Value)
        Dim instanceReportSource = New Telerik.Reporting.InstanceReportSource()
        instanceReportSource.ReportDocument = vw
        frm.ReportViewer1.ReportSource = instanceReportSource

        ' Unlike the Excel export, the cursor is restored before the modal preview opens.
        Me.Cursor = Cursors.Arrow
        frm.ShowDialog()

    End Sub

    ''' <summary>
    ''' A call from a non-UI thread is re-invoked on the form's thread through ReadTagNoCallback. On
    ''' that thread, a 10-character ID is put in TextBox1, and the first grid row whose column 0
    ''' matches fills the other boxes and becomes current. Any other length is ignored.
    ''' </summary>
    Private Sub ReadTagNo(ByVal szTagNo As String)
        If Me.InvokeRequired Then
            Dim d As New ReadTagNoCallback(AddressOf ReadTagNo)
            Me.Invoke(d, New Object() {szTagNo})
        Else
            Try
                If szTagNo.Length = 10 Then
                    TextBox1.Text = szTagNo

                    For Each dgr As DataGridViewRow In DataGridView1.Rows
                        If dgr.Cells(0).Value = TextBox1.Text Then
                            TextBox2.Text = dgr.Cells(1).Value & ""
                            TextBox3.Text = dgr.Cells(2).Value & ""
                            TextBox4.Text = dgr.Cells(3).Value & ""
                            DataGridView1.CurrentCell = dgr.Cells(0)
                            Exit For
                        End If
                    Next
                End If

            Catch ex As Exception

            End Try
        End If

    End Sub

End Class
