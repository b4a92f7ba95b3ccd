Imports System.Net
Imports System.Net.Sockets
Imports NordaRia

Public Class FTPClassTests
    ' Uploads as f데이터서버백업 does, to Debian's pyftpdlib on a free local port.
    <Fact>
    Public Sub UploadsIntoTheFolderMadeByMkdir()
        Dim szRoot As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(szRoot)
        Dim szFile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".zip")
        ' The 251-byte period does not line up with power-of-two buffer sizes, so a lost or
        ' doubled chunk would change the compared bytes.
        Dim arrData As Byte() = Enumerable.Range(0, 20000).Select(Function(i) CByte(i Mod 251)).ToArray()
        File.WriteAllBytes(szFile, arrData)

        Dim pListener As New TcpListener(IPAddress.Loopback, 0)
        pListener.Start()
        Dim nPort As Integer = CType(pListener.LocalEndpoint, IPEndPoint).Port
        ' The listener only finds a free port; it is stopped so that pyftpdlib can bind it.
        pListener.Stop()
        ' -w gives the user write access, -d sets the served root, -u and -P set the login.
        Dim pServer As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("-m pyftpdlib -i 127.0.0.1 -p {0} -w -d ""{1}"" -u backup -P secret", nPort, szRoot)) With {.UseShellExecute = False, .RedirectStandardError = True})
        ' Reading stderr asynchronously keeps its pipe from filling up and stalling the server.
        pServer.BeginErrorReadLine()
        Try
            ' Up to 100 probes, 100 ms apart, wait about 10 s for the server to accept
            ' connections.
            For i As Integer = 1 To 100
                Try
                    Using pProbe As New TcpClient("127.0.0.1", nPort)
                    End Using
                    Exit For
                Catch ex As SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next

            Dim tbLog As New TextBox
            Dim nTotal As ULong = 0
            Dim nSent As ULong = 0
            Dim ftpClient As New FTPClass("127.0.0.1", "backup", "secret", nPort, tbLog)
            AddHandler ftpClient.UploadProgress, Sub(t As ULong, s As ULong)
                                                     nTotal = t
                                                     nSent = s
                                                 End Sub
            ' mkdir runs before setRemotePath and login; the file must then land in that folder.
            ftpClient.mkdir("0000000001")
            ftpClient.setRemotePath("/0000000001")
            ftpClient.setDebug(True)
            ftpClient.login()
            ftpClient.setBinaryMode(True)
            ftpClient.upload(szFile)
            ftpClient.close()

            Assert.Equal(arrData, File.ReadAllBytes(Path.Combine(szRoot, "0000000001", Path.GetFileName(szFile))))
            ' The progress event reports the file length as the total, and at the end the sent
            ' count equals it.
            Assert.Equal(CULng(arrData.Length), nTotal)
            Assert.Equal(nTotal, nSent)
            ' With debug on, the server replies go to tbLog; 226 is the FTP reply for a completed
            ' transfer.
            Assert.Contains("226 ", tbLog.Text)
        Finally
            ' The server is killed and awaited before its root folder is deleted.
            pServer.Kill()
            pServer.WaitForExit()
            File.Delete(szFile)
            Directory.Delete(szRoot, True)
        End Try
    End Sub
End Class
