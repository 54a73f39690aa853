' Stand-in for System.Data.OleDb.OleDbTransaction off Windows: wraps an SQLite transaction. Only
' the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbTransaction
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(transaction As SqliteTransaction)
            Sqlite = transaction
        End Sub

        Public Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Sub Rollback()
            Sqlite.Rollback()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class
End Namespace
