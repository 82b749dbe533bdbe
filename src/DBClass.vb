Namespace TORVATEC.DataAccessLayer
    ''' <summary>
    ''' Runs SQL on a database file named by a connection string "Data Source=&lt;path&gt;" (strProvider
    ''' and the path), through SQLite. Values are handed as positional "?" parameters, bound in order.
    ''' The Access dialect of the program's own SQL is bridged on the way (see BridgeSql).
    ''' </summary>
    Public Class DBClass

        ''' <summary>
        ''' Returns the rows of strSQL. Throws when the database or the statement fails.
        ''' </summary>
        Public Shared Function ExecuteSelect(ByVal strSQL As String, ByVal strConnection As String, ByVal ParamArray arrParameters() As Object) As DataTable
            Return ExecuteSelect(New Mono.Data.Sqlite.SqliteDataAdapter, strSQL, strConnection, arrParameters)
        End Function

        ''' <summary>
        ''' Fills through the given adapter and leaves its SelectCommand set, so that a command
        ''' builder can derive the UPDATE and adapter.Update writes the changed rows back.
        ''' </summary>
        Public Shared Function ExecuteSelect(ByVal adapter As Common.DbDataAdapter, ByVal strSQL As String, ByVal strConnection As String, ByVal ParamArray arrParameters() As Object) As DataTable
            Dim tbl As New DataTable
            adapter.SelectCommand = CreateCommand(strSQL, strConnection, arrParameters)
            adapter.Fill(tbl)
            Return tbl
        End Function

        ''' <summary>
        ''' Runs an INSERT, UPDATE or DELETE. Returns False when the database or the statement fails.
        ''' </summary>
        Public Shared Function ExecuteNoneQuery(ByVal strSQL As String, ByVal strConnection As String, ByVal ParamArray arrParameters() As Object) As Boolean
            Try
                Using cmd As Common.DbCommand = CreateCommand(strSQL, strConnection, arrParameters)
                    cmd.Connection.Open()
                    Try
                        cmd.ExecuteNonQuery()
                    Finally
                        cmd.Connection.Close()
                    End Try
                End Using
                Return True
            Catch ex As Exception
                Debug.WriteLine(ex.Message & ": " & strSQL)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A command on a new (closed) connection to the file. A missing file is an error, so a
        ''' server address that names no database here is refused instead of creating one.
        ''' </summary>
        Private Shared Function CreateCommand(ByVal strSQL As String, ByVal strConnection As String, ByVal arrParameters() As Object) As Common.DbCommand
            Dim con As New Mono.Data.Sqlite.SqliteConnection(strConnection & ";FailIfMissing=True")
            Dim cmd As New Mono.Data.Sqlite.SqliteCommand(BridgeSql(strSQL), con)
            If arrParameters IsNot Nothing Then
                For Each objValue As Object In arrParameters
                    Dim objParameter As New Mono.Data.Sqlite.SqliteParameter
                    objParameter.Value = If(objValue, DBNull.Value)
                    cmd.Parameters.Add(objParameter)
                Next
            End If
            Return cmd
        End Function

        ''' <summary>
        ''' Gives the Access forms of the program's SQL their meaning in SQLite: "Delete * from" becomes
        ''' "Delete from", "select Top n ..." becomes "select ... limit n", and "+" next to a quoted
        ''' string is the text concatenation "||". Text inside quotes is left as it is.
        ''' </summary>
        Friend Shared Function BridgeSql(ByVal strSQL As String) As String
            Dim strResult As String = Text.RegularExpressions.Regex.Replace(strSQL, "^\s*delete\s+\*\s+from\b", "Delete from", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim mtcTop As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(strResult, "^\s*select\s+top\s+(\d+)\s+(.*)$", Text.RegularExpressions.RegexOptions.IgnoreCase Or Text.RegularExpressions.RegexOptions.Singleline)
            If mtcTop.Success Then strResult = "select " & mtcTop.Groups(2).Value.TrimEnd() & " limit " & mtcTop.Groups(1).Value
            If strResult.IndexOf("+"c) < 0 Then Return strResult
            ' Outside quotes, a "+" whose nearest neighbour on either side is a quote joins strings.
            Dim sb As New Text.StringBuilder
            Dim bolInText As Boolean = False
            For i As Integer = 0 To strResult.Length - 1
                Dim c As Char = strResult(i)
                If c = "'"c Then bolInText = Not bolInText
                If c = "+"c AndAlso Not bolInText AndAlso (NeighbourIsQuote(strResult, i, -1) OrElse NeighbourIsQuote(strResult, i, 1)) Then
                    sb.Append("||")
                Else
                    sb.Append(c)
                End If
            Next
            Return sb.ToString()
        End Function

        Private Shared Function NeighbourIsQuote(ByVal strSQL As String, ByVal intPos As Integer, ByVal intStep As Integer) As Boolean
            Dim i As Integer = intPos + intStep
            While i >= 0 AndAlso i < strSQL.Length AndAlso Char.IsWhiteSpace(strSQL(i))
                i += intStep
            End While
            Return i >= 0 AndAlso i < strSQL.Length AndAlso strSQL(i) = "'"c
        End Function
    End Class
End Namespace

Namespace AGCA.DataAccessLayer
    ''' <summary>
    ''' The same data access under the name the result and security-sites code uses.
    ''' </summary>
    Public Class DBClass
        Inherits TORVATEC.DataAccessLayer.DBClass
    End Class
End Namespace

''' <summary>
''' Small helpers for values read from the databases.
''' </summary>
Public Module mdlDataAccess
    ''' <summary>
    ''' A database null becomes Nothing, which compares equal to 0 and to "" and assigns as 0 or "";
    ''' any other value is returned unchanged.
    ''' </summary>
    Public Function CheckNull(ByVal objValue As Object) As Object
        If objValue Is Nothing OrElse IsDBNull(objValue) Then Return Nothing
        Return objValue
    End Function

    ''' <summary>
    ''' The value as text, "" for a database null.
    ''' </summary>
    Public Function CheckNullToStr(ByVal objValue As Object) As String
        If objValue Is Nothing OrElse IsDBNull(objValue) Then Return ""
        Return CStr(objValue)
    End Function
End Module
