''' <summary>
''' Runs one request-response exchange through a fresh clsCommServer for each call. QueryMessage
''' starts the server with SiteID and polls for about two seconds until it reports connected and
''' SendMessage succeeds, then stops the server. The loop pumps Application.DoEvents, so queued
''' window messages keep being handled while it waits.
''' </summary>
Public Class clsCommFunction
    Private _SiteID As Integer = 0
    Public Property SiteID As Integer
        Get
            Return _SiteID
        End Get
        Set(ByVal value As Integer)
            _SiteID = value
        End Set
    End Property
    Public Sub New()
    End Sub

    Public Function QueryMessage(ByVal szCommand As String, ByVal szSendData As String, ByRef szResCommand As String, ByRef szResData As String) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim exeTime As DateTime = Now()
            Dim server As clsCommServer = New clsCommServer
            server.SiteID = SiteID
            server.ServiceStart()
            ' 1시간전 시간으로 초기화
            Dim LastCheckTime As DateTime = DateAdd(DateInterval.Hour, -1, Now())
            While True
                If server.GetConnected Then
                    Dim CheckTimeDuration As TimeSpan = Now() - LastCheckTime
                    LastCheckTime = Now()
                    ' The reply comes back through the ByRef szResCommand and szResData; the loop
                    ' retries on every pass while connected until a send reports success.
                    If server.SendMessage(szCommand, szSendData, szResCommand, szResData) Then
                        bResult = True
                        Exit While
                    End If
                End If
                ' The two-second budget counts from the start of the call, including service
                ' startup, so False covers both never connecting and every send failing.
                If (Now() - exeTime).TotalSeconds > 2 Then
                    Exit While
                End If
                Application.DoEvents()
            End While
            If Not server Is Nothing Then
                server.ServiceStop()
                server = Nothing
            End If
        Catch ex As Exception
            debug.Print(ex.ToString)
        End Try
        Return bResult
    End Function
End Class
