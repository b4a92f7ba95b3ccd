' Hosts the patrol reader console's main window, with its login, its embedded tabs and its device
' buttons. On load it may update and restart. Otherwise it prepares and migrates the local Access
' database, asks for a login, and limits menus by the remembered role. Reader connect and
' disconnect events update a status panel, and an unknown reader gets a row in TBPATROLMC. Menu
' choices open screens either as tabs, keyed by title, or as modal dialogs. On close it can run a
' server backup and send a status message to a remote service. Much of the state it uses lives in
' shared globals: the database path and password, the restart flag and the current reader number.
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Data.OleDb


''' <summary>
''' Reads and writes shared globals such as pDeviceComm, DB_FILE, DB_PASSWORD, APPLICATIONRESET,
''' READER_NO and POLLINGMODE, so other screens see the reader and database state this form sets.
''' </summary>
Public Class f메인화면
    Private Const SW_SHOWNORMAL As Long = 1
    ''' <summary>
    ''' Written only by ShowLED and read on each Timer_LED tick, so the blinking stops right after
    ''' ShowLED(False) even if a tick is already queued.
    ''' </summary>
    Dim bShowLED As Boolean = False
    ''' <summary>
    ''' Blink phase, toggled between 0 and 1 on each tick to swap the two LED images.
    ''' </summary>
    Dim nLED As Integer = 0

    Private Declare Auto Function GetPrivateProfileString Lib "kernel32" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long

    ''' <summary>
    ''' Asks for confirmation only on a normal user close. When APPLICATIONRESET is set, by a failed
    ''' login or an update restart, the form closes without a prompt. In both cases the reader link
    ''' is stopped before the form goes away.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' APPLICATIONRESET is True after Application.Restart in Load or after a cancelled login,
        ' and a prompt would block those paths.
        If APPLICATIONRESET = False Then
            If MsgBox("galvania 패트롤 프로그램을 종료하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "프로그램종료") <> MsgBoxResult.Yes Then
                ' Cancelling keeps the form open and skips both the link stop and the backup.
                e.Cancel = True
            Else
                Call btnConnectStop_Click(Nothing, EventArgs.Empty)
                ' The server backup is skipped on one fixed development machine, compared without
                ' regard to case, so closing there never contacts the service.
                If Dns.GetHostName.ToUpper() <> "dev-pc.example".ToUpper Then
                    Call NorlerelServerBackup()
                End If
            End If
        Else
            Call btnConnectStop_Click(Nothing, EventArgs.Empty)
        End If

    End Sub

    Public Event evtFormClose()
    ''' <summary>
    ''' Overwrites NorlerelPatrolVersion.txt beside the executable with the given text; failures are
    ''' ignored.
    ''' </summary>
    Public Sub WriteVersionFile(ByVal szMessage As String)
        Try
            Dim PathString As String
            Dim objWriter As System.IO.StreamWriter

            PathString = String.Format("{0}/NorlerelPatrolVersion.txt", My.Application.Info.DirectoryPath)
            objWriter = New System.IO.StreamWriter(PathString, False)
            objWriter.WriteLine(szMessage)
            objWriter.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Makes sure a working database file exists before migration starts. If DB_FILE is missing, it
    ''' copies the blank template. If the template is missing too, nothing is created, and
    ''' DatabaseUpdate then runs against an absent file.
    ''' </summary>
    Private Sub OldDatabaseCheck()
        ' Runs first so that DB_FILE and DB_FILE_BLANK hold their configured paths before
        ' File.Exists checks them.
        InitConfigFile()
        If File.Exists(DB_FILE) = False Then
            If File.Exists(DB_FILE_BLANK) = True Then
                ' File.Copy does not overwrite here, because this line runs only when the target
                ' does not exist.
                File.Copy(DB_FILE_BLANK, DB_FILE)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters. The update check runs before any database work. The database is copied,
    ''' re-keyed and migrated before login. The deferred start-up work waits for Timer_Start, so it
    ''' runs after the form is shown.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        USB드라이버설치하기ToolStripMenuItem.Visible = False

        ' The handlers are attached before anything can connect, so the first connect or
        ' disconnect from the device layer already updates the status panel.
        AddHandler pDeviceComm.evDeviceConnect, AddressOf OnRecvDeviceConnect
        AddHandler pDeviceComm.evDeviceDisConnect, AddressOf OnRecvDeviceDisconnect
        순찰기초기화ToolStripMenuItem.Visible = False

        ' Records the running version next to the executable for other tools to read. Any failure
        ' is swallowed inside WriteVersionFile.
        Call WriteVersionFile(My.Application.Info.Version.ToString)

        Dim pVersionUpdate As VersionUpdate = New VersionUpdate
        pVersionUpdate.UPDATEPROGRAM = "NorlerelPatrol_M2_1_0"
        pVersionUpdate.APPLICATIONVERSION = My.Application.Info.Version.ToString
        ' Modal, so the rest of Load waits until the update dialog closes and sets
        ' APPLICATIONUPDATE.
        pVersionUpdate.ShowDialog()

        If pVersionUpdate.APPLICATIONUPDATE = True Then
            ''SYSTEM_UPDATE

            Dim szSQL As String = ""

            ' SYSTEM_UPDATE='1' survives the restart, so CheckUpdate shows the update notice on
            ' the next start and then resets the flag to '0'.
            Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
            Dim nRecord As Integer = 0
            szSQL = "UPDATE TBCONFIG SET CONFIGVALUE = '1' WHERE CONFIGID = 'SYSTEM_UPDATE'"
            nRecord = pDb.ExecuteSQL(szSQL)

            ' Set before Restart so that FormClosing skips the quit prompt and ServiceCheck
            ' reports VersionUpdate=1.
            APPLICATIONRESET = True
            Application.Restart()

            ' Leaves Load at once, so no login, migration or layout runs in the instance that is
            ' shutting down.
            Exit Sub
        End If

        ' Copying the blank database must come before DatabaseUpdate, which opens DB_FILE with
        ' DB_PASSWORD and runs schema changes on it.
        Call OldDatabaseCheck()
        Call DatabaseUpdate()

        Label5.Width = Panel2.Width
        Label5.Left = Panel2.Left

        ' 300 ms per LED phase. ShowLED(False) starts with the LEDs hidden and gives Label5 the
        ' full panel width.
        Timer_LED.Interval = 300
        Call ShowLED(False)

        Text = String.Format("{0} - Ver. {1}", Text, My.Application.Info.Version.ToString)

        Call ControlReAlign()
        ' If the login is cancelled, LoginCheck closes the form, but the remaining steps of Load
        ' still run before the close completes.
        Call LoginCheck()
        Call InitReadername()
        ' Code 0 is not 1, so ConnectStatus draws the disconnected state: gray and red lights,
        ' empty reader boxes and a disabled Panel1.
        Call ConnectStatus(0, "")

        ' Status prompt that tells the user to plug in the reader and press the connect button.
        Label5.Text = "순찰기를 연결한 후에 " & vbCrLf & "[연결]을 클릭하여 주십시오."

        '개인설정에 있는것을 얻어온다
        If My.Settings.LASTLOGIN <> "최고관리자" Then
            사업장정보등록ToolStripMenuItem.Enabled = False
            운영자설정ToolStripMenuItem.Enabled = False
            순찰리더기등록ToolStripMenuItem.Enabled = False
            순찰자등록ToolStripMenuItem.Enabled = False
            순찰지점등록ToolStripMenuItem.Enabled = False
            순찰이상상황등록ToolStripMenuItem.Enabled = False
            시스템설정ToolStripMenuItem1.Enabled = False
            PC포맷전자료복사ToolStripMenuItem.Enabled = False
            데이터백업ToolStripMenuItem.Enabled = False
            데이터복구ToolStripMenuItem.Enabled = False
            순찰기록삭제ToolStripMenuItem.Enabled = False
            PC포맷전자료복사ToolStripMenuItem1.Enabled = False
        End If

        '권한 설정
        '최고관리자선택시 모든 기능가능
        '중간관리자 선택시 수집 및 기록검색, 단말시간전송등만가능
        '일반관리자
        If My.Settings.LASTLOGIN = "최고관리자" Then
            ' Only the top-level admin role may set the reader's clock with Button1. Just above,
            ' every other role also had the admin-only menu items disabled.
            Button1.Enabled = True
        ElseIf My.Settings.LASTLOGIN = "중간관리자" Then
            Button1.Enabled = False
        Else
            Button1.Enabled = False
        End If

        ' With a 1 ms one-shot tick, the update notice and the GUID and backup checks run from the
        ' message loop after Load returns and the window appears.
        Timer_Start.Interval = 1
        Timer_Start.Start()

    End Sub


    ''' <summary>
    ''' Shows the login dialog. Anything other than OK is treated as quitting: the restart flag
    ''' suppresses the close prompt, and the form is closed.
    ''' </summary>
    Private Sub LoginCheck()
        Dim login As New LoginForm1
        If login.ShowDialog() <> DialogResult.OK Then
            APPLICATIONRESET = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Brings the database password to DB_PASSWORD from one of two earlier states. If the file
    ''' opens with no password, a password is added. If it opens with a fixed older password, that
    ''' password is replaced. If neither open succeeds, the file is left alone, which is the case
    ''' when it already uses DB_PASSWORD. Errors from the ALTER are swallowed.
    ''' </summary>
    Private Sub DatabasePasswordUpdate()
        Dim pDb As New CLibrary.MSACCESS(DB_FILE, "")
        Dim szSQL As String = "SELECT 1"
        ' A successful "SELECT 1" with an empty password is the test for an unprotected file. Any
        ' failure gives a non-"1" value and moves on to the next branch.
        If pDb.GetDataValue(szSQL) & "" = "1" Then

            Try
                Dim Conn As OleDbConnection
                Dim Comm As OleDbCommand
                Dim dbsource As String
                ' Jet changes a database password only on an exclusive open, which is what the
                ' deny-read and deny-write share mode gives.
                dbsource = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Mode=Share Deny Read|Share Deny Write;", DB_FILE)

                ' The new password comes first and the old one second. The old one is null because
                ' the file currently has none.
                szSQL = String.Format("ALTER DATABASE PASSWORD [{0}] null", DB_PASSWORD)
                Conn = New OleDbConnection(dbsource)
                Comm = New OleDbCommand(szSQL, Conn)
                Conn.Open()
                ' Closed even when the change fails, so later opens are not refused.
                Try
                    Comm.ExecuteNonQuery()
                Finally
                    Conn.Close()
                End Try

            Catch ex As Exception

            End Try
        Else
            ' The second state: a file still protected with a fixed older password, which is tried
            ' before giving up.
            Dim db_old_pass As String = "<old-db-password>"
            pDb = New CLibrary.MSACCESS(DB_FILE, db_old_pass)
            szSQL = "SELECT 1"
            If pDb.GetDataValue(szSQL) & "" = "1" Then
                '비밀번호를 변경한다
                Try
                    Dim dbsource As String
                    ' Share Exclusive plus the old password, because Jet needs the current
                    ' password and exclusive access to re-key the file.
                    dbsource = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Jet OLEDB:Database Password={1};Mode=Share Exclusive;", DB_FILE, db_old_pass)

                    Dim Conn As OleDbConnection
                    Dim Comm As OleDbCommand

                    ' The order is new password, then old password. After this line, every other
                    ' open in the program must use DB_PASSWORD.
                    szSQL = String.Format("ALTER DATABASE PASSWORD [{0}] [{1}]", DB_PASSWORD, db_old_pass)
                    Conn = New OleDbConnection(dbsource)
                    Comm = New OleDbCommand(szSQL, Conn)
                    Conn.Open()
                    Try
                        Comm.ExecuteNonQuery()
                    Finally
                        Conn.Close()
                    End Try

                Catch ex As Exception

                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Migrates the schema step by step, keyed on the DB_VER row in TBCONFIG. Each block re-reads
    ''' DB_VER and runs if the stored value is less than or equal to its threshold. Each block then
    ''' writes the next version, so a fresh database passes through every block in one call, while
    ''' an up-to-date one skips them all. The comparisons are string comparisons, so they depend on
    ''' every version keeping the same fixed-width digits.period.digits form.
    ''' </summary>
    Private Sub DatabaseUpdate()

        ' Re-keying must happen first, because every open below uses DB_PASSWORD.
        Call Me.DatabasePasswordUpdate()

        Dim szSQL As String, szMSG As String = ""
        Dim szVersion As String, szADD As String
        '먼저 데이터 베이스가 있는지 체크한다. 없으면 생성해준다
        Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
        ' One connection is shared by all steps, which avoids reopening the Access file for each
        ' statement. Using disposes it even if a step throws.
        Using Conn As OleDbConnection = pDb.GetConnection
            Conn.Open()
            szSQL = "SELECT COUNT(*) FROM TBCONFIG"
            ' Val turns an empty or non-numeric result into 0, so an empty value counts the same
            ' as an empty table and leads to the CREATE.
            Dim nCount As Integer = Val(pDb.GetDataValue(szSQL, 0, Conn) & "")

            If nCount = 0 Then
                szSQL = "CREATE TABLE tbConfig (ConfigID TEXT(50), ConfigValue TEXT(50), CONSTRAINT TBCONFIG_PK PRIMARY KEY (ConfigID))"
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            ' A database with no DB_VER row is given the base version, so that the first upgrade
            ' block below applies to it.
            If szVersion = "" Then
                szVersion = "20150201.001"
                szSQL = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('DB_VER', '{0}')", szVersion)
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            ' Example: a stored version equal to this threshold satisfies "<=", so these rows are
            ' inserted and DB_VER moves to the next value, which the following block's check then
            ' sees.
            If szVersion <= "20150201.001" Then
                '20150201.001 DB 버전업시
                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORT_TIME_START', '{0}')", "00:00:00")
                pDb.ExecuteSQL(szADD, Conn)

                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORT_TIME_END', '{0}')", "23:59:59")
                pDb.ExecuteSQL(szADD, Conn)

                ' The version is written whether or not the INSERTs above succeeded, because the
                ' result of ExecuteSQL is not checked in these blocks.
                szVersion = "20150201.002"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20150201.002" Then
                '20150201.002 DB 버전업시
                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('CONFIRM_COUNT', '{0}')", "0")
                pDb.ExecuteSQL(szADD, Conn)

                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('CONFIRM_TITLE_1', '{0}')", "")
                pDb.ExecuteSQL(szADD, Conn)

                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('CONFIRM_TITLE_2', '{0}')", "")
                pDb.ExecuteSQL(szADD, Conn)

                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('CONFIRM_TITLE_3', '{0}')", "")
                pDb.ExecuteSQL(szADD, Conn)

                szADD = String.Format("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('CONFIRM_TITLE_4', '{0}')", "")
                pDb.ExecuteSQL(szADD, Conn)
                szVersion = "20150201.003"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)

            End If
            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20150201.003" Then
                '20150201.003 DB 버전업시
                szADD = "ALTER TABLE TBRCVDATA ADD COLUMN PatrolSeq INTEGER"
                pDb.ExecuteSQL(szADD, Conn)

                szVersion = "20150211.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)

            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20150211.001" Then
                '20150211.001 DB 버전업시
                szADD = "ALTER TABLE TBPATROLPOINT ADD COLUMN PT_NO NUMBER"
                pDb.ExecuteSQL(szADD, Conn)

                szVersion = "20150214.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)

            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20150214.001" Then
                '20150214.001 DB 버전업시
                szADD = "CREATE TABLE tbPatrolSchedule (ScheduleNo INTEGER CONSTRAINT ScheduleNo PRIMARY KEY, ScheduleUsed INTEGER, StartTime CHAR(10), EndTime CHAR(10))"
                pDb.ExecuteSQL(szADD, Conn)

                Dim index As Integer
                ' Seeds twelve disabled schedule slots. For example, index 0 writes ScheduleNo 1,
                ' ScheduleUsed 0, times '00:00:00' to '00:59:59', and index 11 writes ScheduleNo
                ' 12 with the same times.
                For index = 0 To 11
                    szADD = String.Format("insert into tbPatrolSchedule (ScheduleNo, ScheduleUsed, StartTime, EndTime) values ({0}, {1}, '{2}:00:00', '{3}:59:59')", index + 1, 0, "00", "00")
                    pDb.ExecuteSQL(szADD, Conn)

                Next

                szVersion = "20150302.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)

            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20150302.001" Then
                '20150302.001 DB 버전업시
                szADD = "CREATE TABLE tbPrint (RecordNo INTEGER CONSTRAINT ScheduleNo PRIMARY KEY, Item1 CHAR(50), Item2 CHAR(50), Item3 CHAR(50), Item4 CHAR(50), Item5 CHAR(50), Item6 CHAR(50), Item7 CHAR(50), Item8 CHAR(50), Item9 CHAR(50), Item10 CHAR(50), Item11 CHAR(50), Item12 CHAR(50), Item13 CHAR(50), Item14 CHAR(50), Item15 CHAR(50), Item16 CHAR(50), Item17 CHAR(50), Item18 CHAR(50), Item19 CHAR(50), Item20 CHAR(50), Item21 CHAR(50), Item22 CHAR(50), Item23 CHAR(50), Item24 CHAR(50), Item25 CHAR(50), Item26 CHAR(50), Item27 CHAR(50), Item28 CHAR(50), Item29 CHAR(50), Item30 CHAR(50), Item31 CHAR(50), Item32 CHAR(50), Item33 CHAR(50), Item34 CHAR(50), Item35 CHAR(50), Item36 CHAR(50), Item37 CHAR(50), Item38 CHAR(50), Item39 CHAR(50), Item40 CHAR(50))"
                pDb.ExecuteSQL(szADD, Conn)

                szVersion = "20150303.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20150303.001" Then
                '20150303.001 DB 버전업시
                szADD = "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORT_FORM', '1')"
                pDb.ExecuteSQL(szADD, Conn)

                szVersion = "20180118.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20180118.001" Then
                '20180118.001 DB 버전업시

                szADD = "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('SYSTEM_UPDATE', '1')"
                pDb.ExecuteSQL(szADD, Conn)

                szVersion = "20180123.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            If szVersion <= "20180123.001" Then
                '20180123.001 DB 버전업시
                szSQL = "UPDATE tbRcvData SET Crd_Rdr = '001' WHERE Rcv_Dt >= '20180101' AND Crd_Rdr = '000'"
                pDb.ExecuteSQL(szSQL, Conn)
                szVersion = "20180124.001"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"
            szVersion = pDb.GetDataValue(szSQL, 0, Conn) & ""
            ' This threshold is higher than the version the previous block writes, so a database
            ' that has just passed the previous block still enters this one.
            If szVersion <= "20190811.001" Then
                '20190811.001 DB 버전업시
                szSQL = "ALTER TABLE tbPatrolMC ADD COLUMN DeviceID TEXT(10)"
                ' Adds DeviceID to tbPatrolMC and blanks it on every row. RegNewDevice later
                ' treats a blank DeviceID as a reader row free to claim.
                pDb.ExecuteSQL(szSQL, Conn)
                szSQL = "UPDATE tbPatrolMC SET DeviceID = ''"
                pDb.ExecuteSQL(szSQL, Conn)
                szVersion = "20190811.002"
                szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = '{1}'", szVersion, "DB_VER")
                pDb.ExecuteSQL(szSQL, Conn)
            End If

            ' The final version written here is the one a future block must use as its "<="
            ' threshold.
            Conn.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Reader registration is open only to the top-level admin role. Any other role gets a "no
    ''' permission" message and no tab.
    ''' </summary>
    Private Sub VsImageButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VsImageButton1.Click, 순찰리더기등록ToolStripMenuItem.Click
        If My.Settings.LASTLOGIN = "최고관리자" Then
            OnButtonSelect("순찰리더기등록")
        Else
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub VsImageButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VsImageButton2.Click, 순찰자등록ToolStripMenuItem.Click
        If My.Settings.LASTLOGIN = "최고관리자" Then
            OnButtonSelect("순찰자등록")
        Else
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub VsImageButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VsImageButton3.Click, 순찰지점등록ToolStripMenuItem.Click
        If My.Settings.LASTLOGIN = "최고관리자" Then
            OnButtonSelect("순찰지점등록")
        Else
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    ''' <summary>
    ''' Collecting patrol records is allowed for the top and middle admin roles. Every other role is
    ''' refused.
    ''' </summary>
    Private Sub VsImageButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VsImageButton4.Click, 순찰기록다운로드ToolStripMenuItem.Click
        If My.Settings.LASTLOGIN = "최고관리자" Then
            OnButtonSelect("순찰기록수집")
        ElseIf My.Settings.LASTLOGIN = "중간관리자" Then
            OnButtonSelect("순찰기록수집")
        Else
            MsgBox("권한이 없습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub VsImageButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VsImageButton5.Click, 일반검색ToolStripMenuItem.Click
        OnButtonSelect("순찰기록검색")
    End Sub

    Private Sub 회차별순찰기록ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 회차별순찰기록ToolStripMenuItem.Click
        OnButtonSelect("회차별순찰기록")
    End Sub

    Private Sub 시차별순찰기록ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 시차별순찰기록ToolStripMenuItem.Click
        OnButtonSelect("시간별순찰기록")
    End Sub

    Private Sub 일자별미순찰ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 일자별미순찰ToolStripMenuItem.Click
        OnButtonSelect("일자별미순찰보고서")
    End Sub
    Private Sub 기간별미순찰누락보고서ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 기간별미순찰누락보고서ToolStripMenuItem.Click
        OnButtonSelect("기간별미순찰보고서")
    End Sub

    Private Sub VsImageButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VsImageButton6.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a screen as a tab, or switches to it. A tab is identified only by its Text, so a
    ''' second request with the same title selects the existing tab instead of creating a duplicate.
    ''' </summary>
    Public Sub OnButtonSelect(ByVal szTitle As String)

        Dim bExist As Boolean = False
        ' The loop stops at the first match, so if two tabs ever share a title, only the first one
        ' is selected.
        For Each pTab As TabPage In VsTabControl1.TabPages
            If pTab.Text = szTitle Then
                bExist = True
                VsTabControl1.SelectedTab = pTab
                Exit For
            End If
        Next
        If bExist = False Then
            ' If the title matches no branch below, an empty tab page is still added and selected.
            Dim tabNew As New TabPage
            tabNew.Text = szTitle

            If szTitle = "순찰리더기등록" Then

                ' Registration and collection screens are exclusive: opening one first removes any
                ' other of the four. Report tabs stay open alongside them.
                Call otherFormClose()

                Dim form순찰리더기등록 As f순찰리더기등록 = New f순찰리더기등록
                form순찰리더기등록.Title = szTitle
                form순찰리더기등록.FormBorderStyle = FormBorderStyle.None
                form순찰리더기등록.BackColor = Color.White
                ' TopLevel must be False before a Form can be added as a child control of the tab
                ' page. Dock Fill then makes it fill the page.
                form순찰리더기등록.TopLevel = False
                form순찰리더기등록.Dock = DockStyle.Fill
                form순찰리더기등록.Visible = True
                ' The tab text and the form's Title are set from the same string, and OnTabClose
                ' matches tabs by text, so the embedded form can ask to close its own tab.
                AddHandler form순찰리더기등록.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form순찰리더기등록)

            ElseIf szTitle = "순찰자등록" Then

                Call otherFormClose()

                Dim form순찰자등록 As f순찰자등록 = New f순찰자등록
                form순찰자등록.Title = szTitle
                form순찰자등록.FormBorderStyle = FormBorderStyle.None
                form순찰자등록.BackColor = Color.White
                form순찰자등록.TopLevel = False
                form순찰자등록.Dock = DockStyle.Fill
                form순찰자등록.Visible = True
                AddHandler form순찰자등록.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form순찰자등록)

            ElseIf szTitle = "순찰지점등록" Then

                Call otherFormClose()

                Dim form순찰지점등록 As f순찰지점등록 = New f순찰지점등록
                form순찰지점등록.Title = szTitle
                form순찰지점등록.FormBorderStyle = FormBorderStyle.None
                form순찰지점등록.BackColor = Color.White
                form순찰지점등록.TopLevel = False
                form순찰지점등록.Dock = DockStyle.Fill
                form순찰지점등록.Visible = True
                AddHandler form순찰지점등록.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form순찰지점등록)

            ElseIf szTitle = "순찰기록수집" Then

                Call otherFormClose()

                Dim form순찰기록수집 As f순찰기록수집 = New f순찰기록수집
                form순찰기록수집.Title = szTitle
                form순찰기록수집.FormBorderStyle = FormBorderStyle.None
                form순찰기록수집.BackColor = Color.White
                form순찰기록수집.TopLevel = False
                form순찰기록수집.Dock = DockStyle.Fill
                form순찰기록수집.Visible = True
                AddHandler form순찰기록수집.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form순찰기록수집)

            ElseIf szTitle = "순찰기록검색" Then

                ' The general search and the four per-criterion reports below all use f순찰보고서. They
                ' differ only in the Title they are given.
                Dim form순찰기록조회 As f순찰보고서 = New f순찰보고서
                form순찰기록조회.Title = szTitle
                form순찰기록조회.FormBorderStyle = FormBorderStyle.None
                form순찰기록조회.BackColor = Color.White
                form순찰기록조회.TopLevel = False
                form순찰기록조회.Dock = DockStyle.Fill
                form순찰기록조회.Visible = True
                AddHandler form순찰기록조회.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form순찰기록조회)

            ElseIf szTitle = "회차별순찰기록" Then

                Dim form회차별순찰보고서 As f회차별순찰보고서 = New f회차별순찰보고서
                form회차별순찰보고서.Title = szTitle
                form회차별순찰보고서.FormBorderStyle = FormBorderStyle.None
                form회차별순찰보고서.BackColor = Color.White
                form회차별순찰보고서.TopLevel = False
                form회차별순찰보고서.Dock = DockStyle.Fill
                form회차별순찰보고서.Visible = True
                AddHandler form회차별순찰보고서.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form회차별순찰보고서)

            ElseIf szTitle = "시간별순찰기록" Then

                Dim form시간별순찰보고서 As f시간별순찰보고서 = New f시간별순찰보고서
                form시간별순찰보고서.Title = szTitle
                form시간별순찰보고서.FormBorderStyle = FormBorderStyle.None
                form시간별순찰보고서.BackColor = Color.White
                form시간별순찰보고서.TopLevel = False
                form시간별순찰보고서.Dock = DockStyle.Fill
                form시간별순찰보고서.Visible = True
                AddHandler form시간별순찰보고서.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(form시간별순찰보고서)
            ElseIf szTitle = "일자별미순찰보고서" Then

                Dim formTemp As f일자별미순찰보고서 = New f일자별미순찰보고서
                formTemp.Title = "일자별미순찰보고서"
                formTemp.FormBorderStyle = FormBorderStyle.None
                formTemp.BackColor = Color.White
                formTemp.TopLevel = False
                formTemp.Dock = DockStyle.Fill
                formTemp.Visible = True
                AddHandler formTemp.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(formTemp)
            ElseIf szTitle = "기간별미순찰보고서" Then

                Dim formTemp As f기간별미순찰보고서 = New f기간별미순찰보고서
                formTemp.Title = "기간별미순찰보고서"
                formTemp.FormBorderStyle = FormBorderStyle.None
                formTemp.BackColor = Color.White
                formTemp.TopLevel = False
                formTemp.Dock = DockStyle.Fill
                formTemp.Visible = True
                AddHandler formTemp.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(formTemp)
            ElseIf szTitle = "순찰자별 순찰보고서" Then

                Dim formTemp As New f순찰보고서
                formTemp.Title = "순찰자별 순찰보고서"
                formTemp.FormBorderStyle = FormBorderStyle.None
                formTemp.BackColor = Color.White
                formTemp.TopLevel = False
                formTemp.Dock = DockStyle.Fill
                formTemp.Visible = True
                AddHandler formTemp.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(formTemp)
            ElseIf szTitle = "기기별 순찰보고서" Then
                Dim formTemp As New f순찰보고서
                formTemp.Title = "기기별 순찰보고서"
                formTemp.FormBorderStyle = FormBorderStyle.None
                formTemp.BackColor = Color.White
                formTemp.TopLevel = False
                formTemp.Dock = DockStyle.Fill
                formTemp.Visible = True
                AddHandler formTemp.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(formTemp)
            ElseIf szTitle = "기간별 순찰보고서" Then
                Dim formTemp As New f순찰보고서
                formTemp.Title = "기간별 순찰보고서"
                formTemp.FormBorderStyle = FormBorderStyle.None
                formTemp.BackColor = Color.White
                formTemp.TopLevel = False
                formTemp.Dock = DockStyle.Fill
                formTemp.Visible = True
                AddHandler formTemp.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(formTemp)
            ElseIf szTitle = "기간별 이상상황 순찰보고서" Then
                Dim formTemp As New f순찰보고서
                formTemp.Title = "기간별 이상상황 순찰보고서"
                formTemp.FormBorderStyle = FormBorderStyle.None
                formTemp.BackColor = Color.White
                formTemp.TopLevel = False
                formTemp.Dock = DockStyle.Fill
                formTemp.Visible = True
                AddHandler formTemp.TabClose, AddressOf OnTabClose

                tabNew.Controls.Add(formTemp)
            End If

            ' The tab is added only after its form is in place, and selecting it brings the new
            ' screen to the front.
            VsTabControl1.TabPages.Add(tabNew)
            VsTabControl1.SelectedTab = tabNew
        End If

    End Sub

    ''' <summary>
    ''' Raises evtFormClose for any listeners, then removes the registration and collection tabs by
    ''' their text.
    ''' </summary>
    Private Sub otherFormClose()
        RaiseEvent evtFormClose()
        For Each pTab As TabPage In VsTabControl1.TabPages
            If pTab.Text = "순찰리더기등록" Then
                VsTabControl1.TabPages.Remove(pTab)
            ElseIf pTab.Text = "순찰자등록" Then
                VsTabControl1.TabPages.Remove(pTab)
            ElseIf pTab.Text = "순찰지점등록" Then
                VsTabControl1.TabPages.Remove(pTab)
            ElseIf pTab.Text = "순찰기록수집" Then
                VsTabControl1.TabPages.Remove(pTab)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes the tab with the given text and keeps a sensible selection. The selection moves to
    ''' the tab that now sits at the removed position, or to the last tab when the removed one was
    ''' last. Example: with tabs A, B, C, closing C (index 2) leaves two tabs and selects index 1
    ''' (B), while closing B selects index 1 (now C).
    ''' </summary>
    Public Sub OnTabClose(ByVal szTitle As String)
        Dim i As Integer = 0
        Dim nIndex As Integer = 0
        For Each pTab As TabPage In VsTabControl1.TabPages
            If pTab.Text = szTitle Then
                ' If no tab matches, nIndex stays 0, so the first tab gets selected and nothing is
                ' removed.
                nIndex = i
                VsTabControl1.TabPages.Remove(pTab)
                Exit For
            End If
            i = i + 1
        Next

        If VsTabControl1.TabCount > nIndex Then
            VsTabControl1.SelectedIndex = nIndex
        Else
            ' If the last tab was removed, TabCount is 0 and this sets SelectedIndex to -1.
            VsTabControl1.SelectedIndex = VsTabControl1.TabCount - 1
        End If
    End Sub


    ''' <summary>
    ''' The buttons are switched before the connect call, so a second click cannot start another
    ''' connect while this one runs. On an exception, the error text is shown.
    ''' </summary>
    Private Sub btnConnectStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectStart.Click
        '연결
        Try
            btnConnectStart.Enabled = False
            btnConnectStop.Enabled = True
            pDeviceComm.DeviceConnect(True)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Also called with Nothing from FormClosing, so it must not depend on sender. Resetting
    ''' POLLINGMODE to 0 leaves the shared polling state idle after the link stops.
    ''' </summary>
    Private Sub btnConnectStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectStop.Click
        '중지
        Try
            pDeviceComm.DeviceConnect(False)
            btnConnectStart.Enabled = True
            btnConnectStop.Enabled = False
            POLLINGMODE = 0
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Callbacks from the device layer can arrive on a worker thread. Invoke runs the update on the
    ''' UI thread and waits for it to finish.
    ''' </summary>
    Delegate Sub ControlTextCallback(ByVal pObject As Object, ByVal szText As String)
    Private Sub ControlText(ByVal pObject As Object, ByVal szText As String)
        If Me.InvokeRequired Then
            Dim d As New ControlTextCallback(AddressOf ControlText)
            Me.Invoke(d, New Object() {pObject, szText})
        Else
            ' Only TextBox and Label are handled. Any other control type is left unchanged.
            If TypeOf pObject Is TextBox Then
                CType(pObject, TextBox).Text = szText
            ElseIf TypeOf pObject Is Label Then
                CType(pObject, Label).Text = szText
            End If
        End If
    End Sub

    Delegate Sub StatusTextCallback(ByVal szText As String)
    ''' <summary>
    ''' The public entry point that other screens use to write to the status label, safely from any
    ''' thread.
    ''' </summary>
    Public Sub StatusText(ByVal szText As String)
        If Me.InvokeRequired Then
            Dim d As New StatusTextCallback(AddressOf StatusText)
            Me.Invoke(d, New Object() {szText})
        Else
            Label5.Text = szText
        End If

    End Sub
    '시간설정
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Panel1 is disabled for the duration of each synchronous device call, which blocks
        ' repeated clicks from sending overlapping commands.
        Panel1.Enabled = False
        If pDeviceComm.시간설정() = True Then
            Label5.Text = "시간설정이 완료되었습니다."
        End If
        Panel1.Enabled = True
    End Sub
    '시간확인
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel1.Enabled = False
        Dim szTime As String = pDeviceComm.현재시간()

        Label5.Text = "순찰기시간" & vbCrLf & szTime
        Panel1.Enabled = True
    End Sub
    '순찰기록수
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Panel1.Enabled = False
        Dim nCount As Integer = pDeviceComm.순찰기록수()
        Label5.Text = String.Format("순찰자료 : {0}건", nCount)
        Panel1.Enabled = True
    End Sub
    '버전확인
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Panel1.Enabled = False
        Dim szVer As String = pDeviceComm.순찰기버전()
        Label5.Text = String.Format("순찰기버전 : {0}", szVer)
        Panel1.Enabled = True
    End Sub
    '순찰자료전체삭제
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The delete is sent only after an explicit Yes. No is the default button, so pressing
        ' Enter does not delete.
        If MsgBox("순찰자료를 전체삭제 하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, "확인") = MsgBoxResult.Yes Then
            Panel1.Enabled = False
            If pDeviceComm.순찰기록삭제() = True Then
                Label5.Text = "순찰자료 전체삭제 완료"
            End If
            Panel1.Enabled = True
        End If
    End Sub

    Private Sub 사업장정보등록ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 사업장정보등록ToolStripMenuItem.Click
        '사업자정보등록
        Dim form사업장등록 As f사업장등록 = New f사업장등록
        form사업장등록.ShowDialog()

    End Sub

    Private Sub 운영자설정ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 운영자설정ToolStripMenuItem.Click
        '운영자 설정
        Dim form관리자등록 As f관리자등록 = New f관리자등록
        form관리자등록.ShowDialog()
    End Sub

    Private Sub 시스템설정ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 시스템설정ToolStripMenuItem1.Click
        '보고서 설정
        Dim form보고서설정 As f보고서설정 = New f보고서설정
        form보고서설정.ShowDialog()
    End Sub

    Private Sub 순찰이상상황등록ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 순찰이상상황등록ToolStripMenuItem.Click
        Dim form순찰이상상황등록 As f순찰이상상황등록 = New f순찰이상상황등록
        form순찰이상상황등록.ShowDialog()
    End Sub

    Private Sub 데이터백업ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 데이터백업ToolStripMenuItem.Click
        Dim formTemp As New f데이터백업
        formTemp.ShowDialog()
    End Sub

    Private Sub 데이터복구ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 데이터복구ToolStripMenuItem.Click
        Dim formTemp As New f데이터복구
        formTemp.ShowDialog()
    End Sub

    Private Sub 순찰기록삭제ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 순찰기록삭제ToolStripMenuItem.Click
        Dim form순찰기록삭제 As f순찰기록삭제 = New f순찰기록삭제
        form순찰기록삭제.ShowDialog()
    End Sub

    Private Sub PC포맷전자료복사ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PC포맷전자료복사ToolStripMenuItem1.Click, PC포맷전자료복사ToolStripMenuItem.Click
        Dim form자료복사 As f자료복사 = New f자료복사
        form자료복사.ShowDialog()
    End Sub

    ''' <summary>
    ''' A one-shot timer started by ConnectStatus about 100 ms after a connect, so that the clock
    ''' sync and the message box run after the status panel has been drawn.
    ''' </summary>
    Private Sub Timer_Notify_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Notify.Tick
        Timer_Notify.Stop()
        ' A blank or non-numeric reader number gives Val 0, so an unregistered reader gets no
        ' message until RegNewDevice fills TextBox1.
        If Val(TextBox1.Text) > 0 Then
            If My.Settings.LASTLOGIN = "최고관리자" Then
                ' The reader's clock is synced automatically on connect only for the top-level
                ' admin role. The middle-admin branch does nothing.
                pDeviceComm.시간설정()

            ElseIf My.Settings.LASTLOGIN = "중간관리자" Then

            End If

            MsgBox(String.Format("순찰기 [ {0}. {1} ]가 연결되었습니다.", TextBox1.Text, TextBox2.Text), MsgBoxStyle.Information, "알림")
        End If
    End Sub

    Private Sub 순찰자별검색ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 순찰자별검색ToolStripMenuItem.Click
        OnButtonSelect("순찰자별 순찰보고서")
    End Sub

    Private Sub 기기별검색ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 기기별검색ToolStripMenuItem.Click
        OnButtonSelect("기기별 순찰보고서")
    End Sub

    Private Sub 기간별검색ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 기간별검색ToolStripMenuItem.Click
        OnButtonSelect("기간별 순찰보고서")
    End Sub

    Private Sub 기간별이상상황ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 기간별이상상황ToolStripMenuItem.Click
        OnButtonSelect("기간별 이상상황 순찰보고서")
    End Sub

    Private Sub Adobe리더PDF다운로드ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Adobe리더PDF다운로드ToolStripMenuItem.Click
        Shell("Explorer http://get.adobe.com/kr/reader/otherversions/", vbMinimizedFocus)
    End Sub

    Private Sub 메뉴얼보기ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 메뉴얼보기ToolStripMenuItem.Click
        Dim szFilePdf As String = My.Application.Info.DirectoryPath & "\패트롤시스템_사용설명서.pdf"
        If File.Exists(szFilePdf) = True Then
            System.Diagnostics.Process.Start(szFilePdf)
        Else
            MsgBox("메뉴얼 파일이 없습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub USB드라이버설치하기ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles USB드라이버설치하기ToolStripMenuItem.Click
        Dim szFilePdf As String = String.Format("{0}\PL2303_Prolific_DriverInstaller_v1.10.0.exe", My.Application.Info.DirectoryPath)
        If File.Exists(szFilePdf) = True Then
            System.Diagnostics.Process.Start(szFilePdf)
        Else
            MsgBox("드라이버 설치용 프로그램이 존재하지 않습니다." & vbCrLf & "제조사로 문의 바랍니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Private Sub 코파스원격관리ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 코파스원격관리ToolStripMenuItem.Click
        Shell("Explorer http://www.as82.kr/norlerel", vbMinimizedFocus)
    End Sub

    Private Sub 소프트웨어저작권ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 소프트웨어저작권ToolStripMenuItem.Click
        Dim formTemp As New fAboutBox
        formTemp.ShowDialog()
    End Sub

    Private Sub 장치관리자ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 장치관리자ToolStripMenuItem.Click
        ' Builds the device manager path from the system folder and checks that the snap-in exists
        ' before launching it.
        Dim sysfolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
        Dim msc As String = String.Format("{0}\devmgmt.msc", sysfolder)
        If File.Exists(msc) = True Then
            System.Diagnostics.Process.Start(msc)
        Else
            MsgBox("장치관리자를 열 수 없습니다.", MsgBoxStyle.Exclamation, "알림")
        End If
    End Sub

    Delegate Sub ShowLEDCallback(ByVal bShow As Boolean)
    ''' <summary>
    ''' Switches the blinking LED pair on or off from any thread. While they are shown, Label5 is
    ''' narrowed to 191 pixels to make room for them. When they are hidden, Label5 is widened back
    ''' to the width of Panel2.
    ''' </summary>
    Public Sub ShowLED(ByVal bShow As Boolean)
        If Me.InvokeRequired Then
            Dim d As New ShowLEDCallback(AddressOf ShowLED)
            Me.Invoke(d, New Object() {bShow})
        Else
            bShowLED = bShow
            If bShow = True Then

                pbLed1.Visible = True
                pbLed2.Visible = True
                Label5.Width = 191
                Timer_LED.Start()
            Else
                Timer_LED.Stop()
                pbLed1.Visible = False
                pbLed2.Visible = False
                Label5.Width = Panel2.Width
            End If

        End If
    End Sub
    Private Sub Timer_LED_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_LED.Tick
        ' Stopping the timer during the handler keeps ticks from piling up. The timer is restarted
        ' at the end even when bShowLED is False, so a hidden LED pair still ticks until ShowLED
        ' stops the timer.
        Timer_LED.Stop()

        If bShowLED = True Then

            Try
                ' The two phases alternate: phase 0 shows blue then orange, phase 1 shows orange
                ' then blue. Each tick flips between them.
                If nLED = 0 Then
                    nLED += 1
                    pbLed1.Image = My.Resources.LedBlue
                    pbLed2.Image = My.Resources.LedOrange
                Else
                    nLED = 0
                    pbLed1.Image = My.Resources.LedOrange
                    pbLed2.Image = My.Resources.LedBlue
                End If
            Catch ex As Exception

            End Try

        End If
        Timer_LED.Start()

    End Sub

    Private Sub 순찰기초기화ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 순찰기초기화ToolStripMenuItem.Click

    End Sub

    Private Sub Form1_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' SizeChanged can fire while the designer code is still creating controls, so
        ' ControlReAlign checks its controls for Nothing.
        Call ControlReAlign()
    End Sub

    Private Sub ControlReAlign()
        If VsTabControl1 IsNot Nothing Then
            VsTabControl1.Dock = DockStyle.None
            ' Docking is turned off so that an explicit size can be used. Example: form width 1000
            ' and tab Left 200 give a width of 1000 - 200 - 15 = 785.
            VsTabControl1.Width = Me.Width - VsTabControl1.Left - 10 - 5
            VsTabControl1.Height = Panel4.Height - 5
        End If

        If UcLogo1 IsNot Nothing Then
            ' Centers the logo on TabPage2. Example: page 800 wide, logo 300 wide gives (800 -
            ' 300) / 2 = 250. Odd differences produce a .5 result, which VB rounds when assigning
            ' it to the Integer property.
            UcLogo1.Left = (TabPage2.Width() - UcLogo1.Width()) / 2
            UcLogo1.Top = (TabPage2.Height() - UcLogo1.Height()) / 2
        End If

    End Sub

    Private Sub 경로지정ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 경로지정ToolStripMenuItem.Click
        Dim form데이터베이스경로지정 As f데이터베이스경로지정 = New f데이터베이스경로지정
        form데이터베이스경로지정.ShowDialog()
    End Sub
    ''' <summary>
    ''' Device-layer callbacks: 1 means connected and 3 means disconnected. ConnectStatus treats any
    ''' value other than 1 as disconnected.
    ''' </summary>
    Public Sub OnRecvDeviceConnect(ByVal DeviceID As String)
        Call Me.ConnectStatus(1, DeviceID)
    End Sub
    Public Sub OnRecvDeviceDisconnect(ByVal DeviceID As String)
        Call Me.ConnectStatus(3, DeviceID)
    End Sub

    Delegate Sub ConnectStatusCallback(ByVal nConnect As Integer, ByVal DeviceID As String)
    ''' <summary>
    ''' Draws the connection state. On connect, it maps the device id to a reader number and name,
    ''' and starts registration for an unknown device.
    ''' </summary>
    Private Sub ConnectStatus(ByVal nConnect As Integer, ByVal DeviceID As String)
        If Me.InvokeRequired Then
            Dim d As New ConnectStatusCallback(AddressOf ConnectStatus)
            Me.Invoke(d, New Object() {nConnect, DeviceID})
        Else
            ' Connected: blue light, Panel1 enabled, and the three boxes filled with reader
            ' number, name and device id.
            If nConnect = 1 Then
                PictureBox2.Image = My.Resources.LightBlue
                PictureBox3.Image = My.Resources.LightGray
                Panel1.Enabled = True

                Dim szReader As String = "미등록 순찰기"
                ' READER_NO is a shared global that other screens read. Appending "" turns a
                ' missing mapping into an empty string.
                READER_NO = READER_DEVICEID(DeviceID) & ""
                Dim szTempReader As String = READER_NAME(READER_NO) & ""
                ' With no name on record, the reader is shown as unregistered.
                If szTempReader <> "" Then
                    szReader = szTempReader
                End If

                TextBox1.Text = READER_NO
                TextBox2.Text = szReader
                TextBox4.Text = DeviceID

                Label5.Text = "순찰기가 연결되었습니다."
                ' Timer_Notify is restarted on every connect, including the second ConnectStatus
                ' call after RegNewDevice, so the notice uses the final reader number.
                Timer_Notify.Interval = 100
                Timer_Notify.Start()

                ' An empty reader number means the device id is in no TBPATROLMC row, so a row is
                ' claimed or created for it.
                If READER_NO = "" Then
                    Console.Write("")
                    Call RegNewDevice(nConnect, DeviceID)
                End If

            Else

                ' Disconnected, or the initial state: red light, Panel1 disabled so no device
                ' command can be sent, and the reader boxes cleared.
                PictureBox2.Image = My.Resources.LightGray
                PictureBox3.Image = My.Resources.LightRed
                Panel1.Enabled = False
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox4.Text = ""

                Label5.Text = "연결이 해제되었습니다."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the update notice and clears SYSTEM_UPDATE back to '0' on the start after it was set. Load sets it before
    ''' restarting, and the 20180118.001 step inserts it as '1'.
    ''' </summary>
    Private Sub CheckUpdate()
        Dim szSQL As String = ""
        Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
        szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'SYSTEM_UPDATE'"
        ' If the SYSTEM_UPDATE row is missing or empty, Val returns 0, so no notice is shown.
        Dim nTemp As Integer = Val(pDb.GetDataValue(szSQL) & "")
        If nTemp = 1 Then
            f업데이트안내.ShowDialog()
            szSQL = "UPDATE TBCONFIG SET CONFIGVALUE = '0' WHERE CONFIGID = 'SYSTEM_UPDATE'"
            pDb.ExecuteSQL(szSQL)
        End If
    End Sub
    ''' <summary>
    ''' Runs once, after Load, on the UI thread: the update notice, a one-time site GUID, and the
    ''' remote backup prompt.
    ''' </summary>
    Private Sub Timer_Start_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Start.Tick
        ' Stopped first so that a modal dialog below cannot let a second tick re-enter this code.
        Timer_Start.Stop()
        Call CheckUpdate()

        Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
        Dim szSQL As String = ""
        szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'SITE_GUID'"
        Dim szSiteGUID As String = pDb.GetDataValue(szSQL) & ""
        ' The GUID is generated only if no SITE_GUID row exists yet. After that, every start and
        ' ServiceCheck read the same stored value.
        If szSiteGUID = "" Then
            szSiteGUID = System.Guid.NewGuid.ToString
            szSQL = String.Format("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('SITE_GUID', '{0}')", szSiteGUID)
            pDb.ExecuteSQL(szSQL)
        End If

        szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REMOTE_BACKUP_CHECKED'"
        ' A missing or zero REMOTE_BACKUP_CHECKED row opens the remote backup settings dialog, and
        ' it does so on every start until that row holds a nonzero number.
        If Val(pDb.GetDataValue(szSQL) & "") = 0 Then
            Dim form데이터서버등록 As New f설정_원격데이터백업
            form데이터서버등록.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Links a new device id to a reader row. It first claims the lowest-numbered row with a blank
    ''' DeviceID. If there is none, it appends a row numbered one past the current maximum. Quotes
    ''' in the device id are doubled before it goes into SQL.
    ''' </summary>
    Private Sub RegNewDevice(ByVal nConnect As Integer, ByVal DeviceID As String)
        Dim brt As Boolean = False

        Dim szSQL As String = ""
        Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
        Using Conn As OleDbConnection = pDb.GetConnection
            Conn.Open()
            Dim nResult As Integer = 0
            ' Only the first row is read, so the lowest blank-DeviceID PT_NID in sort order is
            ' claimed. Val turns a missing row into 0.
            szSQL = "SELECT PT_NID FROM TBPATROLMC WHERE DeviceID = '' ORDER BY PT_NID"
            nResult = Val(pDb.GetDataValue(szSQL, 0, Conn))
            If nResult > 0 Then
                ' PT_NID is written back zero-padded to three digits. For example, Val("007") = 7
                ' becomes '007' again, so the WHERE clause matches the stored text.
                szSQL = String.Format("UPDATE TBPATROLMC SET DeviceID = '{1}' WHERE PT_NID = '{0}'", nResult.ToString("000"), Replace(DeviceID, "'", "''"))
                brt = pDb.ExecuteSQL(szSQL, Conn)


            Else
                Dim nPT_NID As Integer
                Dim szPT_NAME As String = ""

                szSQL = "SELECT MAX(PT_NID) FROM TBPATROLMC"
                ' Example: a maximum of '012' gives Val 12, and the new row is '013', with a name
                ' built from a fixed prefix and 13. An empty table gives a null maximum, so Val 0
                ' + 1 gives '001'.
                nPT_NID = Val(pDb.GetDataValue(szSQL, 0, Conn) & "") + 1
                szPT_NAME = String.Format("galvania{0}", nPT_NID)
                szSQL = String.Format("INSERT INTO TBPATROLMC (PT_NID, PT_NAME, PT_ADMIN1, PT_ADMIN2, PT_REMARK, DeviceID) VALUES ('{0}', '{1}', '{2}', '{3}', '{4}', '{5}')", nPT_NID.ToString("000"), szPT_NAME, "", "", "", Replace(DeviceID, "'", "''"))
                brt = pDb.ExecuteSQL(szSQL, Conn)


            End If

            Conn.Close()
        End Using

        ' Only after a successful write are the cached reader names reloaded and the status
        ' redrawn. The redraw registers again only if the reloaded mapping still has no number for
        ' this id.
        If brt = True Then
            Call InitReadername()
            Call Me.ConnectStatus(nConnect, DeviceID)
        End If


    End Sub

    Private Sub 홈페이지ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 홈페이지ToolStripMenuItem.Click
        Shell("Explorer http://www.kopasinc.co.kr", vbMinimizedFocus)
    End Sub

    ''' <summary>
    ''' Runs only when NORLEREL_BACKUP_RUN is 1. With no site id yet, it registers first and reads
    ''' the id again. The backup dialog opens only with a positive id and a reachable
    ''' NETWORK_CHECK_ADDRESS. Any exception is swallowed so closing goes on.
    ''' </summary>
    Private Sub NorlerelServerBackup()
        Try
            Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
            Dim szSQL As String = ""

            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_SITEID'"
            ' Val of a missing row is 0, which sends the code into the registration branch when
            ' the backup is enabled.
            Dim nSITEID As String = Val(pDb.GetDataValue(szSQL) & "")


            szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_RUN'"
            Dim nNORLEREL_BACKUP_RUN As Integer = Val(pDb.GetDataValue(szSQL) & "")
            If nNORLEREL_BACKUP_RUN = 1 Then
                If nSITEID = 0 Then
                    If NorlerelServerBackupReg() = True Then
                        '다시 찾아온다
                        szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_SITEID'"
                        nSITEID = Val(pDb.GetDataValue(szSQL) & "")
                    End If
                End If
                If nSITEID > 0 Then
                    ' Both the backup and the registration check NETWORK_CHECK_ADDRESS first, so
                    ' nothing tries to contact the service while offline.
                    If DevicePingTest(NETWORK_CHECK_ADDRESS) = True Then

                        Dim pTemp As New f데이터서버백업
                        ' Shutdown is set so the backup dialog knows it was opened while the
                        ' program is closing.
                        pTemp.Shutdown = True
                        pTemp.ShowDialog()
                    End If
                    '서버백업을 실시한다.
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sends the site details stored in tbConfig to the service with the command "서비스등록". Returns
    ''' True only when the reply echoes that command. The new SiteID is then stored and
    ''' NORLEREL_BACKUP_RUN is set to 1.
    ''' </summary>
    Private Function NorlerelServerBackupReg() As Boolean
        Dim brt As Boolean = False
        If DevicePingTest(NETWORK_CHECK_ADDRESS) = True Then

            Try
                Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
                Dim szSQL As String = ""

                Dim szCompanyNo As String = ""
                Dim szCompanyName As String = ""
                Dim szPresident As String = ""
                Dim szSiteName As String = ""
                Dim szAddress1 As String = ""
                Dim szAddress2 As String = ""
                Dim szPhone1 As String = ""
                Dim szPhone2 As String = ""
                Dim szChargeName As String = ""
                Dim szChargeTel As String = ""
                Dim szChargeEMail As String = ""
                Dim szAssemblyName As String = ""

                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_COMPANYNO'"
                szCompanyNo = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_COMPANYNAME'"
                szCompanyName = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_PRESIDENT'"
                szPresident = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_SITENAME'"
                szSiteName = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_ADDRESS1'"
                szAddress1 = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_ADDRESS2'"
                szAddress2 = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_TEL1'"
                szPhone1 = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_TEL2'"
                szPhone2 = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_CHARGENAME'"
                szChargeName = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_CHARGETEL'"
                szChargeTel = pDb.GetDataValue(szSQL) & ""
                szSQL = "SELECT ConfigValue FROM tbConfig WHERE ConfigID = 'NORLEREL_BACKUP_CHARGEEMAIL'"
                szChargeEMail = pDb.GetDataValue(szSQL) & ""

                ' The assembly name and version are sent so the service can tell which program and
                ' version registered.
                szAssemblyName = String.Format("{0} - {1}", My.Application.Info.AssemblyName, My.Application.Info.Version.ToString)

                Dim clsComm As New clsCommFunction
                Dim szMessage As String
                Dim strInsertParam As String
                Dim retCmd As String
                Dim retParam As String

                szMessage = "서비스등록"
                strInsertParam = ""
                retCmd = ""
                retParam = ""
                ' Builds a "Key=Value;Key=Value" string. Values are inserted as stored, so a ';'
                ' or '=' inside a value becomes part of the separators.
                strInsertParam = String.Format("CompanyNo={0}", szCompanyNo)
                strInsertParam &= String.Format(";CompanyName={0}", szCompanyName)
                strInsertParam &= String.Format(";President={0}", szPresident)
                strInsertParam &= String.Format(";SiteName={0}", szSiteName)
                strInsertParam &= String.Format(";Address1={0}", szAddress1)
                strInsertParam &= String.Format(";Address2={0}", szAddress2)
                strInsertParam &= String.Format(";Phone1={0}", szPhone1)
                strInsertParam &= String.Format(";Phone2={0}", szPhone2)
                strInsertParam &= String.Format(";ChargeName={0}", szChargeName)
                strInsertParam &= String.Format(";ChargeTel={0}", szChargeTel)
                strInsertParam &= String.Format(";ChargeEMail={0}", szChargeEMail)
                strInsertParam &= String.Format(";AssemblyName={0}", szAssemblyName)

                ' SiteID 0 is set because this site has no id yet. The command text "서비스등록"
                ' selects registration.
                clsComm.SiteID = 0
                szMessage = "서비스등록"
                If clsComm.QueryMessage(szMessage, strInsertParam, retCmd, retParam) = True Then
                    Dim nSITE_ID As String = ""
                    Dim nRegistry As Object = ""
                    Dim Result As Collections.Hashtable = New Collections.Hashtable
                    ' Each reply pair is split on '=' and the second piece becomes the value, so a
                    ' value containing '=' keeps only the text before its own '='. If the same key
                    ' appears twice, the later pair wins.
                    Dim params() = retParam.Split(";")
                    For Each param In params
                        Dim param2() = param.Split("=")
                        ' A pair with no '=' has no element 1, and the resulting exception is
                        ' handled by the Catch below.
                        Result(param2(0)) = param2(1)
                    Next

                    If retCmd = "서비스등록" Then
                        nSITE_ID = Result("SiteID")
                        nRegistry = Result("Registry")
                        brt = True

                        ' These are UPDATEs, so they change nothing unless the
                        ' NORLEREL_BACKUP_SITEID and NORLEREL_BACKUP_RUN rows already exist in
                        ' tbConfig.
                        szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'NORLEREL_BACKUP_SITEID'", Replace(nSITE_ID, "'", "''"))
                        pDb.ExecuteSQL(szSQL)

                        szSQL = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'NORLEREL_BACKUP_RUN'", 1)
                        pDb.ExecuteSQL(szSQL)
                    End If
                End If

            Catch ex As Exception
                ' Any failure during registration closes the form, and the function then returns
                ' False.
                Me.Close()
            End Try
        End If

        Return brt
    End Function
    ''' <summary>
    ''' Runs after the form has closed, including after an update restart or a cancelled login. It
    ''' reports a status message unless this is the development machine.
    ''' </summary>
    Private Sub f메인화면_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If Dns.GetHostName.ToUpper() <> "dev-pc.example".ToUpper Then
            Call ServiceCheck()

        End If

    End Sub
    ''' <summary>
    ''' Sends one status message if the network check succeeds: reader count, point count, database
    ''' file size, site GUID, site id, assembly name and whether this close is an update restart.
    ''' All errors are swallowed, so closing is never blocked.
    ''' </summary>
    Private Sub ServiceCheck()
        If (DevicePingTest(NETWORK_CHECK_ADDRESS) = True) Then
            Try
                Dim pDb As New CLibrary.MSACCESS(DB_FILE, DB_PASSWORD)
                Dim szSQL As String = ""
                Dim nPoint As Long = 0
                Dim nMC As Long = 0
                Dim szSiteGUID As String = ""
                Dim nSiteID As Integer = 0
                Dim nFileSize As Long = 0
                '점검기 등록수
                szSQL = "SELECT COUNT(*) FROM TBPATROLMC"
                ' Val turns a failed count into 0, so the message is still sent with zeros.
                nMC = Val(pDb.GetDataValue(szSQL) & "")
                '점검지점등록수
                szSQL = "SELECT COUNT(*) FROM TBPATROLPOINT"
                nPoint = Val(pDb.GetDataValue(szSQL) & "")
                'SITEGUID
                szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'SITE_GUID'"
                szSiteGUID = pDb.GetDataValue(szSQL) & ""
                'CmSiteID
                szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_SITEID'"
                nSiteID = Val(pDb.GetDataValue(szSQL) & "")
                'Data Size
                Dim fiDB As New FileInfo(DB_FILE)
                nFileSize = fiDB.Length

                'value1=날자및시간
                'value2=날자및시간
                'value3=점검기등록수
                'value4=점거지점등록수
                'value5=데이터크기
                'AssemblyName

                Dim szAssemblyName As String = String.Format("{0} - {1}", My.Application.Info.AssemblyName, My.Application.Info.Version.ToString)
                Dim szServiceType As String = "NorlerelPatrol"
                Dim clsComm As New clsCommFunction
                Dim szMessage As String = ""
                Dim szresCmd As String = ""
                Dim szresParam As String = ""
                Dim ndate As Date = Now
                ' Value1 and Value2 both hold the current time at second precision. They are read
                ' a moment apart, so they can differ by one second.
                szMessage = String.Format("Value1={0}", Format(ndate, "yyyy-MM-dd HH:mm:ss"))
                szMessage &= String.Format(";Value2={0}", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                szMessage &= String.Format(";Value3={0}", nMC)
                szMessage &= String.Format(";Value4={0}", nPoint)
                szMessage &= String.Format(";Value5={0}", nFileSize)
                szMessage &= String.Format(";SITE_GUID={0}", szSiteGUID)
                szMessage &= String.Format(";SiteID={0}", nSiteID)
                szMessage &= String.Format(";AssemblyName={0}", szAssemblyName)

                ' APPLICATIONRESET covers both an update restart and a cancelled login, so both
                ' are reported as VersionUpdate=1.
                If APPLICATIONRESET = True Then
                    szMessage &= String.Format(";VersionUpdate={0}", 1)
                Else
                    szMessage &= String.Format(";VersionUpdate={0}", 0)
                End If

                clsComm.SiteID = 0
                ' The service type goes in the command slot and the reply is ignored. This is
                ' fire-and-forget.
                clsComm.QueryMessage(szServiceType, szMessage, szresCmd, szresParam)
            Catch ex As Exception

            End Try

        End If
    End Sub
End Class
