' Stand-in for the Jet OLE DB provider: oath_user's calls, handed on to Mono.Data.Sqlite.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly inner As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            ' This opens a SQLite file, not a Jet database as the real OleDbConnection would.
            inner = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            inner.Open()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly inner As SqliteCommand
        Public ReadOnly Parameters As SqliteParameterCollection

        Public Sub New(ByVal sql As String, ByVal conn As OleDbConnection)
            inner = New SqliteCommand(sql, conn.inner)
            Parameters = inner.Parameters
        End Sub

        Public Function ExecuteScalar() As Object
            Return inner.ExecuteScalar()
        End Function
    End Class

End Namespace
