Imports CLibrary

''' <summary>
''' Form for maintaining operator rows in TBUSERID. The text boxes and check boxes act as the shared
''' editing state: a grid click fills them, and the save and delete buttons read them back.
''' </summary>
Public Class f관리자등록
    Private Sub f관리자등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadUserList()

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebinds the grid from a fresh query on each call. The column aliases become the grid's
    ''' column names, and CellClick and btnSave_Click look columns up by those names, so changing an
    ''' alias here breaks those lookups.
    ''' </summary>
    Sub LoadUserList()
        Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")
        Dim sql As String = "SELECT USERID AS 운영자아이디, NAME AS 운영자이름, PW, PWR1 AS 조회, PWR2 AS 출력, PWR3 AS 저장, PWR4 AS 삭제 FROM TBUSERID ORDER BY USERID, NAME"
        DataGridView1.DataSource = db.GetDataTable(sql, Nothing, Nothing)
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        ' Fill spreads the ID and name columns across the width, while the four permission columns
        ' below shrink to fit their content.
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        DataGridView1.Columns("조회").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView1.Columns("출력").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView1.Columns("저장").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DataGridView1.Columns("삭제").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        ' PW stays in the bound data so CellClick can still read it, but the column is hidden from
        ' view.
        DataGridView1.Columns("PW").Visible = False

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' RowIndex is -1 for a header click, which has no data row to copy.
        If e.RowIndex >= 0 Then
            Dim dgr As DataGridViewRow
            dgr = DataGridView1.Rows(e.RowIndex)
            TextBox1.Text = dgr.Cells("운영자아이디").Value
            TextBox2.Text = dgr.Cells("운영자이름").Value
            ' Both password boxes get the stored value, so saving without retyping passes the
            ' match check in btnSave_Click.
            TextBox3.Text = dgr.Cells("PW").Value
            TextBox4.Text = dgr.Cells("PW").Value

            ' Appending "" turns a DBNull cell into an empty string. Only an exact "Y" checks the
            ' box; null, blank or "y" all clear it.
            If (dgr.Cells("조회").Value & "") = "Y" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            If (dgr.Cells("출력").Value & "") = "Y" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If
            If (dgr.Cells("저장").Value & "") = "Y" Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If
            If (dgr.Cells("삭제").Value & "") = "Y" Then
                CheckBox4.Checked = True
            Else
                CheckBox4.Checked = False
            End If
            TextBox1.Focus()
        End If
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        ' Defaults for a new operator: the first two permissions on and the last two off.
        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        TextBox1.Focus()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The permission check comes before any input is read, so a user without it gets no
        ' validation messages.
        If pUserGrant.Grant_Save = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        ' Appending "" protects Trim from a Nothing value.
        Dim userid As String = (TextBox1.Text & "")
        Dim username As String = (TextBox2.Text & "")
        Dim pw As String = (TextBox3.Text & "")
        Dim pw1 As String = (TextBox4.Text & "")
        userid = userid.Trim
        username = username.Trim
        pw = pw.Trim
        pw1 = pw1.Trim
        ' Declares indexes 0 to 4. Index 0 is left unused so that grant(n) lines up with CheckBoxn
        ' and column PWRn.
        Dim grant(4) As String
        If CheckBox1.Checked = True Then
            grant(1) = "Y"
        Else
            grant(1) = ""
        End If
        If CheckBox2.Checked = True Then
            grant(2) = "Y"
        Else
            grant(2) = ""
        End If
        If CheckBox3.Checked = True Then
            grant(3) = "Y"
        Else
            grant(3) = ""
        End If
        If CheckBox4.Checked = True Then
            grant(4) = "Y"
        Else
            grant(4) = ""
        End If

        ' Fields are checked in order, and the first empty one gets focus and stops the save.
        ' Values are already trimmed, so a password of only spaces counts as empty.
        If userid = "" Then
            MsgBox("운영자 아이디를 입력하여 주십시오", vbExclamation, "알림")
            TextBox1.Focus()
            Exit Sub
        ElseIf username = "" Then
            MsgBox("운영자 이름을 입력하여 주십시오", vbExclamation, "알림")
            TextBox2.Focus()
            Exit Sub
        ElseIf pw = "" Then
            MsgBox("비밀번호를 입력하여 주십시오", vbExclamation, "알림")
            TextBox3.Focus()
            Exit Sub

        End If
        ' The comparison uses trimmed values, so "abc " and "abc" are treated as matching.
        If pw <> pw1 Then
            MsgBox("비밀번호가 일치하지 않습니다.", vbExclamation, "알림")
            TextBox3.Focus()
            Exit Sub

        End If
        Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")
        Dim sql As String = String.Format("SELECT COUNT(*) FROM TBUSERID WHERE USERID = '{0}'", userid.Replace("'", "''"))
        ' Chooses insert or update by row count. A result of "0" gives 0 and inserts, while "1"
        ' gives 1 and updates. An empty or null result also yields 0 through Val and leads to an
        ' insert. Text values have single quotes doubled; grant values are only "Y" or "" and need
        ' none.
        If CInt(Val(db.GetDataValue(sql, 0, Nothing, Nothing) & "")) = 0 Then
            sql = String.Format("INSERT INTO TBUSERID (USERID, NAME, PW, PWR1, PWR2, PWR3, PWR4) VALUES ('{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}')", userid.Replace("'", "''"), username.Replace("'", "''"), pw.Replace("'", "''"), grant(1), grant(2), grant(3), grant(4))
            db.ExecuteSQL(sql, Nothing, Nothing)
        Else
            sql = String.Format("UPDATE TBUSERID SET NAME = '{1}', PW = '{2}', PWR1 = '{3}', PWR2 = '{4}', PWR3 = '{5}', PWR4 = '{6}' WHERE USERID = '{0}'", userid.Replace("'", "''"), username.Replace("'", "''"), pw.Replace("'", "''"), grant(1), grant(2), grant(3), grant(4))
            db.ExecuteSQL(sql, Nothing, Nothing)
        End If
        ' After the reload, the saved operator is reselected by comparing the trimmed ID with each
        ' row's ID cell, and the loop stops at the first match.
        LoadUserList()
        For Each row As DataGridViewRow In DataGridView1.Rows

            If row.Cells("운영자아이디").Value = userid Then
                DataGridView1.CurrentCell = row.Cells(0)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If pUserGrant.Grant_Delete = False Then
            MsgBox("권한이 없습니다.", vbExclamation, "알림")
            Exit Sub
        End If
        Dim userid As String = (TextBox1.Text & "")
        Dim username As String = (TextBox2.Text & "")
        Dim pw As String = (TextBox3.Text & "")
        Dim pw1 As String = (TextBox4.Text & "")

        ' Trimming here keeps the ID lookup consistent with how btnSave_Click stored it.
        userid = userid.Trim
        username = username.Trim
        pw = pw.Trim
        pw1 = pw1.Trim

        If userid = "" Then
            MsgBox("운영자 아이디를 입력하여 주십시오", vbExclamation, "알림")
            TextBox1.Focus()
            Exit Sub
        End If
        ' These three IDs are refused before the database is opened.
        If userid = "일반관리자" Or userid = "중간관리자" Or userid = "최고관리자" Then
            MsgBox("삭제할 수 없는 아이디 입니다.", vbExclamation, "알림")
            Exit Sub
        End If

        Dim db As New CLibrary.MSACCESS(DB_FILE, "DB_PASSWORD")
        Dim sql As String = String.Format("SELECT COUNT(*) FROM TBUSERID WHERE USERID = '{0}'", userid.Replace("'", "''"))
        ' The row must exist before the prompt is shown. vbDefaultButton2 makes No the default, so
        ' pressing Enter cancels the delete.
        If CInt(Val(db.GetDataValue(sql, 0, Nothing, Nothing) & "")) > 0 Then
            If MsgBox("선택하신 운영자를 삭제하시겠습니까?", vbQuestion + vbYesNo + vbDefaultButton2, "삭제확인") = vbYes Then
                sql = String.Format("DELETE FROM TBUSERID WHERE USERID = '{0}'", userid.Replace("'", "''"), username, pw)
                db.ExecuteSQL(sql, Nothing, Nothing)
                LoadUserList()
                ' Resets the edit controls to new-entry defaults so the deleted operator's values
                ' are no longer shown.
                btnNew_Click(Nothing, EventArgs.Empty)
            End If
        Else
            MsgBox("등록된 운영자가 아닙니다.", vbExclamation, "알림")

        End If

    End Sub
End Class
