' Detects whether a Prolific serial driver is present and whether a named COM port exists.
' CheckInstallSerialDriver first scans the value names under HARDWARE\DEVICEMAP\SERIALCOMM. Only
' if that finds nothing does it scan the installed-program entries under the Uninstall key for a
' display name containing PL-2303. Every registry error is swallowed, so a failure reads as False.
' The numeric CheckSerialPort overload builds the port name and passes it to the string overload.
Imports Microsoft.Win32
Module modSystemDeviceList
    Public Function CheckInstallSerialDriver() As Boolean
        Dim bResult As Boolean = False

        Try
            Dim cKeyPath1 As String = "HARDWARE\DEVICEMAP"
            ' The device map key is opened read-only, and if it is absent the first check is
            ' skipped.
            Dim cDeviceMapKey As RegistryKey = Registry.LocalMachine.OpenSubKey(cKeyPath1, False)
            If cDeviceMapKey IsNot Nothing Then
                Dim cSerialKey As RegistryKey = cDeviceMapKey.OpenSubKey("SERIALCOMM")
                If cSerialKey IsNot Nothing Then
                    For Each cValueName As String In cSerialKey.GetValueNames
                        If cValueName.IndexOf("ProlificSerial", 0) > 0 Then
                            Dim cValue As String = cSerialKey.GetValue(cValueName).ToString
                            bResult = True
                            Exit For
                        End If
                    Next
                    cSerialKey.Close()
                End If
                cDeviceMapKey.Close()
            End If
        Catch ex As Exception

        End Try

        ' The Uninstall scan is the fallback, and it runs only when the SERIALCOMM check did not
        ' succeed.
        If bResult = False Then
            Try
                Dim cKeyPath2 As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\"

                Dim cMainkey As RegistryKey = Registry.LocalMachine.OpenSubKey(cKeyPath2)
                ' If the Uninstall key is missing, the exception here is caught by the outer
                ' handler and the result stays False.
                For Each cSubKey As String In cMainkey.GetSubKeyNames
                    ' A subkey that fails to open or read skips only that entry. It is opened once and
                    ' closed after reading.
                    Try
                        ' Each entry is opened again by its full path from LocalMachine, not as a
                        ' child of cMainkey.
                        Dim cEntryKey As RegistryKey = Registry.LocalMachine.OpenSubKey(cKeyPath2 & cSubKey & "\")
                        Dim cDisplayName As String = CStr(cEntryKey.GetValue("DisplayName"))
                        Dim cDescription As String = CStr(cEntryKey.GetValue("Description"))
                        Dim cComments As String = CStr(cEntryKey.GetValue("Comments"))
                        Dim cKeyList As String() = cEntryKey.GetValueNames
                        cEntryKey.Close()

                        ' Entries without a DisplayName value are skipped, and the first match
                        ' ends the scan.
                        If Not cDisplayName Is Nothing Then
                            If cDisplayName.IndexOf("PL-2303") >= 0 Then
                                bResult = True
                                Exit For
                            End If
                        End If

                    Catch ex As Exception

                    End Try
                Next
                cMainkey.Close()

            Catch ex As Exception

            End Try
        End If

        Return bResult
    End Function

    Public Function CheckSerialPort(ByVal nFindPort As Integer) As Boolean
        ' The number is turned into a port name, so 3 becomes "COM3".
        Return CheckSerialPort($"COM{nFindPort}")
    End Function
    Public Function CheckSerialPort(ByVal szFindPort As String) As Boolean
        Dim bFind As Boolean = False

        ' The name must match one of the system's serial port names exactly.
        For Each cPort As String In My.Computer.Ports.SerialPortNames
            If cPort = szFindPort Then
                bFind = True
                Exit For
            End If
        Next

        Return bFind
    End Function


End Module
