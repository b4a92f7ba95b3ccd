Imports System.Reflection
Imports System.Threading
Imports NordaRia

''' <summary>The reader panel of the main window, record collection and the registration screens, with the reader file as the reader.</summary>
Public Class ReaderTests
    ''' <summary>Clicks a button of a window that is not shown, through its own Click handlers.</summary>
    Private Shared Sub Click(ByVal pButton As Control)
        ' OnClick is protected, so it is reached through reflection. It raises Click on the
        ' button's own handlers even though the window is never shown, whereas PerformClick only
        ' acts on a button that can be selected.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pButton, {EventArgs.Empty})
    End Sub

    Private Shared Function Rows(ByVal szSQL As String) As String()
        ' Opens its own connection on DB_FILE at each call and joins each row's fields with "|",
        ' so a row compares as one string, e.g. "001|galvania1|0000001A".
        Return New CLibrary.MSACCESS(DB_FILE, "").GetDataTable(szSQL).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
    End Function

    ''' <summary>The reader as connected: a fresh cls통신 on the reader file.</summary>
    Private Shared Sub Connect(ByVal szFile As String)
        ' Replaces the shared pDeviceComm with one already marked connected, with DevicePath set
        ' to the reader file and device ID 0000001A. The screens under test then work on that file
        ' without a connect step.
        pDeviceComm = New cls통신 With {.DevicePath = szFile, .DeviceID = "0000001A", .IsDeviceConnect = True}
    End Sub

    <Fact>
    Public Sub ReaderPanelConnectsRegistersAndRunsEachCommand()
        NewDb()
        UpdateDb()
        ' The reader file reaches the connect code through the NODRIVERSTICK variable. Its 3600
        ' puts the reader clock about an hour ahead, which the first Button2 check expects, and
        ' the file holds one record.
        Environment.SetEnvironmentVariable("NODRIVERSTICK", NewReaderFile(3600, "2024-03-05 09:30:00|196615"))
        ' The cls통신 starts unconnected, so btnConnectStart has to do the connect through the event
        ' handlers hooked below.
        pDeviceComm = New cls통신
        ' The saved login is put back in Finally, because MySettings.Default is shared by every
        ' test in the process.
        Dim szLogin As String = NordaRia.My.MySettings.Default.LASTLOGIN
        NordaRia.My.MySettings.Default.LASTLOGIN = "중간관리자" ' whose connect leaves the reader's clock as it is
        Using f As New f메인화면
            ' Reading Handle creates the window handle, which Invoke needs even on a window that
            ' is never shown.
            Dim pHandle As IntPtr = f.Handle ' the reader thread Invokes on this window
            ' As Form1_Load does.
            AddHandler pDeviceComm.evDeviceConnect, AddressOf f.OnRecvDeviceConnect
            AddHandler pDeviceComm.evDeviceDisConnect, AddressOf f.OnRecvDeviceDisconnect
            Try
                ' The connect notice is a message box answered OK. The loop pumps messages for up
                ' to 10 seconds until the connect event has put 001 into TextBox1, then pumps once
                ' more after half a second so the remaining updates land.
                Dim szNotice = Dialogs(DialogResult.OK, Sub()
                                                            Click(f.btnConnectStart)
                                                            Dim dtEnd As Date = Now.AddSeconds(10)
                                                            While f.TextBox1.Text <> "001" AndAlso Now < dtEnd
                                                                Application.DoEvents()
                                                            End While
                                                            Thread.Sleep(500)
                                                            Application.DoEvents()
                                                        End Sub)
                Assert.Equal({"순찰기 [ 001. galvania1 ]가 연결되었습니다."}, szNotice)
                ' Connecting registers the reader: one TBPATROLMC row, 001, named galvania1,
                ' holding the reader's device ID.
                Assert.Equal("001|galvania1|0000001A", Rows("SELECT PT_NID, PT_NAME, DeviceID FROM TBPATROLMC").Single())
                Assert.Equal("순찰기가 연결되었습니다.", f.Label5.Text)

                ' Button2 shows the reader clock on the second line of Label5, still an hour
                ' ahead. After Button1 sets the clock, the next read must be within 10 seconds of
                ' now.
                Click(f.Button2)
                Assert.InRange(CDate(f.Label5.Text.Split(vbLf)(1)), Now.AddSeconds(3590), Now.AddSeconds(3610))
                Click(f.Button1)
                Assert.Equal("시간설정이 완료되었습니다.", f.Label5.Text)
                Click(f.Button2)
                Assert.InRange(CDate(f.Label5.Text.Split(vbLf)(1)), Now.AddSeconds(-10), Now.AddSeconds(10))
                ' Button3 reports the one record in the reader file; Button4 reports the reader
                ' version.
                Click(f.Button3)
                Assert.Equal("순찰자료 : 1건", f.Label5.Text)
                Click(f.Button4)
                Assert.Equal("순찰기버전 : NDS 2.1", f.Label5.Text)
                ' Answering No to the delete question leaves the one record in place; answering
                ' Yes below clears it to 0.
                Assert.Equal({"순찰자료를 전체삭제 하시겠습니까?"}, Dialogs(DialogResult.No, Sub() Click(f.Button5)))
                Assert.Equal(1, pDeviceComm.순찰기록수())
                Dialogs(DialogResult.Yes, Sub() Click(f.Button5))
                Assert.Equal("순찰자료 전체삭제 완료", f.Label5.Text)
                Assert.Equal(0, pDeviceComm.순찰기록수())

                ' The disconnect is reported through an event, so messages are pumped before the
                ' label, the disabled Panel1 and the re-enabled start button are checked.
                Click(f.btnConnectStop)
                Application.DoEvents()
                Assert.Equal("연결이 해제되었습니다.", f.Label5.Text)
                Assert.False(f.Panel1.Enabled)
                Assert.True(f.btnConnectStart.Enabled)
            Finally
                ' Runs even when an assertion fails: disconnect, unhook the handlers from the form
                ' about to be disposed, clear NODRIVERSTICK and restore the login.
                pDeviceComm.DeviceConnect(False)
                RemoveHandler pDeviceComm.evDeviceConnect, AddressOf f.OnRecvDeviceConnect
                RemoveHandler pDeviceComm.evDeviceDisConnect, AddressOf f.OnRecvDeviceDisconnect
                Environment.SetEnvironmentVariable("NODRIVERSTICK", Nothing)
                NordaRia.My.MySettings.Default.LASTLOGIN = szLogin
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub CollectionStoresNamedRecordsWithTheirRoundAndEmptiesTheReader()
        NewDb()
        UpdateDb()
        Exec("INSERT INTO TBMEMBER (SFT_NB, CRD_NB, EMP_NM) VALUES ('0000300007', '0000300007', '홍길동')",
             "INSERT INTO TBPATROLPOINT (PT_ID, PT_NO, PT_PNAME) VALUES ('0000100000', 1, '정문')",
             "UPDATE tbPatrolSchedule SET ScheduleUsed = 1, StartTime = '09:00:00', EndTime = '09:59:59' WHERE ScheduleNo = 2")
        ' The stored records carry this number as CRD_RDR, and 001 appears in every expected row.
        READER_NO = "001"
        ' Four records, of which the 09:41:09 one repeats the 09:41:02 point seven seconds later;
        ' only three are expected to be stored, hence 3/4 below.
        Dim szFile As String = NewReaderFile(0, "2024-03-05 09:30:00|196615", "2024-03-05 09:41:02|65536", "2024-03-05 09:41:09|65536", "2024-03-05 10:05:00|65537")
        Using f As New f순찰기록수집
            f.Show()
            pDeviceComm = New cls통신
            ' With the fresh, unconnected cls통신 the button only warns and reads nothing.
            Assert.Equal({"순찰리더기가 연결되어 있지 않습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnStart.PerformClick))
            Connect(szFile)
            Assert.Equal({"순찰기록 다운로드가 완료되었습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnStart.PerformClick))
            Assert.Equal("3/4", f.TextBox1.Text)
            ' A successful download empties the reader, so a second click finds nothing to
            ' receive.
            Assert.Equal({"수신할 순찰기록이 없습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnStart.PerformClick))
        End Using
        ' Each record takes the member name 홍길동. Scans inside the 09:00 to 09:59:59 window get
        ' round 1, while the 10:05 scan, outside every window, gets 0; its tag is in no
        ' TBPATROLPOINT row, so it is named 미등록 순찰지점.
        Assert.Equal({"20240305|093000|S|0000300007|홍길동|001|순찰시작|1",
                      "20240305|094102|P|0000100000|홍길동|001|정문|1",
                      "20240305|100500|P|0000100001|홍길동|001|미등록 순찰지점|0"},
                     Rows("SELECT RCV_DT, RCV_TM, RCV_TY, CRD_NB, EMP_NM, CRD_RDR, RDR_NM, PATROLSEQ FROM TBRCVDATA ORDER BY RCV_TM"))
        Assert.Equal(0, pDeviceComm.순찰기록수())

        ' A record that cannot be stored stays on the reader.
        Exec("CREATE TRIGGER NoStore BEFORE INSERT ON TBRCVDATA BEGIN SELECT RAISE(ABORT, 'locked'); END")
        ' From here every insert into TBRCVDATA fails. The connection made by Connect above reads
        ' this one new record, and because it cannot be stored it must stay on the reader although
        ' the download still reports completion.
        NewReaderFile(0, "2024-03-06 09:30:00|196615")
        Using f As New f순찰기록수집
            f.Show()
            Assert.Equal({"순찰기록 다운로드가 완료되었습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnStart.PerformClick))
        End Using
        Assert.Equal(1, pDeviceComm.순찰기록수())
    End Sub

    <Fact>
    Public Sub ReaderRegistrationChecksSavesTakesTheReaderIdAndDeletes()
        NewDb()
        UpdateDb()
        Grant(True, True)
        Connect(NewReaderFile(0))
        Using f As New f순찰리더기등록
            f.Show()
            ' With no reader registered yet, the form proposes 001.
            Assert.Equal("001", f.TextBox5.Text)
            f.TextBox1.Text = "정문 리더기"
            ' Reader IDs must lie from 001 to 255, so both 256 and 1000 are refused before
            ' anything else is checked.
            For Each szID As String In {"256", "1000"}
                f.TextBox5.Text = szID
                Assert.Equal({"순찰리더기ID는 001부터 255까지 가능합니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            Next
            ' 7 is in range, so the empty name is the check that fails next.
            f.TextBox5.Text = "7"
            f.TextBox1.Text = ""
            Assert.Equal({"순찰기명을 입력하여 주십시오."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            f.TextBox1.Text = "정문 리더기"
            ' btnGetID takes the device ID from the connected reader; it shows up as 0000001A in
            ' the saved row below.
            Assert.Equal({"순찰리더기ID 가져오기를 완료하였습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnGetID.PerformClick))
            ' Both saves are answered Yes. The single row afterwards, with 김관리, shows that the
            ' second save updated reader 7, stored as 007, instead of adding a second row.
            Assert.Equal({"단말기 정보를 저장하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick))
            f.TextBox2.Text = "김관리"
            Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick)
            Assert.Equal({"007|정문 리더기|김관리|0000001A"}, Rows("SELECT PT_NID, PT_NAME, PT_ADMIN1, DeviceID FROM TBPATROLMC"))
            ' Saving also refreshes the shared READER_NAME map.
            Assert.Equal("정문 리더기", READER_NAME("007"))
            f.btnNew.PerformClick()
            ' With only 007 registered, New proposes 008.
            Assert.Equal("008", f.TextBox5.Text)
            f.TextBox5.Text = "7"
            ' After the delete is confirmed the grid is empty and the ID box falls back to 001.
            ' Deleting 7 a second time is refused because it is no longer registered.
            Assert.Equal({"선택하신 순찰리더기를 삭제하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            Assert.Equal(0, f.DataGridView1.Rows.Count)
            Assert.Equal("001", f.TextBox5.Text)
            Assert.Equal({"등록된 순찰리더기ID가 아닙니다."}, Dialogs(DialogResult.OK, AddressOf f.btnDelete.PerformClick))
            Assert.NotNull(LastIcon)
        End Using
    End Sub

    <Fact>
    Public Sub MemberRegistrationSavesDeletesAndBulkRegistersTheReadersTags()
        NewDb()
        UpdateDb()
        Grant(True, True)
        ' Three records, the first and third with the same tag, so the bulk screen below is
        ' expected to yield two members.
        Connect(NewReaderFile(0, "2024-03-05 09:30:00|196615", "2024-03-05 09:31:00|196616", "2024-03-05 09:32:00|196615"))
        Using f As New f순찰자등록
            f.Show()
            f.TextBox1.Text = "0000000001"
            ' Only the ID is filled, so the missing name is refused before the save question.
            Assert.Equal({"순찰자성명이 입력되지 않았습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            f.TextBox2.Text = "홍길동"
            Assert.Equal({"순찰자 정보를 저장하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick))
            f.TextBox3.Text = "010-1234-5678"
            f.TextBox4.Text = "야간"
            Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick)
            ' The card number is stored equal to the ID; TextBox4 is not among the columns
            ' checked.
            Assert.Equal({"0000000001|0000000001|홍길동|010-1234-5678"}, Rows("SELECT SFT_NB, CRD_NB, EMP_NM, EMP_HP FROM TBMEMBER"))
            Assert.Equal({"순찰자 정보를 삭제하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            Assert.Equal(0, f.DataGridView1.Rows.Count)
            ' Deleting clears all four text boxes.
            Assert.Equal("|||", String.Join("|", f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text, f.TextBox4.Text))

            ' The callback drives the bulk form that Button2 opens, and every question is answered
            ' Yes. Button1 fills the grid from the reader, the first save is refused because names
            ' are missing, and the save after naming both rows stores them.
            Dim szTexts = Dialogs(DialogResult.Yes, AddressOf f.Button2.PerformClick,
                                  Sub(pBulk As f순찰자일괄등록)
                                      pBulk.Button1.PerformClick()
                                      pBulk.btnSave.PerformClick()
                                      pBulk.DataGridView1.Rows(0).Cells("순찰자성명").Value = "김순찰"
                                      pBulk.DataGridView1.Rows(1).Cells("순찰자성명").Value = "이순찰"
                                      pBulk.btnSave.PerformClick()
                                  End Sub)
            ' In order: the save question, the refusal, the save question again, then the
            ' completion notice.
            Assert.Equal({"순찰자를 저장하시겠습니까?", "순찰지정을 입력하세요.", "순찰자를 저장하시겠습니까?", "순찰자 등록을 완료했습니다."}, szTexts)
            Assert.Equal(2, f.DataGridView1.Rows.Count)
        End Using
        ' Two distinct tags give two members, and the bulk registration leaves the reader empty.
        Assert.Equal({"0000300007|김순찰", "0000300008|이순찰"}, Rows("SELECT CRD_NB, EMP_NM FROM TBMEMBER ORDER BY SFT_NB"))
        Assert.Equal(0, pDeviceComm.순찰기록수())
    End Sub

    <Fact>
    Public Sub PointRegistrationSavesDeletesAndBulkRegistersTheReadersTags()
        NewDb()
        UpdateDb()
        Grant(True, True)
        ' Two distinct tags, which the bulk screen below turns into two points.
        Connect(NewReaderFile(0, "2024-03-05 09:30:00|65536", "2024-03-05 09:31:00|65537"))
        Using f As New f순찰지점등록
            f.Show()
            ' Fields are checked in order: first the point ID, then, once the ID and number are
            ' filled, the name.
            Assert.Equal({"순찰지점ID가 입력되지 않았습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            f.TextBox1.Text = "0000000001"
            f.TextBox2.Text = "3"
            Assert.Equal({"순찰지점명칭이 입력되지 않았습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            f.TextBox3.Text = "후문"
            Assert.Equal({"순찰지점 정보를 저장하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick))
            ' Saving again with 동문 updates the same point instead of adding one, and its 순찰순번 3
            ' shows in the grid.
            f.TextBox3.Text = "동문"
            Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick)
            Assert.Equal({"0000000001|3|동문"}, Rows("SELECT PT_ID, PT_NO, PT_PNAME FROM TBPATROLPOINT"))
            Assert.Equal(3, Val(f.DataGridView1.Rows(0).Cells("순찰순번").Value))
            Assert.Equal({"순찰지점 정보를 삭제하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            ' Deleting clears the ID box. Deleting 0000000001 again is refused because that point
            ' is no longer registered.
            Assert.Equal("", f.TextBox1.Text)
            f.TextBox1.Text = "0000000001"
            Assert.Equal({"등록된 순찰지점ID가 아닙니다."}, Dialogs(DialogResult.OK, AddressOf f.btnDelete.PerformClick))
            Assert.NotNull(LastIcon)

            ' The first save, with names but no 순찰순번, is refused. After the numbers 1 and 2 are
            ' filled in, the second save stores both points.
            Dim szTexts = Dialogs(DialogResult.Yes, AddressOf f.Button2.PerformClick,
                                  Sub(pBulk As f순찰지점일괄등록)
                                      pBulk.Button1.PerformClick()
                                      pBulk.DataGridView1.Rows(0).Cells("순찰지점명").Value = "정문"
                                      pBulk.DataGridView1.Rows(1).Cells("순찰지점명").Value = "주차장"
                                      pBulk.btnSave.PerformClick()
                                      pBulk.DataGridView1.Rows(0).Cells("순찰순번").Value = "1"
                                      pBulk.DataGridView1.Rows(1).Cells("순찰순번").Value = "2"
                                      pBulk.btnSave.PerformClick()
                                  End Sub)
            Assert.Equal({"순찰지점을 저장하시겠습니까?", "순찰순번 항목을 입력하세요.", "순찰지점을 저장하시겠습니까?", "순찰지점 등록을 완료했습니다."}, szTexts)
            Assert.Equal(2, f.DataGridView1.Rows.Count)
        End Using
        ' The two tags are stored under their names and numbers, in 순찰순번 order.
        Assert.Equal({"0000100000|1|정문", "0000100001|2|주차장"}, Rows("SELECT PT_ID, PT_NO, PT_PNAME FROM TBPATROLPOINT ORDER BY PT_NO"))
    End Sub
End Class
