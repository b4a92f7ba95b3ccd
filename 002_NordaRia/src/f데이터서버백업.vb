Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Text
Imports Ionic.Zip
Imports Telerik.Reporting

Public Class f데이터서버백업
    ''' <summary>
    ''' Total byte count that DotNetZip reports on the first save-progress event. The upload phase
    ''' adds its own progress on top of this value, so one progress bar covers both compression and
    ''' upload.
    ''' </summary>
    Private _DataFileSize As Long = 0
    ''' <summary>
    ''' Zip size captured from the first upload-progress callback. While it is 0, that callback has
    ''' not run yet.
    ''' </summary>
    Private _ZipFileSize As Long = 0
    ''' <summary>
    ''' When True, ServerBackupProcess closes the form after a finished run. When False, the form
    ''' stays open after the run.
    ''' </summary>
    Private _Shutdown As Boolean = False
    Private _SiteID As String = ""
    Public Property Shutdown As Boolean
        Get
            Return _Shutdown
        End Get
        Set(value As Boolean)
            _Shutdown = value
        End Set
    End Property

    Public Property SiteID As String
        Get
            Return _SiteID
        End Get
        Set(value As String)
            _SiteID = value
        End Set
    End Property

    ''' <summary>
    ''' Load creates this folder up front. ServerBackupProcess rebuilds the same path and creates it
    ''' again if it is missing.
    ''' </summary>
    Private szBackupPath As String = String.Format("{0}\Backup", My.Application.Info.DirectoryPath)
    Private Sub f데이터서버백업_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IO.Directory.CreateDirectory(szBackupPath)
        Dim db As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim szSQL As String = ""
        szSQL = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_SITEID'"
        ' Appending "" turns a Nothing result into an empty string. Val then gives 0 and the timer
        ' closes the form without backing up.
        SiteID = db.GetDataValue(szSQL, 0, Nothing, Nothing) & ""
        ' A 1 ms interval starts the backup right after Load returns, so the form is shown before
        ' the blocking work begins.
        Timer_ServerBackup.Interval = 1
        Timer_ServerBackup.Start()
    End Sub

    Private Sub Timer_ServerBackup_Tick(sender As Object, e As EventArgs) Handles Timer_ServerBackup.Tick
        ' Stopping first makes the tick run once. Otherwise it could fire again while the long
        ' backup is still running.
        Timer_ServerBackup.Stop()
        ' The backup runs only if the site id is positive, the ping succeeds and the service check
        ' returns True. Any failure or exception closes the form instead.
        If Val(SiteID) > 0 Then
            If DevicePingTest(NETWORK_CHECK_ADDRESS) Then
                Try
                    If BackupServiceCheck() Then
                        ServerBackupProcess()
                    Else
                        Me.Close()
                    End If
                Catch ex As Exception
                    Me.Close()
                End Try
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If

    End Sub

    Private Sub btnServerBackup_Click(sender As Object, e As EventArgs) Handles btnServerBackup.Click
        ServerBackupProcess()
    End Sub

    Private Sub ServerBackupProcess()
        ' The colon puts Close and Exit Sub on one line, and both run only when the ping fails.
        If DevicePingTest(NETWORK_CHECK_ADDRESS) = False Then Me.Close() : Exit Sub

        Me.ProgressBar1.Value = 0
        ' A Maximum of 0 tells SaveProgress that its next event is the first one, so it captures
        ' the total size.
        Me.ProgressBar1.Maximum = 0
        ' Lets the reset bar repaint before the copy and zip block the UI thread.
        Application.DoEvents()

        Dim szPath As String = String.Format("{0}\Backup", My.Application.Info.DirectoryPath)
        If IO.Directory.Exists(szPath) = False Then IO.Directory.CreateDirectory(szPath)
        Dim fi As New IO.FileInfo(DB_FILE)
        Dim szBackupFile As String = String.Format("{0}\{1}", szPath, fi.Name)
        ' File.Copy without overwrite throws if the target exists, so any earlier copy is removed
        ' first.
        If IO.File.Exists(szBackupFile) = True Then IO.File.Delete(szBackupFile)
        IO.File.Copy(DB_FILE, szBackupFile)
        ' Example: SiteID "42" gives "0000000042_" followed by the timestamp and ".zip".
        Dim szZipFileName As String = String.Format("{0}\{1}_{2}.zip", szPath, Val(SiteID & "").ToString("0000000000"), Format(Now, "yyyyMMdd_HHmmss"))

        Using SaveZipFile As New ZipFile(Encoding.UTF8)
            SaveZipFile.AddItem(szBackupFile)
            ' The handler is attached before Save, so progress events arrive while the archive is
            ' written.
            AddHandler SaveZipFile.SaveProgress, New EventHandler(Of SaveProgressEventArgs)(AddressOf SaveProgress)
            SaveZipFile.Save(szZipFileName)
        End Using

        ' The local zip and the database copy are deleted after UploadFile whatever happens during
        ' the upload, because UploadFile returns True on every path.
        If IO.File.Exists(szZipFileName) Then
            UploadFile(SiteID, szZipFileName)
            IO.File.Delete(szZipFileName)
            IO.File.Delete(szBackupFile)
        End If

        If Me.Shutdown Then Me.Close()

    End Sub

    ''' <summary>
    ''' On the first event the total is stored and Maximum is set to twice that, leaving room for
    ''' the upload phase. Any exception, such as Value falling outside the bar's range, is swallowed
    ''' so the display cannot stop the save.
    ''' </summary>
    Public Sub SaveProgress(sender As Object, e As SaveProgressEventArgs)
        Try
            If Me.ProgressBar1.Maximum = 0 Then
                _DataFileSize = e.TotalBytesToTransfer
                Me.ProgressBar1.Maximum = _DataFileSize * 2
            End If
            If e.BytesTransferred > 0 Then Me.ProgressBar1.Value = e.BytesTransferred
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Maps upload progress onto the range from _DataFileSize to _DataFileSize plus the zip size.
    ''' Example: data 1000 and zip 400 with 100 bytes sent gives Value 1100 of Maximum 1400.
    ''' </summary>
    Public Sub OnUploadProgress(ByVal nTotalBytes As ULong, ByVal nUploadBytes As ULong)
        Try
            If _ZipFileSize = 0 Then
                _ZipFileSize = nTotalBytes
                Me.ProgressBar1.Maximum = _DataFileSize + _ZipFileSize
            End If
            If nUploadBytes > 0 Then
                ' CDec lets the Long and ULong values be added. Convert.ToInt32 throws past
                ' Int32's range, and the catch below then leaves the bar as it was.
                Me.ProgressBar1.Value = System.Convert.ToInt32(CDec(_DataFileSize) + nUploadBytes)
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Assigns value to target and returns the same value, so an assignment can sit inside an
    ''' expression.
    ''' </summary>
    Private Shared Function InlineAssignHelper(Of T)(ByRef target As T, ByVal value As T) As T
        target = value
        Return value
    End Function

    ''' <summary>
    ''' Sends the "가입확인" command for this site. The reply is parsed as "key=value;key=value", and
    ''' the method returns True only when Status is "1".
    ''' </summary>
    Private Function BackupServiceCheck() As Boolean
        Dim bResult As Boolean = False
        Dim szCommand As String = "가입확인"
        Dim szSendMessage As String = ""
        Dim szResCommand As String = ""
        Dim szResData As String = ""
        Dim CF As New clsCommFunction With {.SiteID = Val(SiteID & "")}
        If CF.QueryMessage(szCommand, szSendMessage, szResCommand, szResData) Then
            Dim ht As New Hashtable
            Try
                Dim arrRecv As String() = szResData.Split(New Char() {";"c})
                For Each szRecv As String In arrRecv
                    Dim arrData As String() = szRecv.Split(New Char() {"="c})
                    ' A pair without "=" throws IndexOutOfRangeException, which ends parsing but
                    ' keeps the pairs already read. Example: "Status=1;x" keeps Status as "1".
                    ht(arrData(0)) = arrData(1)
                Next
            Catch ex As Exception

            End Try
            ' A missing key returns Nothing, and appending "" turns it into an empty string, which
            ' is not "1".
            Dim szStatus As String = ht("Status") & ""
            If szStatus = "1" Then bResult = True
        End If
        System.GC.Collect()
        Return bResult
    End Function
    ''' <summary>
    ''' Runs a three-step exchange: a start request with the file name and sizes, an FTP upload
    ''' using the credentials from the reply, then a completion message carrying the BackupID.
    ''' </summary>
    Private Function UploadFile(szRemotePath As String, szPath As String) As Boolean
        Me.tbServerBackupLog.Text = ""

        Dim Server As String = ""
        Dim UserID As String = ""
        Dim UserPwd As String = ""
        Dim ServerPort As Integer = 0
        Dim SourceFileName As String = szPath
        Dim SourceFileInfo As New FileInfo(DB_FILE)
        Dim ZipFileInfo As New FileInfo(SourceFileName)
        ' The bar jumps to the end of the compression part before the upload starts.
        Me.ProgressBar1.Value = Me._DataFileSize
        Me.ProgressBar1.Maximum = Me._DataFileSize + ZipFileInfo.Length

        Dim szCommand As String = "백업시작"
        Dim szSendMessage As String = ""
        Dim szResCommand As String = ""
        Dim szResData As String = ""
        ' Builds a message like "FileName=0000000042_….zip;DataFileSize=n;BackupFileSize=m" in the
        ' same key=value format the replies use.
        szSendMessage = String.Format("FileName={0}", ZipFileInfo.Name)
        szSendMessage &= String.Format(";DataFileSize={0}", SourceFileInfo.Length)
        szSendMessage &= String.Format(";BackupFileSize={0}", ZipFileInfo.Length)

        Dim bResult As Boolean = False
        Dim BackupID As Long = 0
        Dim CF As New clsCommFunction With {.SiteID = Val(SiteID & "")}
        Dim bQuery As Boolean = CF.QueryMessage(szCommand, szSendMessage, szResCommand, szResData)
        If bQuery Then
            Dim ht As New Hashtable
            Try
                Dim arrRecv As String() = szResData.Split(New Char() {";"c})
                For Each szRecv As String In arrRecv
                    Dim arrData As String() = szRecv.Split(New Char() {"="c})
                    ht(arrData(0)) = arrData(1)
                Next
            Catch ex As Exception

            End Try
            Dim szStatus As String = ht("Status") & ""
            BackupID = Val(ht("BackupID") & "")
            ' Only a "BackupStart" status supplies FTP settings. Any other status leaves bResult
            ' False, so nothing is uploaded.
            If szStatus = "BackupStart" Then
                bResult = True
                Server = ht("BACKUP_SERVER") & ""
                UserID = ht("BACKUP_ID") & ""
                UserPwd = ht("BACKUP_PWD") & ""
                ServerPort = Val(ht("BACKUP_PORT") & "")
                ' BACKUP_SERVER may be a host name or an IP address. GetIPAddress returns an empty
                ' string if lookup fails.
                Server = GetIPAddress(Server)
            ElseIf szStatus = "BackupFail" Then
            End If
        End If

        If bResult Then
            Dim bResult2 As Boolean = True
            Dim ftpClient As New FTPClass(Server, UserID, UserPwd, ServerPort, Me.tbServerBackupLog)
            AddHandler ftpClient.UploadProgress, AddressOf OnUploadProgress
            Try
                Dim szRemoteDir As String = String.Format("{0}", Val(SiteID & "").ToString("0000000000"))
                Try
                    ' Failure here is ignored, for example when the directory already exists, so
                    ' the upload still proceeds.
                    ftpClient.mkdir(szRemoteDir)
                Catch ex As Exception

                End Try

                ' The remote path is the zero-padded ten-digit site id under the root, matching
                ' the directory created above.
                szRemoteDir = String.Format("/{0}", Val(SiteID & "").ToString("0000000000"))
                ftpClient.setRemotePath(szRemoteDir)
                ftpClient.setDebug(True)
                ftpClient.login()
                ftpClient.setBinaryMode(True)
                ftpClient.upload(szPath)
                ftpClient.close()
            Catch ex As Exception
                ' Not uploaded: the server is not told that the backup completed.
                bResult2 = False
                ftpClient.close()
            End Try
            If bResult2 Then
                Dim CF2 As New clsCommFunction With {.SiteID = Val(SiteID & "")}
                szCommand = "백업완료"
                ' The BackupID from the start reply tells the server which backup finished. It is
                ' 0 if the reply lacked that key.
                szSendMessage = String.Format("BackupID={0}", BackupID)
                CF2.QueryMessage(szCommand, szSendMessage, szResCommand, szResData)
                If bQuery Then
                    Dim ht As New Hashtable
                    Try
                        Dim arrRecv As String() = szResData.Split(New Char() {";"c})
                        For Each szRecv As String In arrRecv
                            Dim arrData As String() = szRecv.Split(New Char() {"="c})
                            ht(arrData(0)) = arrData(1)
                        Next
                    Catch ex As Exception
                    End Try
                    Dim szStatus As String = ht("Result") & ""
                    If szStatus = "Success" Then
                    End If
                End If
            End If

            ' The bar is filled whether or not the upload succeeded.
            Me.ProgressBar1.Value = Me.ProgressBar1.Maximum
        End If
        Return True


    End Function
