' Stand-in for System.Data.OleDb.OleDbCommandBuilder off Windows: SQLite's command builder derives
' parameterized INSERT, UPDATE and DELETE from the adapter's single-table SELECT. Rows are found by
' their key columns alone, and an autonumber key is left out of INSERT. Only the members the
' program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbCommandBuilder
        Private ReadOnly builder As SqliteCommandBuilder

        Public Sub New(adapter As OleDbDataAdapter)
            builder = New SqliteCommandBuilder(adapter.Sqlite)
            builder.ConflictOption = ConflictOption.OverwriteChanges
        End Sub

        Public Function GetInsertCommand() As OleDbCommand
            Return New OleDbCommand(builder.GetInsertCommand())
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            Return New OleDbCommand(builder.GetUpdateCommand())
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            Return New OleDbCommand(builder.GetDeleteCommand())
        End Function
    End Class
End Namespace
