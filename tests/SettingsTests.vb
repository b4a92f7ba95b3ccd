Imports NordaRia

''' <summary>The settings screens of the 설정 menu: report settings, operators, database path, backup and restore.</summary>
Public Class SettingsTests
    ''' <summary>보고서설정: what is saved is shown again on reopen and read back by InitPatrolSchedule and GetReportTitle.</summary>
    <Fact>
    Public Sub ReportSettingsAreSavedAndReadBack()
        ' UpdateDb creates tbConfig and tbPatrolSchedule, which this screen saves to. Grant gives
        ' the save right without the delete right.
        NewDb()
        UpdateDb()
        Grant(True, False)
        Using f As New f보고서설정
            f.Show()
            f.DateTimePicker1.Value = #1/1/2015 6:00:00 AM#
            ' The report day starts at 06:00:00 and ends at 05:59:59, so it runs past midnight.
            f.DateTimePicker2.Value = #1/1/2015 5:59:59 AM#
            f.RadioButton4.Checked = True
            f.ComboBox1.SelectedIndex = 1
            f.TextBox1.Text = "담당"
            f.TextBox2.Text = "팀장"
            f.cbSehedule2.Checked = True
            f.dtpStart2.Value = #1/1/2015 9:00:00 PM#
            ' The second schedule runs from 21:00:00 to 02:59:59 and also wraps past midnight.
            f.dtpEnd2.Value = #1/1/2015 2:59:59 AM#
            f.RadioButton2.Checked = True
            f.tbRptTitle4.Text = "야간 순찰보고서"
            ' Dialogs answers the one confirmation box with OK and returns its text.
            Assert.Equal({"설정이 저장되었습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
        End Using
        ' 01:30 lies after midnight but inside the 21:00–02:59:59 window, so 1 is expected; noon
        ' lies outside every enabled window and gives 0.
        Assert.Equal(1, GetSchedule("2024-03-05 01:30:00"))
        Assert.Equal(0, GetSchedule("2024-03-05 12:00:00"))
        ' The saved title replaces only the plain "순찰보고서" name; the 회차별 title comes back
        ' unchanged.
        Assert.Equal("야간 순찰보고서", GetReportTitle("순찰보고서"))
        Assert.Equal("회차별 순찰보고서", GetReportTitle("회차별 순찰보고서"))
        ' A fresh form has to load its values from the database, not from the earlier instance.
        Using f As New f보고서설정
            f.Show()
            ' Only the time of day is compared, because the date part of the pickers may differ on
            ' reload.
            Assert.Equal("06:00:00 05:59:59", Format(f.DateTimePicker1.Value, "HH:mm:ss ") & Format(f.DateTimePicker2.Value, "HH:mm:ss"))
            Assert.True(f.RadioButton4.Checked)
            ' SelectedIndex 1 is shown as "2개".
            Assert.Equal("2개 담당 팀장", f.ComboBox1.Text & " " & f.TextBox1.Text & " " & f.TextBox2.Text)
            ' Checking the second schedule enables its pickers, while the unchecked third schedule
            ' keeps dtpStart3 disabled.
            Assert.True(f.cbSehedule2.Checked AndAlso f.dtpStart2.Enabled AndAlso Not f.dtpStart3.Enabled)
            Assert.Equal("21:00:00", Format(f.dtpStart2.Value, "HH:mm:ss"))
            Assert.True(f.RadioButton2.Checked)
            Assert.Equal("야간 순찰보고서", f.tbRptTitle4.Text)
        End Using
    End Sub

    ''' <summary>관리자등록: a password mismatch is refused, an operator is saved and deleted, the three fixed ones stay.</summary>
    <Fact>
    Public Sub OperatorsAreSavedAndDeletedButTheFixedOnesKept()
        NewDb()
        ' NewDb's blank database already holds the three fixed operators, so UpdateDb is not
        ' needed here.
        Grant(True, True)
        Using f As New f관리자등록
            f.Show()
            f.btnNew.PerformClick()
            f.TextBox1.Text = "야간"
            f.TextBox2.Text = "홍길동"
            f.TextBox3.Text = "1"
            f.TextBox4.Text = "2"
            ' The mismatch between "1" and "2" shows one message and saves nothing.
            Assert.Equal({"비밀번호가 일치하지 않습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            f.TextBox4.Text = "1"
            ' An empty list means the save showed no message box at all.
            Assert.Empty(Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            Assert.Equal("야간", f.DataGridView1.CurrentRow.Cells("운영자아이디").Value)
            ' Joining the columns with '|' checks them in one query: PWR1 and PWR2 are stored as
            ' Y, and PWR3 and PWR4 stay empty.
            Assert.Equal("홍길동|1|Y|Y||", Scalar("SELECT NAME & '|' & PW & '|' & PWR1 & '|' & PWR2 & '|' & PWR3 & '|' & PWR4 FROM TBUSERID WHERE USERID = '야간'"))
            Assert.Equal({"선택하신 운영자를 삭제하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            ' Only the three fixed operators remain after the delete.
            Assert.Equal(3, f.DataGridView1.Rows.Count)
            f.TextBox1.Text = "최고관리자"
            ' A fixed ID is refused even when the confirmation would be answered Yes.
            Assert.Equal({"삭제할 수 없는 아이디 입니다."}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
        End Using
        Assert.Equal("3", Scalar("SELECT COUNT(*) FROM TBUSERID"))
    End Sub

    ''' <summary>데이터베이스경로지정: a missing file is refused; an existing one becomes DB_FILE and goes to the INI.</summary>
    <Fact>
    Public Sub DatabasePathRefusesAMissingFileAndWritesTheIni()
        Dim szDir As String = NewDb()
        Dim szOld As String = DB_FILE, szOther As String = Path.Combine(szDir, "Other.mdb")
        ' The copy gives a second valid database in the same temporary folder.
        File.Copy(DB_FILE, szOther)
        Grant(True, False)
        Using f As New f데이터베이스경로지정
            f.Show()
            Assert.Equal(szOld, f.tbDBFile.Text)
            f.tbDBFile.Text = Path.Combine(szDir, "None.mdb")
            Assert.Equal({"입력하신 DB 파일은 존재하지 않습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            ' A refused path leaves the global DB_FILE as it was.
            Assert.Equal(szOld, DB_FILE)
            f.tbDBFile.Text = szOther
            Assert.Empty(Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
        End Using
        Assert.Equal(szOther, DB_FILE)
        ' NewDb pointed CONFIG_FILE into the temporary folder, so the INI read here is the test's
        ' own.
        Assert.Equal(szOther, GetConfigValue("DATABASE", "FILE"))
    End Sub

    ''' <summary>
    ''' 데이터백업 lists the backup it makes beside the program; 데이터복구 (from the menu) puts it into
    ''' DB_FILE, set to another path than the program's Patrol.mdb, and keeps the replaced file aside
    ''' beside it (a backup gone meanwhile leaves DB_FILE as it was); the backup is then deleted.
    ''' </summary>
    <Fact>
    Public Sub BackupIsListedRestoredAndDeleted()
        Dim szDir As String = NewDb()
        ' The row reads "문 열림" in the backup and "창문 열림" after the later UPDATE, which shows which
        ' copy is open.
        Exec("INSERT INTO TBCHECKCD (CHECKCODE, CHECKNAME) VALUES ('01', '문 열림')")
        Dim szApp As String = Global.NordaRia.My.Application.Info.DirectoryPath
        ' Backups go beside the program, outside the temporary folder, so the Finally block
        ' removes them.
        Dim szBackupDir As String = Path.Combine(szApp, "Backup")
        Try
            Using f As New f데이터백업
                f.Show()
                Assert.Equal({"백업이 완료되었습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnBackup.PerformClick))
                Dim szName As String = f.DataGridView1.CurrentRow.Cells(0).Value
                Assert.Matches("^Patrol_\d{12}\.mdb$", szName)
                Exec("UPDATE TBCHECKCD SET CHECKNAME = '창문 열림'")

                Dim szBackup As String = Path.Combine(szBackupDir, szName)
                Using fMain As New f메인화면
                    ' bGone: the listed backup is moved away before 복구 is pressed.
                    Dim pRestoreBackup = Function(bGone As Boolean) Dialogs(DialogResult.OK, AddressOf fMain.데이터복구ToolStripMenuItem.PerformClick,
                                          Sub(pRestore As f데이터복구)
                                              ' Single needs exactly one listed row with this
                                              ' name.
                                              pRestore.DataGridView1.CurrentCell = pRestore.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value = szName).Cells(0)
                                              ' The file is moved after the row is selected, so
                                              ' restoring it fails.
                                              If bGone Then File.Move(szBackup, szBackup & ".gone")
                                              pRestore.btnRestore.PerformClick()
                                              pRestore.Close()
                                          End Sub)
                    Assert.Equal({"데이터 파일 복구 도중 장애가 발생하였습니다."}, pRestoreBackup(True))
                    ' The failed restore left the database unchanged.
                    Assert.Equal("창문 열림", Scalar("SELECT CHECKNAME FROM TBCHECKCD"))
                    File.Move(szBackup & ".gone", szBackup)
                    Assert.Equal({"데이터 파일 복구가 완료되었습니다."}, pRestoreBackup(False))
                End Using
                ' The restore put the backup's contents into DB_FILE.
                Assert.Equal("문 열림", Scalar("SELECT CHECKNAME FROM TBCHECKCD"))
                ' The replaced file is kept in the same folder under a Patrol_ name. Opening it
                ' shows the contents from before the restore.
                DB_FILE = Directory.GetFiles(szDir, "Patrol_*.mdb").Single()
                Assert.Equal("창문 열림", Scalar("SELECT CHECKNAME FROM TBCHECKCD"))

                ' Deleting first asks for confirmation, with the file name in brackets, and then
                ' reports success.
                Assert.Equal({String.Format("선택하신 백업파일 [ {0} ]을 삭제하시겠습니까?", szName), "백업파일을 삭제하였습니다."},
                             Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
                Assert.False(File.Exists(Path.Combine(szBackupDir, szName)))
                Assert.Equal(0, f.DataGridView1.Rows.Count)
            End Using
        Finally
            ' This runs even when an assertion fails, so no backup folder is left beside the
            ' program.
            If Directory.Exists(szBackupDir) Then Directory.Delete(szBackupDir, True)
        End Try
    End Sub
End Class
