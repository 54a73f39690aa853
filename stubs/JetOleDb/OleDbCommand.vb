' Stand-in for System.Data.OleDb.OleDbCommand off Windows: an SQLite command whose text is the
' given Jet SQL translated by JetSql. Only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbCommand
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteCommand

        Public Sub New(cmdText As String, connection As OleDbConnection)
            Sqlite = New SqliteCommand(JetSql.Translate(cmdText), connection?.Sqlite)
        End Sub

        ''' <summary>Wraps a command the command builder made.</summary>
        Friend Sub New(command As SqliteCommand)
            Sqlite = command
        End Sub

        Public WriteOnly Property Connection As OleDbConnection
            Set(value As OleDbConnection)
                Sqlite.Connection = value?.Sqlite
            End Set
        End Property

        Public WriteOnly Property Transaction As OleDbTransaction
            Set(value As OleDbTransaction)
                Sqlite.Transaction = value?.Sqlite
            End Set
        End Property

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Sqlite.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Sqlite.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class
End Namespace
