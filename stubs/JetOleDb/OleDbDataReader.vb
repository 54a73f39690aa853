' Stand-in for System.Data.OleDb.OleDbDataReader off Windows: wraps an SQLite data reader. Only
' the member the program calls is here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb
    Public Class OleDbDataReader
        Private ReadOnly reader As SqliteDataReader

        Friend Sub New(reader As SqliteDataReader)
            Me.reader = reader
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return reader.HasRows
            End Get
        End Property
    End Class
End Namespace
