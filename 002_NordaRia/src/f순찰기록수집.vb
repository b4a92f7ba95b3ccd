' Downloads patrol tag records from a connected patrol reader, shows them in a grid and stores
' them in an Access database. The Start button checks the reader connection and record count,
' shows a busy overlay, then calls RecvTagRecord. RecvTagRecord reads each record as a
' "time|cardID" string and resolves the card as a member (a patrol start) or a patrol point. It
' drops repeats of the same card within ten seconds, inserts the rest, and clears the reader only
' when every insert succeeded. The form hooks the main window's close event on load and unhooks it
' on close.
Imports CLibrary
Imports System.Data.OleDb
Public Class f순찰기록수집

    Dim szRecoveryStart As String = ""
    Dim szRecoveryEnd As String = ""
    Dim szSerialPort As String = ""
    Dim tLastReceive As DateTime = Now
    Dim btRecvBuffer(0 To 4096) As Byte
    Dim nRecvLength As Integer = 0
    Dim nRetryCount As Integer = 0
    Dim COMM_MODE As Integer = 0

    ''' <summary>
    ''' Counts records accepted (not dropped as duplicates) in the current download; it feeds the 순번
    ''' column and the "n/total" progress text, and is reset by Delete and Start.
    ''' </summary>
    Dim nRecvCount As Integer = 0
    Dim nLogCount As Integer = 0

    ''' <summary>
    ''' Card ID and raw time text of the previous record, used by the ten-second duplicate check;
    ''' Start clears both so a new download never compares against an old one.
    ''' </summary>
    Dim szLastTag As String = ""
    Dim szLastTagTime As String = ""

    Dim _Title As String = ""

    Public Event TabClose(ByVal szButton As String)
    Public Property Title() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
        End Set
    End Property

    Sub OnEvtFormClose()
        Me.Close()
    End Sub


    Private Sub f순찰기록수집_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Turns off the status text and LED that the download switches on, so closing the form
        ' does not leave them showing.
        f메인화면.StatusText("")
        f메인화면.ShowLED(False)
        POLLINGMODE = 0

        ' Must pair with the AddHandler in Load; without it the main window keeps calling
        ' OnEvtFormClose on a closed form.
        RemoveHandler f메인화면.evtFormClose, AddressOf OnEvtFormClose
    End Sub

    Private Sub f순찰기록수집_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler f메인화면.evtFormClose, AddressOf OnEvtFormClose
        InitPatrolSchedule()


        Label3.Visible = False

        InitTitle()

        btnStart.Enabled = True
    End Sub

    Private Sub InitTitle()
        ' These names are also the column keys: the style settings below and every cell write in
        ' RecvTagRecord look columns up by these exact strings.
        Dim szColumn() As String = {"순번", "순찰일시", "순찰지점", "순찰자(지점)ID", "순찰자", "인증결과", "회차", "비고"}
        For nLoop As Integer = 0 To szColumn.Length - 1
            ' Only the header text is padded, with the first column getting less, so AllCells
            ' sizing makes the headers wide enough.
            If nLoop > 0 Then
                Me.DataGridView1.Columns.Add(szColumn(nLoop), "     " & szColumn(nLoop) & "     ")
            Else
                Me.DataGridView1.Columns.Add(szColumn(nLoop), " " & szColumn(nLoop) & " ")
            End If
            Me.DataGridView1.Columns(nLoop).SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        Me.DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.NotSet
        Me.DataGridView1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.NotSet

        Me.DataGridView1.Columns("비고").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Me.DataGridView1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        ' Every column sizes to its content except 비고, which takes the remaining grid width.
        Me.DataGridView1.Columns("비고").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' Hidden; RecvTagRecord fills it with szDeptName, which the shown code leaves empty.
        Me.DataGridView1.Columns("인증결과").Visible = False

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
        RaiseEvent TabClose(Me.Title)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Me.DataGridView1.Rows.Clear()

        Me.TextBox1.Text = ""
        nRecvCount = 0
    End Sub

    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        ' PerformClick runs btnDelete_Click, clearing the grid, the progress text and nRecvCount.
        Me.btnDelete.PerformClick()

        szLastTag = ""
        szLastTagTime = ""
        nRecvCount = 0

        If pDeviceComm.IsDeviceConnect = False Then
            MsgBox("순찰리더기가 연결되어 있지 않습니다.", vbExclamation + vbOKOnly, "알림")
            Exit Sub
        End If

        ' A count of zero or less skips the download and only shows the "no records" message.
        If pDeviceComm.순찰기록수() > 0 Then
            Label3.BackColor = Color.LightSkyBlue
            Label3.Text = "순찰기록 수집 중 입니다."
            Label3.Visible = True
            ' Centres the overlay on the grid; e.g. a 600-wide grid and a 200-wide label give Left
            ' = 200.
            Label3.Left = (Me.DataGridView1.Width - Label3.Width) / 2
            Label3.Top = (Me.DataGridView1.Height - Label3.Height) / 2
            Label3.BringToFront()
            ' Lets the overlay paint before the download, which runs on the UI thread and blocks
            ' it between DoEvents calls.
            System.Windows.Forms.Application.DoEvents()

            f메인화면.StatusText("순찰기록 다운로드 중")
            f메인화면.ShowLED(True)

            ' The download loop calls DoEvents, so clicks are still processed; disabling Start
            ' keeps a second download from starting inside the first.
            Me.btnStart.Enabled = False
            System.Windows.Forms.Application.DoEvents()

            RecvTagRecord()

            Me.btnStart.Enabled = True
            f메인화면.StatusText("")
            f메인화면.ShowLED(False)
            Label3.Visible = False
            MsgBox("순찰기록 다운로드가 완료되었습니다.", vbInformation + vbOKOnly, "알림")
        Else
            MessageBox.Show("수신할 순찰기록이 없습니다.", "알림", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Doubles single quotes so values can sit inside '...' SQL literals, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal szValue As String) As String
        Return Replace(szValue, "'", "''")
    End Function

    Private Sub RecvTagRecord()
        f메인화면.StatusText("순찰기록 다운로드 중")
        f메인화면.ShowLED(True)

        ' Each entry is expected as "time|cardID".
        Dim arrList As ArrayList = pDeviceComm.태그수신(False)

        ControlText(Me.TextBox1, String.Format("{0}/{1}", 0, arrList.Count))

        If arrList.Count > 0 Then
            Dim szSQL As String = ""
            Dim szESQL As String = ""
            Dim szError As String = ""

            Dim MSAcc As New MSACCESS(DB_FILE, DB_PWD)
            ' Set when a record is not stored; the reader then keeps its records.
            Dim bSaveFailed As Boolean = False
            Using clsConn As OleDbConnection = MSAcc.GetConnection
                clsConn.Open()

                Dim hash As Hashtable = New Hashtable
                For Each dObj As String In arrList
                    Dim linerecv() As String = dObj.Split("|")
                    Dim szRcvTime As String = linerecv(0)
                    Dim szCardID As String = linerecv(1)
                    ' Defaults for a card found in neither table: unregistered point name and type
                    ' P.
                    Dim szDevName As String = "미등록 순찰지점"
                    Dim szCardType As String = "P"
                    Dim szDeptName As String = ""

                    ' A member card marks a patrol start (type S) and sets USER_NAME, which then
                    ' labels every following point record until another member card is read, even
                    ' across downloads.
                    szSQL = String.Format("SELECT EMP_NM FROM TBMEMBER WHERE CRD_NB = '{0}'", SqlText(szCardID))
                    Dim szString As String = MSAcc.GetDataValue(szSQL, 0, clsConn, szESQL, szError) & ""
                    If szString <> "" Then
                        USER_NAME = szString
                        szDevName = "순찰시작"
                        szCardType = "S"
                    Else
                        szSQL = String.Format("SELECT PT_PNAME FROM TBPATROLPOINT WHERE PT_ID = '{0}'", SqlText(szCardID))
                        szString = MSAcc.GetDataValue(szSQL, 0, clsConn, szESQL, szError) & ""

                        If szString <> "" Then
                            szDevName = szString
                            szCardType = "P"
                        End If
                    End If

                    ' A schedule of 0 is shown blank in the grid but still stored as 0 in
                    ' PATROLSEQ.
                    Dim nSchedule As Integer = GetSchedule(szRcvTime)
                    Dim szSchedule As String = nSchedule.ToString

                    If szSchedule = "0" Then szSchedule = ""

                    Dim bDupRecv As Boolean = False
                    ' A record is dropped when the same card was read 10 seconds or less after the
                    ' previous record; e.g. card A at 10:00:00 then at 10:00:08 drops the second.
                    If (szLastTag <> "") And (szLastTag = szCardID) Then
                        If (szLastTagTime <> "") Then
                            Try
                                Dim dtLast As DateTime = CDate(szLastTagTime)
                                ' If either time fails to parse, the exception is swallowed and
                                ' the record is kept.
                                Dim dGapSeconds As Double = (CDate(szRcvTime) - dtLast).TotalSeconds
                                If (dGapSeconds <= 10) Then
                                    bDupRecv = True
                                End If
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                    ' Updated for dropped records too, so the window slides: A at 10:00:00,
                    ' 10:00:08 and 10:00:16 drops both later reads.
                    szLastTag = szCardID
                    szLastTagTime = szRcvTime

                    ' An exception here counts as a record not stored, and the loop goes on to the next
                    ' record.
                    Try
                        If bDupRecv = False Then
                            nRecvCount += 1
                            ControlText(Me.TextBox1, String.Format("{0}/{1}", nRecvCount, arrList.Count))

                            ' Inserting at index 0 keeps the newest record on top, which is why
                            ' the cells are written to row 0.
                            Me.DataGridView1.Rows.Insert(0, 1)
                            Dim nRow As Integer = 0
                            Me.DataGridView1.Rows(nRow).Cells("순번").Value = nRecvCount.ToString
                            Me.DataGridView1.Rows(nRow).Cells("순찰일시").Value = "   " & szRcvTime & "   "
                            Me.DataGridView1.Rows(nRow).Cells("순찰지점").Value = "   " & szDevName & "   "
                            Me.DataGridView1.Rows(nRow).Cells("순찰자(지점)ID").Value = "   " & szCardID & "   "
                            Me.DataGridView1.Rows(nRow).Cells("순찰자").Value = "   " & USER_NAME & "   "
                            Me.DataGridView1.Rows(nRow).Cells("인증결과").Value = szDeptName
                            Me.DataGridView1.Rows(nRow).Cells("회차").Value = szSchedule
                            Me.DataGridView1.Rows(nRow).Cells("비고").Value = ""

                            ' The parsed time is split into yyyyMMdd and HHmmss text columns;
                            ' PATROLSEQ is the only value written unquoted, as a number.
                            szSQL = String.Format("INSERT INTO TBRCVDATA " + _
                                        "(RCV_DT, RCV_TM, RCV_TY, CRD_NB, DEPT_NM, EMP_NM, CRD_RDR, RDR_NM, PATROLSEQ) " + _
                                        "VALUES ('{0}', '{1}', '{2}', '{3}', '{4}', '{5}', '{6}', '{7}', {8})", _
                            Format(CDate(szRcvTime), "yyyyMMdd"), Format(CDate(szRcvTime), "HHmmss"), _
                            SqlText(szCardType), SqlText(szCardID), SqlText(szDeptName), SqlText(USER_NAME), READER_NO, SqlText(szDevName), nSchedule)

                            If MSAcc.ExecuteSQL(szSQL, clsConn, szESQL, szError) = False Then
                                '적용오류
                                bSaveFailed = True
                            End If

                            ' Counts records sent to the database, whether or not the insert
                            ' succeeded.
                            nRecvEventCount += 1
                        End If
                    Catch ex As Exception
                        bSaveFailed = True
                    End Try
                    ' Keeps the window responsive and repaints the progress text after each
                    ' record.
                    System.Windows.Forms.Application.DoEvents()
                Next

                clsConn.Close()
            End Using


            System.Windows.Forms.Application.DoEvents()

            ' Reached only after the whole loop has run and the connection has closed, and only
            ' when every record was stored.
            If Not bSaveFailed Then pDeviceComm.순찰기록삭제()

            System.Windows.Forms.Application.DoEvents()
        End If


    End Sub

    Private nRecvEventCount As Integer = 0
    Private nUpdateCount As Integer = 0
    Private POLL_ID As Integer = 0
    ''' <summary>
    ''' Shown as the patroller for point records until a member card supplies a name.
    ''' </summary>
    Private USER_NAME As String = "순찰자"
    Public Delegate Sub ControlTextCallback(ByVal pObject As Object, ByVal szText As String)
    ''' <summary>
    ''' Called off the UI thread, it re-invokes itself through Invoke so the control is touched only
    ''' on the thread that owns it. Only TextBox and Label are handled; any other object is ignored.
    ''' </summary>
    Private Sub ControlText(ByVal pObject As Object, ByVal szText As String)
        If (Me.InvokeRequired) Then
            Dim d As New ControlTextCallback(AddressOf ControlText)
            Me.Invoke(d, New Object() {pObject, szText})
        Else
            If TypeOf pObject Is TextBox Then
                Dim ctl As TextBox = CType(pObject, TextBox)
                ctl.Text = szText
                System.Windows.Forms.Application.DoEvents()
            ElseIf TypeOf pObject Is Label Then
                Dim ctl As Label = CType(pObject, Label)
                ctl.Text = szText
                System.Windows.Forms.Application.DoEvents()
            End If
        End If
    End Sub
End Class
