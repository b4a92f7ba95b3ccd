Imports System.Reflection
Imports NordaRia

''' <summary>The main window as the program starts it: the default instance f메인화면.</summary>
Public Class MainFormTests
    Private Shared szNetworkCheck As String = NETWORK_CHECK_ADDRESS

    ''' <summary>Shows the main window and pumps messages until its start-up timer has run; pOnDialog gets each modal form.</summary>
    Private Shared Function Start(ByVal pOnDialog As Action(Of Form)) As List(Of String)
        ' The backup server does not answer here, so closing neither registers nor reports.
        NETWORK_CHECK_ADDRESS = "nothere.invalid"
        Dim f As f메인화면 = Global.NordaRia.My.MyProject.Forms.f메인화면
        Return Dialogs(DialogResult.OK,
            Sub()
                f.Show()
                Dim dtEnd As Date = Now.AddSeconds(30)
                Do While Scalar("SELECT COUNT(*) FROM TBCONFIG WHERE CONFIGID IN ('SITE_GUID', 'REMOTE_BACKUP_CHECKED')") <> "2" And Now < dtEnd
                    Application.DoEvents()
                Loop
            End Sub, pOnDialog)
    End Function

    ''' <summary>Starts on a database that has had its first start and logs in as 최고관리자.</summary>
    Private Shared Function StartLoggedIn() As f메인화면
        NewDb()
        Exec("CREATE TABLE tbConfig (ConfigID TEXT(50), ConfigValue TEXT(50), CONSTRAINT TBCONFIG_PK PRIMARY KEY (ConfigID))",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('SYSTEM_UPDATE', '0')",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REMOTE_BACKUP_CHECKED', '1')")
        Start(Sub(pForm As Form)
                  If TypeOf pForm Is LoginForm1 Then
                      CType(pForm, LoginForm1).PasswordTextBox.Text = "1234"
                      CType(pForm, LoginForm1).btnConfirm.PerformClick()
                  End If
              End Sub)
        Return Global.NordaRia.My.MyProject.Forms.f메인화면
    End Function

    ''' <summary>Ends the program with Yes at the exit prompt.</summary>
    Private Shared Sub Quit(ByVal f As f메인화면)
        Dialogs(DialogResult.Yes, AddressOf f.Close)
        RemoveHandler pDeviceComm.evDeviceConnect, AddressOf f.OnRecvDeviceConnect
        RemoveHandler pDeviceComm.evDeviceDisConnect, AddressOf f.OnRecvDeviceDisconnect
        NETWORK_CHECK_ADDRESS = szNetworkCheck
        Assert.True(f.IsDisposed)
    End Sub

    ''' <summary>
    ''' The first start writes the INI, copies in the blank database and brings it to the last version, refuses a
    ''' wrong password and a login with no operator chosen, logs 중간관리자 in with his rights and menus, and keeps the backup consent open until it is saved.
    ''' </summary>
    <Fact>
    Public Sub FirstStartSetsUpTheDatabaseLogsInAndTakesTheBackupConsent()
        Dim szDir As String = NewDb()
        DB_FILE_BLANK = Path.Combine(szDir, "Patrol_Blank.mdb")
        File.Move(DB_FILE, DB_FILE_BLANK)
        Dim bConsentOpen As Boolean
        Dim szTexts = Start(
            Sub(pForm As Form)
                If TypeOf pForm Is LoginForm1 Then
                    Dim pLogin As LoginForm1 = pForm
                    pLogin.PasswordTextBox.Text = "9999"
                    pLogin.btnConfirm.PerformClick()
                    pLogin.ComboBox1.SelectedIndex = -1
                    pLogin.PasswordTextBox.Text = "9999"
                    pLogin.btnConfirm.PerformClick()
                    pLogin.ComboBox1.SelectedItem = "중간관리자"
                    pLogin.PasswordTextBox.Text = "1234"
                    pLogin.btnConfirm.PerformClick()
                ElseIf TypeOf pForm Is f업데이트안내 Then
                    pForm.Close()
                ElseIf TypeOf pForm Is f설정_원격데이터백업 Then
                    Dim pConsent As f설정_원격데이터백업 = pForm
                    pConsent.Close()
                    For Each pBox As TextBox In {pConsent.tbCompanyNo1, pConsent.tbCompanyName, pConsent.tbPresident, pConsent.tbAddress1,
                                                 pConsent.tbPhone1_1, pConsent.tbChargeName, pConsent.tbChargeTel1}
                        pBox.Text = "1"
                    Next
                    pConsent.RadioButton1.Checked = True
                    pConsent.btnRemoteBackup.PerformClick()
                    bConsentOpen = pConsent.Visible
                    pConsent.tbChargeEMail.Text = "a@b.example"
                    pConsent.btnRemoteBackup.PerformClick()
                End If
            End Sub)
        Dim f As f메인화면 = Global.NordaRia.My.MyProject.Forms.f메인화면
        Try
            Assert.Equal({"비밀번호가 틀렸습니다.", "비밀번호가 틀렸습니다.", "담당자 이메일이 입력되지 않았습니다."}, szTexts)
            Assert.True(bConsentOpen)
            Assert.Equal(DB_FILE, GetConfigValue("DATABASE", "FILE"))
            Assert.Equal("20190811.002", Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'DB_VER'"))
            Assert.Equal("23:59:59", Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_TIME_END'"))
            Assert.Equal("1", Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORT_FORM'"))
            Assert.Equal("12", Scalar("SELECT COUNT(*) FROM tbPatrolSchedule"))
            Assert.True(Guid.TryParse(Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'SITE_GUID'"), Nothing))
            Assert.Equal("1--", Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_TEL1'"))
            Assert.Equal("중간관리자", Global.NordaRia.My.Settings.LASTLOGIN)
            Assert.Equal({True, True, False, False}, {pUserGrant.Grant_Search, pUserGrant.Grant_Print, pUserGrant.Grant_Save, pUserGrant.Grant_Delete})
            Assert.False(f.운영자설정ToolStripMenuItem.Enabled Or f.데이터복구ToolStripMenuItem.Enabled Or f.Button1.Enabled)
            Assert.True(f.일반검색ToolStripMenuItem.Enabled)
        Finally
            Quit(f)
        End Try
    End Sub

    ''' <summary>
    ''' Each toolbar button and menu opens its screen in a tab, a second click selects it, the four registration and
    ''' collection screens exclude each other, and a screen's 닫기 removes its tab and selects the one after it.
    ''' </summary>
    <Fact>
    Public Sub ToolbarAndMenusOpenScreensInTabs()
        Dim f As f메인화면 = StartLoggedIn()
        Try
            Dim pTabs As TabControl = f.VsTabControl1
            Dim pOpen = Function(pClick As Action, szTitle As String, pType As Type) As Boolean
                            pClick()
                            Return pTabs.SelectedTab.Text = szTitle AndAlso pTabs.SelectedTab.Controls(0).GetType() Is pType
                        End Function
            ' A toolbar button is clicked where it is drawn (the n-th of the row).
            Dim pButton = Function(n As Integer) As Action
                              Dim pHit As Control = f.FlowLayoutPanel1.GetChildAtPoint(New Drawing.Point(82 + 164 * n, 25))
                              Return Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pHit, {EventArgs.Empty})
                          End Function
            Assert.True(pOpen(pButton(0), "순찰리더기등록", GetType(f순찰리더기등록)))
            Assert.True(pOpen(pButton(1), "순찰자등록", GetType(f순찰자등록)))
            Assert.True(pOpen(pButton(2), "순찰지점등록", GetType(f순찰지점등록)))
            Assert.True(pOpen(pButton(3), "순찰기록수집", GetType(f순찰기록수집)))
            Assert.True(pOpen(pButton(4), "순찰기록검색", GetType(f순찰보고서)))
            Assert.True(pOpen(AddressOf f.순찰자등록ToolStripMenuItem.PerformClick, "순찰자등록", GetType(f순찰자등록)))
            Assert.True(pOpen(AddressOf f.회차별순찰기록ToolStripMenuItem.PerformClick, "회차별순찰기록", GetType(f회차별순찰보고서)))
            Assert.True(pOpen(AddressOf f.순찰자별검색ToolStripMenuItem.PerformClick, "순찰자별 순찰보고서", GetType(f순찰보고서)))
            Assert.True(pOpen(AddressOf f.시차별순찰기록ToolStripMenuItem.PerformClick, "시간별순찰기록", GetType(f시간별순찰보고서)))
            Assert.True(pOpen(AddressOf f.기기별검색ToolStripMenuItem.PerformClick, "기기별 순찰보고서", GetType(f순찰보고서)))
            Assert.True(pOpen(AddressOf f.기간별검색ToolStripMenuItem.PerformClick, "기간별 순찰보고서", GetType(f순찰보고서)))
            Assert.True(pOpen(AddressOf f.일자별미순찰ToolStripMenuItem.PerformClick, "일자별미순찰보고서", GetType(f일자별미순찰보고서)))
            Assert.True(pOpen(AddressOf f.기간별미순찰누락보고서ToolStripMenuItem.PerformClick, "기간별미순찰보고서", GetType(f기간별미순찰보고서)))
            Assert.True(pOpen(AddressOf f.기간별이상상황ToolStripMenuItem.PerformClick, "기간별 이상상황 순찰보고서", GetType(f순찰보고서)))
            Assert.True(pOpen(AddressOf f.일반검색ToolStripMenuItem.PerformClick, "순찰기록검색", GetType(f순찰보고서)))
            Dim szTitles = pTabs.TabPages.Cast(Of TabPage)().Select(Function(pTab) pTab.Text).ToArray()
            Assert.Equal({"NORLEREL", "순찰기록검색", "순찰자등록", "회차별순찰기록", "순찰자별 순찰보고서", "시간별순찰기록", "기기별 순찰보고서",
                          "기간별 순찰보고서", "일자별미순찰보고서", "기간별미순찰보고서", "기간별 이상상황 순찰보고서"}, szTitles)
            Assert.True(pOpen(AddressOf f.순찰지점등록ToolStripMenuItem.PerformClick, "순찰지점등록", GetType(f순찰지점등록)))
            Assert.True(pOpen(AddressOf f.순찰기록다운로드ToolStripMenuItem.PerformClick, "순찰기록수집", GetType(f순찰기록수집)))
            Assert.True(pOpen(AddressOf f.순찰리더기등록ToolStripMenuItem.PerformClick, "순찰리더기등록", GetType(f순찰리더기등록)))
            Assert.Equal(szTitles.Length, pTabs.TabCount)
            pTabs.SelectedIndex = 1
            CType(pTabs.TabPages(1).Controls(0), f순찰보고서).btnClose.PerformClick()
            Assert.Equal("회차별순찰기록", pTabs.SelectedTab.Text)
            Assert.Equal(szTitles.Length - 1, pTabs.TabCount)
        Finally
            Quit(f)
        End Try
    End Sub

    ''' <summary>메뉴얼보기 without the PDF and 장치관리자 without devmgmt.msc give their messages, the About box shows the version, and No at the exit prompt keeps the program open.</summary>
    <Fact>
    Public Sub HelpMenusAndTheExitPrompt()
        Dim f As f메인화면 = StartLoggedIn()
        Try
            Assert.Equal({"메뉴얼 파일이 없습니다."}, Dialogs(DialogResult.OK, AddressOf f.메뉴얼보기ToolStripMenuItem.PerformClick))
            Assert.Equal({"장치관리자를 열 수 없습니다."}, Dialogs(DialogResult.OK, AddressOf f.장치관리자ToolStripMenuItem.PerformClick))
            Dim szVersion As String = ""
            Dialogs(DialogResult.OK, AddressOf f.소프트웨어저작권ToolStripMenuItem.PerformClick,
                               Sub(pAbout As fAboutBox)
                                   szVersion = pAbout.LabelVersion.Text
                                   pAbout.btnClose.PerformClick()
                               End Sub)
            Assert.Equal("버전 " & GetType(f메인화면).Assembly.GetName().Version.ToString(), szVersion)
            Assert.Equal({"galvania 패트롤 프로그램을 종료하시겠습니까?"}, Dialogs(DialogResult.No, AddressOf f.Close))
            Assert.True(f.Visible)
        Finally
            Quit(f)
        End Try
    End Sub
End Class
