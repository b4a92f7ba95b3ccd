Imports System.Threading
Imports NordaRia

Public Class ClsCommTests
    ''' <summary>A reader file in a temporary folder with the given clock offset and records.</summary>
    Private Shared Function NewReader(ByVal nOffset As Integer, ParamArray szRecords() As String) As String
        Dim szFile As String = Path.Combine(NewDb(), "NoDriverStick.txt")
        File.WriteAllLines(szFile, {"ID=0000001A", "VERSION=NDS 2.1", "OFFSET=" & nOffset}.Concat(szRecords))
        Return szFile
    End Function

    <Fact>
    Public Sub TagReceiveListsRecordsAndClearsTheReader()
        Dim pComm As New cls통신 With {.DevicePath = NewReader(0, "2024-03-05 09:30:00|196615", "2024-03-05 09:41:02|65536")}
        Dim pList As ArrayList = pComm.태그수신(False)
        Assert.Equal({"2024-03-05 09:30:00|0000300007", "2024-03-05 09:41:02|0000100000"}, pList.Cast(Of String)().ToArray())
        Assert.Equal(2, pComm.태그수신(True).Count)
        Assert.Equal(0, pComm.순찰기록수())
    End Sub

    <Fact>
    Public Sub ReaderCommandsAnswerFromTheReader()
        Dim pComm As New cls통신 With {.DevicePath = NewReader(3600, "2024-03-05 09:30:00|196615")}
        Assert.Equal(1, pComm.순찰기록수())
        Assert.Equal("NDS 2.1", pComm.순찰기버전())
        Assert.InRange(CDate(pComm.현재시간()), Now.AddSeconds(3590), Now.AddSeconds(3610))
        Assert.True(pComm.시간설정())
        Assert.InRange(CDate(pComm.현재시간()), Now.AddSeconds(-10), Now.AddSeconds(10))
        Assert.True(pComm.순찰기록삭제())
        Assert.Equal(0, pComm.순찰기록수())
    End Sub

    <Fact>
    Public Sub DeviceConnectReportsTheReaderComingAndGoing()
        Dim szFile As String = NewReader(0)
        File.Move(szFile, szFile & ".off")
        Environment.SetEnvironmentVariable("NODRIVERSTICK", szFile)
        Dim pComm As New cls통신
        Dim pConnected As New Concurrent.ConcurrentQueue(Of String), pGone As New Concurrent.ConcurrentQueue(Of String)
        AddHandler pComm.evDeviceConnect, Sub(szID) pConnected.Enqueue(szID)
        AddHandler pComm.evDeviceDisConnect, Sub(szID) pGone.Enqueue(szID)
        Try
            pComm.DeviceConnect(True)
            Thread.Sleep(300)
            Assert.Empty(pConnected)
            File.Move(szFile & ".off", szFile)
            Assert.True(SpinWait.SpinUntil(Function() pConnected.Count > 0, 3000))
            Assert.True(pComm.IsDeviceConnect)
            File.Delete(szFile)
            Assert.True(SpinWait.SpinUntil(Function() pGone.Count > 0, 8000))
            Assert.Equal({"0000001A"}, pConnected.ToArray())
            Assert.False(pComm.IsDeviceConnect)
        Finally
            pComm.DeviceConnect(False)
            Environment.SetEnvironmentVariable("NODRIVERSTICK", Nothing)
        End Try
    End Sub
End Class
