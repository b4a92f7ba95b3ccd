Option Explicit On

Imports System.Data
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Imports System.Data.SqlClient
Public Class LoginForm1

    Private szServerADTimeL As String = ""
    Private szServerADURLL As String = ""
    Private szServerADTimeP As String = ""
    Private szServerADURLP As String = ""
    ''' <summary>
    ''' Hides the ad panel and its checkbox and shortens the form by 220 pixels. Timer_Start_Tick
    ''' adds the same 220 back when it shows the panel, so the two numbers must change together.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ADPanel.Visible = False
        ADShowToday.Visible = False
        Me.Height = Me.Height - 220
    End Sub
    ''' <summary>
    ''' The ad-server check is started from a 1 ms timer rather than run here, so it runs on the
    ''' first tick after Load returns and after LoadLoginList has filled the user list.
    ''' </summary>
    Private Sub LoginForm1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer_Start.Interval = 1
        Timer_Start.Start()

        Call LoadLoginList()


    End Sub

    Public Function GetIPAddress(ByVal szSRC As String) As String
        Dim szIP As String = ""
        Dim bFinded As Boolean = False

        Dim s() As String = szSRC.Split(CChar("."))

        If s.Length = 4 Then

            If Val(s(0)) > 0 And Val(s(3)) > 0 Then
                bFinded = True
                szIP = szSRC
            End If
        End If

        If bFinded = False Then
            Try
                Dim host As IPHostEntry = System.Net.Dns.GetHostEntry(szSRC)
                Console.WriteLine(host.HostName)
                Dim ip As IPAddress() = host.AddressList

                ' The loop exits on its first pass, so only the first address DNS returns is used.
                For i As Integer = 0 To ip.Length - 1 Step 1
                    szIP = ip(i).ToString()
                    Exit For
                Next
            Catch ex As Exception
            End Try
        End If

        Return szIP
    End Function

    ''' <summary>
    ''' Returns True only when a TCP connection to the resolved address and port completes within
    ''' 1000 ms. It returns False when no address resolves, when the wait times out, or when the
    ''' connection raises a SocketException.
    ''' </summary>
    Private Function ServerCheck_AD(ByVal TargetServer As String, ByVal TargetPort As Integer) As Boolean
        Dim rtn As Boolean = False

        Dim TimeOut As Integer = 1000
        Dim sIP As String = GetIPAddress(TargetServer)
        If sIP <> "" Then
            Dim sktCheck As System.Net.Sockets.Socket = Nothing
            Dim ipAdd As IPAddress = IPAddress.Parse(sIP)
            Dim remoteEP As New IPEndPoint(ipAdd, TargetPort)
            Try
                sktCheck = New System.Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Stream, Net.Sockets.ProtocolType.IP)
                Dim result As IAsyncResult
                result = sktCheck.BeginConnect(remoteEP, Nothing, Nothing)
                ' On a timeout rtn stays False and the pending connect is dropped by the Close
                ' below. EndConnect raises a refused or failed connection as a SocketException,
                ' which the Catch handles.
                If result.AsyncWaitHandle.WaitOne(TimeOut, False) Then
                    sktCheck.EndConnect(result)
                    rtn = True
                End If
            Catch e As System.Net.Sockets.SocketException
                If sktCheck IsNot Nothing Then
                    sktCheck.Close()
                End If
            End Try

            ' This Close runs after success, timeout and caught failure alike, and the socket
            ' variable is cleared.
            If sktCheck IsNot Nothing Then
                sktCheck.Close()
                sktCheck = Nothing
            End If
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' Stopping the timer first makes this handler run once. If port 81 answers, it handles two ads
    ''' in turn, the L banner inside this form and then the P popup. Each ad downloads a text
    ''' descriptor, parses a time and a URL, compares them with TBCONFIG values and downloads the
    ''' PNG only when they differ.
    ''' </summary>
    Private Sub Timer_Start_Tick(sender As Object, e As EventArgs) Handles Timer_Start.Tick
        Timer_Start.Stop()

        If ServerCheck_AD("adserver.example", 81) Then
            Dim szTimeStamp As String
            ' Today's date as yyyyMMdd, compared below with the date stored when the user ticked
            ' ADShowToday.
            szTimeStamp = DateTime.Now.ToString("yyyyMMdd")

            Dim bNewImage As Boolean = False
            Try
                Dim myBrowser As WebClient = New WebClient
                Dim sLine As String = myBrowser.DownloadString("http://adserver.example:81/AD/NorlerelPatrol/ADImageL.txt")

                ' The 14 characters starting at index 5 become the ad time, and the trimmed text
                ' after the first "URL : " becomes the link. If "URL : " is missing, IndexOf gives
                ' -1, so -1 + 6 = 5 and the link is everything from index 5 on.
                If sLine.Length >= 19 Then
                    szServerADTimeL = sLine.Substring(5, 14)
                    szServerADURLL = sLine.Substring(sLine.IndexOf("URL : ") + 6).Trim

                    ' ADTIMEL holds the last acknowledged ad time and ADTIMELC the date it was
                    ' acknowledged. Missing rows are created empty so that the UPDATE statements
                    ' in btnConfirm_Click have a row to change.
                    Dim db As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")
                    Dim sql As String = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'ADTIMEL'"
                    Dim ErrMessage As String = ""
                    Dim ErrDetail As String = ""
                    ' Prefixing "" turns a null or missing value into an empty string before the
                    ' comparisons.
                    Dim sTimeStampDB As String = "" & db.GetDataValue(sql, 0, ErrMessage, ErrDetail)

                    If sTimeStampDB = "" Then
                        sql = "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('ADTIMEL', '')"
                        db.ExecuteSQL(sql, ErrMessage, ErrDetail)
                    End If

                    sql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'ADTIMELC'"
                    Dim szTimeStampClick As String = "" & db.GetDataValue(sql, 0, ErrMessage, ErrDetail)

                    If szTimeStampClick = "" Then
                        sql = "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('ADTIMELC', '')"
                        db.ExecuteSQL(sql, ErrMessage, ErrDetail)
                    End If

                    ' The banner is shown when the server time differs from the stored one, or
                    ' when the stored click date is not today. Only when both match is the banner
                    ' skipped, so a tick on ADShowToday hides it for the rest of that day until
                    ' the server publishes a new time.
                    If sTimeStampDB <> szServerADTimeL Or szTimeStamp <> szTimeStampClick Then
                        bNewImage = True
                    End If
                End If
            Catch ex As Exception
            End Try

            ' If any step below throws, the exception is swallowed. An exception raised before the
            ' height change leaves the form at its shortened height with the panel hidden.
            If bNewImage Then
                'Open WebConnection
                Try
                    Dim myHttpWebRequest As HttpWebRequest
                    Dim myHttpWebResponse As HttpWebResponse


                    myHttpWebRequest = CType(System.Net.WebRequest.Create("http://adserver.example:81/AD/NorlerelPatrol/ADImageL.png"), System.Net.HttpWebRequest)
                    myHttpWebResponse = CType(myHttpWebRequest.GetResponse(), System.Net.HttpWebResponse)
                    Dim sReceiveStream As System.IO.Stream
                    sReceiveStream = myHttpWebResponse.GetResponseStream()

                    Dim reader As System.IO.BinaryReader
                    Dim ms As New System.IO.MemoryStream
                    Dim writer As System.IO.BinaryWriter

                    writer = New System.IO.BinaryWriter(ms)

                    reader = New System.IO.BinaryReader(sReceiveStream)


                    ' A response without Content-Length (-1) is read to its end.
                    If myHttpWebResponse.ContentLength >= 0 Then
                        writer.Write(reader.ReadBytes(CInt(myHttpWebResponse.ContentLength)))
                    Else
                        sReceiveStream.CopyTo(ms)
                    End If
                    myHttpWebResponse.Close()

                    ' The stream is rewound because the writes left its position at the end, and
                    ' Image.FromStream reads from the current position.
                    ms.Position = 0
                    Dim bm As Bitmap
                    ' The MemoryStream is left open, since an Image made by FromStream needs its
                    ' source stream for as long as the image is used.
                    bm = CType(Image.FromStream(ms), Bitmap)
                    ADImage.Image = bm


                    ' Restores the 220 pixels removed in New.
                    Me.Height = Me.Height + 220

                    ADPanel.Visible = True
                    ADShowToday.Visible = True
                Catch ex As Exception
                End Try

            End If

            ' Recentres the form after its height may have changed.
            CenterToScreen()


            ' The popup ad uses the same descriptor and comparison logic with the ADTIMEP and
            ' ADTIMEPC rows. This class only creates those rows and never updates them.
            Dim bPopUpAD As Boolean = False
            Try
                Dim myBrowser As WebClient = New WebClient
                Dim sLine As String = myBrowser.DownloadString("http://adserver.example:81/AD/NorlerelPatrol/ADImageP.txt")

                If sLine.Length >= 19 Then
                    szServerADTimeP = sLine.Substring(5, 14)
                    szServerADURLP = sLine.Substring(sLine.IndexOf("URL : ") + 6).Trim

                    Dim db As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")
                    Dim sql As String = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'ADTIMEP'"
                    Dim ErrMessage As String = ""
                    Dim ErrDetail As String = ""
                    Dim sTimeStampDB As String = "" & db.GetDataValue(sql, 0, ErrMessage, ErrDetail)

                    If sTimeStampDB = "" Then
                        sql = "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('ADTIMEP', '')"
                        db.ExecuteSQL(sql, ErrMessage, ErrDetail)
                    End If

                    sql = "SELECT CONFIGVALUE FROM TBCONFIG WHERE CONFIGID = 'ADTIMEPC'"
                    Dim szTimeStampClick As String = "" & db.GetDataValue(sql, 0, ErrMessage, ErrDetail)

                    If szTimeStampClick = "" Then
                        sql = "INSERT INTO TBCONFIG (CONFIGID, CONFIGVALUE) VALUES ('ADTIMEPC', '')"
                        db.ExecuteSQL(sql, ErrMessage, ErrDetail)
                    End If

                    If sTimeStampDB <> szServerADTimeP Or szTimeStamp <> szTimeStampClick Then
                        bPopUpAD = True
                    End If
                End If
            Catch ex As Exception
            End Try

            If bPopUpAD Then
                'Open WebConnection
                Try
                    Dim myHttpWebRequest As HttpWebRequest
                    Dim myHttpWebResponse As HttpWebResponse


                    myHttpWebRequest = CType(System.Net.WebRequest.Create("http://adserver.example:81/AD/NorlerelPatrol/ADImageP.png"), System.Net.HttpWebRequest)
                    myHttpWebResponse = CType(myHttpWebRequest.GetResponse(), System.Net.HttpWebResponse)
                    Dim sReceiveStream As System.IO.Stream
                    sReceiveStream = myHttpWebResponse.GetResponseStream()

                    Dim reader As System.IO.BinaryReader
                    Dim ms As New System.IO.MemoryStream
                    Dim writer As System.IO.BinaryWriter

                    writer = New System.IO.BinaryWriter(ms)

                    reader = New System.IO.BinaryReader(sReceiveStream)


                    ' A response without Content-Length (-1) is read to its end.
                    If myHttpWebResponse.ContentLength >= 0 Then
                        writer.Write(reader.ReadBytes(CInt(myHttpWebResponse.ContentLength)))
                    Else
                        sReceiveStream.CopyTo(ms)
                    End If
                    myHttpWebResponse.Close()

                    ms.Position = 0
                    Dim bm As Bitmap
                    bm = CType(Image.FromStream(ms), Bitmap)

                    ' The popup is shown before SetImage is called. It is then placed against the
                    ' right edge of the login form, aligned to its top.
                    Dim fTemp As New fADPopup
                    fTemp.TopMost = True
                    fTemp.Show()
                    fTemp.SetImage(bm, szServerADTimeP, szServerADURLP)

                    fTemp.Left = Me.Left + Me.Width
                    fTemp.Top = Me.Top
                Catch ex As Exception
                End Try


            End If
        End If

    End Sub

    ''' <summary>
    ''' The logo is loaded from the path in the first TBCOMPANY row, and only when that file exists.
    ''' User IDs are then added in USERID order, and the fixed administrator entry is selected.
    ''' </summary>
    Private Sub LoadLoginList()
        Dim db As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")
        Dim sql As String = ""

        '회사 로고 세팅
        Dim szLogoPath As String = ""

        sql = "SELECT COM_PHOTO FROM TBCOMPANY "
        szLogoPath = "" & db.GetDataValue(sql, 0)

        If File.Exists(szLogoPath) Then
            LogoPictureBox.Image = Image.FromFile(szLogoPath)
        End If

        sql = "SELECT USERID FROM tbUserId ORDER BY USERID"

        Using dt As DataTable = db.GetDataTable(sql)
            For Each row As DataRow In dt.Rows
                ComboBox1.Items.Add(row(0))
            Next
            ComboBox1.SelectedItem = "최고관리자"
        End Using
    End Sub

    ''' <summary>
    ''' An empty password does nothing. A login succeeds only when the query returns a non-empty
    ''' USERID equal to the selected item. On success the four PWR columns set the grant flags, the
    ''' last login is saved, the ad acknowledgment is stored if requested, and the dialog closes
    ''' with OK.
    ''' </summary>
    Private Sub btnConfirm_Click(sender As Object, e As EventArgs) Handles btnConfirm.Click
        If PasswordTextBox.Text <> "" Then
            Dim db As New CLibrary.MSACCESS(DB_FILE, "<DB_PASSWORD>")
            ' Single quotes are doubled so the values stay inside the SQL literals, for example
            ' O'Neil becomes O''Neil.
            Dim szPWQuery As String = String.Format("SELECT USERID FROM tbUserId WHERE USERID = '{0}' AND PW = '{1}'", Replace(CStr(ComboBox1.SelectedItem), "'", "''"), Replace(PasswordTextBox.Text, "'", "''"))

            Dim szUserID As String = "" & db.GetDataValue(szPWQuery, 0)
            ' An empty result is no user: with none selected, "" would equal Nothing.
            If szUserID <> "" And szUserID = ComboBox1.SelectedItem Then
                szPWQuery = String.Format("SELECT PWR1, PWR2, PWR3, PWR4 FROM tbUserId WHERE USERID = '{0}' ", Replace(CStr(ComboBox1.SelectedItem), "'", "''"))
                Using dt1 As DataTable = db.GetDataTable(szPWQuery)
                    ' When no row comes back, the pUserGrant flags keep whatever values they
                    ' already had.
                    If dt1.Rows.Count > 0 Then
                        ' Appending "" turns DBNull into "", so only an exact "Y" grants a right
                        ' and any other value or null denies it.
                        If dt1.Rows(0)("PWR1") & "" = "Y" Then
                            pUserGrant.Grant_Search = True
                        Else
                            pUserGrant.Grant_Search = False
                        End If
                        If dt1.Rows(0)("PWR2") & "" = "Y" Then
                            pUserGrant.Grant_Print = True
                        Else
                            pUserGrant.Grant_Print = False
                        End If
                        If dt1.Rows(0)("PWR3") & "" = "Y" Then
                            pUserGrant.Grant_Save = True
                        Else
                            pUserGrant.Grant_Save = False
                        End If
                        If dt1.Rows(0)("PWR4") & "" = "Y" Then
                            pUserGrant.Grant_Delete = True
                        Else
                            pUserGrant.Grant_Delete = False
                        End If
                    End If
                End Using

                My.Settings.LASTLOGIN = szUserID
                My.Settings.Save()

                ' The acknowledgment is written only when the banner was actually shown. Storing
                ' the server time and today's date makes Timer_Start_Tick skip the banner for the
                ' rest of the day.
                If ADShowToday.Visible = True Then
                    If ADShowToday.Checked Then
                        szPWQuery = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'ADTIMEL'", Replace(szServerADTimeL, "'", "''"))
                        db.ExecuteSQL(szPWQuery)
                        szPWQuery = String.Format("UPDATE TBCONFIG SET CONFIGVALUE = '{0}' WHERE CONFIGID = 'ADTIMELC'", DateTime.Now.ToString("yyyyMMdd"))
                        db.ExecuteSQL(szPWQuery)
                    End If
                End If

                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                ' On a failed login the password is cleared and focus returns to the password box
                ' for another try.
                MsgBox("비밀번호가 틀렸습니다.", vbExclamation + vbOKOnly, "알림")
                PasswordTextBox.Text = ""
                PasswordTextBox.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing with Cancel tells the caller no login happened.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyData equals Keys.Enter only when no modifier key is held, so Shift+Enter or Ctrl+Enter
    ''' does not submit. A plain Enter reuses the same handler as the confirm button.
    ''' </summary>
    Private Sub PasswordTextBox_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PasswordTextBox.KeyUp
        'OK버튼 db에서 체크루틴

        If e.KeyData = Keys.Enter Then btnConfirm_Click(Nothing, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The link is opened only when it parses as an absolute http or https URI. Empty, malformed or
    ''' other-scheme text is ignored, and any exception from Process.Start is swallowed.
    ''' </summary>
    Private Sub ADImage_Click(sender As Object, e As EventArgs) Handles ADImage.Click
        If szServerADURLL <> "" Then
            Try
                Dim adUri As Uri = Nothing
                If Uri.TryCreate(szServerADURLL, UriKind.Absolute, adUri) AndAlso
                    (adUri.Scheme = Uri.UriSchemeHttp OrElse adUri.Scheme = Uri.UriSchemeHttps) Then
                    System.Diagnostics.Process.Start(adUri.AbsoluteUri)
                End If
            Catch ex As Exception
            End Try

        End If
    End Sub
End Class
