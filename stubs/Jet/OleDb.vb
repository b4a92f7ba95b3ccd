' Stand-in for the Jet engine behind System.Data.OleDb (Microsoft.Jet.OLEDB.4.0), which can't be had
' here: OleDbConnection, OleDbCommand and their parameters as NordaRia uses them, over an SQLite file
' through Mono.Data.Sqlite. The Access SQL the program sends is turned into SQLite SQL by JetSql.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend pSqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            SqliteFunction.RegisterFunction(GetType(JetStr))
            SqliteFunction.RegisterFunction(GetType(JetLeft))
            SqliteFunction.RegisterFunction(GetType(JetCat))
            SqliteFunction.RegisterFunction(GetType(JetAdd))
        End Sub

        Public Sub New(ByVal szConnectionString As String)
            ConnectionString = szConnectionString
        End Sub

        ''' <summary>Opens the file named by Data Source; a missing file fails, as with Jet. Any password is ignored.</summary>
        Public Sub Open()
            Dim szFile As String = Regex.Match(ConnectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim().Replace("\", "/")
            ' A missing file throws FileNotFoundException in this stub, where the Jet provider
            ' reports it as an OleDbException.
            If Not File.Exists(szFile) Then Throw New FileNotFoundException("Could not find file '" & szFile & "'.", szFile)
            pSqlite = New SqliteConnection("Data Source=" & szFile & ";FailIfMissing=True")
            pSqlite.Open()
        End Sub

        Public Sub Close()
            If pSqlite IsNot Nothing Then pSqlite.Dispose()
            pSqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly pList As New List(Of OleDbParameter)

        ''' <summary>As with Jet, "?" markers are bound by position; the name is kept but not used.</summary>
        Public Function AddWithValue(ByVal szName As String, ByVal pValue As Object) As OleDbParameter
            Dim pParam As New OleDbParameter With {.ParameterName = szName, .Value = pValue}
            pList.Add(pParam)
            Return pParam
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal szSQL As String, ByVal pConn As OleDbConnection)
            CommandText = szSQL
            Connection = pConn
        End Sub

        Private Function MakeCommand() As SqliteCommand
            If Connection Is Nothing OrElse Connection.pSqlite Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Dim pCmd As New SqliteCommand(JetSql.Translate(CommandText), Connection.pSqlite)
            For Each pParam As OleDbParameter In Parameters.pList
                ' A parameter whose Value is Nothing goes to SQLite as NULL in this stub; the real
                ' OleDbCommand needs DBNull.Value for a null and fails when the statement runs if
                ' Value is Nothing.
                pCmd.Parameters.Add(New SqliteParameter() With {.Value = If(pParam.Value, DBNull.Value)})
            Next
            Return pCmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using pCmd As SqliteCommand = MakeCommand()
                Return pCmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Dim dt As DataTable = ExecuteTable()
            If dt.Rows.Count = 0 OrElse dt.Columns.Count = 0 Then Return Nothing
            Return dt.Rows(0)(0)
        End Function

        ''' <summary>
        ''' The whole result is read before this returns and handed back as a DataTableReader, where
        ''' the real command gives an OleDbDataReader that reads rows from the open connection as
        ''' they are asked for.
        ''' </summary>
        Public Function ExecuteReader() As IDataReader
            Return ExecuteTable().CreateDataReader()
        End Function

        ''' <summary>Runs the statement and returns its rows (none for a statement that returns no rows).</summary>
        Friend Function ExecuteTable() As DataTable
            Dim dt As New DataTable()
            Using pCmd As SqliteCommand = MakeCommand()
                Using pReader As SqliteDataReader = pCmd.ExecuteReader()
                    Dim pRows As New List(Of Object())
                    While pReader.Read()
                        Dim pValues(pReader.FieldCount - 1) As Object
                        pReader.GetValues(pValues)
                        pRows.Add(pValues)
                    End While
                    ' Jet gives each column the type of its field definition; here the type comes
                    ' from the values SQLite hands back, so a column can differ from what the real
                    ' provider reports, or come out as Object.
                    For nCol As Integer = 0 To pReader.FieldCount - 1
                        ' A column takes the type its values share; with no values, the declared type.
                        Dim pType As Type = Nothing
                        For Each pValues As Object() In pRows
                            If pValues(nCol) Is DBNull.Value Then Continue For
                            If pType Is Nothing Then
                                pType = pValues(nCol).GetType()
                            ElseIf pType IsNot pValues(nCol).GetType() Then
                                pType = GetType(Object)
                            End If
                        Next
                        If pType Is Nothing Then pType = If(pReader.GetFieldType(nCol), GetType(Object))
                        dt.Columns.Add(pReader.GetName(nCol), pType)
                    Next
                    For Each pValues As Object() In pRows
                        dt.Rows.Add(pValues)
                    Next
                End Using
            End Using
            Return dt
        End Function

        ''' <summary>
        ''' Empty in this stub because each execute call makes and disposes its own SqliteCommand,
        ''' so the command holds nothing; the real OleDbCommand releases its provider resources
        ''' here.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>Turns the Access SQL the program sends into SQLite SQL.</summary>
    Friend NotInheritable Class JetSql
        Private Shared ReadOnly s_pToken As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|[\p{L}_][\p{L}\p{N}_]*|\d+(?:\.\d+)?|\s+|.", RegexOptions.Singleline)

        Public Shared Function Translate(ByVal szSQL As String) As String
            Dim pTok As List(Of String) = (From m As Match In s_pToken.Matches(szSQL) Select m.Value).ToList()
            Dim bDDL As Boolean = Regex.IsMatch(szSQL, "^\s*(CREATE|ALTER)\s", RegexOptions.IgnoreCase)
            For i As Integer = 0 To pTok.Count - 1
                Dim szUp As String = pTok(i).ToUpperInvariant()
                ' LEFT is a keyword in SQLite; Access's LEFT(text, n) becomes a function of ours.
                If szUp = "LEFT" AndAlso NextToken(pTok, i) = "(" Then pTok(i) = "JET_LEFT"
                ' Access compares text without regard to case.
                If bDDL AndAlso (szUp = "TEXT" OrElse szUp = "CHAR") AndAlso NextToken(pTok, i) = "(" Then
                    Dim j As Integer = pTok.IndexOf(")", i)
                    If j > 0 Then pTok(j) = ") COLLATE NOCASE"
                End If
            Next
            ' & joins text (Null as ""); + joins text or adds numbers. Each becomes a function of its two operands.
            Dim n As Integer = 0
            While n < pTok.Count
                If pTok(n) = "&" OrElse pTok(n) = "+" Then
                    Dim nStart As Integer = OperandStart(pTok, n - 1)
                    Dim nEnd As Integer = OperandEnd(pTok, n + 1)
                    If nStart >= 0 AndAlso nEnd > n Then
                        Dim szLeft As String = String.Concat(pTok.GetRange(nStart, n - nStart))
                        Dim szRight As String = String.Concat(pTok.GetRange(n + 1, nEnd - n))
                        Dim szCall As String = String.Format("{0}({1}, {2})", If(pTok(n) = "&", "JET_CAT", "JET_ADD"), szLeft.Trim(), szRight.Trim())
                        pTok.RemoveRange(nStart, nEnd - nStart + 1)
                        pTok.Insert(nStart, szCall)
                        n = nStart
                    End If
                End If
                n += 1
            End While
            Return String.Concat(pTok)
        End Function

        Private Shared Function NextToken(ByVal pTok As List(Of String), ByVal i As Integer) As String
            For j As Integer = i + 1 To pTok.Count - 1
                If pTok(j).Trim() <> "" Then Return pTok(j)
            Next
            Return ""
        End Function

        Private Shared Function IsName(ByVal szTok As String) As Boolean
            Return szTok.StartsWith("[") OrElse Regex.IsMatch(szTok, "^[\p{L}_\d]")
        End Function

        ''' <summary>First token of the operand ending at (or, past blanks, before) token i: a name, a.b, a literal, f(...) or (...).</summary>
        Private Shared Function OperandStart(ByVal pTok As List(Of String), ByVal i As Integer) As Integer
            While i >= 0 AndAlso pTok(i).Trim() = ""
                i -= 1
            End While
            If i < 0 Then Return -1
            If pTok(i) = ")" Then
                Dim nDepth As Integer = 0
                For j As Integer = i To 0 Step -1
                    If pTok(j) = ")" Then nDepth += 1
                    If pTok(j) = "(" Then nDepth -= 1
                    If nDepth = 0 Then
                        If j > 0 AndAlso IsName(pTok(j - 1)) Then Return j - 1
                        Return j
                    End If
                Next
                Return -1
            End If
            While i >= 2 AndAlso pTok(i - 1) = "." AndAlso IsName(pTok(i - 2))
                i -= 2
            End While
            Return i
        End Function

        ''' <summary>Last token of the operand starting at (or, past blanks, after) token i.</summary>
        Private Shared Function OperandEnd(ByVal pTok As List(Of String), ByVal i As Integer) As Integer
            While i < pTok.Count AndAlso pTok(i).Trim() = ""
                i += 1
            End While
            If i >= pTok.Count Then Return -1
            While i + 2 < pTok.Count AndAlso pTok(i + 1) = "." AndAlso IsName(pTok(i + 2))
                i += 2
            End While
            If pTok(i) = "(" OrElse (i + 1 < pTok.Count AndAlso pTok(i + 1) = "(" AndAlso IsName(pTok(i))) Then
                If pTok(i) <> "(" Then i += 1
                Dim nDepth As Integer = 0
                For j As Integer = i To pTok.Count - 1
                    If pTok(j) = "(" Then nDepth += 1
                    If pTok(j) = ")" Then nDepth -= 1
                    If nDepth = 0 Then Return j
                Next
                Return -1
            End If
            Return i
        End Function

        Friend Shared Function IsNull(ByVal pValue As Object) As Boolean
            Return pValue Is Nothing OrElse pValue Is DBNull.Value
        End Function

        Friend Shared Function ToText(ByVal pValue As Object) As String
            If IsNull(pValue) Then Return ""
            If TypeOf pValue Is Byte() Then Return Text.Encoding.UTF8.GetString(DirectCast(pValue, Byte()))
            Return CStr(pValue)
        End Function
    End Class

    ''' <summary>Access Format(value, format) for the number formats the program uses ('0000-00-00', '00\:00\:00', '00:00:00').</summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetSql.IsNull(args(0)) Then Return DBNull.Value
            Dim szValue As String = JetSql.ToText(args(0))
            If Not IsNumeric(szValue) Then Return szValue
            Return CDbl(szValue).ToString(JetSql.ToText(args(1)), CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Access Str(number): a leading space for the sign of a number that is not negative.</summary>
    <SqliteFunction(Name:="STR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetSql.IsNull(args(0)) Then Return DBNull.Value
            Return Str(Val(JetSql.ToText(args(0))))
        End Function
    End Class

    <SqliteFunction(Name:="JET_LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetSql.IsNull(args(0)) Then Return DBNull.Value
            Return Left(JetSql.ToText(args(0)), CInt(Val(JetSql.ToText(args(1)))))
        End Function
    End Class

    <SqliteFunction(Name:="JET_CAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetCat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetSql.IsNull(args(0)) AndAlso JetSql.IsNull(args(1)) Then Return DBNull.Value
            Return JetSql.ToText(args(0)) & JetSql.ToText(args(1))
        End Function
    End Class

    <SqliteFunction(Name:="JET_ADD", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If JetSql.IsNull(args(0)) OrElse JetSql.IsNull(args(1)) Then Return DBNull.Value
            If TypeOf args(0) Is String AndAlso TypeOf args(1) Is String Then Return CStr(args(0)) & CStr(args(1))
            ' Sums come back as Double, so 1 + 2 gives 3.0, where Access keeps an integer type
            ' when both operands are integers.
            Return CDbl(JetSql.ToText(args(0))) + CDbl(JetSql.ToText(args(1)))
        End Function
    End Class
End Namespace
