' Stand-in for the Access (Jet) engine's OleDb classes, which Mono does not implement. Only the
' members that the program calls; each hands on to SQLite (Mono.Data.Sqlite) on the file that the
' connection string's Data Source names.

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim builder As New Common.DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            ' Only the Data Source key is kept. Provider and every other key are dropped, whereas
            ' the real OleDbConnection uses Provider to choose the engine.
            Connection = New SqliteConnection("Data Source=" & builder("Data Source").ToString())
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Private ReadOnly Command As SqliteCommand

        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            ' The command text runs as SQLite SQL, not in the Jet dialect.
            Command = New SqliteCommand(commandText, connection.Connection)
        End Sub

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Command.ExecuteReader())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return Command.ExecuteScalar()
        End Function

        Public Sub Dispose()
            Command.Dispose()
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Me.Reader = reader
        End Sub

        Public Function Read() As Boolean
            Return Reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Reader(name)
            End Get
        End Property
    End Class

End Namespace
