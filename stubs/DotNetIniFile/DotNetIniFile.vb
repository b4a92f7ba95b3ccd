' Stand-in for the DotNetIniFile library (not served): an INI file read and written through the
' ini-parser-netstandard package, with only the members NordaRia calls.
Imports IniParser
Imports IniParser.Model

Namespace DotNetIniFile

    Public Class DotNetIniFile
        Private m_pData As New IniData()

        ''' <summary>The callers pass False for the flag; it changes nothing here.</summary>
        Public Sub Load(ByVal szFile As String, ByVal bFlag As Boolean)
            m_pData = New FileIniDataParser().ReadFile(szFile, System.Text.Encoding.UTF8)
        End Sub

        ''' <summary>Returns "" for a missing section or key.</summary>
        Public Function GetKeyValue(ByVal szSection As String, ByVal szKey As String) As String
            If Not m_pData.Sections.ContainsSection(szSection) Then Return ""
            Return m_pData(szSection)(szKey) & ""
        End Function

        Public Function SetKeyValue(ByVal szSection As String, ByVal szKey As String, ByVal szValue As String) As Boolean
            If Not m_pData.Sections.ContainsSection(szSection) Then m_pData.Sections.AddSection(szSection)
            m_pData(szSection)(szKey) = szValue
            Return True
        End Function

        Public Sub Save(ByVal szFile As String)
            Call New FileIniDataParser().WriteFile(szFile, m_pData, System.Text.Encoding.UTF8)
        End Sub
    End Class
End Namespace
