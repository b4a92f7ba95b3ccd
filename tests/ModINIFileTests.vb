Imports NordaRia

Public Class ModINIFileTests
    <Fact>
    Public Sub InitConfigFileWritesDbFileThenReadsIt()
        NewDb()
        Dim szFirst As String = modVariant.DB_FILE
        modINIFile.InitConfigFile()
        Assert.Equal(szFirst, modINIFile.GetConfigValue("DATABASE", "FILE"))
        modVariant.DB_FILE = "elsewhere.mdb"
        modINIFile.InitConfigFile()
        Assert.Equal(szFirst, modVariant.DB_FILE)
    End Sub

    <Fact>
    Public Sub SetConfigValueKeepsOtherKeys()
        NewDb()
        Assert.True(modINIFile.SetConfigValue("EXPORT", "A", "1"))
        Assert.True(modINIFile.SetConfigValue("EXPORT", "B", "2"))
        Assert.Equal("1", modINIFile.GetConfigValue("EXPORT", "A"))
        Assert.Equal("2", modINIFile.GetConfigValue("EXPORT", "B"))
    End Sub
End Class
