' Wraps OleDb access for the data classes: each public shared method opens its own connection from
' the ConnectionString app setting, builds a text command with positional parameters, runs it and
' releases the connection. GetDT, ExecuteScalar and ExecuteSQL release the connection themselves
' in a Finally block. GetDR instead hands the open connection over to the returned reader. The
' class is used only through its shared members.
Imports System.Configuration
Imports System.Data.OleDB

Public Class clsDatabase

    Private Shared ReadOnly Property ConnectionString() As String
        Get
            ' Read anew on every call from the appSettings section of the application
            ' configuration file.
            Return ConfigurationSettings.AppSettings("ConnectionString")
        End Get
    End Property

    ''' <summary>
    ''' Private so the class cannot be instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    '  DataBase Methods

    Private Shared Function GetConnection() As OleDbConnection
        Dim oCon As New OleDbConnection(ConnectionString)
        ' The returned connection is already open; whoever receives it must pass it to
        ' ReleaseConnection.
        oCon.Open()
        Return oCon
    End Function

    Private Shared Sub ReleaseConnection(ByVal oCon As OleDbConnection)
        ' A Nothing connection is ignored instead of throwing.
        If Not (oCon Is Nothing) Then
            oCon.Close()
            oCon.Dispose()
        End If
    End Sub

    Private Shared Function BuildCommand( _
        ByVal oCon As OleDbConnection, _
        ByVal sSQL As String, _
        ByVal ParamArray dbParams() As OleDbParameter) _
        As OleDbCommand

        Dim oCmd As OleDbCommand = oCon.CreateCommand

        oCmd.CommandType = CommandType.Text
        oCmd.CommandText = sSQL

        Dim dbParam As OleDbParameter
        ' OleDb binds parameters by position to the ? markers in sSQL, not by name, so dbParams
        ' must come in marker order; with no parameters the loop does nothing.
        For Each dbParam In dbParams
            oCmd.Parameters.Add(dbParam)
        Next

        Return oCmd

    End Function

    Private Shared Function BuildCommand( _
        ByVal sSQL As String, _
        ByVal ParamArray dbParams() As OleDbParameter) _
        As OleDbCommand

        ' The connection opened here travels with the returned command, and callers release it
        ' through oCmd.Connection.
        Dim oCon As OleDbConnection = GetConnection()

        Return BuildCommand(oCon, sSQL, dbParams)

    End Function

    Public Shared Function GetDT( _
        ByVal sSQL As String, _
        ByVal ParamArray dbParams() As OleDbParameter) As DataTable

        Dim oCmd As OleDbCommand = Nothing

        Try
            oCmd = BuildCommand(sSQL, dbParams)

            Dim oAdapter As New OleDbDataAdapter
            oAdapter.SelectCommand = oCmd

            Dim dtResults As New DataTable

            ' Fill reads every row into memory, so the connection can be closed before the table
            ' is returned.
            oAdapter.Fill(dtResults)

            Return dtResults
        Finally
            ' oCmd stays Nothing when the connection could not be opened; that error goes on.
            If Not oCmd Is Nothing Then ReleaseConnection(oCmd.Connection)
        End Try

    End Function


    Public Shared Function GetDR( _
        ByVal sSQL As String, _
        ByVal ParamArray dbParams() As OleDbParameter) _
        As OleDbDataReader

        Dim oCmd As OleDbCommand = BuildCommand(sSQL, dbParams)

        ' CloseConnection closes the connection when the caller closes the reader. The caller must
        ' always close it. When the reader cannot be made, the connection is released here.
        Dim oDR As OleDbDataReader
        Try
            oDR = oCmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch
            ReleaseConnection(oCmd.Connection)
            Throw
        End Try

        Return oDR

    End Function

    Public Shared Function ExecuteScalar( _
        ByVal sSQL As String, _
        ByVal ParamArray dbParams() As OleDbParameter) As Object

        Dim oCmd As OleDbCommand = Nothing

        Try
            oCmd = BuildCommand(sSQL, dbParams)
            ' Gives the first column of the first row: Nothing when there are no rows, DBNull when
            ' that value is null.
            Dim oRet As Object = oCmd.ExecuteScalar
            Return oRet
        Finally
            If Not oCmd Is Nothing Then ReleaseConnection(oCmd.Connection)
        End Try

    End Function

    Public Shared Sub ExecuteSQL( _
        ByVal sSQL As String, _
        ByVal ParamArray dbParams() As OleDbParameter)

        Dim oCmd As OleDbCommand = Nothing

        Try
            oCmd = BuildCommand(sSQL, dbParams)
            oCmd.ExecuteNonQuery()
        Finally
            If Not oCmd Is Nothing Then ReleaseConnection(oCmd.Connection)
        End Try

    End Sub

End Class
