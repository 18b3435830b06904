' Reads and changes rows of tblUitvoering. The two Get methods select by AlbumID or LiedID through
' clsDatabase.GetDT and map each row to a clsUitvoering in an ArrayList. The write methods each
' open their own OleDbConnection from the ConnectionString app setting, run one
' positional-parameter command and close it. VoegUitvoeringToe relies on getVolgendUitvoeringId to
' give the object MAX(UitvoeringId)+1 before inserting, and the update and delete methods act on
' every row that matches the given AlbumID, LiedID or UitvoeringID rather than on one row.
Imports Mediatheek.Data
Imports System.Collections
Imports System.Data
Imports System.Configuration
Imports System.Data.OleDb

Public Class clsUitvoeringDA

    ''' <summary>
    ''' There is no Try block here, so errors from GetDT or from the row conversions reach the
    ''' caller directly; an album with no rows gives an empty ArrayList.
    ''' </summary>
    Public Shared Function GetUitvoeringenByAlbumID(ByVal sAlbumID As String) As ArrayList

        Dim sSQL As String
        Dim rRow As DataRow
        Dim dt As DataTable

        sSQL = "SELECT * FROM tblUitvoering WHERE AlbumID=?"
        dt = clsDatabase.GetDT(sSQL, New OleDbParameter("@AlbumID", sAlbumID))
        Dim uitvoeringen As ArrayList = New ArrayList()
        For Each rRow In dt.Rows

            Dim sUitvoeringId As String = Convert.ToString(rRow("UitvoeringID"))
            Dim sGroepId As String = Convert.ToString(rRow("GroepID"))
            Dim sLiedId As String = Convert.ToString(rRow("LiedID"))
            Dim sGenreId As String = Convert.ToString(rRow("GenreID"))
            ' The AlbumID passed to the constructor is the argument, not the row value, which the
            ' WHERE clause makes equal; the constructor takes the id, GroepID, LiedID, GenreID and
            ' AlbumID in that order.
            Dim oUitvoering As clsUitvoering = New clsUitvoering(sUitvoeringId, sGroepId, sLiedId, sGenreId, sAlbumID)
            uitvoeringen.Add(oUitvoering)
        Next rRow
        Return uitvoeringen
    End Function

    Public Shared Function GetUitvoeringenByLiedID(ByVal sLiedID As String) As ArrayList
        Dim sSQL As String
        Dim rRow As DataRow
        Dim dt As DataTable

        sSQL = "SELECT * FROM tblUitvoering WHERE LiedID=?"
        dt = clsDatabase.GetDT(sSQL, New OleDbParameter("@LiedID", sLiedID))

        Dim uitvoeringen As ArrayList = New ArrayList()
        For Each rRow In dt.Rows

            Dim sUitvoeringId As String = Convert.ToString(rRow("UitvoeringID"))
            Dim sGroepId As String = Convert.ToString(rRow("GroepID"))
            Dim sGenreId As String = Convert.ToString(rRow("GenreID"))
            Dim sAlbumId As String = Convert.ToString(rRow("AlbumID"))
            ' Here LiedID is the argument and AlbumID comes from the row, the mirror image of the
            ' method above.
            Dim oUitvoering As clsUitvoering = New clsUitvoering(sUitvoeringId, sGroepId, sLiedID, sGenreId, sAlbumId)
            uitvoeringen.Add(oUitvoering)
        Next rRow
        Return uitvoeringen
    End Function

    'nodig bij de toevoeging van een uitvoering
    Public Shared Function getVolgendUitvoeringId() As Integer
        ' Returns the current maximum UitvoeringId plus one, so a maximum of 12 yields 13; on an
        ' empty table MAX gives NULL, Convert.ToInt32 throws InvalidCastException on DBNull,
        ' iMaxID stays 0 and the result is 1.
        Try
            Dim iMaxID As Integer
            Dim sSql As String = "SELECT MAX(UitvoeringId) FROM tblUitvoering"
            Try
                iMaxID = Convert.ToInt32(clsDatabase.ExecuteScalar(sSql))
            Catch ex As InvalidCastException
                iMaxID = 0
            End Try
            Return iMaxID + 1
        Finally
        End Try
    End Function

    ''' <summary>
    ''' Inserts the object as a new row and overwrites its UitvoeringID with the generated id, which
    ''' the caller can read back from the same object afterwards.
    ''' </summary>
    Public Shared Sub VoegUitvoeringToe(ByVal oUitvoering As clsUitvoering)
        Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
        Dim oOleDbConnection As New OleDbConnection(sConnectionString)
        oOleDbConnection.Open()
        Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()

        ' The id is assigned before the parameters are built, because the UitvoeringID parameter
        ' reads it from the object.
        oUitvoering.UitvoeringID = getVolgendUitvoeringId()

        Dim sSQL As String = "INSERT INTO tblUitvoering(UitvoeringId,GroepID,LiedID,GenreID,AlbumID)VALUES(?,?,?,?,?)"
        ' Parameters are added in the column-list order, which is the only thing that ties each
        ' value to its ? placeholder.
        Dim oUitvoeringIDParameter As OleDbParameter = New OleDbParameter("@UitvoeringID", oUitvoering.UitvoeringID)
        Dim oGroepIDParameter As OleDbParameter = New OleDbParameter("@GroepID", oUitvoering.GroepID)
        Dim oLiedIDParameter As OleDbParameter = New OleDbParameter("@LiedID", oUitvoering.LiedID)
        Dim oGenreIDParameter As OleDbParameter = New OleDbParameter("@GenreID", oUitvoering.GenreID)
        Dim oAlbumIDParameter As OleDbParameter = New OleDbParameter("@AlbumID", oUitvoering.AlbumID)
        'voeg de parameters toe
        oOleDbCommand.CommandText = sSQL
        oOleDbCommand.Parameters.Add(oUitvoeringIDParameter)
        oOleDbCommand.Parameters.Add(oGroepIDParameter)
        oOleDbCommand.Parameters.Add(oLiedIDParameter)
        oOleDbCommand.Parameters.Add(oGenreIDParameter)
        oOleDbCommand.Parameters.Add(oAlbumIDParameter)

        'voer uit
        Try
            ' The Finally closes the connection whether the insert succeeds or throws, and the
            ' exception still propagates.
            oOleDbCommand.ExecuteNonQuery()
        Finally
            'sluit connectie
            oOleDbConnection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Sets GroepID on every row of the album in one statement; zero matching rows is not an error.
    ''' The Function declares no return type and has no Return, so it yields Nothing.
    ''' </summary>
    Public Shared Function WijzigUitvoeringenGroepByAlbum(ByVal sAlbumID As String, ByVal sGroepID As String)
        Dim oOleDbConnection As OleDbConnection
        Try
            Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
            oOleDbConnection = New OleDbConnection(sConnectionString)
            oOleDbConnection.Open()

            'Creatie Commando
            Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()
            '    'Bind met de methode de parameters van eht database commando
            Dim sSQL As String = "UPDATE tblUitvoering SET GroepID=? WHERE AlbumID=?"

            Dim oGroepIDParameter As OleDbParameter = New OleDbParameter("@GroepID", sGroepID)
            Dim oAlbumIDParameter As OleDbParameter = New OleDbParameter("@AlbumID", sAlbumID)

            oOleDbCommand.CommandText = sSQL
            ' GroepID is added before AlbumID because its ? in the SET clause comes ahead of the
            ' one in the WHERE clause.
            oOleDbCommand.Parameters.Add(oGroepIDParameter)
            oOleDbCommand.Parameters.Add(oAlbumIDParameter)
            'voer Sql uit
            oOleDbCommand.ExecuteNonQuery()
            'sluit connectie
            oOleDbConnection.Close()

        Catch ex As Exception
            ' A modal message box is shown before rethrowing, so the user sees the dialog and the
            ' caller still receives the original exception.
            MsgBox("fout bij wijzigen album", MsgBoxStyle.Critical, "fout")
            Throw
        Finally
            ' The Nothing check covers a failure before the connection was assigned; the second
            ' Close after the one in the Try has no further effect.
            If Not oOleDbConnection Is Nothing Then
                oOleDbConnection.Close()
                oOleDbConnection.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes every tblUitvoering row with this LiedID; when none match, nothing is deleted and no
    ''' error is raised.
    ''' </summary>
    Public Shared Function VerwijderUitvoeringenByLiedID(ByVal sLiedId As String)
        Dim oOleDbConnection As OleDbConnection
        Try
            Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
            oOleDbConnection = New OleDbConnection(sConnectionString)
            oOleDbConnection.Open()

            'Creatie Commando
            Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()
            'Bind met de methode de parameters van eht database commando
            Dim sSQL As String = "DELETE FROM tblUitvoering WHERE LiedID=?"


            Dim oUitvoeringLiedIDParameter As OleDbParameter = New OleDbParameter("@LiedID", sLiedId)

            oOleDbCommand.CommandText = sSQL

            oOleDbCommand.Parameters.Add(oUitvoeringLiedIDParameter)


            'voer Sql uit
            oOleDbCommand.ExecuteNonQuery()
            'sluit connectie
            oOleDbConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not oOleDbConnection Is Nothing Then
                oOleDbConnection.Close()
                oOleDbConnection.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' The id arrives as a String and is bound as such, and every row with that UitvoeringID is
    ''' deleted, none if it does not exist.
    ''' </summary>
    Public Shared Function VerwijderUitvoeringenByID(ByVal sUitvoeringId As String)
        Dim oOleDbConnection As OleDbConnection
        Try
            Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
            oOleDbConnection = New OleDbConnection(sConnectionString)
            oOleDbConnection.Open()

            'Creatie Commando
            Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()
            'Bind met de methode de parameters van eht database commando
            Dim sSQL As String = "DELETE FROM tblUitvoering WHERE UitvoeringID=?"

            Dim oUitvoeringIDParameter As OleDbParameter = New OleDbParameter("@UitvoeringID", sUitvoeringId)

            oOleDbCommand.CommandText = sSQL

            oOleDbCommand.Parameters.Add(oUitvoeringIDParameter)

            'voer Sql uit
            oOleDbCommand.ExecuteNonQuery()
            'sluit connectie
            oOleDbConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not oOleDbConnection Is Nothing Then
                oOleDbConnection.Close()
                oOleDbConnection.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes every tblUitvoering row with this AlbumID in one statement; an album without rows
    ''' deletes nothing and does not throw.
    ''' </summary>
    Public Shared Function VerwijderUitvoeringenByAlbumID(ByVal sAlbumId As String)
        Dim oOleDbConnection As OleDbConnection
        Try
            Dim sConnectionString As String = ConfigurationSettings.AppSettings("ConnectionString")
            oOleDbConnection = New OleDbConnection(sConnectionString)
            oOleDbConnection.Open()

            'Creatie Commando
            Dim oOleDbCommand As OleDbCommand = oOleDbConnection.CreateCommand()
            'Bind met de methode de parameters van eht database commando
            Dim sSQL As String = "DELETE FROM tblUitvoering WHERE AlbumID=?"

            Dim oUitvoeringAlbumIDParameter As OleDbParameter = New OleDbParameter("@AlbumID", sAlbumId)

            oOleDbCommand.CommandText = sSQL

            oOleDbCommand.Parameters.Add(oUitvoeringAlbumIDParameter)

            'voer Sql uit
            oOleDbCommand.ExecuteNonQuery()
            'sluit connectie
            oOleDbConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not oOleDbConnection Is Nothing Then
                oOleDbConnection.Close()
                oOleDbConnection.Dispose()
            End If
        End Try
    End Function

End Class
