' Stand-in for the Jet 4.0 OLE DB provider, which exists on Windows alone: only the members
' that brivefen calls, handed on to SQLite (Mono.Data.Sqlite) on the file that Data Source names.
Imports Mono.Data.Sqlite
Namespace Global.System.Data.OleDb
    Public Class OleDbConnection
        Friend ReadOnly Connection As SqliteConnection
        Public Sub New(ByVal connectionString As String)
            ' SQLite passes over Provider; like Jet, it refuses a file that isn't there.
            Connection = New SqliteConnection(connectionString & ";FailIfMissing=True")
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
        Public ReadOnly Parameters As OleDbParameterCollection
        Public Sub New(ByVal commandText As String, ByVal connection As OleDbConnection)
            Command = New SqliteCommand(commandText, connection.Connection)
            Parameters = New OleDbParameterCollection(Command.Parameters)
        End Sub
        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function
        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Command.ExecuteReader())
        End Function
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Items As SqliteParameterCollection
        Friend Sub New(ByVal items As SqliteParameterCollection)
            Me.Items = items
        End Sub
        ' OLE DB binds ? parameters by their order, whatever their names.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Items.AddWithValue(Nothing, value)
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
        Public Sub Close()
            Reader.Close()
        End Sub
    End Class
End Namespace
