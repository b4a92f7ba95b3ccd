' Stand-in for CLibrary.MSACCESS (the maker's Access helper library, not served): the call forms
' NordaRia uses, over the Jet stand-in in OleDb.vb. A statement that fails gives Nothing, an empty
' table or False (with the error in the message arguments where given) and never throws.
Imports System.Data.OleDb

Namespace Global.CLibrary

    Public Class MSACCESS
        Private ReadOnly m_szFile As String

        ''' <summary>The password is Jet's file password; the stand-in's files have none.</summary>
        Public Sub New(ByVal szFile As String, ByVal szPassword As String)
            m_szFile = szFile
        End Sub

        ''' <summary>An unopened connection to the file; the caller opens and closes it.</summary>
        Public Function GetConnection() As OleDbConnection
            Return New OleDbConnection(String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};", m_szFile))
        End Function

        Public Function GetDataValue(ByVal szSQL As String) As Object
            Return GetDataValue(szSQL, 0, Nothing, "", "")
        End Function

        Public Function GetDataValue(ByVal szSQL As String, ByVal nCol As Integer) As Object
            Return GetDataValue(szSQL, nCol, Nothing, "", "")
        End Function

        Public Function GetDataValue(ByVal szSQL As String, ByVal nCol As Integer, ByVal pConn As OleDbConnection) As Object
            Return GetDataValue(szSQL, nCol, pConn, "", "")
        End Function

        Public Function GetDataValue(ByVal szSQL As String, ByVal nCol As Integer, ByRef szErrMsg As String, ByRef szErrDetail As String) As Object
            Return GetDataValue(szSQL, nCol, Nothing, szErrMsg, szErrDetail)
        End Function

        ''' <summary>Column nCol of the first row; Nothing when there is no row or the statement fails.</summary>
        Public Function GetDataValue(ByVal szSQL As String, ByVal nCol As Integer, ByVal pConn As OleDbConnection, ByRef szErrMsg As String, ByRef szErrDetail As String) As Object
            Dim dt As DataTable = Run(szSQL, pConn, szErrMsg, szErrDetail)
            If dt Is Nothing OrElse dt.Rows.Count = 0 OrElse nCol >= dt.Columns.Count Then Return Nothing
            Return dt.Rows(0)(nCol)
        End Function

        Public Function GetDataTable(ByVal szSQL As String) As DataTable
            Return GetDataTable(szSQL, Nothing, "", "")
        End Function

        Public Function GetDataTable(ByVal szSQL As String, ByVal pConn As OleDbConnection) As DataTable
            Return GetDataTable(szSQL, pConn, "", "")
        End Function

        Public Function GetDataTable(ByVal szSQL As String, ByRef szErrMsg As String, ByRef szErrDetail As String) As DataTable
            Return GetDataTable(szSQL, Nothing, szErrMsg, szErrDetail)
        End Function

        ''' <summary>The rows; an empty table when the statement fails.</summary>
        Private Function GetDataTable(ByVal szSQL As String, ByVal pConn As OleDbConnection, ByRef szErrMsg As String, ByRef szErrDetail As String) As DataTable
            Return If(Run(szSQL, pConn, szErrMsg, szErrDetail), New DataTable())
        End Function

        Public Function ExecuteSQL(ByVal szSQL As String) As Boolean
            Return ExecuteSQL(szSQL, Nothing, "", "")
        End Function

        Public Function ExecuteSQL(ByVal szSQL As String, ByVal pConn As OleDbConnection) As Boolean
            Return ExecuteSQL(szSQL, pConn, "", "")
        End Function

        Public Function ExecuteSQL(ByVal szSQL As String, ByRef szErrMsg As String, ByRef szErrDetail As String) As Boolean
            Return ExecuteSQL(szSQL, Nothing, szErrMsg, szErrDetail)
        End Function

        Public Function ExecuteSQL(ByVal szSQL As String, ByVal pConn As OleDbConnection, ByRef szErrMsg As String, ByRef szErrDetail As String) As Boolean
            Return Run(szSQL, pConn, szErrMsg, szErrDetail) IsNot Nothing
        End Function

        ''' <summary>Runs one statement on pConn, or on a connection of its own opened and closed here. Nothing on failure.</summary>
        Private Function Run(ByVal szSQL As String, ByVal pConn As OleDbConnection, ByRef szErrMsg As String, ByRef szErrDetail As String) As DataTable
            Dim pOwn As OleDbConnection = Nothing
            Try
                If pConn Is Nothing Then
                    pOwn = GetConnection()
                    pOwn.Open()
                    pConn = pOwn
                End If
                Using pCmd As New OleDbCommand(szSQL, pConn)
                    Return pCmd.ExecuteTable()
                End Using
            Catch ex As Exception
                szErrMsg = ex.Message
                szErrDetail = szSQL
                Return Nothing
            Finally
                If pOwn IsNot Nothing Then pOwn.Close()
            End Try
        End Function
    End Class
End Namespace