End Class

Module modRemoteBackup
    Public REMOTE_BACKUP_SERVER As String = "backup-server.example"
    ''' <summary>
    ''' DevicePingTest pings this host to decide whether a backup is attempted at all.
    ''' </summary>
    Public NETWORK_CHECK_ADDRESS As String = "backup-server.example"

    ''' <summary>
    ''' Resolves the address, then sends one ping with a 1000 ms timeout. Any exception, including
    ''' an empty resolved address, gives False.
    ''' </summary>
    Public Function DevicePingTest(szAddress As String) As Boolean
        Dim bResult As Boolean = False
        Try
            Dim szIP As String = GetIPAddress(szAddress)
            Dim pingSender As Ping = New Ping()
            Dim reply As PingReply
            ' Milliseconds: 1 s leaves room for an ordinary internet round trip.
            reply = pingSender.Send(szIP, 1000)
            If reply.Status = IPStatus.Success Then
                bResult = True
            End If
        Catch ex As Exception
        End Try
        Return bResult
    End Function

    Public Function GetIPAddress(szSRC As String) As String
        Dim szResult As String = ""

        Dim bFind = False
        Dim arr As String() = szSRC.Split(New Char() {"."}) 'IP주소를 4 분류해서 파싱한다
        If arr.Length = 4 Then
            ' Val of non-numeric text is 0, so a four-part host name such as "a.b.c.d" falls
            ' through to DNS. "And" evaluates both sides.
            If Val(arr(0)) > 0 And Val(arr(3)) > 0 Then
                bFind = True
                szResult = szSRC
            End If
        End If

        If bFind = False Then
            Try
                Dim hEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(szSRC) '원격 컴퓨터의 IP주소를 알고싶다!!

                Console.WriteLine(hEntry.HostName) '원격컴퓨터의 이름을 출력

                Dim aEntry As Net.IPAddress() = Nothing
                aEntry = hEntry.AddressList
                ' The loop exits after its first pass, so the result is whichever address DNS
                ' lists first, which may be IPv6.
                For i = 0 To aEntry.Length - 1
                    szResult = aEntry(i).ToString '현재 IP값
                    Exit For
                Next
            Catch ex As Exception
            End Try

        End If

        Return szResult
    End Function

End Module
