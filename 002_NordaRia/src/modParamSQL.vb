Imports System.Data.OleDb
Imports CLibrary

''' <summary>
''' Runs one statement on DB_FILE with its values bound to the ? marks in order, on a connection
''' of its own, as f기간별미순찰보고서 binds them.
''' </summary>
Module modParamSQL
    Private Function NewCommand(ByVal conn As OleDbConnection, ByVal szSQL As String, ByVal arrValue() As Object) As OleDbCommand
        Dim cmd As New OleDbCommand(szSQL, conn)
        For i As Integer = 0 To arrValue.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, arrValue(i))
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Returns the number of rows the statement changed.
    ''' </summary>
    Public Function ExecuteParamSQL(ByVal szSQL As String, ParamArray arrValue() As Object) As Integer
        Using conn As OleDbConnection = New MSACCESS(DB_FILE, DB_PWD).GetConnection
            conn.Open()
            Using cmd As OleDbCommand = NewCommand(conn, szSQL, arrValue)
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    Public Function GetParamValue(ByVal szSQL As String, ParamArray arrValue() As Object) As Object
        Using conn As OleDbConnection = New MSACCESS(DB_FILE, DB_PWD).GetConnection
            conn.Open()
            Using cmd As OleDbCommand = NewCommand(conn, szSQL, arrValue)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Function GetParamTable(ByVal szSQL As String, ParamArray arrValue() As Object) As DataTable
        Dim dt As New DataTable
        Using conn As OleDbConnection = New MSACCESS(DB_FILE, DB_PWD).GetConnection
            conn.Open()
            Using cmd As OleDbCommand = NewCommand(conn, szSQL, arrValue)
                Using rd As IDataReader = cmd.ExecuteReader()
                    dt.Load(rd)
                End Using
            End Using
        End Using
        Return dt
    End Function
End Module
