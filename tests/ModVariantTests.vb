Imports NordaRia

Public Class ModVariantTests
    <Fact>
    Public Sub InitReadernameLoadsReadersAndDeviceIds()
        NewDb()
        ' Adds a DeviceID column to the reader table NewDb made. The second reader gets an empty
        ' DeviceID, which the map below must still hold as a key.
        Exec("ALTER TABLE tbPatrolMC ADD COLUMN DeviceID TEXT(10)",
             "INSERT INTO TBPATROLMC (PT_NID, PT_NAME, PT_ADMIN1, PT_ADMIN2, PT_REMARK, DeviceID) VALUES ('001', 'Gate', '', '', 'north', '0000001A')",
             "INSERT INTO TBPATROLMC (PT_NID, PT_NAME, PT_ADMIN1, PT_ADMIN2, PT_REMARK, DeviceID) VALUES ('002', 'Yard', '', '', '', '')")
        modVariant.InitReadername()
        Assert.Equal("Gate", modVariant.READER_NAME("001"))
        Assert.Equal("Yard", modVariant.READER_NAME("002"))
        Assert.Equal("north", modVariant.READER_REMARK("001"))
        ' READER_DEVICEID maps a device ID back to a reader number. An empty device ID is mapped
        ' like any other, here to 002.
        Assert.Equal("001", modVariant.READER_DEVICEID("0000001A"))
        Assert.Equal("002", modVariant.READER_DEVICEID(""))
    End Sub

    <Fact>
    Public Sub InitPatrolScheduleKeepsUsedSlotsInOrder()
        NewDb()
        ' Rows go in as 3, 2, 1, and slot 2 is unused, so the expected {1, 3} checks both the
        ' ScheduleUsed filter and ordering by ScheduleNo.
        Exec("CREATE TABLE tbPatrolSchedule (ScheduleNo INTEGER CONSTRAINT ScheduleNo PRIMARY KEY, ScheduleUsed INTEGER, StartTime CHAR(10), EndTime CHAR(10))",
             "insert into tbPatrolSchedule (ScheduleNo, ScheduleUsed, StartTime, EndTime) values (3, 1, '22:00:00', '02:00:00')",
             "insert into tbPatrolSchedule (ScheduleNo, ScheduleUsed, StartTime, EndTime) values (2, 0, '12:00:00', '12:59:59')",
             "insert into tbPatrolSchedule (ScheduleNo, ScheduleUsed, StartTime, EndTime) values (1, 1, '09:00:00', '10:00:00')")
        modVariant.InitPatrolSchedule()
        Dim pSlots = modVariant.PATROLSCHEDULE.Cast(Of modVariant.stPatrolSchedule)().ToList()
        Assert.Equal({1, 3}, pSlots.Select(Function(p) p.nSeq).ToArray())
        ' Slot 3 crosses midnight; its times are kept as given, with the end earlier than the
        ' start.
        Assert.Equal("22:00:00", pSlots(1).szStartTime)
        Assert.Equal("02:00:00", pSlots(1).szEndTime)
    End Sub

    <Fact>
    Public Sub GetReportTitleReturnsStoredTitleOrTheOneGiven()
        NewDb()
        Exec("CREATE TABLE tbConfig (ConfigID TEXT(50), ConfigValue TEXT(50), CONSTRAINT TBCONFIG_PK PRIMARY KEY (ConfigID))",
             "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('REPORTTITLE_004', '야간 순찰 보고')")
        ' A stored REPORTTITLE_004 value replaces the given title 순찰보고서. A title with no stored
        ' entry, such as 기간별 순찰보고서, comes back unchanged.
        Assert.Equal("야간 순찰 보고", modVariant.GetReportTitle("순찰보고서"))
        Assert.Equal("기간별 순찰보고서", modVariant.GetReportTitle("기간별 순찰보고서"))
    End Sub

    <Theory>
    <InlineData("2024-03-05 09:30:00", 1)>
    <InlineData("2024-03-05 01:15:00", 2)>
    <InlineData("2024-03-05 12:00:00", 0)>
    Public Sub GetScheduleFindsTheWindow(ByVal szTime As String, ByVal nExpected As Integer)
        ' PATROLSCHEDULE is shared module state that other tests fill, so it is cleared before the
        ' two slots are added.
        modVariant.PATROLSCHEDULE.Clear()
        modVariant.PATROLSCHEDULE.Add(New modVariant.stPatrolSchedule With {.nSeq = 1, .szStartTime = "09:00:00", .szEndTime = "10:00:00"})
        modVariant.PATROLSCHEDULE.Add(New modVariant.stPatrolSchedule With {.nSeq = 3, .szStartTime = "22:00:00", .szEndTime = "02:00:00"})
        Assert.Equal(nExpected, modVariant.GetSchedule(szTime))
    End Sub
End Class
