Imports System.Net.Sockets

''' <summary>
''' Plain FTP client over a socket, passive mode. Every command logs in first when the connection
''' is not logged in yet; with debug on, the dialogue goes to the log box.
''' </summary>
Public Class FTPClass
    ''' <summary>
    ''' Raised after each buffer is written in upload, with the file length and the running count;
    ''' e.g. a 20000-byte file raises it at 8192, 16384 and 20000.
    ''' </summary>
    Public Event UploadProgress(ByVal nTotalBytes As ULong, ByVal nUploadBytes As ULong)

    Private _Server As String
    Private _UserID As String
    Private _UserPwd As String
    Private _Port As Integer
    Private _Log As TextBox
    Private _RemotePath As String = ""
    Private _Debug As Boolean = False
    ''' <summary>
    ''' Nothing means not connected: CheckLogin connects and logs in on first use, and close sets it
    ''' back to Nothing so the next command logs in again.
    ''' </summary>
    Private _Client As TcpClient
    Private _Reader As IO.StreamReader
    ''' <summary>
    ''' Last line of the last reply read, kept so OpenPassive can parse the 227 address from it.
    ''' </summary>
    Private _Reply As String = ""

    Public Sub New(ByVal szServer As String, ByVal szUserID As String, ByVal szUserPwd As String, ByVal nPort As Integer, ByVal tbLog As TextBox)
        _Server = szServer
        _UserID = szUserID
        _UserPwd = szUserPwd
        _Port = nPort
        _Log = tbLog
    End Sub

    Public Sub setRemotePath(ByVal szPath As String)
        _RemotePath = szPath
    End Sub

    Public Sub setDebug(ByVal bDebug As Boolean)
        _Debug = bDebug
    End Sub

    ' Logs in when not logged in yet, then moves to the remote path.
    Public Sub login()
        CheckLogin()
        ' CWD must answer 250; any other code throws from ReadReply.
        If _RemotePath <> "" Then SendCommand("CWD " & _RemotePath, 250)
    End Sub

    Public Sub mkdir(ByVal szDir As String)
        CheckLogin()
        SendCommand("MKD " & szDir, 257)
    End Sub

    Public Sub setBinaryMode(ByVal bBinary As Boolean)
        CheckLogin()
        SendCommand(IIf(bBinary, "TYPE I", "TYPE A"), 200)
    End Sub

    ' Stores the file under its own name in the current remote folder.
    Public Sub upload(ByVal szPath As String)
        CheckLogin()
        Dim fi As New IO.FileInfo(szPath)
        ' The data connection is opened before STOR, since the server's data port is only known
        ' from the PASV reply.
        Dim pData As TcpClient = OpenPassive()
        Try
            ' 125 or 150 means the server is ready on the data connection; any other code throws,
            ' and Finally still closes pData.
            SendCommand("STOR " & fi.Name, 125, 150)
            Using fs As IO.FileStream = fi.OpenRead(), ns As NetworkStream = pData.GetStream()
                Dim arrBuffer(8191) As Byte
                Dim nSent As ULong = 0
                Dim nRead As Integer = fs.Read(arrBuffer, 0, arrBuffer.Length)
                While nRead > 0
                    ns.Write(arrBuffer, 0, nRead)
                    nSent += nRead
                    RaiseEvent UploadProgress(fi.Length, nSent)
                    nRead = fs.Read(arrBuffer, 0, arrBuffer.Length)
                End While
            End Using
        Finally
            ' Closing the data connection ends the file for the server, which only then sends its
            ' completion reply.
            pData.Close()
        End Try
        ' Read after pData is closed; reading it first would wait on a server still expecting
        ' data.
        ReadReply(226, 250)
    End Sub

    Public Sub close()
        If _Client Is Nothing Then Exit Sub
        Try
            ' Errors from QUIT are swallowed so the socket is still closed and _Client reset when
            ' the server is already gone.
            SendCommand("QUIT")
        Catch ex As Exception
        End Try
        _Client.Close()
        _Client = Nothing
    End Sub

    Private Sub CheckLogin()
        If _Client IsNot Nothing Then Exit Sub
        _Client = New TcpClient(_Server, _Port)
        ' 30 s: a reply that takes longer makes ReadLine fail instead of waiting forever.
        _Client.ReceiveTimeout = 30000
        _Reader = New IO.StreamReader(_Client.GetStream(), Text.Encoding.Default)
        Try
            ReadReply(220)
            ' 230 means logged in without a password; 331 asks for PASS, which must then answer
            ' 230.
            If SendCommand("USER " & _UserID, 230, 331) = 331 Then SendCommand("PASS " & _UserPwd, 230)
        Catch ex As Exception
            ' Any failure drops the half-open connection so the next call starts over from a new
            ' one.
            _Client.Close()
            _Client = Nothing
            Throw
        End Try
    End Sub

    ' The 227 reply gives the data address as (h1,h2,h3,h4,p1,p2).
    Private Function OpenPassive() As TcpClient
        SendCommand("PASV", 227)
        ' E.g. "(h1,h2,h3,h4,19,137)" gives the host h1.h2.h3.h4 and the port 19*256+137 = 5001.
        Dim szAddr As String = _Reply.Substring(_Reply.IndexOf("(") + 1)
        Dim arrAddr As String() = szAddr.Substring(0, szAddr.IndexOf(")")).Split(","c)
        Dim szHost As String = String.Join(".", arrAddr, 0, 4)
        Return New TcpClient(szHost, CInt(arrAddr(4)) * 256 + CInt(arrAddr(5)))
    End Function

    Private Function SendCommand(ByVal szCommand As String, ByVal ParamArray arrOK As Integer()) As Integer
        ' The password is masked only in the log; the bytes sent still carry it.
        If szCommand.StartsWith("PASS ") Then WriteLog("PASS ****") Else WriteLog(szCommand)
        Dim arrBytes As Byte() = Text.Encoding.Default.GetBytes(szCommand & vbCrLf)
        _Client.GetStream().Write(arrBytes, 0, arrBytes.Length)
        Return ReadReply(arrOK)
    End Function

    ' Reads one reply (a multi-line one ends at the line "nnn text") and fails on a code not in arrOK.
    Private Function ReadReply(ByVal ParamArray arrOK As Integer()) As Integer
        Dim szLine As String = _Reader.ReadLine()
        If szLine Is Nothing OrElse szLine.Length < 3 Then Throw New Exception("FTP connection closed")
        WriteLog(szLine)
        ' A "-" after the code opens a multi-line reply, read until a line starts with the same
        ' code and a space, e.g. "211-" … "211 End".
        If szLine.Length > 3 AndAlso szLine(3) = "-"c Then
            Dim szEnd As String = szLine.Substring(0, 3) & " "
            Do
                szLine = _Reader.ReadLine()
                If szLine Is Nothing Then Throw New Exception("FTP connection closed")
                WriteLog(szLine)
            Loop Until szLine.StartsWith(szEnd)
        End If
        _Reply = szLine
        ' A non-numeric start gives 0, which fails any non-empty arrOK.
        Dim nCode As Integer = Val(szLine.Substring(0, 3))
        ' An empty arrOK, as with close's QUIT, accepts every code.
        If arrOK.Length > 0 AndAlso Array.IndexOf(arrOK, nCode) < 0 Then Throw New Exception(szLine)
        Return nCode
    End Function

    Private Sub WriteLog(ByVal szText As String)
        If _Debug AndAlso _Log IsNot Nothing Then _Log.AppendText(szText & vbCrLf)
    End Sub

End Class
