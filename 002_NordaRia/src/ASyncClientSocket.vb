''' <summary>
''' Wraps a non-blocking TCP socket whose connect, receive, send and disconnect all run through
''' Begin/End callbacks and report back through events. sckConnect throws away any existing socket
''' and starts a new connect. sckConnected then raises Connected and arms the first receive into the
''' shared buffer. sckArrived re-arms itself after each chunk until the peer closes or a receive
''' fails. The callbacks run on thread-pool threads and update CONNECTION_STATUS and
''' LAST_RECEIVE_TIME, and ConnectionStatus reads both to apply the idle timeout.
''' </summary>
Public Class ASyncClientSocket
    Enum ConnectionStatus_Define
        None
        Connected
        DisConnected
    End Enum
    ''' <summary>
    ''' Becomes Connected only after a connect completes, and DisConnected after a disconnect
    ''' callback or an idle timeout detected by ConnectionStatus.
    ''' </summary>
    Private CONNECTION_STATUS As ConnectionStatus_Define = ConnectionStatus_Define.None
    ''' <summary>
    ''' Refreshed on connect and on every non-empty receive; ConnectionStatus measures idle time
    ''' from this value.
    ''' </summary>
    Public LAST_RECEIVE_TIME As DateTime = Now()
    ''' <summary>
    ''' Idle limit in seconds; sckConnect overwrites it with its TimeOut argument.
    ''' </summary>
    Public TIMEOUT_LIMIT As Integer = 60
    '--------------------------------------------------'
    ' 이벤트 선언 ''''''''''''''''''''''''''''''''''''''''
    Event Connected(ByVal sender As ASyncClientSocket)
    Event DisConnected(ByVal sender As ASyncClientSocket)
    Event DataArrived(ByVal szAddr As String, ByVal nPort As Integer, ByVal btData() As Byte, ByVal nLength As Integer)
    Event DataSendComplete(ByVal PacketSize As Long)
    '--------------------------------------------------'
    ' 클래스 변수
    Public client As System.Net.Sockets.Socket = Nothing
    ''' <summary>
    ''' An upper bound of 1024 gives 1025 bytes. Every receive fills this one array, so DataArrived
    ''' handlers must copy the first nLength bytes before returning, because the next receive
    ''' overwrites them.
    ''' </summary>
    Public buffer(1024) As Byte
    Public szRemoteAddress As String = ""
    Public nRemotePort As Integer = 0

    Sub New()
    End Sub

    ''' <summary>
    ''' Wraps a socket already accepted by a listener; no receive is started here.
    ''' </summary>
    Sub New(ByVal AcceptSocket As Net.Sockets.Socket)
        Me.client = AcceptSocket
    End Sub

    Sub sckConnect(ByVal strAddress As String, ByVal lngPort As Long, Optional ByVal TimeOut As Integer = 60)
        ' The result is later passed to IPAddress.Parse for an InterNetwork socket, so it must be
        ' a literal IPv4 address.
        szRemoteAddress = GetIPAddress(strAddress)
        nRemotePort = lngPort
        TIMEOUT_LIMIT = TimeOut
        If Not client Is Nothing Then
            Try
                If client.Connected = True Then client.Shutdown(Net.Sockets.SocketShutdown.Both)
            Catch ex As Exception
                Debug.Print(ex.ToString)
            End Try

            Try
                ' Closed whether or not it got connected (a failed or pending attempt too).
                client.Close()
                client = Nothing
            Catch ex As Exception
                Debug.Print(ex.ToString)
            End Try
        End If

        client = New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.Tcp)
        ' Non-blocking mode with Nagle disabled, so small packets go out at once and all I/O goes
        ' through the Begin methods and their callbacks.
        client.Blocking = False
        client.NoDelay = True

        ' IP주소 문자열로 된 방식 
        Dim ipaddr As System.Net.IPAddress = System.Net.IPAddress.Parse(szRemoteAddress)

        ' CInt throws for a port outside Int32 range, and IPEndPoint rejects ports outside 0 to
        ' 65535.
        Dim remoteEP As System.Net.IPEndPoint = New Net.IPEndPoint(ipaddr, CInt(lngPort))
        Me.client.BeginConnect(remoteEP, AddressOf sckConnected, Nothing)
    End Sub

    Sub sckDisconnect()
        Try
            If Not client Is Nothing Then
                If client.Connected = True Then
                    ' Nothing happens when the socket is not connected, so no DisConnected event
                    ' fires in that case; the status change happens in sckDisconnected.
                    client.BeginDisconnect(True, AddressOf sckDisconnected, Nothing)
                End If
            End If
        Catch ex As Exception
            Debug.Print(ex.ToString)
        End Try
    End Sub

    Sub sckConnected(ByVal Rs As IAsyncResult)
        Try
            If Not client Is Nothing Then
                ' EndConnect throws if the connect failed; the Catch then skips the event and the
                ' receive and leaves the status unchanged.
                client.EndConnect(Rs)
                RaiseEvent Connected(Me)
                client.BeginReceive(buffer, 0, buffer.Length, Net.Sockets.SocketFlags.None, AddressOf sckArrived, Nothing)
                ' Set only after Connected is raised, so a Connected handler still sees the
                ' previous status and timestamp.
                CONNECTION_STATUS = ConnectionStatus_Define.Connected
                LAST_RECEIVE_TIME = Now()
            End If
        Catch ex As Exception
            Debug.Print(ex.ToString)
        End Try
    End Sub

    Sub sckDisconnected(ByVal Rs As IAsyncResult)
        If Not client Is Nothing Then
            Try
                client.EndDisconnect(Rs)
                RaiseEvent DisConnected(Me)
            Catch ex As Exception
                Debug.Print(ex.ToString)
            End Try
        End If

        ' Set even when EndDisconnect fails or the client is already gone.
        CONNECTION_STATUS = ConnectionStatus_Define.DisConnected

    End Sub

    Private Sub sckSendComplete(ByVal Rs As IAsyncResult)
        Try
            Dim count As Long
            ' A failure here is only printed and is not reported as a disconnect.
            count = client.EndSend(Rs)
            RaiseEvent DataSendComplete(count)
        Catch ex As Exception
            Debug.Print(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' nLength is the number of bytes to send, starting at offset 0. If the send cannot be started,
    ''' that is reported as DisConnected.
    ''' </summary>
    Sub sckSend(ByVal Data As Byte(), ByVal nLength As Long)
        Try
            ' Data must hold at least nLength bytes, and client must exist; otherwise BeginSend or
            ' the null access throws, and that surfaces as DisConnected.
            client.BeginSend(Data, 0, CInt(nLength), Net.Sockets.SocketFlags.None, AddressOf sckSendComplete, Nothing)
        Catch ex As Exception
            RaiseEvent DisConnected(Me)
        End Try
    End Sub

    Private Sub sckArrived(ByVal Rs As IAsyncResult)
        If Not client Is Nothing Then
            Try
                If client.Connected = True Then
                    Dim count As Long
                    Try
                        count = client.EndReceive(Rs)
                        Try
                            If count > 0 Then
                                ' The address is read from the socket's remote end point for each
                                ' chunk rather than from szRemoteAddress, so accepted sockets also
                                ' report their peer.
                                Dim strAddr As String = System.Net.IPAddress.Parse(CType(client.RemoteEndPoint, System.Net.IPEndPoint).Address.ToString).ToString
                                Dim nPort As Integer = CType(client.RemoteEndPoint, System.Net.IPEndPoint).Port
                                LAST_RECEIVE_TIME = Now()
                                ' Handlers run before the next receive is armed, so a slow handler
                                ' delays further reads.
                                RaiseEvent DataArrived(strAddr, nPort, buffer, CInt(count))
                            End If
                        Catch ex As Exception
                            Debug.Print(ex.ToString)
                        End Try
                        ' Zero bytes: the peer closed the connection, so nothing is re-armed.
                        If count = 0 Then
                            RaiseEvent DisConnected(Me)
                            Exit Sub
                        End If
                        client.BeginReceive(buffer, 0, buffer.Length, Net.Sockets.SocketFlags.None, AddressOf sckArrived, Nothing)
                    Catch ex As Net.Sockets.SocketException
                        ' Any receive failure, socket-level or not, ends the loop with
                        ' DisConnected and no re-arm.
                        RaiseEvent DisConnected(Me)
                    Catch ex As Exception
                        RaiseEvent DisConnected(Me)
                    End Try
                Else
                    ' A completion after the socket has lost its connection reports DisConnected
                    ' without calling EndReceive.
                    RaiseEvent DisConnected(Me)
                End If
            Catch ex As Exception
                Debug.Print(ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Nothing is thrown to the caller: failures, including a Nothing client, are only printed, and
    ''' no DisConnected event is raised.
    ''' </summary>
    Sub Close()
        Try
            client.Close()
        Catch ex As Exception
            debug.Print(ex.ToString)
        End Try
        Try
            client = Nothing
        Catch ex As Exception
            debug.Print(ex.ToString)
        End Try
    End Sub

    Function ConnectionStatus() As ConnectionStatus_Define
        Dim elapsedTotal As TimeSpan = (Now() - LAST_RECEIVE_TIME)

        ' Example: with TIMEOUT_LIMIT 60 and the last receive 75 seconds ago, 75 >= 60, so the
        ' status stays DisConnected until a new connect sets Connected again.
        If elapsedTotal.TotalSeconds >= TIMEOUT_LIMIT Then CONNECTION_STATUS = ConnectionStatus_Define.DisConnected

        Return CONNECTION_STATUS
    End Function
End Class
