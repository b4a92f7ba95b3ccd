Imports System.Drawing
Imports NordaRia

''' <summary>
''' The Servers collection shares one StandInServers instance, given to the constructor, and keeps
''' these tests from running alongside each other.
''' </summary>
<Collection("Servers")>
Public Class LoginAdTests
    Private ReadOnly pServers As StandInServers

    Public Sub New(ByVal servers As StandInServers)
        pServers = servers
    End Sub

    Private Shared Function Config(ByVal szID As String) As String
        Return Scalar(String.Format("SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = '{0}'", szID))
    End Function

    <Fact>
    Public Sub AdsShowAndTodaysChoiceIsStored()
        NewDb()
        UpdateDb()
        Dim szAdPath As String = Path.Combine(pServers.szRunPath, "ads", "AD", "NorlerelPatrol")
        For Each szKind As String In {"L", "P"}
            ' L and P share the same TIME stamp, which is stored once the ad is dismissed for
            ' today.
            File.WriteAllText(Path.Combine(szAdPath, "ADImage" & szKind & ".txt"), "TIME=20260101090001 URL : http://www.example.com/" & szKind)
            Using bm As New Bitmap(40, 20)
                bm.Save(Path.Combine(szAdPath, "ADImage" & szKind & ".png"), Imaging.ImageFormat.Png)
            End Using
        Next

        Using pLogin As New LoginForm1
            pLogin.Show()
            Dim tEnd As Date = Now.AddSeconds(20)
            ' Messages are pumped until the popup ad appears, for at most 20 s.
            While Not Application.OpenForms.OfType(Of fADPopup).Any() And Now < tEnd
                Application.DoEvents()
            End While
            Assert.True(pLogin.ADPanel.Visible)
            Assert.NotNull(pLogin.ADImage.Image)
            ' Ticking show-today and logging in stores the L ad's TIME and today's date.
            pLogin.ADShowToday.Checked = True
            pLogin.PasswordTextBox.Text = "1234"
            pLogin.btnConfirm.PerformClick()
            Assert.Equal(DialogResult.OK, pLogin.DialogResult)
        End Using
        Assert.Equal("20260101090001", Config("ADTIMEL"))
        Assert.Equal(Now.ToString("yyyyMMdd"), Config("ADTIMELC"))

        Dim pPopup As fADPopup = Application.OpenForms.OfType(Of fADPopup).Single()
        ' Ticking the popup's box closes it at once and stores the P values.
        pPopup.ADShowToday.Checked = True
        Assert.True(pPopup.IsDisposed)
        Assert.Equal("20260101090001", Config("ADTIMEP"))
        Assert.Equal(Now.ToString("yyyyMMdd"), Config("ADTIMEPC"))
    End Sub
End Class
