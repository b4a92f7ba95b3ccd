Imports System.Reflection
Imports NordaRia

<Collection("Servers")>
Public Class RemoteBackupTests
    ''' <summary>
    ''' The servers fixture shared by the Servers collection; every output checked here lies under
    ''' its szRunPath.
    ''' </summary>
    Private ReadOnly pServers As StandInServers

    Public Sub New(ByVal servers As StandInServers)
        pServers = servers
    End Sub

    Private Function RunFile(ParamArray arrPath() As String) As String
        ' Joins szRunPath with the given parts, e.g. ("backup", "reports.txt") gives
        ' szRunPath\backup\reports.txt.
        Return Path.Combine({pServers.szRunPath}.Concat(arrPath).ToArray())
    End Function

    ''' <summary>Exit with the remote backup agreed: the site is registered, backed up over FTP and reported; a failed upload is not completed.</summary>
    <Fact>
    Public Sub ExitRegistersUploadsAndReports()
        NewDb()
        UpdateDb()
        ' Starts from site ID 0 with NORLEREL_BACKUP_RUN set to 1. The site ID read back
        ' afterwards is the one the exit flow stored.
        Exec("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_SITEID', '0')",
             "INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_RUN', '1')")
        Using f As New f메인화면
            Dialogs(DialogResult.Yes,
                Sub()
                    Dim nFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
                    ' Both closing handlers are private, so they are invoked through reflection in
                    ' the order a real close raises them. Every question shown meanwhile is
                    ' answered Yes.
                    f.GetType().GetMethod("Form1_FormClosing", nFlags).Invoke(f, {f, New FormClosingEventArgs(CloseReason.UserClosing, False)})
                    f.GetType().GetMethod("f메인화면_FormClosed", nFlags).Invoke(f, {f, New FormClosedEventArgs(CloseReason.UserClosing)})
                End Sub)
        End Using

        Dim szSiteID As String = Scalar("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'NORLEREL_BACKUP_SITEID'")
        Assert.True(File.Exists(RunFile("backup", "sites", szSiteID & ".txt")))
        ' The site's FTP folder is the site ID padded to ten digits, e.g. 7 gives 0000000007, and
        ' it must hold exactly one zip.
        Assert.Single(Directory.GetFiles(RunFile("ftp", Val(szSiteID).ToString("0000000000")), "*.zip"))
        ' Exactly one backup record starts with this site's ID, and it must carry a Done= line.
        Dim szBackup As String = Directory.GetFiles(RunFile("backup", "backups")).Select(Function(s) File.ReadAllText(s)).Single(Function(s) s.StartsWith(String.Format("SiteID={0};", szSiteID)))
        Assert.Contains(vbLf & "Done=", szBackup)
        Assert.Contains(String.Format(";SiteID={0};", szSiteID), File.ReadAllText(RunFile("backup", "reports.txt")))

        ' An upload that fails (a file stands where the site's FTP folder was) is not reported as completed.
        Dim szFtpDir As String = RunFile("ftp", Val(szSiteID).ToString("0000000000"))
        ' A plain file now stands in place of the site's FTP folder, so the next upload fails.
        Directory.Delete(szFtpDir, True)
        File.WriteAllText(szFtpDir, "")
        Using f As New f데이터서버백업 With {.Shutdown = True}
            Dialogs(DialogResult.OK, Sub() f.ShowDialog())
        End Using
        Dim szBackups = Directory.GetFiles(RunFile("backup", "backups")).Select(Function(s) File.ReadAllText(s)).Where(Function(s) s.StartsWith(String.Format("SiteID={0};", szSiteID))).ToArray()
        ' The second run adds a record for the site, but only one of the two records is marked
        ' Done=.
        Assert.Equal(2, szBackups.Length)
        Assert.Single(szBackups, Function(s) s.Contains(vbLf & "Done="))
        ' Removes the blocking file so the FTP tree is usable again by later tests.
        File.Delete(szFtpDir)
    End Sub

    ''' <summary>A site the service does not know fails 가입확인 and uploads nothing.</summary>
    <Fact>
    Public Sub UnknownSiteUploadsNothing()
        NewDb()
        UpdateDb()
        ' Site 99 is not known to the service. The log must show Status=0 for it, no FTP folder
        ' may appear, and no backup record may start with SiteID=99;.
        Exec("INSERT INTO tbConfig (ConfigID, ConfigValue) VALUES ('NORLEREL_BACKUP_SITEID', '99')")
        Using f As New f데이터서버백업
            Dialogs(DialogResult.OK, Sub() f.ShowDialog())
        End Using
        Assert.Matches("\b99 \S+ -> Status=0", File.ReadAllText(RunFile("logs", "backup.log")))
        Assert.False(Directory.Exists(RunFile("ftp", "0000000099")))
        Assert.DoesNotContain(Directory.GetFiles(RunFile("backup", "backups")), Function(s) File.ReadAllText(s).StartsWith("SiteID=99;"))
    End Sub
End Class
