Imports System.IO
Imports System.Reflection
Imports NordaRia

' The tests share the program's globals (DB_FILE, CONFIG_FILE, READER_NAME ...), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Test helpers: a copy of the blank database in a temporary folder.</summary>
Public Module TestDb
    ''' <summary>Copies Patrol_Blank.mdb into a new temporary folder and points DB_FILE and CONFIG_FILE there; returns the folder.</summary>
    Public Function NewDb() As String
        Dim szDir As String = Path.Combine(Path.GetTempPath(), "NordaRiaTest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(szDir)
        modVariant.DB_FILE = Path.Combine(szDir, "Patrol.mdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Patrol_Blank.mdb"), modVariant.DB_FILE)
        modINIFile.CONFIG_FILE = Path.Combine(szDir, "NorlerelPatrol.ini")
        Return szDir
    End Function

    ''' <summary>Runs statements on DB_FILE through CLibrary.MSACCESS; each must succeed.</summary>
    Public Sub Exec(ParamArray szSQL() As String)
        Dim pDb As New CLibrary.MSACCESS(modVariant.DB_FILE, "")
        For Each szOne As String In szSQL
            Assert.True(pDb.ExecuteSQL(szOne), szOne)
        Next
    End Sub

    ''' <summary>The icon of the last message box that Dialogs answered (Nothing when it showed none).</summary>
    Public LastIcon As Object

    ''' <summary>
    ''' Runs pAction while a timer answers every message box with pAnswer (their texts are returned)
    ''' and hands each other modal form, once, to pOnDialog, posted so that it runs in the form's own loop.
    ''' </summary>
    Public Function Dialogs(ByVal pAnswer As DialogResult, ByVal pAction As Action, Optional ByVal pOnDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim szTexts As New List(Of String), pSeen As New HashSet(Of Form)
        Dim pTimer As New Timer With {.Interval = 50}
        AddHandler pTimer.Tick,
            Sub()
                For Each pForm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If pForm.GetType().Name = "MessageBoxForm" Then
                        If pSeen.Add(pForm) Then
                            szTexts.Add(CStr(pForm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(pForm)))
                            LastIcon = pForm.GetType().GetField("icon_image", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(pForm)
                        End If
                        pForm.DialogResult = pAnswer
                    ElseIf pForm.Modal AndAlso pOnDialog IsNot Nothing AndAlso pSeen.Add(pForm) Then
                        pForm.BeginInvoke(Sub() pOnDialog(pForm))
                    End If
                Next
            End Sub
        pTimer.Start()
        Try
            pAction()
        Finally
            pTimer.Dispose()
        End Try
        Return szTexts
    End Function

    ''' <summary>Clicks pButton and returns the text of the print preview it opens (closed at once); "" when none opens.</summary>
    Public Function PrintText(ByVal pButton As Button) As String
        Dim szShown As String = ""
        Dialogs(DialogResult.OK, AddressOf pButton.PerformClick,
                Sub(pPreview As f출력미리보기)
                    szShown = pPreview.ReportViewer1.Text
                    pPreview.Close()
                End Sub)
        Return szShown
    End Function

    ''' <summary>Runs f메인화면's DatabaseUpdate on DB_FILE, as the first start does (tbConfig and its rows, PatrolSeq, PT_NO, DeviceID, tbPatrolSchedule ...).</summary>
    Public Sub UpdateDb()
        Using f As New f메인화면
            f.GetType().GetMethod("DatabaseUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        End Using
    End Sub

    Public Sub Grant(ByVal bSave As Boolean, ByVal bDelete As Boolean)
        pUserGrant = New modVariant.UserGrant With {.Grant_Search = True, .Grant_Print = True, .Grant_Save = bSave, .Grant_Delete = bDelete}
    End Sub

    Public Function Scalar(ByVal szSQL As String) As String
        Return New CLibrary.MSACCESS(DB_FILE, "").GetDataValue(szSQL) & ""
    End Function

    ''' <summary>The project's folder (the one holding NordaRia.slnx).</summary>
    Public Function ProjectRoot() As String
        Dim szRoot As String = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(szRoot, "NordaRia.slnx"))
            szRoot = Path.GetDirectoryName(szRoot.TrimEnd("/"c))
        End While
        Return szRoot
    End Function

    ''' <summary>Writes a reader file (id 0000001A) as the CNoDriverStick stand-in reads it, in the test folder of DB_FILE.</summary>
    Public Function NewReaderFile(ByVal nOffset As Integer, ParamArray szRecords() As String) As String
        Dim szFile As String = Path.Combine(Path.GetDirectoryName(modVariant.DB_FILE), "NoDriverStick.txt")
        File.WriteAllLines(szFile, {"ID=0000001A", "VERSION=NDS 2.1", "OFFSET=" & nOffset}.Concat(szRecords))
        Return szFile
    End Function
End Module
