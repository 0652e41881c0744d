'-- Stands in for the Windows OLE DB provider, which Mono does not have: only the members of
'-- System.Data.OleDb that the site calls, handing the work on to SQLite through Mono.Data.Sqlite.
'-- Parameters are positional ("?"), bound in the order they are added, as with OLE DB.
Namespace System.Data.OleDb

    ''' <summary>
    ''' Unlike the library OleDbConnection, which derives from DbConnection and is IDisposable, this
    ''' stub has no Dispose, so it cannot be used in a Using block.
    ''' </summary>
    Public Class OleDbConnection
        Friend ReadOnly Sqlite As New SqliteConnection

        Public Property ConnectionString() As String
            Get
                Return Sqlite.ConnectionString
            End Get
            Set(ByVal value As String)
                Sqlite.ConnectionString = value
            End Set
        End Property

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Private ReadOnly Sqlite As New SqliteCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection(Sqlite.Parameters)

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal conn As OleDbConnection)
            CommandText = cmdText
            Connection = conn
        End Sub

        Private Function Prepared() As SqliteCommand
            Sqlite.CommandText = CommandText
            Sqlite.Connection = Connection.Sqlite
            Return Sqlite
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepared().ExecuteReader())
        End Function

        Public Function ExecuteScalar() As Object
            Return Prepared().ExecuteScalar()
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Prepared().ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Private ReadOnly Sqlite As SqliteParameterCollection

        Friend Sub New(ByVal parameters As SqliteParameterCollection)
            Sqlite = parameters
        End Sub

        '-- OLE DB binds by position and ignores the name, so the SQLite parameter gets none.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            ' Returns nothing, whereas the library AddWithValue returns the new OleDbParameter.
            Sqlite.AddWithValue(Nothing, value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Sqlite As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            Sqlite = reader
        End Sub

        Public ReadOnly Property HasRows() As Boolean
            Get
                Return Sqlite.HasRows
            End Get
        End Property

        Public ReadOnly Property IsClosed() As Boolean
            Get
                Return Sqlite.IsClosed
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Sqlite(name)
            End Get
        End Property

        Public Function Read() As Boolean
            Return Sqlite.Read()
        End Function

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

End Namespace
