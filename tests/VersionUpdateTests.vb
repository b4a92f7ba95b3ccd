<Collection("Servers")>
Public Class VersionUpdateTests
    Implements IDisposable
    Private ReadOnly pServers As StandInServers
    Private ReadOnly szUpdatePath As String
    ' Beside the program's assembly (xunit may run a shadow copy of it).
    Private ReadOnly szAppFile As String = Path.Combine(Path.GetDirectoryName(GetType(VersionUpdate).Assembly.Location), "UpdateProbe.txt")

    Public Sub New(ByVal servers As StandInServers)
        pServers = servers
        ' The last folder name must match the UPDATEPROGRAM that RunUpdate sets, or the published
        ' files are not found.
        szUpdatePath = Path.Combine(servers.szRunPath, "updates", "update", "NorlerelPatrol_M2_1_0")
        Directory.CreateDirectory(szUpdatePath)
        File.WriteAllText(szAppFile, "old")
        ' The published zip holds a new UpdateProbe.txt.
        Dim szZip As String = Path.Combine(szUpdatePath, "NorlerelPatrol_M2_1_0.zip")
        Using zip As New Ionic.Zip.ZipFile
            zip.AddEntry("UpdateProbe.txt", "new")
            zip.Save(szZip)
        End Using
    End Sub

    Private Function RunUpdate(ByVal szPublished As String) As VersionUpdate
        ' Version.txt is rewritten on each call, so one published zip serves both a newer and an
        ' equal version.
        File.WriteAllText(Path.Combine(szUpdatePath, "Version.txt"), szPublished)
        Dim pUpdate As New VersionUpdate With {.UPDATEPROGRAM = "NorlerelPatrol_M2_1_0", .APPLICATIONVERSION = "1.2.3.4"}
        Dialogs(DialogResult.OK, Sub() pUpdate.ShowDialog())
        Return pUpdate
    End Function

    <Fact>
    Public Sub NewerVersionIsSwappedIn()
        Dim pUpdate As VersionUpdate = RunUpdate("1.2.4.0")
        Assert.True(pUpdate.APPLICATIONUPDATE)
        Assert.Equal("new", File.ReadAllText(szAppFile))
        Assert.Equal("old", File.ReadAllText(szAppFile & "_OLDVERSIONFILE"))
        ' The next start removes the kept old file.
        RunUpdate("1.2.3.4")
        Assert.False(File.Exists(szAppFile & "_OLDVERSIONFILE"))
    End Sub

    <Fact>
    Public Sub SameVersionChangesNothing()
        Dim pUpdate As VersionUpdate = RunUpdate("1.2.3.4")
        Assert.False(pUpdate.APPLICATIONUPDATE)
        Assert.Equal("old", File.ReadAllText(szAppFile))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(szAppFile)
        File.Delete(szAppFile & "_OLDVERSIONFILE")
    End Sub
End Class
