Imports System.Threading
Imports NordaRia

Public Class ClsCommTests
    <Fact>
    Public Sub TagReceiveListsRecordsAndClearsTheReader()
        NewDb()
        ' Each line of the reader file is a time and a raw tag number, separated by a bar, in the
        ' form the reader returns them.
        Dim pComm As New cls통신 With {.DevicePath = NewReaderFile(0, "2024-03-05 09:30:00|196615", "2024-03-05 09:41:02|65536", "2024-03-05 09:42:00|3932160005")}
        Dim pList As ArrayList = pComm.태그수신(False)
        ' Each raw number splits into its high and low 16 bits, each written as five digits:
        ' 196615 = 3×65536+7 gives 00003 and 00007, so 0000300007; 3932160005 = 60000×65536+5
        ' gives 6000000005.
        Assert.Equal({"2024-03-05 09:30:00|0000300007", "2024-03-05 09:41:02|0000100000", "2024-03-05 09:42:00|6000000005"}, pList.Cast(Of String)().ToArray())
        ' The False call above left the records in place, so True still returns all three;
        ' afterwards the reader holds none.
        Assert.Equal(3, pComm.태그수신(True).Count)
        Assert.Equal(0, pComm.순찰기록수())
    End Sub

    <Fact>
    Public Sub DeviceConnectReportsTheReaderComingAndGoing()
        NewDb()
        Dim szFile As String = NewReaderFile(0)
        ' With the reader file moved away, the device starts out absent while polling runs.
        File.Move(szFile, szFile & ".off")
        Environment.SetEnvironmentVariable("NODRIVERSTICK", szFile)
        Dim pComm As New cls통신
        Dim pConnected As New Concurrent.ConcurrentQueue(Of String), pGone As New Concurrent.ConcurrentQueue(Of String)
        AddHandler pComm.evDeviceConnect, Sub(szID) pConnected.Enqueue(szID)
        AddHandler pComm.evDeviceDisConnect, Sub(szID) pGone.Enqueue(szID)
        Try
            pComm.DeviceConnect(True)
            ' Within 300 ms no connect may be reported while the file is missing.
            Thread.Sleep(300)
            Assert.Empty(pConnected)
            File.Move(szFile & ".off", szFile)
            ' Putting the file back must raise evDeviceConnect within 3 s.
            Assert.True(SpinWait.SpinUntil(Function() pConnected.Count > 0, 3000))
            Assert.True(pComm.IsDeviceConnect)
            File.Delete(szFile)
            ' Deleting the file must raise evDeviceDisConnect within 8 s; each event fires exactly
            ' once, with the reader ID 0000001A.
            Assert.True(SpinWait.SpinUntil(Function() pGone.Count > 0, 8000))
            Assert.Equal({"0000001A"}, pConnected.ToArray())
            Assert.Equal({"0000001A"}, pGone.ToArray())
            Assert.False(pComm.IsDeviceConnect)
            ' Disconnected by hand, then connected again: polling starts once more.
            pComm.DeviceConnect(False)
            NewReaderFile(0)
            pComm.DeviceConnect(True)
            Assert.True(SpinWait.SpinUntil(Function() pConnected.Count > 1, 3000))
        Finally
            ' Polling is stopped and the variable cleared even on failure, so later tests see no
            ' reader.
            pComm.DeviceConnect(False)
            Environment.SetEnvironmentVariable("NODRIVERSTICK", Nothing)
        End Try
    End Sub

    ''' <summary>The backup link's socket (clsCommServer's) reports a server that closes the connection.</summary>
    <Fact>
    Public Sub ClientSocketReportsAPeerThatCloses()
        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint.
        Dim pListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        pListener.Start()
        Dim pSocket As New ASyncClientSocket
        Dim nGone As Integer = 0
        ' Interlocked is used because the handler may run on a socket thread.
        AddHandler pSocket.DisConnected, Sub() Interlocked.Increment(nGone)
        Try
            pSocket.sckConnect("127.0.0.1", CType(pListener.LocalEndpoint, Net.IPEndPoint).Port)
            ' The server accepts and closes at once, so the client sees the peer close.
            pListener.AcceptTcpClient().Close()
            Assert.True(SpinWait.SpinUntil(Function() nGone > 0, 3000))
        Finally
            pSocket.Close()
            pListener.Stop()
        End Try
    End Sub
End Class
