Imports System.Reflection
Imports NordaRia

Public Class FormsTests
    <Fact>
    Public Sub CompanySaveIsShownOnReloadAndNeedsItsName()
        NewDb()
        ' With Grant's second argument off, saving still works here, while the delete tests below
        ' are refused.
        Grant(True, False)
        Using f As New f사업장등록
            f.Show()
            ' An empty company name is refused with a message before anything is stored.
            Assert.Equal({"상호가 입력되지 않았습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
            f.TextBox1.Text = "순찰상사"
            f.TextBox6.Text = "02-123-4567"
            f.TextBox8.Text = "/tmp/logo.png"
            Assert.Equal({"사업장 정보가 저장되었습니다."}, Dialogs(DialogResult.OK, AddressOf f.btnSave.PerformClick))
        End Using
        ' The logo path is stored as COM_PHOTO.
        Assert.Equal("/tmp/logo.png", Scalar("SELECT COM_PHOTO FROM TBCOMPANY"))
        ' A fresh form must read the saved values back from the database.
        Using f As New f사업장등록
            f.Show()
            Assert.Equal("순찰상사", f.TextBox1.Text)
            Assert.Equal("02-123-4567", f.TextBox6.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckCodesAreSavedAndDeleted()
        NewDb()
        Grant(True, True)
        Using f As New f순찰이상상황등록
            f.Show()
            f.TextBox1.Text = "01"
            f.TextBox2.Text = "문 열림"
            ' Yes answers any confirmation the save may ask.
            Dialogs(DialogResult.Yes, AddressOf f.btnSave.PerformClick)
            Assert.Equal("문 열림", f.DataGridView1.Rows(0).Cells("이상상황").Value)
            Grant(True, False)
            ' Without the right, delete shows only the refusal and asks nothing.
            Assert.Equal({"권한이 없습니다."}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            Grant(True, True)
            ' With the right, one confirmation is asked; Yes removes the only row.
            Assert.Equal({"선택하신 이상상황을 삭제하시겠습니까?"}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            Assert.Equal(0, f.DataGridView1.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub RecordDeleteRemovesTheRangeAndSaysHowMany()
        NewDb()
        ' Records on the 5th, 6th and 7th; the chosen range takes in the first two.
        Exec("INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_RDR) VALUES ('20240305', '093000', '001')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_RDR) VALUES ('20240306', '100000', '001')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_RDR) VALUES ('20240307', '093000', '001')")
        Using f As New f순찰기록삭제
            f.Show()
            f.DateTimePicker1.Value = #3/5/2024#
            f.DateTimePicker2.Value = #3/6/2024#
            Grant(True, False)
            Assert.Equal({"권한이 없습니다."}, Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
            Grant(True, True)
            ' Both the prompt and the result message give the count, here 2.
            Assert.Equal({"2024-03-05 - 2024-03-06 순찰기록 2건을 삭제하시겠습니까?", "순찰기록 2건을 삭제하였습니다."},
                         Dialogs(DialogResult.Yes, AddressOf f.btnDelete.PerformClick))
        End Using
        ' Only the record outside the range, the 7th, remains.
        Assert.Equal("20240307", Scalar("SELECT RCV_DT FROM TBRCVDATA"))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM TBRCVDATA"))
    End Sub

    <Fact>
    Public Sub DataCopyPutsTheDatabaseInTheChosenFolder()
        ' NewDb returns the folder holding the test database.
        Dim szDir As String = NewDb()
        Dim szTarget As String = Directory.CreateDirectory(Path.Combine(szDir, "usb")).FullName
        Using f As New f자료복사
            f.Show()
            f.TextBox1.Text = szTarget
            Dim szTexts = Dialogs(DialogResult.OK, AddressOf f.btnCopy.PerformClick)
            ' The single message names the target folder.
            Assert.Contains(szTarget, szTexts.Single())
        End Using
        ' The copy must be byte-for-byte the database, named Patrol.mdb.
        Assert.Equal(File.ReadAllBytes(DB_FILE), File.ReadAllBytes(Path.Combine(szTarget, "Patrol.mdb")))
    End Sub

    ''' <summary>The record edit opens from a double-click in 순찰보고서; OK after a save, Retry after a delete.</summary>
    <Fact>
    Public Sub RecordEditFromTheReportSavesAndDeletes()
        NewDb()
        Grant(True, True)
        ' One check code and one record are added, with a PatrolSeq column on TBRCVDATA.
        Exec("ALTER TABLE TBRCVDATA ADD COLUMN PatrolSeq INTEGER",
             "INSERT INTO TBCHECKCD (CHECKCODE, CHECKNAME) VALUES ('01', '문 열림')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_NB, CRD_RDR, RDR_NM, DEPT_NM, COM_NM) VALUES ('20240305', '093000', 'P1', '001', '정문', '', '')")
        Using f As New f순찰보고서 With {.Title = "순찰기록검색"}
            f.Show()
            f.DateTimePicker1.Value = #3/5/2024#
            f.DateTimePicker2.Value = #3/5/2024#
            ' An end time of 23:59:59 keeps the 09:30:00 record inside the search.
            f.DateTimePicker4.Value = #1/1/2015 11:59:59 PM#
            f.btnSearch.PerformClick()
            Dim pResult As DialogResult
            ' The private double-click handler is invoked by reflection on column 1 of row 0.
            Dim pDoubleClick As Action = Sub() f.GetType().GetMethod("DataGridView1_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.DataGridView1, New DataGridViewCellEventArgs(1, 0)})
            Dialogs(DialogResult.Yes, pDoubleClick,
                    Sub(pEdit As f순찰기록수정)
                        Assert.Equal("정문", pEdit.TextBox4.Text)
                        pEdit.ComboBox1.SelectedItem = "문 열림"
                        pEdit.TextBox6.Text = "잠금"
                        pEdit.btnSave.PerformClick()
                        ' DialogResult is captured inside the handler, while the edit form is
                        ' still at hand.
                        pResult = pEdit.DialogResult
                    End Sub)
            Assert.Equal(DialogResult.OK, pResult)
            ' The grid reloads, so the row shows the new check name, and the text from TextBox6 is
            ' stored in COM_NM.
            Assert.Equal("문 열림", f.DataGridView1.Rows(0).Cells("이상상황").Value)
            Assert.Equal("잠금", Scalar("SELECT COM_NM FROM TBRCVDATA"))
            Dialogs(DialogResult.Yes, pDoubleClick, Sub(pEdit As f순찰기록수정)
                                                        pEdit.btnDelete.PerformClick()
                                                        pResult = pEdit.DialogResult
                                                    End Sub)
            ' Delete ends the edit with Retry, and the report drops the row.
            Assert.Equal(DialogResult.Retry, pResult)
            Assert.Equal(0, f.DataGridView1.Rows.Count)
        End Using
    End Sub

    ''' <summary>A print from 순찰기록검색 shows the report in f출력미리보기's viewer, titled as 종합 순찰보고서 (REPORTTITLE_004).</summary>
    <Fact>
    Public Sub PrintPreviewShowsTheReport()
        NewDb()
        ' UpdateDb brings the schema up to date so that the report title can be read from
        ' TBCONFIG.
        UpdateDb()
        Grant(True, True)
        Exec("INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_NB, CRD_RDR, RDR_NM, EMP_NM) VALUES ('20240305', '093000', 'P1', '001', '정문', '홍길동')",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_004', '종합 점검표')")
        Dim szShown As String
        Using f As New f순찰보고서 With {.Title = "순찰기록검색"}
            f.Show()
            f.DateTimePicker1.Value = #3/5/2024#
            f.DateTimePicker2.Value = #3/5/2024#
            f.btnSearch.PerformClick()
            ' PrintText presses the print button and returns the text the preview shows.
            szShown = PrintText(f.btnPrint)
        End Using
        Assert.Contains("종합 점검표", szShown)
        Assert.Contains("정문", szShown)
        Assert.Contains("홍길동", szShown)
    End Sub

    ''' <summary>
    ''' The toolbar's VSImageButton: selecting one before it is placed in a container is kept; once placed, selecting
    ''' one unselects its siblings unless its UnselectOtherButtons is off.
    ''' </summary>
    <Fact>
    Public Sub ImageButtonsUnselectTheirSiblingsOnlyWhenAsked()
        ' pFirst is selected while it has no parent, and that choice is kept.
        Dim pFirst As New VSImageButton With {.Selectable = True, .Selected = True}
        Dim pSecond As New VSImageButton With {.Selectable = True, .UnselectOtherButtons = False}
        Using pPanel As New Panel
            pPanel.Controls.AddRange({pFirst, pSecond})
            ' pSecond has UnselectOtherButtons off, so pFirst stays selected.
            pSecond.Selected = True
            Assert.True(pFirst.Selected)
            pFirst.Selected = False
            ' Selecting pFirst again unselects its sibling pSecond.
            pFirst.Selected = True
            Assert.False(pSecond.Selected)
        End Using
    End Sub

    ''' <summary>The start after an update shows the update notice once and clears SYSTEM_UPDATE.</summary>
    <Fact>
    Public Sub CheckUpdateShowsTheNoticeAfterAnUpdate()
        NewDb()
        ' tbConfig is built by hand with SYSTEM_UPDATE set to 1.
        Exec("CREATE TABLE tbConfig (ConfigID TEXT(50), ConfigValue TEXT(50), CONSTRAINT TBCONFIG_PK PRIMARY KEY (ConfigID))",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('SYSTEM_UPDATE', '1')")
        Dim nShown As Integer = 0
        Using f As New f메인화면
            ' CheckUpdate is private, so it is reached by reflection.
            Dim pCheck As Action = Sub() f.GetType().GetMethod("CheckUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
            Dialogs(DialogResult.OK, pCheck, Sub(pNotice As f업데이트안내)
                                                 nShown += 1
                                                 pNotice.Close()
                                             End Sub)
            Assert.Equal("0", Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'SYSTEM_UPDATE'"))
            ' With the flag now 0, the second run must not show the notice, so nShown stays 1.
            Dialogs(DialogResult.OK, pCheck, Sub(pNotice As f업데이트안내) nShown += 1)
        End Using
        Assert.Equal(1, nShown)
    End Sub
End Class
