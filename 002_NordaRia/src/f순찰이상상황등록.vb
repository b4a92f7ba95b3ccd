Imports CLibrary

''' <summary>
''' Keeps the TBCHECKCD list. Its names fill the 이상상황 filter of the 순찰보고서 screen and the
''' choice in f순찰기록수정.
''' </summary>
Public Class f순찰이상상황등록

    Private Sub f순찰이상상황등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadCheckList()
    End Sub

    ''' <summary>
    ''' Each call binds a fresh DataTable, so the grid shows the table as it stands after a save or
    ''' delete.
    ''' </summary>
    Private Sub LoadCheckList()
        Dim ms As New MSACCESS(DB_FILE, DB_PWD)
        ' The aliases 코드 and 이상상황 become the column names that the cell lookups below use.
        Dim szSQL As String = "SELECT CHECKCODE AS 코드, CHECKNAME AS 이상상황 FROM TBCHECKCD ORDER BY CHECKCODE"
        DataGridView1.DataSource = ms.GetDataTable(szSQL, Nothing, Nothing)
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A header click gives RowIndex -1 and is ignored.
        If e.RowIndex >= 0 Then
            Dim dgr As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            TextBox1.Text = dgr.Cells("코드").Value & ""
            TextBox2.Text = dgr.Cells("이상상황").Value & ""
        End If
    End Sub

    ''' <summary>
    ''' Cleared boxes make the next save an insert unless the typed code already exists.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If pUserGrant.Grant_Save = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        ' Both values are trimmed, so " A1 " and "A1" count as the same code.
        Dim szCode As String = TextBox1.Text.Trim
        Dim szName As String = TextBox2.Text.Trim
        If szCode = "" Then
            MsgBox("코드를 입력하여 주십시오", vbExclamation, "알림")
            TextBox1.Focus()
            Exit Sub
        ElseIf szName = "" Then
            MsgBox("이상상황을 입력하여 주십시오", vbExclamation, "알림")
            TextBox2.Focus()
            Exit Sub
        End If

        ' CHECKCODE is the key: saving an existing code renames it.
        If Val(GetParamValue("SELECT COUNT(*) FROM TBCHECKCD WHERE CHECKCODE = ?", szCode) & "") = 0 Then
            ' Val of the COUNT(*) result with "" appended also gives 0 when the scalar is Nothing,
            ' which leads here.
            ExecuteParamSQL("INSERT INTO TBCHECKCD (CHECKCODE, CHECKNAME) VALUES (?, ?)", szCode, szName)
        Else
            ExecuteParamSQL("UPDATE TBCHECKCD SET CHECKNAME = ? WHERE CHECKCODE = ?", szName, szCode)
        End If
        ' After the reload, the saved code's row becomes the current cell so the result is
        ' visible; the boxes keep the values just saved.
        LoadCheckList()
        For Each row As DataGridViewRow In DataGridView1.Rows
            If row.Cells("코드").Value & "" = szCode Then
                DataGridView1.CurrentCell = row.Cells(0)
                Exit For
            End If
        Next
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If pUserGrant.Grant_Delete = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        Dim szCode As String = TextBox1.Text.Trim
        If szCode = "" Then
            MsgBox("코드를 입력하여 주십시오", vbExclamation, "알림")
            TextBox1.Focus()
            Exit Sub
        End If
        ' A code not in the table gets a message instead of a DELETE that would change nothing.
        If Val(GetParamValue("SELECT COUNT(*) FROM TBCHECKCD WHERE CHECKCODE = ?", szCode) & "") = 0 Then
            MsgBox("등록된 코드가 아닙니다.", vbExclamation, "알림")
            Exit Sub
        End If
        If MsgBox("선택하신 이상상황을 삭제하시겠습니까?", vbQuestion + vbYesNo + vbDefaultButton2, "삭제확인") = vbYes Then
            ' Only TBCHECKCD changes; patrol records keep the name text they were saved with,
            ' which f순찰기록수정 still shows.
            ExecuteParamSQL("DELETE FROM TBCHECKCD WHERE CHECKCODE = ?", szCode)
            LoadCheckList()
            ' Called directly to empty the boxes and focus the code field once the row is gone.
            btnNew_Click(Nothing, EventArgs.Empty)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
