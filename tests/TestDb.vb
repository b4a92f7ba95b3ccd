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

    ''' <summary>Brings DB_FILE up to date through f메인화면's own DatabaseUpdate, on a main window that is never shown.</summary>
    Public Sub UpdateDb()
        Using f As New f메인화면
            f.GetType().GetMethod("DatabaseUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        End Using
    End Sub

    ''' <summary>Writes a reader file (id 0000001A) as the CNoDriverStick stand-in reads it, in the test folder of DB_FILE.</summary>
    Public Function NewReaderFile(ByVal nOffset As Integer, ParamArray szRecords() As String) As String
        Dim szFile As String = Path.Combine(Path.GetDirectoryName(modVariant.DB_FILE), "NoDriverStick.txt")
        File.WriteAllLines(szFile, {"ID=0000001A", "VERSION=NDS 2.1", "OFFSET=" & nOffset}.Concat(szRecords))
        Return szFile
    End Function
End Module
