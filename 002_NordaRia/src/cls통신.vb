''' <summary>
''' Polls for a stick device on a timer and wraps its time, version, record-count, record-clear and
''' record-download calls in retry loops. DeviceConnect(True) starts polling every 100 ms. Each tick
''' takes the first enumerated device, formats its ID as eight hex digits and stores its path; when
''' the ID changes, it raises evDeviceConnect or evDeviceDisConnect and sets the interval to 5000 ms
''' while a device is present or back to 100 ms once it is gone. Every other method passes
''' DevicePath to the device, so a device must have been detected by the timer first.
''' </summary>
Public Class cls통신

    Public Event evDeviceConnect(ByVal DeviceID As String)
    Public Event evDeviceDisConnect(ByVal DeviceID As String)
    Private pDevice As New CNoDriverStick
    Public Property DeviceID As String = ""
    Public Property DevicePath As String = ""
    Private WithEvents pTimer As New Timers.Timer
    Public Property IsDeviceConnect As Boolean = False
    ''' <summary>
    ''' Lets a tick return at once while the previous tick is still running, since Timers.Timer
    ''' raises Elapsed on thread pool threads and a slow enumeration could overlap the next tick.
    ''' </summary>
    Dim _IsPolling As Boolean = False

    Public Function DeviceConnect(bConnect As Boolean) As Boolean

        If bConnect Then
            pTimer.Interval = 100
            pTimer.Start()
        Else
            IsDeviceConnect = False
            ' Stopped, not closed: a later DeviceConnect(True) starts it again.
            pTimer.Stop()
            ' Raised before the ID is cleared so handlers learn which device went away; if nothing
            ' was connected, the event still fires with an empty ID.
            RaiseEvent evDeviceDisConnect(DeviceID)
            DeviceID = ""
            DevicePath = ""
        End If

    End Function

    Private Sub pTimer_Elapsed(sender As Object, e As Timers.ElapsedEventArgs) Handles pTimer.Elapsed
        If _IsPolling Then Exit Sub
        _IsPolling = True

        Dim strDeviceID As String = ""
        Dim strDevicePath As String = ""

        ' When no device is found, both strings stay empty, and the comparison below treats an
        ' empty ID as disconnected.
        If CInt(pDevice.EnumNoDriverStickDevice) > 0 Then
            Dim strPath As String = pDevice.GetDevicePath(0)
            Dim dwResult As UInt32 = pDevice.GetDeviceID(strPath)
            ' For example, an ID of 255 becomes "000000FF".
            strDeviceID = String.Format("{0:X8}", dwResult)
            strDevicePath = strPath
        End If

        ' Events fire only when the ID changes, so a device that stays attached raises nothing
        ' more; a direct swap to another device raises only evDeviceConnect with the new ID.
        If DeviceID <> strDeviceID Then
            Dim strLastDeviceID As String = DeviceID
            DeviceID = strDeviceID
            DevicePath = strDevicePath

            If DeviceID <> "" Then
                IsDeviceConnect = True
                RaiseEvent evDeviceConnect(DeviceID)
                pTimer.Stop()
                ' The interval is changed between Stop and Start so the new period counts from
                ' now.
                pTimer.Interval = 5000
                pTimer.Start()
            Else
                IsDeviceConnect = False
                RaiseEvent evDeviceDisConnect(strLastDeviceID)
                pTimer.Stop()
                pTimer.Interval = 100
                pTimer.Start()
            End If
        End If

        _IsPolling = False

    End Sub

    ''' <summary>
    ''' Tries up to 10 times and returns True on the first success, or False if every try fails.
    ''' </summary>
    Public Function 시간설정() As Boolean
        Dim bTemp As Boolean = False
        For ii As Integer = 1 To 10
            bTemp = pDevice.SetDeviceTime(DevicePath)
            If bTemp Then Exit For
        Next
        Return bTemp
    End Function

    Public Function 현재시간() As String
        Dim strTemp As String = ""
        For ii As Integer = 1 To 10
            Dim dtTemp As DateTime
            If pDevice.GetDeviceTime(DevicePath, dtTemp) Then
                strTemp = dtTemp.ToString("yyyy-MM-dd HH:mm:ss")
                Exit For
            End If
        Next
        Return strTemp
    End Function

    ''' <summary>
    ''' Only 3 tries, and a count of 0 is retried like a failure, so an empty reader costs three
    ''' calls and returns 0.
    ''' </summary>
    Public Function 순찰기록수() As Integer
        Dim iTemp As Integer = 0
        For ii As Integer = 1 To 3
            iTemp = CInt(pDevice.GetRecordCount(DevicePath))
            If iTemp > 0 Then Exit For
        Next
        Return iTemp
    End Function

    Public Function 순찰기버전() As String
        Dim strTemp As String = ""
        For ii As Integer = 1 To 10
            strTemp = pDevice.GetVersionString(DevicePath)
            If strTemp <> "" Then Exit For
        Next
        Return strTemp
    End Function

    Public Function 순찰기록삭제() As Boolean
        Dim bTemp As Boolean = False
        For ii As Integer = 1 To 10
            bTemp = pDevice.ClearRecord(DevicePath)
            If bTemp Then Exit For
        Next
        Return bTemp
    End Function

    ''' <summary>
    ''' Makes up to 5 attempts to get a positive record count, then reads records in batches, each
    ''' starting at idx, with iResult giving how many came back.
    ''' </summary>
    Public Function 태그수신(bClearHistory As Boolean) As ArrayList
        Dim Temp As New ArrayList
        For ii As Integer = 1 To 5
            Dim iCount As Integer = 순찰기록수()
            If iCount > 0 Then
                Dim idx As Integer = 0
                While iCount > idx
                    Dim iResult As Integer = 0
                    Dim st As CNoDriverStick.StickRecord() = pDevice.GetStickRecord(DevicePath, idx, iCount, iResult)
                    If Not st Is Nothing Then
                        For index = 0 To iResult - 1
                            ' On a little-endian machine, bytes 0–1 are the low word and 2–3 the
                            ' high word; for example, high 1 and low 2 give 100002, shown as
                            ' "0000100002".
                            Dim btid() As Byte = BitConverter.GetBytes(st(index).CardID)
                            Dim nHighWord As Integer = BitConverter.ToUInt16(btid, 2)
                            Dim nLowWord As Integer = BitConverter.ToUInt16(btid, 0)
                            Dim dwid As Long = CLng(nHighWord) * 100000 + nLowWord
                            Dim strCardID As String = dwid.ToString("0000000000")

                            Dim strDT As String = st(index).dt.ToString("yyyy-MM-dd HH:mm:ss")
                            Dim strRecord = String.Format("{0}|{1}", strDT, strCardID)
                            Temp.Add(strRecord)
                        Next
                    End If
                    ' Reading continues from where the last batch ended until all counted records
                    ' are fetched. A read that gets nothing (the reader gone) ends the download,
                    ' without clearing the reader.
                    If iResult <= 0 Then Exit For
                    idx += iResult
                End While
                If bClearHistory And Temp.Count > 0 Then
                    순찰기록삭제()
                End If
                ' Ends the attempts after the first positive count, whatever was read; if every
                ' count is 0, the list comes back empty.
                Exit For
            End If
        Next

        Return Temp

    End Function

End Class
