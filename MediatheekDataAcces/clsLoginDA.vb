Imports Mediatheek.Data
Imports System.Data.OleDb
Imports System.Configuration

Public Class clsLoginDA

    ''' <summary>
    ''' Loads every row of tblUser into an ArrayList of clsUser, in whatever order the database
    ''' returns them; an empty table gives an empty list. The Catch only rethrows, so callers
    ''' receive the original exception unchanged.
    ''' </summary>
    Public Shared Function GetUsers() As ArrayList
        Try
            Dim sSQL As String = "SELECT * FROM tblUser"
            Dim dt As DataTable = clsDatabase.GetDT(sSQL)

            Dim lst As ArrayList = New ArrayList()
            For Each dr As DataRow In dt.Rows
                ' The ID is read as a string first and then turned into an Integer with CInt, so a
                ' stored value of 12 becomes 12.
                Dim iUserID As Integer = CInt(Convert.ToString(dr("UserID")))
                Dim strUserName As String = Convert.ToString(dr("UserName"))
                Dim strUserPassword As String = Convert.ToString(dr("UserPassword"))

                Dim oUser As Mediatheek.Data.clsUser = New Mediatheek.Data.clsUser(iUserID, strUserName, strUserPassword)
                lst.Add(oUser)
            Next
            Return lst
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Searches a fresh GetUsers load, so each call reads the whole table. When no UserID matches,
    ''' the loop ends without a Return and the function yields Nothing.
    ''' </summary>
    Public Shared Function GetUserById(ByVal iId As Integer)
        For Each oUser As clsUser In GetUsers()
            If oUser.UserID = iId Then
                Return oUser
            End If
        Next
    End Function

    Public Shared Sub VoegUserToe(ByVal oUser As clsUser)
        Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
        Dim cnn As OleDbConnection = New OleDbConnection(sConnStr)
        cnn.Open()

        Dim cmd As OleDbCommand = cnn.CreateCommand()

        ' The computed ID overwrites the caller's object, so after the insert the caller holds the
        ' ID that was stored.
        oUser.UserID = getVolgendUserId()

        Dim sSQL As String
        sSQL = "INSERT INTO tblUser(UserID,UserName,UserPassword)VALUES(?,?,?)"
        ' OleDb binds ? placeholders by position, not by name, so the Parameters.Add calls must
        ' follow the column order of the INSERT.
        Dim pID As New OleDbParameter("@UserID", oUser.UserID)
        Dim pUserName As New OleDbParameter("@UserName", oUser.UserName)
        Dim pUserPassword As New OleDbParameter("@UserPassword", oUser.UserPassword)

        cmd.CommandText = sSQL
        cmd.Parameters.Add(pID)
        cmd.Parameters.Add(pUserName)
        cmd.Parameters.Add(pUserPassword)

        Try
            cmd.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns one more than the highest stored UserID, so a maximum of 7 gives 8. On an empty
    ''' table MAX yields DBNull, Convert.ToInt32 throws InvalidCastException, and the result is 0 +
    ''' 1 = 1.
    ''' </summary>
    Private Shared Function getVolgendUserId() As Integer
        Try
            Dim sSQL As String = "SELECT MAX(UserID) FROM tblUser"
            Dim iId As Integer

            Try
                iId = Convert.ToInt32(clsDatabase.ExecuteScalar(sSQL))
            Catch ex As InvalidCastException
                iId = 0
            End Try
            Return (iId + 1)
        Finally

        End Try
    End Function

    Public Shared Function WijzigUser(ByVal oUser As clsUser)
        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection

        Try
            Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
            cnn = New OleDbConnection(sConnStr)
            cnn.Open()

            cmd = cnn.CreateCommand()

            Dim sSQL As String = "UPDATE tblUser SET UserName=?, UserPassword=? WHERE UserID=?"
            Dim pUserName As New OleDbParameter("@UserName", oUser.UserName)
            Dim pUserPassword As New OleDbParameter("@UserPassword", oUser.UserPassword)
            ' UserID is added last because its ? sits in the WHERE clause, after the two SET
            ' placeholders.
            Dim pID As New OleDbParameter("@UserID", oUser.UserID)

            cmd.CommandText = sSQL
            cmd.Parameters.Add(pUserName)
            cmd.Parameters.Add(pUserPassword)
            cmd.Parameters.Add(pID)

            cmd.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not cnn Is Nothing Then
                cnn.Close()
                cnn.Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Removes the row whose UserID equals iId. An ID with no matching row deletes nothing and
    ''' raises no error.
    ''' </summary>
    Public Shared Function VerwijderUser(ByVal iId As Integer)
        Dim cmd As OleDbCommand
        Dim cnn As OleDbConnection

        Try
            Dim sConnStr As String = ConfigurationSettings.AppSettings("ConnectionString")
            cnn = New OleDbConnection(sConnStr)
            cnn.Open()

            cmd = cnn.CreateCommand()

            Dim sSQL As String = "DELETE FROM tblUser WHERE UserID=?"
            Dim pID As New OleDbParameter("@UserID", iId)

            cmd.CommandText = sSQL
            cmd.Parameters.Add(pID)

            cmd.ExecuteNonQuery()
            cnn.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not cnn Is Nothing Then
                cnn.Close()
                cnn.Dispose()
            End If
        End Try

    End Function
End Class
