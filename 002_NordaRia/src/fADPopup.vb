' Shows an advertisement image in a popup sized to fit it, and keeps the server time value and
' link URL passed to SetImage. Clicking the image opens that link. Ticking the show-today box
' saves the time value and today's date to the config table, then closes the form. SetImage must
' run first so the handlers have values to use.
Imports CLibrary
Public Class fADPopup
    Public szServerADTimeP As String = ""
    Public szServerADURLP As String = ""
    Private Sub fADPopup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Timer1.Stop()
    End Sub
    Public Sub SetImage(pImage As Image, szServerADTime As String, szServerADURL As String)


        szServerADTimeP = szServerADTime
        szServerADURLP = szServerADURL

        Me.ADImage.Image = pImage
        Me.ADImage.Width = pImage.Width
        Me.ADImage.Height = pImage.Height
        ' Adds four times the image's left offset as margin, so an image 400 wide at Left 10 gives
        ' a form 440 wide.
        Me.Width = pImage.Width + Me.ADImage.Left * 4
        ' The extra 50 leaves room for the checkbox below the image.
        Me.Height = pImage.Height + Me.ADImage.Top * 4 + 50

        Me.ADShowToday.Left = CInt((Me.Width - Me.ADShowToday.Width) / 2)
    End Sub

    Private Sub ADShowToday_CheckedChanged(sender As Object, e As EventArgs) Handles ADShowToday.CheckedChanged

        If Me.ADShowToday.Checked = True Then
            Dim db As New CLibrary.MSACCESS(DB_FILE, DB_PWD)
            Dim strQuery As String
            ' Single quotes are doubled so the value stays inside the SQL string literal, and a
            ' Nothing value is stored as an empty string.
            strQuery = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'ADTIMEP'", If(szServerADTimeP, "").Replace("'", "''"))
            db.ExecuteSQL(strQuery, Nothing, Nothing)
            ' The date is stored as eight digits: year, then month, then day.
            strQuery = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'ADTIMEPC'", Date.Now.ToString("yyyyMMdd"))
            db.ExecuteSQL(strQuery, Nothing, Nothing)

            Me.Close()
        End If

    End Sub

    Private Sub ADImage_Click(sender As Object, e As EventArgs) Handles ADImage.Click
        If szServerADURLP <> "" Then
            Try
                ' Only http and https links are launched, and any exception from Process.Start is
                ' ignored.
                If szServerADURLP.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse szServerADURLP.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                    Process.Start(szServerADURLP)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub
End Class
