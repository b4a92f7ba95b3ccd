' Stand-in for the remote backup service that clsCommServer reaches (backup-server.example, port 20002).
' Frames: STX, tick length (2 bytes, big-endian), tick, packet length, packet, checksum, ETX; the packet
' is "SiteID'Command'Data" encrypted with CommFunction's Encryption keyed by the tick. Replies go back
' the same way with the request's command. State is kept in a folder: sites/<id>.txt (registration),
' backups/<id>.txt (a backup, with a "Done=" line once finished), reports.txt (NorlerelPatrol reports).
' Usage: mono BackupServer.exe <state folder> <FTP host> <FTP port> <FTP user> <FTP password> [port]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports CommFunction

Module BackupServer
    Const STX As Byte = &H82
    Const ETX As Byte = &H83
    Dim szStatePath As String = ""
    Dim arrFtp() As String
    Dim pLock As New Object

    Sub Main(ByVal args() As String)
        szStatePath = args(0)
        arrFtp = New String() {args(1), args(2), args(3), args(4)}
        Dim nPort As Integer = If(args.Length > 5, CInt(args(5)), 20002)
        Directory.CreateDirectory(Path.Combine(szStatePath, "sites"))
        Directory.CreateDirectory(Path.Combine(szStatePath, "backups"))

        Dim pListener As New TcpListener(IPAddress.Loopback, nPort)
        pListener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        pListener.Start()
        Console.WriteLine("backup service on port {0}, state in {1}", nPort, szStatePath)
        Do
            Dim pClient As TcpClient = pListener.AcceptTcpClient()
            Dim pThread As New Thread(Sub() Serve(pClient))
            pThread.IsBackground = True
            pThread.Start()
        Loop
    End Sub

    ''' <summary>Answers each frame on one link until the client closes it.</summary>
    Private Sub Serve(ByVal pClient As TcpClient)
        Dim pEncrypt As New Encryption
        Try
            Using pClient
                Dim pStream As NetworkStream = pClient.GetStream()
                Do
                    Dim szMessage As String = ReadFrame(pStream, pEncrypt) & ""
                    Dim arrMessage() As String = szMessage.Split(New Char() {"'"c}, 3)
                    If arrMessage.Length = 3 Then
                        Dim szReply As String
                        SyncLock pLock
                            szReply = Process(Val(arrMessage(0)), arrMessage(1), arrMessage(2))
                        End SyncLock
                        Dim btFrame() As Byte = MakeFrame(szReply, pEncrypt)
                        pStream.Write(btFrame, 0, btFrame.Length)
                    End If
                Loop
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Private Function ReadBytes(ByVal pStream As Stream, ByVal nLength As Integer) As Byte()
        Dim btData(nLength - 1) As Byte
        Dim nRead As Integer = 0
        While nRead < nLength
            Dim n As Integer = pStream.Read(btData, nRead, nLength - nRead)
            If n <= 0 Then Throw New EndOfStreamException()
            nRead += n
        End While
        Return btData
    End Function

    ''' <summary>Returns the decrypted message, or "" for a frame whose checksum or ETX is wrong.</summary>
    Private Function ReadFrame(ByVal pStream As Stream, ByVal pEncrypt As Encryption) As String
        Do
            Dim nByte As Integer = pStream.ReadByte()
            If nByte < 0 Then Throw New EndOfStreamException()
            If nByte = STX Then Exit Do
        Loop
        Dim pBody As New MemoryStream
        Dim btLength() As Byte = ReadBytes(pStream, 2)
        Dim btTick() As Byte = ReadBytes(pStream, btLength(0) * 256 + btLength(1))
        pBody.Write(btLength, 0, 2) : pBody.Write(btTick, 0, btTick.Length)
        btLength = ReadBytes(pStream, 2)
        Dim btPacket() As Byte = ReadBytes(pStream, btLength(0) * 256 + btLength(1))
        pBody.Write(btLength, 0, 2) : pBody.Write(btPacket, 0, btPacket.Length)
        Dim btTail() As Byte = ReadBytes(pStream, 2)
        If btTail(0) <> CheckSum(pBody.ToArray()) Or btTail(1) <> ETX Then Return ""
        Dim nTick As Long = Long.Parse(Text.Encoding.ASCII.GetString(btTick))
        Return pEncrypt.DecryptString(Text.Encoding.ASCII.GetString(btPacket), nTick)
    End Function

    Private Function MakeFrame(ByVal szMessage As String, ByVal pEncrypt As Encryption) As Byte()
        Dim nTick As Long = Now.Ticks
        Dim btTick() As Byte = Text.Encoding.ASCII.GetBytes(nTick.ToString())
        Dim btPacket() As Byte = Text.Encoding.ASCII.GetBytes(pEncrypt.EncryptString(szMessage, nTick))
        Dim pBody As New MemoryStream
        pBody.WriteByte(btTick.Length \ 256) : pBody.WriteByte(btTick.Length Mod 256)
        pBody.Write(btTick, 0, btTick.Length)
        pBody.WriteByte(btPacket.Length \ 256) : pBody.WriteByte(btPacket.Length Mod 256)
        pBody.Write(btPacket, 0, btPacket.Length)
        Dim pFrame As New MemoryStream
        pFrame.WriteByte(STX)
        pBody.WriteTo(pFrame)
        pFrame.WriteByte(CheckSum(pBody.ToArray()))
        pFrame.WriteByte(ETX)
        Return pFrame.ToArray()
    End Function

    ''' <summary>Byte sum plus length, mod 256, over everything between STX and the checksum.</summary>
    Private Function CheckSum(ByVal btData() As Byte) As Byte
        Dim nSum As Integer = btData.Length
        For Each bt As Byte In btData
            nSum += bt
        Next
        Return nSum Mod 256
    End Function

    Private Function NewID(ByVal szFolder As String) As Integer
        Dim nMax As Integer = 0
        For Each szFile As String In Directory.GetFiles(Path.Combine(szStatePath, szFolder), "*.txt")
            nMax = Math.Max(nMax, CInt(Val(Path.GetFileNameWithoutExtension(szFile))))
        Next
        Return nMax + 1
    End Function

    ''' <summary>The value of szKey in "Key=Value;Key=Value" data, "" when absent.</summary>
    Private Function GetValue(ByVal szData As String, ByVal szKey As String) As String
        For Each szPair As String In szData.Split(";"c)
            Dim arrPair() As String = szPair.Split(New Char() {"="c}, 2)
            If arrPair.Length = 2 AndAlso arrPair(0) = szKey Then Return arrPair(1)
        Next
        Return ""
    End Function

    Private Function Process(ByVal nSiteID As Integer, ByVal szCommand As String, ByVal szData As String) As String
        Dim szSiteFile As String = Path.Combine(szStatePath, "sites", nSiteID & ".txt")
        Dim szResult As String = "Result=Fail"
        Select Case szCommand
            Case "서비스등록"
                nSiteID = NewID("sites")
                File.WriteAllText(Path.Combine(szStatePath, "sites", nSiteID & ".txt"), szData & vbLf)
                szResult = String.Format("SiteID={0};Registry=1", nSiteID)
            Case "가입확인"
                szResult = "Status=" & If(File.Exists(szSiteFile), "1", "0")
            Case "백업시작"
                If File.Exists(szSiteFile) Then
                    Dim nBackupID As Integer = NewID("backups")
                    File.WriteAllText(Path.Combine(szStatePath, "backups", nBackupID & ".txt"), String.Format("SiteID={0};{1}", nSiteID, szData) & vbLf)
                    szResult = String.Format("Status=BackupStart;BackupID={0};BACKUP_SERVER={1};BACKUP_ID={3};BACKUP_PWD={4};BACKUP_PORT={2}", nBackupID, arrFtp(0), arrFtp(1), arrFtp(2), arrFtp(3))
                Else
                    szResult = "Status=BackupFail"
                End If
            Case "백업완료"
                Dim szBackupFile As String = Path.Combine(szStatePath, "backups", CInt(Val(GetValue(szData, "BackupID"))) & ".txt")
                If File.Exists(szBackupFile) AndAlso File.ReadAllText(szBackupFile).StartsWith(String.Format("SiteID={0};", nSiteID)) Then
                    File.AppendAllText(szBackupFile, String.Format("Done={0:yyyy-MM-dd HH:mm:ss}", Now) & vbLf)
                    szResult = "Result=Success"
                End If
            Case "NorlerelPatrol"
                File.AppendAllText(Path.Combine(szStatePath, "reports.txt"), String.Format("{0:yyyy-MM-dd HH:mm:ss}|{1}|{2}", Now, nSiteID, szData) & vbLf)
                szResult = "Result=Success"
        End Select
        Console.WriteLine("{0:HH:mm:ss} {1} {2} -> {3}", Now, nSiteID, szCommand, szResult)
        Return String.Format("{0}'{1}'{2}", nSiteID, szCommand, szResult)
    End Function
End Module
