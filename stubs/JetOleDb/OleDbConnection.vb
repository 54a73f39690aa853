' Stand-in for System.Data.OleDb.OleDbConnection off Windows, where neither the Jet nor the ACE
' engine exists: it opens the connection string's Data Source as an SQLite file through
' Mono.Data.Sqlite. Only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Shared Sub New()
            JetSql.RegisterFunctions()
        End Sub

        ''' <summary>
        ''' Never throws. Native SQLite does not see MONO_IOMAP, so the path's backslashes become "/".
        ''' FailIfMissing makes Open fail on a missing file, as Jet does, instead of creating one.
        ''' </summary>
        Public Sub New(connectionString As String)
            Dim path As String = Text.RegularExpressions.Regex.Match(connectionString, "Data Source=([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & path.Replace("\", "/") & ";FailIfMissing=True")
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Sqlite.BeginTransaction())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class
End Namespace
