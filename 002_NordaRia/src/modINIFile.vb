' Keeps application settings in an INI file stored in the executable's folder, using the
' DotNetIniFile library. InitConfigFile either reads DB_FILE from the DATABASE/FILE key or creates
' the file holding the current DB_FILE value. GetConfigValue and SetConfigValue reload the file on
' each call, so nothing is cached between calls, and both swallow exceptions.
Imports DotNetIniFile

Module modINIFile
    Public CONFIG_FILE As String = String.Format("{0}\NorlerelPatrol.ini", My.Application.Info.DirectoryPath)

    Public Sub InitConfigFile()
        If System.IO.File.Exists(CONFIG_FILE) = True Then
            Dim objConfigFile As New DotNetIniFile.DotNetIniFile
            objConfigFile.Load(CONFIG_FILE, False)
            DB_FILE = objConfigFile.GetKeyValue("DATABASE", "FILE")
        Else
            Dim objConfigFile As New DotNetIniFile.DotNetIniFile
            objConfigFile.SetKeyValue("DATABASE", "FILE", DB_FILE)
            objConfigFile.Save(CONFIG_FILE)
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when the file is missing or loading throws.
    ''' </summary>
    Public Function GetConfigValue(ByVal szSection As String, ByVal szKey As String) As String
        Dim szValue As String = ""
        Try
            If System.IO.File.Exists(CONFIG_FILE) = True Then
                Dim objConfigFile As New DotNetIniFile.DotNetIniFile
                objConfigFile.Load(CONFIG_FILE, False)
                szValue = objConfigFile.GetKeyValue(szSection, szKey)
            End If
        Catch ex As Exception
        End Try
        Return szValue
    End Function

    ''' <summary>
    ''' Existing contents are loaded before the save, so other keys survive. When the file is
    ''' missing, a new file holding only this key is written. The result of SetKeyValue is returned,
    ''' or False when any step throws, including the save.
    ''' </summary>
    Public Function SetConfigValue(ByVal szSection As String, ByVal szKey As String, ByVal szValue As String) As Boolean
        SetConfigValue = False
        Try
            Dim objConfigFile As New DotNetIniFile.DotNetIniFile
            If System.IO.File.Exists(CONFIG_FILE) = True Then
                objConfigFile.Load(CONFIG_FILE, False)
            End If
            SetConfigValue = objConfigFile.SetKeyValue(szSection, szKey, szValue)
            objConfigFile.Save(CONFIG_FILE)
        Catch ex As Exception
            SetConfigValue = False
        End Try
    End Function
End Module
