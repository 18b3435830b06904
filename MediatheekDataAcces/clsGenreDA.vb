' Reads and adds genres in tblGenre, mapping the GenreID and GenreNaam columns onto clsGenre
' objects. Reads go through clsDatabase. VoegGenreToe opens its own OleDb connection for the
' insert, but before that it asks getVolgendGenreId for the new key, and that method runs
' clsDatabase.ExecuteScalar on a separate connection. GetGenreByGenreID builds on GetGenres and
' searches the full list in memory.
Imports System.Collections
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports Mediatheek.Data

Public Class clsGenreDA

    ''' <summary>
    ''' Private so the class is used only through its shared members.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Function GetGenres() As ArrayList
        Try
            'SQL command bepalen
            Dim sSQL As String = "SELECT * FROM tblGenre"

            'Lees-sessie opstarten
            Dim oDT As DataTable = clsDatabase.GetDT(sSQL)

            'vul-lijst nieuwe lijst maken
            Dim alResultaten As ArrayList = New ArrayList

            Dim oGenre As Data.clsGenre
            Dim sGenreID As String
            Dim sNaam As String

            'resultaten selecteren en vullen
            Dim oRow As DataRow
            For Each oRow In oDT.Rows
                sGenreID = Convert.ToString(oRow("GenreID"))
                sNaam = Convert.ToString(oRow("GenreNaam"))

                oGenre = New Data.clsGenre(sGenreID, sNaam)

                alResultaten.Add(oGenre)
            Next
            Return alResultaten

        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Shared Function GetGenreByGenreID(ByVal sGenreId As String) As Mediatheek.Data.clsGenre
        Dim oGenre As Data.clsGenre
        ' Loads the whole table on every call and returns the first genre whose GenreID equals
        ' sGenreId; without a match the function ends without a Return and yields Nothing.
        For Each oGenre In GetGenres()
            If oGenre.GenreID = sGenreId Then
                Return oGenre
            End If
        Next
    End Function

    Public Shared Function GetGenreByID(ByVal sGenreID As String) As ArrayList
        Try
            'SQL command bepalen
            Dim sSQL As String
            sSQL = "SELECT * FROM tblGenre WHERE GenreID=?"

            'Lees-sessie opstarten
            Dim oDT As DataTable = Mediatheek.DataAcces.clsDatabase.GetDT(sSQL, New OleDbParameter("@GenreID", sGenreID))

            'vul-lijst nieuwe lijst maken en bijbehorend object maken
            Dim alResultaten As ArrayList = New ArrayList

            Dim oGenre As Mediatheek.Data.clsGenre
            Dim sGenreNaam As String

            'resultaten selecteren en vullen
            Dim oRow As DataRow
            For Each oRow In oDT.Rows
                ' The ByVal parameter sGenreID is reused to hold each row's id, so the caller's
                ' variable is not changed.
                sGenreID = Convert.ToString(oRow("GenreId"))
                sGenreNaam = Convert.ToString(oRow("GenreNaam"))

                'object klasse maken
                oGenre = New Mediatheek.Data.clsGenre(sGenreID, sGenreNaam)

                'vul de arraylist
                alResultaten.Add(oGenre)
            Next

            Return alResultaten
        Catch ex As Exception
            ' Shows the error in a message box before rethrowing it to the caller.
            MsgBox(ex.ToString, , "Fout bij genre opzoeken op id.")
            Throw
        End Try

    End Function

    Public Shared Sub VoegGenreToe(ByVal oGenre As Data.clsGenre)
        Dim sConnection As String = ConfigurationSettings.AppSettings("ConnectionString")

        Dim oConnection As New OleDbConnection(sConnection)

        oConnection.Open()

        Dim oCommand As OleDbCommand = oConnection.CreateCommand

        ' The new id is written onto the caller's object before the insert, so after the call
        ' oGenre carries the stored key; for example, with a highest GenreId of 7 it becomes 8.
        oGenre.GenreID = getVolgendGenreId()

        ' The two ? markers are filled by position from the parameters added below, so GenreId
        ' must be added before GenreNaam.
        Dim sSqlString As String = "INSERT INTO tblGenre(GenreId,GenreNaam)VALUES(?,?)"
        Dim oGenreId As New OleDbParameter("@GenreId", oGenre.GenreID)
        Dim oGenreNaam As New OleDbParameter("@GenreNaam", oGenre.GenreNaam)

        oCommand.CommandText = sSqlString
        oCommand.Parameters.Add(oGenreId)
        oCommand.Parameters.Add(oGenreNaam)

        Try
            oCommand.ExecuteNonQuery()
        Finally
            oConnection.Close()
        End Try
    End Sub

    Private Shared Function getVolgendGenreId() As Integer
        Try
            Dim sSql As String = "SELECT MAX(GenreId) FROM tblGenre"
            Dim nVolgendeID As Integer
            Try
                ' On an empty table MAX returns DBNull and Convert.ToInt32 throws. That failure
                ' counts as 0, so the first id becomes 1.
                nVolgendeID = Convert.ToInt32(clsDatabase.ExecuteScalar(sSql))
            Catch ex As InvalidCastException
                nVolgendeID = 0
            End Try
            Return nVolgendeID + 1
        Finally
        End Try
    End Function

End Class
