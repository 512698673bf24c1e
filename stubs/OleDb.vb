' Stand-in for the Jet OLE DB provider, which Mono cannot load ("OleDb is not implemented").
' It holds only the members the program calls and hands the work to SQLite through
' Mono.Data.Sqlite, so the data file Account-1819.mdb is an SQLite file under it.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Friend ReadOnly Inner As SqliteConnection

        ' SQLite ignores the Provider key and takes the Data Source path.
        Public Sub New(ByVal connectionString As String)
            Inner = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Friend Class OleDbCommand
        Friend ReadOnly Inner As SqliteCommand

        Public Sub New(ByVal text As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(text, connection.Inner)
        End Sub

        ' Parameters bind to the "?" placeholders in the order they are added, as in OLE DB.
        Public ReadOnly Property Parameters() As SqliteParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function
    End Class

    Friend Class OleDbDataAdapter
        Public ReadOnly SelectCommand As OleDbCommand

        Public Sub New(ByVal text As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(text, connection)
        End Sub

        ' Opens and closes the connection itself when it is closed, and returns the rows filled.
        Public Function Fill(ByVal ds As DataSet, ByVal table As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.Inner).Fill(ds, table)
        End Function
    End Class
End Namespace
