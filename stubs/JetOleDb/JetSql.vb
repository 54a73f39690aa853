' Part of the OleDb stand-in off Windows: turns the Jet SQL the program sends into SQLite SQL, and
' gives SQLite the Jet functions that SQL calls.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Friend Class JetSql
        ''' <summary>
        ''' "select top N ..." becomes "select ... limit N", and "+" outside string literals becomes
        ''' "||": the program's SQL uses "+" only to join text, and "||" gives NULL when either side
        ''' is NULL, as Jet's "+" does. SQLite 3.23 and later reads the literal true as it is.
        ''' </summary>
        Friend Shared Function Translate(sql As String) As String
            Dim top As Match = Regex.Match(sql, "^\s*select\s+top\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If top.Success Then sql = "select " & sql.Substring(top.Length) & " limit " & top.Groups(1).Value
            ' Split keeps the captured literals at the odd indices.
            Dim parts As String() = Regex.Split(sql, "('[^']*')")
            For i As Integer = 0 To parts.Length - 1 Step 2
                parts(i) = parts(i).Replace("+", "||")
            Next
            Return String.Concat(parts)
        End Function

        ''' <summary>
        ''' str(), lcase() and ucase() run Visual Basic's Str, LCase and UCase, as in Jet: Str puts a
        ''' space before a positive number, and LCase and UCase change full-width letters too, which
        ''' SQLite's lower() and upper() leave alone.
        ''' </summary>
        Friend Shared Sub RegisterFunctions()
            SqliteFunction.RegisterFunction(GetType(JetStr))
            SqliteFunction.RegisterFunction(GetType(JetLCase))
            SqliteFunction.RegisterFunction(GetType(JetUCase))
        End Sub

        <SqliteFunction(Name:="str", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class JetStr
            Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return Str(args(0))
            End Function
        End Class

        <SqliteFunction(Name:="lcase", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class JetLCase
            Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return LCase(CStr(args(0)))
            End Function
        End Class

        <SqliteFunction(Name:="ucase", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Private Class JetUCase
            Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                If IsDBNull(args(0)) Then Return DBNull.Value
                Return UCase(CStr(args(0)))
            End Function
        End Class
    End Class
End Namespace
