Imports NordaRia

Public Class ModINIFileTests
    <Fact>
    Public Sub InitConfigFileWritesDbFileThenReadsIt()
        NewDb()
        ' Keeps the database path NewDb set, so it can be compared after the round trip through
        ' the INI file.
        Dim szFirst As String = modVariant.DB_FILE
        modINIFile.InitConfigFile()
        Assert.Equal(szFirst, modINIFile.GetConfigValue("DATABASE", "FILE"))
        ' The path changed here must not survive the next call, because InitConfigFile reads
        ' DB_FILE back from the INI file it wrote before.
        modVariant.DB_FILE = "elsewhere.mdb"
        modINIFile.InitConfigFile()
        Assert.Equal(szFirst, modVariant.DB_FILE)
    End Sub

    ''' <summary>Other keys are kept; a file that cannot be written (its folder is gone) answers False.</summary>
    <Fact>
    Public Sub SetConfigValueKeepsOtherKeys()
        Dim szDir As String = NewDb()
        Assert.True(modINIFile.SetConfigValue("EXPORT", "A", "1"))
        Assert.True(modINIFile.SetConfigValue("EXPORT", "B", "2"))
        Assert.Equal("1", modINIFile.GetConfigValue("EXPORT", "A"))
        Assert.Equal("2", modINIFile.GetConfigValue("EXPORT", "B"))
        ' Points the INI file into a folder that does not exist, so the write fails and
        ' SetConfigValue is expected to answer False rather than throw.
        modINIFile.CONFIG_FILE = Path.Combine(szDir, "gone", "NorlerelPatrol.ini")
        Assert.False(modINIFile.SetConfigValue("EXPORT", "A", "3"))
    End Sub
End Class
