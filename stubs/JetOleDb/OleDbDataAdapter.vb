' Stand-in for System.Data.OleDb.OleDbDataAdapter off Windows: an SQLite data adapter over the
' wrapped commands. Only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbDataAdapter
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteDataAdapter

        Public Sub New(selectCommand As OleDbCommand)
            ' A Nothing command throws NullReferenceException here, unlike OleDbDataAdapter, which
            ' accepts it and leaves SelectCommand unset.
            Sqlite = New SqliteDataAdapter(selectCommand.Sqlite)
        End Sub

        Public Function Fill(dataTable As DataTable) As Integer
            Return Sqlite.Fill(dataTable)
        End Function

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return Sqlite.Fill(dataSet, srcTable)
        End Function

        Public WriteOnly Property InsertCommand As OleDbCommand
            Set(value As OleDbCommand)
                Sqlite.InsertCommand = value?.Sqlite
            End Set
        End Property

        Public WriteOnly Property UpdateCommand As OleDbCommand
            Set(value As OleDbCommand)
                Sqlite.UpdateCommand = value?.Sqlite
            End Set
        End Property

        Public WriteOnly Property DeleteCommand As OleDbCommand
            Set(value As OleDbCommand)
                Sqlite.DeleteCommand = value?.Sqlite
            End Set
        End Property

        Public Function Update(dataTable As DataTable) As Integer
            Return Sqlite.Update(dataTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class
End Namespace
