Imports NordaRia

''' <summary>The report screens: search, print (the preview's text) and their rights.</summary>
Public Class ReportTests
    ''' <summary>
    ''' The updated blank database with three points (정문, 후문, 창고 in PT_NO order), 정문 scanned on
    ''' 2024-03-05 at 09:30 and 09:50, 후문 on 2024-03-06 at 10:15, 창고 never; search and print allowed.
    ''' </summary>
    Private Shared Sub NewPatrolDb()
        NewDb()
        UpdateDb()
        Exec("INSERT INTO TBPATROLPOINT (PT_ID, PT_PNAME, PT_NO) VALUES ('P1', '정문', 1)",
             "INSERT INTO TBPATROLPOINT (PT_ID, PT_PNAME, PT_NO) VALUES ('P2', '후문', 2)",
             "INSERT INTO TBPATROLPOINT (PT_ID, PT_PNAME, PT_NO) VALUES ('P3', '창고', 3)",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, RCV_TY, CRD_NB, CRD_RDR, RDR_NM) VALUES ('20240305', '093000', 'P', 'P1', '001', '정문')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, RCV_TY, CRD_NB, CRD_RDR, RDR_NM) VALUES ('20240305', '095000', 'P', 'P1', '001', '정문')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, RCV_TY, CRD_NB, CRD_RDR, RDR_NM) VALUES ('20240306', '101500', 'P', 'P2', '001', '후문')")
        pUserGrant = New modVariant.UserGrant With {.Grant_Search = True, .Grant_Print = True}
    End Sub

    ''' <summary>With no rights, each button only says so (a preview that opens all the same is closed); then the rights come back.</summary>
    Private Shared Sub AssertRefused(ParamArray pButtons() As Button)
        Dim pGranted As modVariant.UserGrant = pUserGrant
        pUserGrant = New modVariant.UserGrant
        For Each pButton As Button In pButtons
            Assert.Equal({"권한이 없습니다."}, Dialogs(DialogResult.OK, AddressOf pButton.PerformClick, Sub(pForm As Form) pForm.Close()))
        Next
        pUserGrant = pGranted
    End Sub

    Private Shared Function Column(ByVal pGrid As DataGridView, ByVal szColumn As String) As String()
        Return pGrid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(szColumn).Value & "")).ToArray()
    End Function

    ''' <summary>기기별 순찰보고서: the dates, the start time and the reader pick the rows; print shows them under REPORTTITLE_008, one and two records a line.</summary>
    <Fact>
    Public Sub DeviceReportSearchesAndPrintsItsRows()
        NewPatrolDb()
        Exec("INSERT INTO TBPATROLMC (PT_NID, PT_NAME) VALUES ('001', '정문기기')",
             "INSERT INTO TBPATROLMC (PT_NID, PT_NAME) VALUES ('002', '후문기기')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_RDR, RDR_NM) VALUES ('20240305', '094000', '002', '식당')",
             "INSERT INTO TBRCVDATA (RCV_DT, RCV_TM, CRD_RDR, RDR_NM) VALUES ('20240305', '083000', '001', '옥상')",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_008', '기기 점검표')")
        Using f As New f순찰보고서 With {.Title = "기기별 순찰보고서"}
            f.Show()
            f.DateTimePicker1.Value = #3/5/2024#
            f.DateTimePicker2.Value = #3/5/2024#
            f.DateTimePicker3.Value = #1/1/2015 9:00:00 AM#
            f.ComboBox1.SelectedItem = "정문기기"
            f.btnSearch.PerformClick()
            Assert.Equal({"09:30:00", "09:50:00"}, Column(f.DataGridView1, "순찰시간"))
            AssertRefused(f.btnSearch, f.btnPrint)
            Dim szShown As String = PrintText(f.btnPrint)
            Assert.Contains("기기 점검표", szShown)
            Assert.Contains("2건", szShown)
            Assert.Contains("09:30:00", szShown)
            Assert.DoesNotContain("식당", szShown)
            f.RadioButton2.Checked = True
            Assert.Matches("09:30:00.* \|\| .*09:50:00", PrintText(f.btnPrint))
        End Using
    End Sub

    ''' <summary>회차별: rounds are numbered on across the days, a scan lands in its round's column; print shows the grid under REPORTTITLE_005.</summary>
    <Fact>
    Public Sub RoundReportPutsEachScanInItsRound()
        NewPatrolDb()
        Exec("UPDATE tbPatrolSchedule SET ScheduleUsed = 1, StartTime = '09:00:00', EndTime = '09:59:59' WHERE ScheduleNo = 1",
             "UPDATE tbPatrolSchedule SET ScheduleUsed = 1, StartTime = '10:00:00', EndTime = '10:59:59' WHERE ScheduleNo = 2",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_005', '회차 점검표')")
        Using f As New f회차별순찰보고서 With {.Title = "회차별순찰기록"}
            f.Show()
            ' As the date buttons set them: the end first, then the start a moment later in the day.
            f.DateTimePicker9.Value = #3/6/2024 8:00:00 AM#
            f.DateTimePicker7.Value = #3/5/2024 8:00:01 AM#
            f.btnSearch.PerformClick()
            Assert.Equal({"정문", "후문"}, Column(f.DataGridView3, "순찰지점"))
            Assert.Equal({"09:30:00" & vbCrLf & "09:50:00", ""}, Column(f.DataGridView3, "순찰시간_1"))
            Assert.Equal({"", "10:15:00"}, Column(f.DataGridView3, "순찰시간_4"))
            AssertRefused(f.btnSearch, f.btnPrint)
            Dim szShown As String = PrintText(f.btnPrint)
            Assert.Contains("회차 점검표", szShown)
            Assert.Contains("10:15:00", szShown)
        End Using
    End Sub

    ''' <summary>시간별: scans counted per point and hour, then the rows 순찰횟수 and 누락지점수; print (F2) shows them under REPORTTITLE_007.</summary>
    <Fact>
    Public Sub HourReportCountsPerHourAndTotals()
        NewPatrolDb()
        Exec("UPDATE TBCONFIG SET CONFIGVALUE = '2' WHERE CONFIGID = 'REPORT_FORM'",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_007', '시간 점검표')")
        Using f As New f시간별순찰보고서 With {.Title = "시간별순찰기록"}
            f.Show()
            f.DateTimePicker5.Value = #3/5/2024#
            f.DateTimePicker6.Value = #3/6/2024#
            f.btnSearch.PerformClick()
            Assert.Equal({"정문", "후문", "순찰횟수", "누락지점수"}, Column(f.DataGridView2, "순찰지점"))
            Assert.Equal({"2", "", "2", "1"}, Column(f.DataGridView2, "순찰시간_09"))
            Assert.Equal({"", "1", "1", "1"}, Column(f.DataGridView2, "순찰시간_10"))
            Assert.Equal({"", "", "0", "2"}, Column(f.DataGridView2, "순찰시간_00"))
            AssertRefused(f.btnSearch, f.btnPrint)
            Dim szShown As String = PrintText(f.btnPrint)
            Assert.Contains("시간 점검표", szShown)
            Assert.Contains("누락지점수", szShown)
        End Using
    End Sub

    ''' <summary>일자별 미순찰: per day, the points with no scan that day; print (F2) shows them under REPORTTITLE_010.</summary>
    <Fact>
    Public Sub DailyUnpatrolledListsPointsWithoutAScanPerDay()
        NewPatrolDb()
        Exec("UPDATE TBCONFIG SET CONFIGVALUE = '2' WHERE CONFIGID = 'REPORT_FORM'",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_010', '일자 점검표')")
        Using f As New f일자별미순찰보고서 With {.Title = "일자별미순찰보고서"}
            f.Show()
            f.DateTimePicker5.Value = #3/5/2024#
            f.DateTimePicker6.Value = #3/6/2024#
            f.btnSearch.PerformClick()
            Assert.Equal({"2024-03-05", "2024-03-05", "2024-03-06", "2024-03-06"}, Column(f.DataGridView2, "순찰일자"))
            Assert.Equal({"후문", "창고", "정문", "창고"}, Column(f.DataGridView2, "미순찰지점"))
            AssertRefused(f.btnSearch, f.btnPrint)
            Dim szShown As String = PrintText(f.btnPrint)
            Assert.Contains("일자 점검표", szShown)
            Assert.Contains("4건", szShown)
            Assert.Contains("2024-03-06 | P1 | 정문", szShown)
        End Using
    End Sub

    ''' <summary>기간별 미순찰: the points with no scan in the whole period; print shows them under REPORTTITLE_012.</summary>
    <Fact>
    Public Sub PeriodUnpatrolledListsPointsWithoutAScan()
        NewPatrolDb()
        Exec("INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_012', '기간 점검표')")
        Using f As New f기간별미순찰보고서 With {.Title = "기간별미순찰보고서"}
            f.Show()
            f.DateTimePicker5.Value = #3/5/2024#
            f.DateTimePicker6.Value = #3/5/2024#
            f.btnSearch.PerformClick()
            Assert.Equal({"창고", "후문"}, Column(f.DataGridView2, "미순찰지점"))
            AssertRefused(f.btnSearch, f.btnPrint)
            Dim szShown As String = PrintText(f.btnPrint)
            Assert.Contains("기간 점검표", szShown)
            Assert.Contains("P2 | 후문", szShown)
            Assert.DoesNotContain("정문", szShown)
        End Using
    End Sub

    ''' <summary>The registration screens print their lists with the company under REPORTTITLE_001..003, and only with the right.</summary>
    <Fact>
    Public Sub RegistrationListsPrintUnderTheirStoredTitles()
        NewPatrolDb()
        Exec("INSERT INTO TBMEMBER (SFT_NB, EMP_NM) VALUES ('M1', '홍길동')",
             "INSERT INTO TBPATROLMC (PT_NID, PT_NAME, DeviceID) VALUES ('001', '정문기기', '')",
             "INSERT INTO TBCOMPANY (COM_NM) VALUES ('순찰상사')",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_001', '리더기 목록')",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_002', '순찰자 목록')",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_003', '지점 목록')")
        For Each pCase As Object() In {New Object() {New f순찰리더기등록 With {.Title = "순찰리더기등록"}, "리더기 목록", "001 | 정문기기"},
                                       New Object() {New f순찰자등록 With {.Title = "순찰자등록"}, "순찰자 목록", "M1 | 홍길동"},
                                       New Object() {New f순찰지점등록 With {.Title = "순찰지점등록"}, "지점 목록", "창고"}}
            Using f As Form = pCase(0)
                f.Show()
                Dim pPrint As Button = f.Controls.Find("btnPrint", True).Single()
                AssertRefused(pPrint)
                Dim szShown As String = PrintText(pPrint)
                Assert.Contains(pCase(1), szShown)
                Assert.Contains("순찰상사", szShown)
                Assert.Contains(pCase(2), szShown)
            End Using
        Next
    End Sub
End Class
