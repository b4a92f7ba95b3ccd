Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices 'for Marshalling
Imports Ionic.Zip
Imports System.IO.Compression

''' <summary>
''' A form that, once shown, writes the running version to Version.txt and fetches the latest
''' version string for UPDATEPROGRAM from the update server. A short timer then compares the two
''' versions. If the server's is newer, it downloads a zip archive, extracts it into an Update
''' folder and moves each extracted file into the application folder. The caller sets UPDATEPROGRAM,
''' APPLICATIONVERSION and SHOWALERT before showing the form, then reads APPLICATIONUPDATE after it
''' closes. Label3 and Label4 carry the two version strings from Load to UpdateSetup.
''' </summary>
Public Class VersionUpdate
    ''' <summary>
    ''' When True, a message box is shown after a successful update; failures never show it.
    ''' </summary>
    Private _SHOWALERT As Boolean = True
    Private _UPDATEPROGRAM As String = ""
    Private _APPLICATIONVERSION As String = ""
    ''' <summary>
    ''' Set only by the timer tick from UpdateSetup's result, so it stays False until the form has
    ''' run.
    ''' </summary>
    Private _APPLICATIONUPDATE As Boolean = False

    Public Property SHOWALERT() As Boolean
        Get
            Return Me._SHOWALERT
        End Get
        Set(ByVal Value As Boolean)
            Me._SHOWALERT = Value
        End Set
    End Property

    Public Property UPDATEPROGRAM() As String
        Get
            Return Me._UPDATEPROGRAM
        End Get
        Set(ByVal Value As String)
            Me._UPDATEPROGRAM = Value
        End Set
    End Property

    Public Property APPLICATIONVERSION() As String
        Get
            Return Me._APPLICATIONVERSION
        End Get
        Set(ByVal Value As String)
            Me._APPLICATIONVERSION = Value
        End Set
    End Property

    Public Property APPLICATIONUPDATE() As Boolean
        Get
            Return Me._APPLICATIONUPDATE
        End Get
        Set(ByVal Value As Boolean)
            Me._APPLICATIONUPDATE = Value
        End Set
    End Property

    ''' <summary>
    ''' Overwrites any earlier Version.txt in the application folder; any write failure is swallowed
    ''' and nothing is written.
    ''' </summary>
    Public Sub WriteVersionFile()
        Try
            Dim sFileName As String = String.Format("{0}/Version.txt", My.Application.Info.DirectoryPath)
            Dim swFile As New System.IO.StreamWriter(sFileName, False)
            swFile.WriteLine(APPLICATIONVERSION)
            swFile.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub VersionUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteVersionFile()
        Label3.Text = APPLICATIONVERSION
        ' VersionCheck yields an empty string on any network failure, which later makes the
        ' comparison fail and no update run.
        Label4.Text = VersionCheck()
        lStatus1.Text = "대기"
        lStatus2.Text = "대기"
        lStatus3.Text = "대기"

        ' A 10 ms timer lets Load return and the form appear before the blocking update work
        ' starts.
        Timer_Startup.Interval = 10
        Timer_Startup.Start()
    End Sub

    Private Function VersionCheck() As String
        Dim sRet As String = ""
        Try
            Dim sURL As String = String.Format("http://updates.example/update/{0}/Version.txt", UPDATEPROGRAM)
            Dim c As WebClient = New WebClient
            sRet = c.DownloadString(sURL)
        Catch ex As Exception
        End Try
        Return sRet
    End Function

    Private Sub Timer_Startup_Tick(sender As Object, e As EventArgs) Handles Timer_Startup.Tick
        ' Stopped first so the update runs once even though the timer would keep ticking.
        Timer_Startup.Stop()
        APPLICATIONUPDATE = UpdateSetup()
        Me.Close()
    End Sub

    Private Function UpdateSetup() As Boolean
        Dim bRet As Boolean = False
        Dim sApplicationDirectoryPath As String
        Dim sUpdateDirectory As String
        'old version file remove
        For Each file As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath)
            Try
                ' Matches files renamed by an earlier update run, which could still be in place
                ' then and are removed now.
                If file.ToUpper.IndexOf("_OLDVERSIONFILE") > 0 Then
                    System.IO.File.Delete(file)
                End If
            Catch ex As Exception
            End Try

        Next
        sApplicationDirectoryPath = My.Application.Info.DirectoryPath
        ' The Update folder is created if missing and emptied, so only the new archive's contents
        ' are later moved.
        sUpdateDirectory = String.Format("{0}\Update", My.Application.Info.DirectoryPath)
        System.IO.Directory.CreateDirectory(sUpdateDirectory)
        For Each sOldFile As String In My.Computer.FileSystem.GetFiles(sUpdateDirectory)
            Try
                System.IO.File.Delete(sOldFile)
            Catch ex As Exception
            End Try
        Next

        Try
            Dim sCurrentVersion() As String = Label3.Text.Split("."c)
            Dim sLatestVersion() As String = Label4.Text.Split("."c)
            Dim bNewVersion As Boolean = False

            If Val(sLatestVersion(0)) > Val(sCurrentVersion(0)) Then
                bNewVersion = True
            ElseIf Val(sLatestVersion(0)) >= Val(sCurrentVersion(0)) And Val(sLatestVersion(1)) > Val(sCurrentVersion(1)) Then
                bNewVersion = True
            ElseIf Val(sLatestVersion(0)) >= Val(sCurrentVersion(0)) And Val(sLatestVersion(1)) >= Val(sCurrentVersion(1)) And Val(sLatestVersion(2)) > Val(sCurrentVersion(2)) Then
                bNewVersion = True
            ElseIf Val(sLatestVersion(0)) >= Val(sCurrentVersion(0)) And Val(sLatestVersion(1)) >= Val(sCurrentVersion(1)) And Val(sLatestVersion(2)) >= Val(sCurrentVersion(2)) And Val(sLatestVersion(3)) > Val(sCurrentVersion(3)) Then
                bNewVersion = True
            End If

            If bNewVersion Then
                lStatus1.Text = "파일수신 시작"
                Application.DoEvents()
                Dim sZipFileName As String = String.Format("{0}.zip", UPDATEPROGRAM)
                Dim sURL As String = String.Format("http://updates.example/update/{0}/{1}", UPDATEPROGRAM, sZipFileName)
                Dim sLocalZipFile As String = String.Format("{0}\{1}.zip", sUpdateDirectory, UPDATEPROGRAM)
                Try
                    ' Downloads with no progress UI, a 500 ms timeout and overwrite on; an error
                    ' is only shown, and the existence check below decides what happens next.
                    My.Computer.Network.DownloadFile(sURL, sLocalZipFile, "", "", False, 500, True)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
                lStatus1.Text = "완료"
                Application.DoEvents()

                If System.IO.File.Exists(sLocalZipFile) Then
                    ' Set before extraction, so a failing archive falls to the outer catch, which
                    ' resets it to False.
                    bRet = True
                    lStatus2.Text = "압축풀기 시작"
                    Application.DoEvents()
                    Dim sFiles() As String
                    Dim iCount As Integer
                    Using zip As ZipFile = ZipFile.Read(sLocalZipFile)
                        zip.ExtractAll(sUpdateDirectory, ExtractExistingFileAction.OverwriteSilently)
                    End Using
                    lStatus2.Text = "완료"
                    Application.DoEvents()

                    ' Only top-level files are listed, so files in subfolders of the archive are
                    ' not moved; the downloaded zip is in the list and skipped by name.
                    sFiles = System.IO.Directory.GetFiles(sUpdateDirectory)
                    lStatus3.Text = String.Format("{0} / {1}", 0, sFiles.Length)
                    Application.DoEvents()
                    iCount = 0
                    For Each sFile As String In sFiles
                        iCount += 1
                        lStatus3.Text = String.Format("{0} / {1}", iCount, sFiles.Length)
                        Application.DoEvents()
                        Dim sFileName As String = System.IO.Path.GetFileName(sFile)
                        If sFileName <> sZipFileName Then
                            Dim sTargetFile As String = String.Format("{0}\{1}", sApplicationDirectoryPath, sFileName)
                            Dim sOldVersionFile As String = sTargetFile & "_OLDVERSIONFILE"
                            Try
                                If System.IO.File.Exists(sTargetFile) Then
                                    ' Renaming rather than deleting keeps the old file to restore
                                    ' in the catch below, and the cleanup loop at the top deletes
                                    ' it on a later run.
                                    System.IO.File.Move(sTargetFile, sOldVersionFile)
                                End If
                                System.IO.File.Move(sFile, sTargetFile)
                            Catch ex As Exception
                                ' Not put in place: the old file goes back and the update is not
                                ' reported as done.
                                If Not System.IO.File.Exists(sTargetFile) AndAlso System.IO.File.Exists(sOldVersionFile) Then
                                    System.IO.File.Move(sOldVersionFile, sTargetFile)
                                End If
                                bRet = False
                            End Try
                        End If
                    Next
                End If
            End If

            ' The alert says the program will close on OK; only the form closes here.
            If bRet AndAlso SHOWALERT Then
                MsgBox("프로그램이 업그레이드되었습니다." & vbCrLf & vbCrLf & "확인을 클릭하시면 종료합니다.", MsgBoxStyle.Information, "업그레이드 알림")
            End If
        Catch ex As Exception
            ' For example a corrupt archive: nothing was put in place.
            bRet = False
        End Try
        Return bRet
    End Function
End Class
