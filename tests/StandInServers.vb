''' <summary>
''' Starts the stand-in servers (stubs/servers.sh, which also adds the hosts line) on a temporary
''' folder for the tests of the "Servers" collection, and stops them afterwards.
''' </summary>
Public Class StandInServers
    Implements IDisposable
    Public ReadOnly szRunPath As String = Path.Combine(Path.GetTempPath(), "nordaria-run-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly szScript As String

    Public Sub New()
        szScript = Path.Combine(ProjectRoot(), "stubs", "servers.sh")
        Run("start " & szRunPath)
    End Sub

    Private Sub Run(ByVal szArgs As String)
        Using p As Process = Process.Start(New ProcessStartInfo("bash", szScript & " " & szArgs) With {.UseShellExecute = False})
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception("servers.sh " & szArgs & " failed")
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Run("stop")
        Directory.Delete(szRunPath, True)
    End Sub
End Class

<CollectionDefinition("Servers")>
Public Class ServersCollection
    Implements ICollectionFixture(Of StandInServers)
End Class
