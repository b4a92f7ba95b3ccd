''' <summary>
''' Collects patrol-point tag IDs from the patrol device into a grid, lets the user fill in a
''' sequence number and a name for each, and writes every row to the TBPATROLPOINT table.
''' InitControl builds the four columns when the form loads. The receive button fills rows from
''' pDeviceComm and drops repeated tag IDs. The save button checks permission, asks for confirmation
''' and validates every row, then inserts or updates each point by its ID over one shared
''' connection. The public bUpdate flag shows whether a save finished before the form closed.
''' </summary>
Public Class f순찰지점일괄등록
    Public bUpdate As Boolean = False
    Private Sub f순찰지점일괄등록_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call InitControl()
    End Sub
    Private Sub InitControl()
        '그리드 초기화
        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        Dim cGrid() As String = {"수신일자", "순찰지점ID", "순찰순번", "순찰지점명"}
        For i As Integer = 0 To cGrid.Length - 1
            DataGridView1.Columns.Add(cGrid(i), cGrid(i))
            ' Column sorting is disabled, so rows stay in the order the tags were received.
            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

        DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' Every other column is sized to its contents, and the name column takes up the remaining
        ' width.
        DataGridView1.Columns("순찰지점명").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

    End Sub

    '### 저장 버튼
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        '권한 여부
        If Not pUserGrant.Grant_Save Then
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
            Exit Sub
        End If

        If DataGridView1.RowCount <= 0 Then
            MsgBox("저장할 순찰지점이 없습니다.", MsgBoxStyle.Exclamation, "순찰지점 저장")
            Exit Sub
        End If

        If MsgBox("순찰지점을 저장하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "저장") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        '입력 체크
        For Each cRow As DataGridViewRow In DataGridView1.Rows
            ' An empty cell becomes "" and Val gives 0, so it is rejected along with text and
            ' negative numbers. For example, "3" passes, while "abc" and "-1" both fail.
            If CInt(Val(cRow.Cells("순찰순번").Value & "")) <= 0 Then
                MsgBox("순찰순번 항목을 입력하세요.", MsgBoxStyle.Exclamation, "알림")
                ' Focus moves to the cell that failed. Validation stops at the first bad row, and
                ' nothing is written unless every row passes.
                DataGridView1.CurrentCell = cRow.Cells("순찰순번")
                Exit Sub
            End If
            If cRow.Cells("순찰지점명").Value & "" = "" Then
                MsgBox("순찰지정을 입력하세요.", MsgBoxStyle.Exclamation, "알림")
                DataGridView1.CurrentCell = cRow.Cells("순찰지점명")
                Exit Sub
            End If
        Next

        Dim cDB As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")

        ' One connection is opened for every row, and Using closes it when the loop ends or
        ' throws.
        Using conn As OleDb.OleDbConnection = cDB.GetConnection
            conn.Open()

            For Each cRow As DataGridViewRow In DataGridView1.Rows

                Dim cID As String = cRow.Cells("순찰지점ID").Value & ""
                Dim cNo As String = cRow.Cells("순찰순번").Value & ""
                Dim cName As String = cRow.Cells("순찰지점명").Value & ""
                ' Single quotes are doubled so the value stays inside the quoted SQL literal. For
                ' example, O'Hara becomes O''Hara.
                cID = cID.Replace("'", "''")
                cName = cName.Replace("'", "''")

                Dim cSql As String = String.Format("SELECT COUNT(*) FROM TBPATROLPOINT WHERE PT_ID = '{0}'", cID)
                ' The row count for this ID decides whether the point is inserted or updated.
                Dim cCNT As Integer = Val(cDB.GetDataValue(cSql, 0, conn) & "")

                ' A new point is inserted with an empty remark, and the sequence number is written
                ' unquoted as a number.
                If cCNT = 0 Then
                    cSql = String.Format("INSERT INTO TBPATROLPOINT (PT_ID, PT_NO , PT_PNAME, PT_PREMARK) VALUES ('{0}', {1}, '{2}', '{3}')",
                                       cID, Val(cNo), cName, "")
                Else
                    ' An existing point gets only its number and name changed, so its remark is
                    ' left as it was.
                    cSql = String.Format("UPDATE TBPATROLPOINT SET PT_NO = {1}, PT_PNAME = '{2}' WHERE PT_ID = '{0}'",
                                       cID, Val(cNo), cName)
                End If
                cDB.ExecuteSQL(cSql, conn)

            Next
        End Using

        ' This flag is set only on this path, so it stays False if the form is closed in any other
        ' way.
        bUpdate = True
        MsgBox("순찰지점 등록을 완료했습니다.", MsgBoxStyle.Information, "순찰지점 저장")

        Me.Close()
    End Sub

    '### 닫기 버튼
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' When the count from 순찰기록수 is zero, only the guidance message is shown and the grid is
        ' left unchanged.
        If pDeviceComm.순찰기록수() > 0 Then
            Button1.Text = " 순찰지점 ID 받기중"
            ' The button is disabled and relabelled while 태그수신 runs, and both are restored after
            ' the rows are added.
            Button1.Enabled = False
            Dim cArr As ArrayList = pDeviceComm.태그수신(True)
            If cArr.Count > 0 Then
                Dim cHash As New Hashtable
                For Each szEntry As String In cArr
                    ' Each entry holds the received date in its first field and the tag ID in its
                    ' second, separated by '|'.
                    Dim cList() As String = szEntry.Split("|")
                    Dim szRecvDate As String = cList(0)
                    Dim szTagID As String = cList(1)
                    ' A missing key reads as Nothing, which compares equal to 0, so only the first
                    ' entry for each tag ID adds a row. For example, entries for A, B and A give
                    ' two rows. Repeats are filtered only within this one reception.
                    If cHash(szTagID) = 0 Then
                        cHash(szTagID) = 1
                        Dim nAddRowIndex As Integer = DataGridView1.Rows.Add()
                        DataGridView1.Rows(nAddRowIndex).Cells("순찰지점ID").Value = szTagID
                        DataGridView1.Rows(nAddRowIndex).Cells("수신일자").Value = szRecvDate
                        ' The date and ID cells are locked, so the user edits only the number and
                        ' the name, which are the fields save validates.
                        DataGridView1.Rows(nAddRowIndex).Cells("수신일자").ReadOnly = True
                        DataGridView1.Rows(nAddRowIndex).Cells("순찰지점ID").ReadOnly = True
                    End If
                Next
            End If
            Button1.Enabled = True
            Button1.Text = "순찰지점 ID 받기"
        Else
            MessageBox.Show("태깅된 순찰지점태그가 없습니다." & vbNewLine & "순찰단말기를 분리 후 순찰지점태그를 순서대로 태깅한 후 다시 연결하여 확인하시기 바랍니다.", "알림", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub
End Class
