Imports NordaRia

Public Class ResourceTests
    ' My.Resources and the forms' ComponentResourceManager resources are found and read under Mono.
    <Fact>
    Public Sub LogoAndFormsLoadTheirResources()
        Assert.NotNull(New ucLogo().BackgroundImage)
        For Each szForm As String In {"f메인화면", "LoginForm1", "f순찰지점등록", "f설정_원격데이터백업"}
            Using pForm As Form = Activator.CreateInstance(GetType(ucLogo).Assembly.GetType("NordaRia." & szForm))
                Assert.NotNull(pForm)
            End Using
        Next
    End Sub
End Class
