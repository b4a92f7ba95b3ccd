' Holds application-wide settings and caches shared across forms: database paths, user
' permissions, reader lookup tables and the active patrol schedule. InitReadername and
' InitPatrolSchedule reload the caches from the Access database and must run before the lookups
' that read them. GetSchedule depends on this most, because it returns positions in
' PATROLSCHEDULE. GetReportTitle maps a built-in report title to a configurable one stored in
' TBCONFIG. ConvHexToDecimal formats a 4-byte little-endian value as a ten-digit decimal string.
Imports CLibrary

Module modVariant
    Public Const MAX_BUFFER As Integer = 1024
    ''' <summary>
    ''' Both database paths are built from the executable's folder when the module initializes.
    ''' </summary>
    Public DB_FILE As String = String.Format("{0}\Patrol.mdb", My.Application.Info.DirectoryPath)
    Public Const DB_PWD As String = "YOUR_DB_PASSWORD"
    Public Const DB_PASSWORD As String = DB_PWD
    Public DB_FILE_NAME As String = "Patrol.mdb"
    Public DB_FILE_BLANK As String = String.Format("{0}\Patrol_Blank.mdb", My.Application.Info.DirectoryPath)
    Public APPLICATIONRESET As Boolean = False
    Public POLLINGMODE As Integer = 0
    ''' <summary>
    ''' These three tables are filled by InitReadername: names and remarks are keyed by PT_NID, and
    ''' device IDs map back to PT_NID.
    ''' </summary>
    Public READER_NAME As Hashtable = New Hashtable()
    Public READER_REMARK As Hashtable = New Hashtable()
    Public READER_DEVICEID As New Hashtable()
    Public READER_NO As String = ""
    ''' <summary>
    ''' Holds stPatrolSchedule values for used schedules only, in ScheduleNo order.
    ''' </summary>
    Public PATROLSCHEDULE As ArrayList = New ArrayList()
    Public pDeviceComm As cls통신 = New cls통신()

    Public pUserGrant As UserGrant = New UserGrant
    Public Structure UserGrant
        Dim Grant_Search As Boolean
        Dim Grant_Print As Boolean
        Dim Grant_Save As Boolean
        Dim Grant_Delete As Boolean
    End Structure
    Public Enum defReportID
        순찰리더기등록정보 = 1
        순찰자등록정보 = 2
        순찰지점등록정보 = 3
        순찰보고서 = 4
        회차별순찰보고서 = 5
        순찰자별순찰보고서 = 6
        시간별순찰보고서 = 7
        기기별순찰보고서 = 8
        기간별순찰보고서 = 9
        일자별미순찰보고서 = 10
        기간별이상상황순찰보고서 = 11
        기간별미순찰보고서 = 12
    End Enum

    Public Function GetReportTitle(ByVal szReportTitle As String) As String
        Dim nReportID As Integer = 0
        ' Titles not listed leave nReportID at 0, so the lookup key becomes REPORTTITLE_000.
        Select Case szReportTitle
            Case "순찰리더기 등록 정보"
                nReportID = defReportID.순찰리더기등록정보
            Case "순찰자 등록 정보"
                nReportID = defReportID.순찰자등록정보
            Case "순찰지점 등록 정보"
                nReportID = defReportID.순찰지점등록정보
            Case "순찰보고서", "순찰기록검색"
                nReportID = defReportID.순찰보고서
            Case "회차별 순찰보고서"
                nReportID = defReportID.회차별순찰보고서
            Case "순찰자별 순찰보고서"
                nReportID = defReportID.순찰자별순찰보고서
            Case "시간별 순찰보고서"
                nReportID = defReportID.시간별순찰보고서
            Case "기기별 순찰보고서"
                nReportID = defReportID.기기별순찰보고서
            Case "기간별 순찰보고서"
                nReportID = defReportID.기간별순찰보고서
            Case "일자별 미순찰보고서"
                nReportID = defReportID.일자별미순찰보고서
            Case "기간별 미순찰보고서"
                nReportID = defReportID.기간별미순찰보고서
            Case "기간별 이상상황 순찰보고서"
                nReportID = defReportID.기간별이상상황순찰보고서
        End Select
        Dim szReportValue As String = ""
        Dim pDb_Patrol As New MSACCESS(DB_FILE, DB_PWD)
        ' Example: 기기별 순찰보고서 maps to 8, which is formatted as CONFIGID REPORTTITLE_008.
        Dim szSQL As String = String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'REPORTTITLE_{0}'", nReportID.ToString("000"))
        szReportValue = pDb_Patrol.GetDataValue(szSQL, 0, Nothing, Nothing) & ""
        ' An empty or NULL config value falls back to the title passed in, so an unconfigured
        ' report keeps its built-in name.
        If szReportValue = "" Then szReportValue = szReportTitle
        Return szReportValue
    End Function
    Public Sub InitReadername()
        READER_NAME.Clear()
        READER_REMARK.Clear()
        READER_DEVICEID.Clear()
        Dim pDb_Patrol As New MSACCESS(DB_FILE, DB_PWD)
        Dim szSQL As String = "SELECT PT_NID, PT_NAME, DeviceID, PT_REMARK FROM TBPATROLMC ORDER BY PT_NID"
        Using dt = pDb_Patrol.GetDataTable(szSQL, Nothing, Nothing)
            For Each row As DataRow In dt.Rows
                ' Appending "" turns DBNull columns into empty strings instead of throwing.
                Dim key As String = row.Item("PT_NID") & ""
                Dim value As String = row.Item("PT_NAME") & ""
                Dim szRemark As String = row.Item("PT_REMARK") & ""
                Dim szDeviceID As String = row.Item("DeviceID") & ""
                READER_NAME.Item(key) = value
                READER_REMARK.Item(key) = szRemark
                ' Reverse map: a DeviceID shared by several readers keeps the last PT_NID in
                ' PT_NID order, and readers with no DeviceID share the empty key.
                READER_DEVICEID.Item(szDeviceID) = key
            Next
        End Using
    End Sub
    Public Function ConvHexToDecimal(btData As Byte()) As String
        ' Needs at least four bytes, with byte 0 least significant. Doubles avoid Integer overflow
        ' above &H7FFFFFFF. Example: bytes 01 02 00 00 give 1 + 2*256 = 513, formatted as
        ' 0000000513.
        Dim nValue As Double = CDbl(btData(3)) * &H1000000 + CDbl(btData(2)) * &H10000 + CDbl(btData(1)) * &H100 + CDbl(btData(0))
        Return Format(nValue, "0000000000")
    End Function
    Structure stPatrolSchedule
        Dim nSeq As Integer
        Dim szStartTime As String
        Dim szEndTime As String
    End Structure
    Public Sub InitPatrolSchedule()
        PATROLSCHEDULE.Clear()
        Dim pDb_Patrol As New MSACCESS(DB_FILE, DB_PWD)
        Dim szSQL As String = "SELECT ScheduleNo, ScheduleUsed, StartTime, EndTime FROM tbPatrolSchedule ORDER BY ScheduleNo"
        Using dt = pDb_Patrol.GetDataTable(szSQL, Nothing, Nothing)
            For Each row As DataRow In dt.Rows
                Dim nSeq As Integer = CInt(Val(row.Item(0) & ""))
                Dim nUse As Integer = CInt(Val(row.Item(1) & ""))
                Dim szSt As String = row.Item(2) & ""
                Dim szEt As String = row.Item(3) & ""
                ' Only rows with ScheduleUsed 1 are kept, so list positions differ from ScheduleNo
                ' whenever a schedule is disabled.
                If nUse = 1 Then
                    Dim pSchedule As New stPatrolSchedule
                    pSchedule.nSeq = nSeq
                    pSchedule.szStartTime = szSt
                    pSchedule.szEndTime = szEt
                    PATROLSCHEDULE.Add(pSchedule)
                End If
            Next
        End Using
    End Sub
    Public Function GetSchedule(ByVal szDateTime As String) As Integer
        ' Times are compared as HH:mm:ss strings, which order correctly only if StartTime and
        ' EndTime are stored in the same zero-padded form.
        Dim szTime As String = Format(CDate(szDateTime), "HH:mm:ss")
        Dim nSchedule As Integer = 0
        For nIndex As Integer = 0 To PATROLSCHEDULE.Count - 1
            Dim pSchedule As stPatrolSchedule = PATROLSCHEDULE(nIndex)
            ' A window within one day, inclusive at both ends.
            If pSchedule.szStartTime < pSchedule.szEndTime Then
                If pSchedule.szStartTime <= szTime And szTime <= pSchedule.szEndTime Then
                    nSchedule = nIndex + 1
                    Exit For
                End If
            ElseIf pSchedule.szStartTime > pSchedule.szEndTime Then
                If pSchedule.szStartTime <= szTime Or szTime <= pSchedule.szEndTime Then
                    nSchedule = nIndex + 1
                    Exit For
                End If
            End If
        Next
        ' Returns a 1-based position in PATROLSCHEDULE, or 0 when nothing matches. The first match
        ' wins when windows overlap, and a schedule whose start equals its end never matches.
        Return nSchedule
    End Function
End Module
