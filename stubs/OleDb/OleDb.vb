' Stand-in for the Access database engine behind System.Data.OleDb, which Mono does not have
' (its OleDb throws NotImplementedException). Only the members that Mediatheek calls, each
' handing the work to SQLite through Mono.Data.Sqlite: the connection string is passed through
' and the ? markers are bound by position, as OLE DB does.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteConnection

        Public Sub New(ByVal sConnectionString As String)
            Sqlite = New SqliteConnection(sConnectionString)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Dim oCmd As New OleDbCommand
            oCmd.Connection = Me
            Return oCmd
        End Function

    End Class

    Public Class OleDbParameter

        Public ParameterName As String
        Public Value As Object

        Public Sub New(ByVal sName As String, ByVal oValue As Object)
            ParameterName = sName
            Value = oValue
        End Sub

    End Class

    Public Class OleDbCommand

        Public CommandText As String
        Public CommandType As CommandType = CommandType.Text
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New List(Of OleDbParameter)

        ''' <summary>
        ''' The SQLite command, with one unnamed parameter for each ? in the order they were added.
        ''' </summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim oCmd As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each oParam As OleDbParameter In Parameters
                oCmd.Parameters.Add(New SqliteParameter(DbType.Object, oParam.Value))
            Next
            Return oCmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return ToSqlite().ExecuteScalar()
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader(behavior))
        End Function

    End Class

    Public Class OleDbDataAdapter

        Public SelectCommand As OleDbCommand

        Public Function Fill(ByVal dtResults As DataTable) As Integer
            Return New SqliteDataAdapter(SelectCommand.ToSqlite()).Fill(dtResults)
        End Function

    End Class

    ''' <summary>
    ''' Closing it closes the connection when the command was run with CloseConnection.
    ''' </summary>
    Public Class OleDbDataReader

        Private ReadOnly moReader As SqliteDataReader

        Friend Sub New(ByVal oReader As SqliteDataReader)
            moReader = oReader
        End Sub

        Public Function Read() As Boolean
            Return moReader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal sName As String) As Object
            Get
                Return moReader(sName)
            End Get
        End Property

        Public Sub Close()
            moReader.Close()
        End Sub

    End Class

End Namespace
