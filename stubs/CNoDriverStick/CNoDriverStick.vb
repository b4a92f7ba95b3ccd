' Stand-in for CNoDriverStick, the driver class of the patrol reader (a USB device), with the
' members cls통신 calls. The reader is kept in a text file: NoDriverStick.txt beside the program,
' or the path in the environment variable NODRIVERSTICK. The reader is connected while the file
' exists. Lines: ID=<8 hex digits>, VERSION=<text>, OFFSET=<seconds the reader's clock is ahead of
' the PC>, then one record a line, "yyyy-MM-dd HH:mm:ss|<CardID as an unsigned decimal>".
Imports System.Globalization

Public Class CNoDriverStick

    Public Structure StickRecord
        Public CardID As UInt32
        Public dt As DateTime
    End Structure

    ' One lock for every reader object: the polling thread and the UI thread call at once.
    Private Shared ReadOnly s_pLock As New Object()
    Private Const DATE_FORMAT As String = "yyyy-MM-dd HH:mm:ss"

    Private Shared Function ReaderFile() As String
        Dim szFile As String = Environment.GetEnvironmentVariable("NODRIVERSTICK")
        If String.IsNullOrEmpty(szFile) Then szFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NoDriverStick.txt")
        Return szFile
    End Function

    ''' <summary>Reads the file at szPath into its settings and records; False when it is gone.</summary>
    Private Shared Function ReadReader(ByVal szPath As String, ByVal pSettings As Dictionary(Of String, String), ByVal pRecords As List(Of String)) As Boolean
        If Not File.Exists(szPath) Then Return False
        For Each szLine As String In File.ReadAllLines(szPath)
            Dim nEq As Integer = szLine.IndexOf("="c)
            If szLine.Contains("|") Then
                pRecords.Add(szLine.Trim())
            ElseIf nEq > 0 Then
                pSettings(szLine.Substring(0, nEq).Trim().ToUpperInvariant()) = szLine.Substring(nEq + 1).Trim()
            End If
        Next
        Return True
    End Function

    Private Shared Sub WriteReader(ByVal szPath As String, ByVal pSettings As Dictionary(Of String, String), ByVal pRecords As List(Of String))
        Dim pLines As New List(Of String)
        For Each pItem As KeyValuePair(Of String, String) In pSettings
            pLines.Add(pItem.Key & "=" & pItem.Value)
        Next
        pLines.AddRange(pRecords)
        File.WriteAllLines(szPath, pLines)
    End Sub

    ''' <summary>Number of readers present: 1 while the reader file exists, else 0.</summary>
    Public Function EnumNoDriverStickDevice() As Integer
        SyncLock s_pLock
            Return If(File.Exists(ReaderFile()), 1, 0)
        End SyncLock
    End Function

    Public Function GetDevicePath(ByVal nIndex As Integer) As String
        Return If(nIndex = 0, ReaderFile(), "")
    End Function

    Public Function GetDeviceID(ByVal szPath As String) As UInt32
        SyncLock s_pLock
            Dim pSettings As New Dictionary(Of String, String)
            If Not ReadReader(szPath, pSettings, New List(Of String)) OrElse Not pSettings.ContainsKey("ID") Then Return 0UI
            Return UInt32.Parse(pSettings("ID"), NumberStyles.HexNumber)
        End SyncLock
    End Function

    Public Function GetVersionString(ByVal szPath As String) As String
        SyncLock s_pLock
            Dim pSettings As New Dictionary(Of String, String)
            If Not ReadReader(szPath, pSettings, New List(Of String)) OrElse Not pSettings.ContainsKey("VERSION") Then Return ""
            Return pSettings("VERSION")
        End SyncLock
    End Function

    ''' <summary>The reader's clock: the PC's time plus OFFSET seconds.</summary>
    Public Function GetDeviceTime(ByVal szPath As String, ByRef dtTime As DateTime) As Boolean
        SyncLock s_pLock
            Dim pSettings As New Dictionary(Of String, String)
            If Not ReadReader(szPath, pSettings, New List(Of String)) Then Return False
            Dim szOffset As String = ""
            pSettings.TryGetValue("OFFSET", szOffset)
            dtTime = DateTime.Now.AddSeconds(Val(szOffset))
            Return True
        End SyncLock
    End Function

    ''' <summary>Sets the reader's clock to the PC's: OFFSET becomes 0.</summary>
    Public Function SetDeviceTime(ByVal szPath As String) As Boolean
        SyncLock s_pLock
            Dim pSettings As New Dictionary(Of String, String)
            Dim pRecords As New List(Of String)
            If Not ReadReader(szPath, pSettings, pRecords) Then Return False
            pSettings("OFFSET") = "0"
            WriteReader(szPath, pSettings, pRecords)
            Return True
        End SyncLock
    End Function

    Public Function GetRecordCount(ByVal szPath As String) As Integer
        SyncLock s_pLock
            Dim pRecords As New List(Of String)
            If Not ReadReader(szPath, New Dictionary(Of String, String), pRecords) Then Return 0
            Return pRecords.Count
        End SyncLock
    End Function

    Public Function ClearRecord(ByVal szPath As String) As Boolean
        SyncLock s_pLock
            Dim pSettings As New Dictionary(Of String, String)
            If Not ReadReader(szPath, pSettings, New List(Of String)) Then Return False
            WriteReader(szPath, pSettings, New List(Of String))
            Return True
        End SyncLock
    End Function

    ''' <summary>At most nCount records from nStart on (those left); nGot says how many.</summary>
    Public Function GetStickRecord(ByVal szPath As String, ByVal nStart As Integer, ByVal nCount As Integer, ByRef nGot As Integer) As StickRecord()
        SyncLock s_pLock
            nGot = 0
            Dim pRecords As New List(Of String)
            If Not ReadReader(szPath, New Dictionary(Of String, String), pRecords) Then Return Nothing
            Dim pResult As New List(Of StickRecord)
            For nIndex As Integer = nStart To Math.Min(pRecords.Count, nStart + nCount) - 1
                Dim szParts() As String = pRecords(nIndex).Split("|"c)
                Dim pRecord As New StickRecord
                pRecord.dt = DateTime.ParseExact(szParts(0).Trim(), DATE_FORMAT, CultureInfo.InvariantCulture)
                pRecord.CardID = UInt32.Parse(szParts(1).Trim(), CultureInfo.InvariantCulture)
                pResult.Add(pRecord)
            Next
            nGot = pResult.Count
            Return pResult.ToArray()
        End SyncLock
    End Function
End Class
