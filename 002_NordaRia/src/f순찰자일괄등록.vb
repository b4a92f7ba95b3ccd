Imports CLibrary
Public Class f순찰자일괄등록
    ''' <summary>
    ''' Public flag that is set to True only after every grid row has been written. It stays False
    ''' if the form closes through btnClose or through any early exit in btnSave_Click.
    ''' </summary>
    Public bUpdate As Boolean = False
    Private Sub f순찰자일괄등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call InitControl()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with four unsortable columns. Each header text is also the
    ''' column name, and btnSave_Click and Button1_Click look up cells by those names, so renaming
    ''' an entry here breaks those lookups.
    ''' </summary>
    Private Sub InitControl()

        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()

        Dim Items() As String = {"수신일자", "순찰자ID", "순찰자성명", "순찰자연락처"}
        Dim i As Integer

        For i = 0 To Items.Length - 1
            DataGridView1.Columns.Add(Items(i), Items(i))
            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

        DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

        ' Every column first sizes to its content, then the name column alone switches to Fill so
        ' it takes up the remaining width.
        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells

        DataGridView1.Columns("순찰자성명").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If Not pUserGrant.Grant_Save Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        ' The grid has no new-row placeholder counted here, so an empty grid means nothing was
        ' received or entered.
        If DataGridView1.RowCount <= 0 Then
            MsgBox("저장할 순찰자가 없습니다.", MsgBoxStyle.Exclamation, "순찰자 저장")
            Exit Sub
        End If

        If MsgBox("순찰자를 저장하시겠습니까?", vbQuestion + vbYesNo, "저장") = vbNo Then Exit Sub

        ' The whole validation pass runs before any database work, so one blank name cancels the
        ' entire save and moves the current cell to that row's name cell.
        For Each row As DataGridViewRow In DataGridView1.Rows
            If (row.Cells("순찰자성명").Value & "") = "" Then
                MsgBox("순찰지정을 입력하세요.", MsgBoxStyle.Exclamation, "알림")
                DataGridView1.CurrentCell = row.Cells("순찰자성명")
                Exit Sub
            End If

        Next

        Dim msAccess As MSACCESS = New MSACCESS(DB_FILE, "patrol4580")
        Dim strSQL As String
        ' One connection is opened for all rows, and the Using block disposes it even if a
        ' statement throws.
        Using oleDbCon As OleDb.OleDbConnection = msAccess.GetConnection
            oleDbCon.Open()

            For Each row As DataGridViewRow In DataGridView1.Rows
                With row
                    Dim PT_ID As String = .Cells("순찰자ID").Value & ""
                    Dim PT_NM As String = .Cells("순찰자성명").Value & ""
                    Dim PT_HP As String = .Cells("순찰자연락처").Value & ""
                    ' This is an upsert keyed on SFT_NB. The count query decides the branch, and
                    ' Val turns an empty or non-numeric result into 0, which selects INSERT.
                    ' Single quotes are doubled because the values are spliced into the SQL text,
                    ' e.g. O'Neil becomes O''Neil.
                    strSQL = String.Format("SELECT COUNT(*) FROM TBMEMBER WHERE SFT_NB = '{0}'", PT_ID.Replace("'", "''"))

                    If CInt(Val(msAccess.GetDataValue(strSQL, 0, oleDbCon, Nothing, Nothing) & "")) = 0 Then
                        ' Placeholder {0} is reused, so the patrol ID fills both SFT_NB and
                        ' CRD_NB. EMP_RMK is always written as an empty string.
                        strSQL = String.Format("INSERT INTO TBMEMBER (SFT_NB, CRD_NB, EMP_NM, EMP_HP, EMP_RMK) " &
                                           "VALUES ('{0}', '{0}', '{1}', '{2}', '{3}')",
                                           PT_ID.Replace("'", "''"),
                                           PT_NM.Replace("'", "''"),
                                           PT_HP.Replace("'", "''"),
                                           "")
                    Else
                        ' An existing member keeps its SFT_NB but has its card number, name and
                        ' phone overwritten, and its remark cleared.
                        strSQL = String.Format("UPDATE TBMEMBER SET CRD_NB = '{0}', EMP_NM = '{1}', EMP_HP = '{2}', EMP_RMK = '{3}' " &
                                           "WHERE SFT_NB = '{0}'",
                                           PT_ID.Replace("'", "''"),
                                           PT_NM.Replace("'", "''"),
                                           PT_HP.Replace("'", "''"),
                                           "")
                    End If

                    msAccess.ExecuteSQL(strSQL, oleDbCon, Nothing, Nothing)
                End With
            Next
        End Using

        bUpdate = True

        MsgBox("순찰자 등록을 완료했습니다.", MsgBoxStyle.Information, "순찰자 저장")

        Me.Close()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Tags are only read when the device reports at least one stored record.
        If pDeviceComm.순찰기록수() > 0 Then
            Button1.Text = " 순찰자 ID 받기중"
            Button1.Enabled = False

            Dim arrList As ArrayList = pDeviceComm.태그수신(True) '순찰자 태그

            If arrList.Count > 0 Then
                Dim arrIDs As Hashtable = New Hashtable, index As Integer
                For Each msg As String In arrList
                    ' Each received entry is split on the pipe, with the time in the first part
                    ' and the ID in the second.
                    Dim msgs() As String = msg.Split("|"c)

                    Dim 시간 As String = msgs(0)
                    Dim ID As String = msgs(1)

                    ' An unseen key returns Nothing, and CInt(Nothing) is 0, so only the first
                    ' occurrence of each ID adds a row. For example, tags A, B, A give two rows,
                    ' and A keeps its first time.
                    If CInt(arrIDs(ID)) = 0 Then
                        arrIDs(ID) = 1
                        index = DataGridView1.Rows.Add
                        DataGridView1.Rows(index).Cells("순찰자ID").Value = ID
                        DataGridView1.Rows(index).Cells("수신일자").Value = 시간
                        ' The time and ID are locked, leaving only the name and phone for the user
                        ' to type before saving.
                        DataGridView1.Rows(index).Cells("수신일자").ReadOnly = True
                        DataGridView1.Rows(index).Cells("순찰자ID").ReadOnly = True
                    End If
                Next
            End If

            Button1.Enabled = True
            Button1.Text = "순찰자 ID 받기"
        Else
            ' With no stored records, the button is never disabled, and the user is told how to
            ' retag and reconnect the device.
            MessageBox.Show("태깅된 순찰태그가 없습니다." & vbCrLf & "순찰단말기를 분리 후 순찰자태그를 순서대로 태깅한 후 다시 연결하여 확인하시기 바랍니다.", "알림", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
