' Keeps a client socket link to a remote server alive and exchanges framed, encrypted text
' messages with it. ServiceStart wires the socket callbacks and starts a 10 ms timer that
' reconnects while down, watches for silence and resends a pending request every 3 seconds.
' OnDataArrived assembles incoming bytes into frames, verifies and decrypts them, and passes the
' text to DataProcess, which stores a reply matching the pending request. The public SendMessage
' only posts the request into shared fields and waits for DataProcess to fill the reply fields, so
' ServiceStart must have run first.
Imports System.Threading
Imports CommFunction
Public Class clsCommServer
    ''' <summary>
    ''' Frame delimiters: a frame begins with STX and must end with ETX.
    ''' </summary>
    Dim STX As String = &H82
    Dim ETX As String = &H83
    Dim SERVER_ADDRESS As String = REMOTE_BACKUP_SERVER
    Dim SERVER_PORT As Integer = 20002

    Public Event Connected()
    Public Event Disconnected()
    Public Event RecvMessage(ByVal szCommand As String, ByVal szMessage As String)

    Dim pEncrypt As New Encryption

    Dim pClientSocket As ASyncClientSocket = Nothing

    Dim btRecvBuffer(1024 * 10) As Byte
    Dim nRecvBufferLength As Integer = 0

    Dim bConnected As Boolean = False
    ''' <summary>
    ''' Starting a day in the past makes the first timer tick try to connect at once and, after a
    ''' connect, send at once.
    ''' </summary>
    Dim tLastReceive As DateTime = DateAdd(DateInterval.Day, -1, Now)
    Dim tLastAlive As DateTime = DateAdd(DateInterval.Day, -1, Now)

    WithEvents Timer_Check As New System.Timers.Timer
    Dim bRecvConfig As Boolean = False
    Dim qEventMessage As New Queue

    Dim szSendMessage As String = ""
    Dim _SiteID As Integer = 0
    Dim szLastCommand As String = ""

    Public Property SiteID() As Integer
        Get
            Return _SiteID
        End Get
        Set(ByVal value As Integer)
            _SiteID = value
        End Set
    End Property
    Public Sub ServiceStart()

        pClientSocket = New ASyncClientSocket

        AddHandler pClientSocket.Connected, AddressOf OnConnected
        AddHandler pClientSocket.DisConnected, AddressOf OnDisconnected
        AddHandler pClientSocket.DataArrived, AddressOf OnDataArrived

        ' The handler stops the timer on entry and restarts it at the end, so ticks never overlap
        ' even at this short interval.
        Timer_Check.Interval = 10
        Timer_Check.Start()

    End Sub

    Private Sub OnConnected(ByVal sender As ASyncClientSocket)
        bRecvConfig = False
        tLastAlive = DateAdd(DateInterval.Day, -1, Now)
        tLastReceive = Now
        bConnected = True
        RaiseEvent Connected()
    End Sub

    Private Sub OnDisconnected(ByVal sender As ASyncClientSocket)
        bConnected = False
        RaiseEvent Disconnected()
    End Sub

    Public Sub OnDataArrived(ByVal szAddr As String, ByVal nPort As Integer, ByVal btData() As Byte, ByVal nLength As Integer)
        Dim szRecvMsg As String = ""
        For i As Integer = 0 To nLength - 1
            szRecvMsg &= String.Format("{0:X2} ", btData(i))
        Next
        ' If the new chunk could overflow the buffer, the partial frame collected so far is
        ' discarded.
        If nLength + nRecvBufferLength >= btRecvBuffer.Length Then
            nRecvBufferLength = 0
            Array.Clear(btRecvBuffer, 0, btRecvBuffer.Length)
        End If
        If nLength < btRecvBuffer.Length Then
            For i As Integer = 0 To nLength - 1

                ' While nothing is buffered, bytes before an STX are skipped, so the stream
                ' resynchronises on the next frame start.
                If (nRecvBufferLength = 0 And btData(i) = STX) Or nRecvBufferLength > 0 Then
                    btRecvBuffer(nRecvBufferLength) = btData(i)
                    nRecvBufferLength += 1
                End If

                ' Frame layout: STX, two-byte big-endian tick length, tick digits, two-byte
                ' big-endian packet length, packet, checksum, ETX.
                If nRecvBufferLength > 3 Then


                    ' header
                    Dim nTickLength As Integer = btRecvBuffer(1) * 256 + btRecvBuffer(2)
                    ' A tick length that cannot fit resets the buffer and drops the rest of this
                    ' chunk.
                    If nTickLength >= btRecvBuffer.Length Then
                        nRecvBufferLength = 0
                        Array.Clear(btRecvBuffer, 0, btRecvBuffer.Length)
                        Exit Sub
                    End If
                    ' Trailer                    
                    If nRecvBufferLength > 3 + nTickLength + 2 Then

                        Dim nPacketLength As Integer = btRecvBuffer(nTickLength + 3) * 256 + btRecvBuffer(nTickLength + 4)
                        ' For example a tick length of 18 and a packet length of 40 give 3 + 18 +
                        ' 2 + 40 + 2 = 65 bytes.
                        Dim nTotalLength As Integer = 3 + nTickLength + 2 + nPacketLength + 1 + 1
                        If nRecvBufferLength >= nTotalLength Then
                            If btRecvBuffer(nRecvBufferLength - 1) = ETX Then
                                tLastReceive = Now
                                Dim btCheckSum As Byte = btRecvBuffer(nRecvBufferLength - 2)
                                ' The checksum covers everything after STX up to, not including,
                                ' the checksum byte, matching how the sending SendMessage computes
                                ' it.
                                Dim btCalcCheckSum As Byte = CalcCheckSum(btRecvBuffer, 1, nRecvBufferLength - 3)

                                If btCheckSum = btCalcCheckSum Then
                                    Dim szTick As String = System.Text.ASCIIEncoding.ASCII.GetString(btRecvBuffer, 3, nTickLength)
                                    Dim szPacket As String = System.Text.ASCIIEncoding.ASCII.GetString(btRecvBuffer, 3 + nTickLength + 2, nPacketLength)
                                    ' The decimal tick string sent with the frame is the key for
                                    ' decryption, mirroring EncryptString with the sender's tick.
                                    Dim szMessage As String = pEncrypt.DecryptString(szPacket, Val(szTick))

                                    nRecvBufferLength = 0
                                    Array.Clear(btRecvBuffer, 0, btRecvBuffer.Length)

                                    ' A message with fewer than three quote-separated fields makes
                                    ' DataProcess throw; the exception is swallowed here.
                                    Try
                                        DataProcess(szMessage)
                                    Catch ex As Exception

                                    End Try


                                End If
                            End If
                            ' Once a full frame length has arrived the buffer is reset whether or
                            ' not it passed the checks, and the remaining bytes of the chunk start
                            ' a new frame search.
                            nRecvBufferLength = 0
                            Array.Clear(btRecvBuffer, 0, btRecvBuffer.Length)
                        End If

                    End If
                End If
            Next
        End If
    End Sub

    Public Sub ServiceStop()

        Timer_Check.Stop()

        If pClientSocket IsNot Nothing Then
            pClientSocket.sckDisconnect()

            RemoveHandler pClientSocket.Connected, AddressOf OnConnected
            RemoveHandler pClientSocket.DisConnected, AddressOf OnDisconnected
            RemoveHandler pClientSocket.DataArrived, AddressOf OnDataArrived

            pClientSocket.Close()
            pClientSocket = Nothing
        End If
    End Sub

    Private Sub Timer_Check_Elapsed(sender As System.Object, e As System.Timers.ElapsedEventArgs) Handles Timer_Check.Elapsed

        Timer_Check.Stop()

        If bConnected = False Then

            ' Reconnect attempts are spaced more than 5 seconds apart.
            If (Now - tLastAlive).TotalSeconds > 5 Then
                Try
                    tLastAlive = Now
                    pClientSocket.sckConnect(SERVER_ADDRESS, SERVER_PORT, 60)
                Catch ex As Exception

                End Try

            End If
        Else


            '3초단위 I am Alive
            If (Now - tLastAlive).TotalSeconds >= 3 Then
                tLastAlive = Now

                ' Sixty seconds without a received frame marks the link as down, so the next tick
                ' starts reconnecting.
                If (Now - tLastReceive).TotalSeconds > 60 Then
                    bConnected = False
                End If

                ' The pending request is resent every 3 seconds until DataProcess records a reply.
                If bConnected = True And m_bReqMessage = True And m_bResMessage = False Then
                    Dim szMessage As String = String.Format("{0}'{1}'{2}", SiteID, m_szReqCommand, m_szReqData)
                    SendMessage(szMessage)
                End If


            End If

        End If

        ' ServiceStop clears pClientSocket: a tick still running then leaves the timer stopped.
        If pClientSocket IsNot Nothing Then Timer_Check.Start()
    End Sub

    Private Function SendMessage(ByVal szData As String) As Integer
        Dim nRet As Integer = 0
        Dim nTick As Long = Now.Ticks
        Dim szTick As String = nTick.ToString
        Dim btTick() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(szTick)

        Dim packet As String = pEncrypt.EncryptString(szData, nTick)
        Dim btPacket() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(packet)
        Dim btMsg(1024 * 10) As Byte
        Dim nPos As Integer = 0

        ' Builds the same frame layout OnDataArrived parses; lengths are split into high and low
        ' bytes, e.g. 300 becomes 1 and 44.
        btMsg(nPos) = STX
        nPos += 1

        btMsg(nPos) = btTick.Length \ 256
        nPos += 1
        btMsg(nPos) = btTick.Length Mod 256
        nPos += 1
        Array.Copy(btTick, 0, btMsg, nPos, btTick.Length)
        nPos += btTick.Length

        btMsg(nPos) = btPacket.Length \ 256
        nPos += 1
        btMsg(nPos) = btPacket.Length Mod 256
        nPos += 1
        Array.Copy(btPacket, 0, btMsg, nPos, btPacket.Length)
        nPos += btPacket.Length
        ' Called with offset 1 and length nPos - 1, so the sum spans the length fields, tick and
        ' packet but not STX.
        btMsg(nPos) = CalcCheckSum(btMsg, 1, nPos - 1)
        nPos += 1
        btMsg(nPos) = ETX
        nPos += 1

        ' Any partly received frame is discarded before sending.
        nRecvBufferLength = 0
        Array.Clear(btRecvBuffer, 0, btRecvBuffer.Length)

        pClientSocket.sckSend(btMsg, nPos)

        Dim szMsg As String = ""
        For i As Integer = 0 To nPos - 1
            szMsg &= String.Format("{0:X2} ", btMsg(i))
        Next

        szSendMessage = ""

        Return nRet
    End Function

    Private Function CalcCheckSum(ByVal btData() As Byte, ByVal nOffset As Integer, ByVal nLength As Integer) As Byte
        Dim nCheckSum As Integer = 0
        For i As Integer = 0 To nLength - 1
            ' Adds each byte modulo 256, then adds the length; bytes 1 and 2 give 3 + 2 = 5.
            nCheckSum += btData(i + nOffset)
            nCheckSum = nCheckSum Mod 256
        Next
        nCheckSum += nLength
        nCheckSum = nCheckSum Mod 256

        Return nCheckSum
    End Function

    Dim m_szReqCommand As String = ""
    Dim m_szReqData As String = ""
    Dim m_szResCommand As String = ""
    Dim m_szResData As String = ""
    ''' <summary>
    ''' Request/reply handshake shared by the timer thread, DataProcess and the public SendMessage.
    ''' </summary>
    Dim m_bReqMessage As Boolean = False
    Dim m_bResMessage As Boolean = False
    Private Sub DataProcess(ByVal szRecvMessage As String)
        Dim arrMessage() As String = szRecvMessage.Split("'")
        ' Incoming text has the form site'command'data.
        Dim arrData() As String = arrMessage(2).Split("|")

        szSendMessage = ""

        Dim nSiteID As Integer = Val(arrMessage(0) & "")
        Dim szCommand As String = arrMessage(1)
        Dim szData As String = arrMessage(2)


        ' A reply is accepted only while a request is pending and unanswered, and only if its
        ' command contains the requested command text.
        If szCommand.IndexOf(m_szReqCommand) >= 0 And m_bReqMessage = True And m_bResMessage = False Then
            m_szResCommand = szCommand
            m_szResData = szData
            m_bResMessage = True
        End If

        szSendMessage = ""
        ' Pushing tLastAlive 5 seconds back lets the next timer tick run its 3-second branch
        ' immediately.
        tLastAlive = DateAdd(DateInterval.Second, -5, Now)

    End Sub

    Public Function GetConnected() As Boolean
        Return bConnected
    End Function

    Public Function SendMessage(ByVal szReqCommand As String, ByVal szReqData As String, ByRef szResCommand As String, ByRef szResData As String) As Boolean
        ' A second request is refused while the handshake flag is still set.
        If m_bReqMessage = True Then Return False
        If GetConnected() = False Then Return False

        Dim bRet As Boolean = False

        m_bReqMessage = True
        m_szReqCommand = szReqCommand
        m_szReqData = szReqData

        Dim tReqSend As DateTime = Now
        ' Waits up to about 5 seconds, pumping window messages, while the timer sends the request
        ' and OnDataArrived fills in the reply; returns False on timeout.
        Do
            If m_bResMessage = True Then
                szResCommand = m_szResCommand
                szResData = m_szResData
                bRet = True
                Exit Do
            End If

            If (Now - tReqSend).TotalSeconds > 5 Then
                Exit Do
            End If
            Application.DoEvents()
        Loop

        Return bRet
    End Function

End Class
