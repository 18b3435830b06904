' Reads, inserts, updates and deletes album rows of tblAlbum, and deletes the linked rows of
' tblAlbum_Ontlener. The read methods pass a query with at most one positional parameter to
' clsDatabase.GetDT and turn each row of the returned DataTable into a clsAlbum, collected in an
' ArrayList. GetAlbumsPerGenre instead counts rows of tblUitvoering per GenreId into clsGenre
' objects. The four write methods each open their own OleDbConnection from the ConnectionString
' app setting and run one parameterized command. VoegAlbumToe asks getVolgendAlbumId for the next
' id before inserting, and GetAlbumByAlbumId searches the full list that GetAlbums returns.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Configuration
Imports Mediatheek.Data

''' <summary>
''' Holds only Shared members; the Private constructor below keeps callers from creating an
''' instance, so every method is called on the class itself.
''' </summary>
Public Class clsAlbumDA

    Private Sub New()

    End Sub

    ''' <summary>
    ''' Returns every album in tblAlbum in whatever order the database gives, since the query has no
    ''' ORDER BY; an empty table gives an empty ArrayList, not Nothing.
    ''' </summary>
    Public Shared Function GetAlbums() As ArrayList
        Try
            'query
            Dim sQuery As String
            sQuery = "SELECT * FROM tblAlbum"

            'DT vullen met data
            Dim dt As DataTable
            dt = clsDatabase.GetDT(sQuery)

            Dim al As New ArrayList
            Dim AlbumID As String
            Dim sAlbumNaam As String
            Dim sProductieJaar As String
            Dim sProductieHuis As String
            Dim sAantalLiedjes As String
            Dim sGenreId As String
            Dim sLocatieId As String
            Dim sFoto As String
            Dim oAlbum As Mediatheek.Data.clsAlbum
            'vervolgens elke rij in de DT omzetten in DataRow
            'en deze bij een Album opslaan
            Dim row As DataRow
            For Each row In dt.Rows
                ' Convert.ToString turns a DBNull column into an empty string, so a NULL field
                ' reaches clsAlbum as an empty string instead of raising an error.
                AlbumID = Convert.ToString(row("AlbumID"))
                sAlbumNaam = Convert.ToString(row("AlbumNaam"))
                sProductieJaar = Convert.ToString(row("ProductieJaar"))
                sProductieHuis = Convert.ToString(row("ProductieHuis"))
                sAantalLiedjes = Convert.ToString(row("AantalLiedjes"))
                sGenreId = Convert.ToString(row("GenreId"))
                sLocatieId = Convert.ToString(row("LocatieId"))
                sFoto = Convert.ToString(row("Foto"))
                ' The constructor takes the eight fields in this fixed order: id, name, year,
                ' production house, number of songs, genre id, location id, photo; all the read
                ' methods in this class pass them the same way.
                oAlbum = New Mediatheek.Data.clsAlbum(AlbumID, sAlbumNaam, sProductieJaar, sProductieHuis, sAantalLiedjes, sGenreId, sLocatieId, sFoto)
                'oAlbum toevoegen aan ArrayList
                al.Add(oAlbum)

            Next
            Return al

        Catch ex As Exception
            ' Throw without an argument rethrows the same exception with its original stack trace,
            ' so this Try adds no handling of its own.
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Returns a list rather than a single album: no matching row gives an empty list, and several
    ''' rows with the same id would give several entries.
    ''' </summary>
    Public Shared Function GetAlbumByID(ByVal sAlbumID As String) As ArrayList
        Try

            'query
            Dim sQuery As String
            sQuery = "SELECT * FROM tblAlbum WHERE AlbumID=?"

            'DT vullen met data
            Dim dt As DataTable
            ' The ? in the query is a positional OleDb placeholder and the parameter name is not
            ' matched to it, so this single parameter fills it.
            dt = clsDatabase.GetDT(sQuery, New OleDbParameter("@AlbumID", sAlbumID))

            Dim al As New ArrayList
            Dim sAlbumNaam As String
            Dim sProductieJaar As String
            Dim sProductieHuis As String
            Dim sAantalLiedjes As String
            Dim sGenreId As String
            Dim sLocatieId As String
            Dim sFoto As String

            'vervolgens elke rij in de DT omzetten in DataRow
            'en deze bij een Album opslaan
            Dim row As DataRow
            For Each row In dt.Rows
                ' Overwrites the ByVal parameter with the row's id; the caller's own variable is
                ' not changed.
                sAlbumID = Convert.ToString(row("AlbumID"))
                sAlbumNaam = Convert.ToString(row("AlbumNaam"))
                sProductieJaar = Convert.ToString(row("ProductieJaar"))
                sProductieHuis = Convert.ToString(row("ProductieHuis"))
                sAantalLiedjes = Convert.ToString(row("AantalLiedjes"))
                sGenreId = Convert.ToString(row("GenreId"))
                sLocatieId = Convert.ToString(row("LocatieId"))
                sFoto = Convert.ToString(row("Foto"))
                Dim oAlbum As New Mediatheek.Data.clsAlbum(sAlbumID, sAlbumNaam, sProductieJaar, _
                sProductieHuis, sAantalLiedjes, sGenreId, sLocatieId, sFoto)
                'oAlbum toevoegen aan ArrayList
                al.Add(oAlbum)

            Next
            Return al

        Catch ex As Exception
            ' The message box is modal and appears before the exception is rethrown, so the caller
            ' still receives the error once the user closes the dialog.
            MsgBox("fout bij album opzoeken op id")
            Throw
        End Try
    End Function

    Public Shared Function GetAlbumsByLocatieID(ByVal sLocatieID As String) As ArrayList
        Try
            'query
            Dim sQuery As String
            sQuery = "SELECT * FROM tblAlbum WHERE LocatieID=?"

            'DT vullen met data
            Dim dt As DataTable
            ' Only albums whose LocatieID equals the given value are returned; with no match the
            ' list is empty.
            dt = clsDatabase.GetDT(sQuery, New OleDbParameter("@LocatieID", sLocatieID))

            Dim al As New ArrayList
            Dim AlbumID As String
            Dim sAlbumNaam As String
            Dim sProductieJaar As String
            Dim sProductieHuis As String
            Dim sAantalLiedjes As String
            Dim sGenreId As String
            Dim sFoto As String
            Dim oAlbum As Mediatheek.Data.clsAlbum
            'vervolgens elke rij in de DT omzetten in DataRow
            'en deze bij een Album opslaan
            Dim row As DataRow
            For Each row In dt.Rows
                AlbumID = Convert.ToString(row("AlbumID"))
                sAlbumNaam = Convert.ToString(row("AlbumNaam"))
                sProductieJaar = Convert.ToString(row("ProductieJaar"))
                sProductieHuis = Convert.ToString(row("ProductieHuis"))
                sAantalLiedjes = Convert.ToString(row("AantalLiedjes"))
                sGenreId = Convert.ToString(row("GenreId"))
                sFoto = Convert.ToString(row("Foto"))
                ' The location id passed in is handed to each album instead of the row's LocatieId
                ' column, which is why that column is not read in this loop.
                oAlbum = New Mediatheek.Data.clsAlbum(AlbumID, sAlbumNaam, sProductieJaar, sProductieHuis, sAantalLiedjes, sGenreId, sLocatieID, sFoto)
                'oAlbum toevoegen aan ArrayList
                al.Add(oAlbum)

            Next
            Return al

        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Shared Function GetAlbumsByGenreID(ByVal sGenreID As String) As ArrayList
        Try
            'query
            Dim sQuery As String
            sQuery = "SELECT * FROM tblAlbum WHERE GenreID=?"

            'DT vullen met data
            Dim dt As DataTable
            ' Filters on GenreID the same way GetAlbumsByLocatieID filters on location.
            dt = clsDatabase.GetDT(sQuery, New OleDbParameter("@GenreID", sGenreID))

            Dim al As New ArrayList
            Dim AlbumID As String
            Dim sAlbumNaam As String
            Dim sProductieJaar As String
            Dim sProductieHuis As String
            Dim sAantalLiedjes As String
            Dim sLocatieId As String
            Dim sFoto As String
            Dim oAlbum As Mediatheek.Data.clsAlbum
            'vervolgens elke rij in de DT omzetten in DataRow
            'en deze bij een Album opslaan
            Dim row As DataRow
            For Each row In dt.Rows
                AlbumID = Convert.ToString(row("AlbumID"))
                sAlbumNaam = Convert.ToString(row("AlbumNaam"))
                sProductieJaar = Convert.ToString(row("ProductieJaar"))
                sProductieHuis = Convert.ToString(row("ProductieHuis"))
                sAantalLiedjes = Convert.ToString(row("AantalLiedjes"))
                sLocatieId = Convert.ToString(row("LocatieId"))
                sFoto = Convert.ToString(row("Foto"))
                ' Uses the genre id passed in rather than reading GenreId from the row; every
                ' returned album carries the filter value.
                oAlbum = New Mediatheek.Data.clsAlbum(AlbumID, sAlbumNaam, sProductieJaar, sProductieHuis, sAantalLiedjes, sGenreID, sLocatieId, sFoto)
                'oAlbum toevoegen aan ArrayList
                al.Add(oAlbum)

            Next
            Return al

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Matches the name exactly as the database compares strings, with no wildcard added; several
    ''' albums with the same name all appear in the returned list.
    ''' </summary>
    Public Shared Function GetAlbumByNaam(ByVal sGekozenNaam As String) As ArrayList
        Try
            'query
            Dim sQuery As String
            sQuery = "SELECT * FROM tblAlbum WHERE AlbumNaam=?"

            'DT vullen met data
            Dim dt As DataTable
            ' Concatenating with an empty string turns a Nothing argument into a zero-length
            ' string, so the parameter never holds Nothing.
            dt = clsDatabase.GetDT(sQuery, New OleDbParameter("@AlbumNaam", sGekozenNaam & ""))

            Dim al As New ArrayList
            Dim AlbumID As String
            Dim sAlbumNaam As String
            Dim sProductieJaar As String
            Dim sProductieHuis As String
            Dim sAantalLiedjes As String
            Dim sGenreId As String
            Dim sLocatieId As String
            Dim sFoto As String
            Dim oAlbum As Mediatheek.Data.clsAlbum
            'vervolgens elke rij in de DT omzetten in DataRow
            'en deze bij een Album opslaan
            Dim row As DataRow
            For Each row In dt.Rows
                AlbumID = Convert.ToString(row("AlbumID"))
                sAlbumNaam = Convert.ToString(row("AlbumNaam"))
                sProductieJaar = Convert.ToString(row("ProductieJaar"))
                sProductieHuis = Convert.ToString(row("ProductieHuis"))
                sAantalLiedjes = Convert.ToString(row("AantalLiedjes"))
                sGenreId = Convert.ToString(row("GenreId"))
                sLocatieId = Convert.ToString(row("LocatieId"))
                sFoto = Convert.ToString(row("Foto"))
                oAlbum = New Mediatheek.Data.clsAlbum(AlbumID, sAlbumNaam, sProductieJaar, sProductieHuis, sAantalLiedjes, sGenreId, sLocatieId, sFoto)
                'oAlbum toevoegen aan ArrayList
                al.Add(oAlbum)

            Next
            Return al

        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other reads this method has no Try block, so an error from GetDT reaches the
    ''' caller directly.
    ''' </summary>
    Public Shared Function GetAlbumsPerGenre() As ArrayList
        'query
        Dim alGenreAlbums As New ArrayList
        ' Groups tblUitvoering by GenreId, giving one result row per distinct GenreId with the
        ' number of its rows in Aantal; for example three rows with GenreId 2 give one row with
        ' Aantal 3.
        Dim sSQLGetAlbumsPerGenre As String = "SELECT tblUitvoering.GenreId, Count(tblUitvoering.GenreId) AS Aantal FROM(tblUitvoering) GROUP BY tblUitvoering.GenreId"
        'DT vullen met data
        Dim dt As New DataTable
        dt = clsDatabase.GetDT(sSQLGetAlbumsPerGenre)

        Dim genre As Mediatheek.Data.clsGenre
        Dim row As DataRow
        For Each row In dt.Rows
            ' Each grouped row becomes one new clsGenre in the returned list, in the order the
            ' query returns the groups.
            genre = New Mediatheek.Data.clsGenre
            genre.GenreNaam = row("GenreID")
            genre.GenreID = row("Aantal")
            alGenreAlbums.Add(genre)
        Next
        Return alGenreAlbums
    End Function

    ''' <summary>
    ''' Loads every album through GetAlbums and returns the first whose AlbumId equals sAlbumId;
    ''' when none matches, the loop ends and the function returns Nothing, its default value. Each
    ''' call reads the whole table.
    ''' </summary>
    Public Shared Function GetAlbumByAlbumId(ByVal sAlbumId As String) As Mediatheek.Data.clsAlbum
        'iterator = collection afzonderlijke elementen. $for elke album uitlezen
        For Each oAlbum As Mediatheek.Data.clsAlbum In GetAlbums()
            If oAlbum.AlbumId = sAlbumId Then
                Return oAlbum
            End If
        Next
    End Function

    ''' <summary>
    ''' Inserts the album as a new row. Before the insert, the AlbumId property of oAlbum is
    ''' overwritten with the value from getVolgendAlbumId, so an id set by the caller is not stored.
    ''' The id lookup runs through clsDatabase, not through the connection opened here.
    ''' </summary>
    Public Shared Sub VoegAlbumToe(ByVal oAlbum As clsAlbum)
        Dim sConnection As String = ConfigurationSettings.AppSettings("ConnectionString")
        'connectieobject aanmaken
        Dim oConnection As New OleDbConnection(sConnection)
        'connectie openen
        oConnection.Open()

        'commandobject aanmaken
        Dim oCommand As OleDbCommand = oConnection.CreateCommand

        'unique id instellen
        oAlbum.AlbumId = getVolgendAlbumId()
        'command tekst 
        Dim sSQLInsertAlbum As String = "INSERT INTO tblAlbum(AlbumId,AlbumNaam,ProductieJaar,ProductieHuis,AantalLiedjes,GenreID,LocatieID,Foto)VALUES(?,?,?,?,?,?,?,?)"
        'parameters toevoegen
        Dim pAlbumId As New OleDbParameter("@AlbumId", oAlbum.AlbumId)
        ' OleDb binds parameters by position, not by name, so the Add calls below must follow the
        ' column order of the VALUES list; swapping two of them would store values in the wrong
        ' columns.
        Dim pAlbumNaam As New OleDbParameter("@AlbumNaam", oAlbum.AlbumNaam)
        Dim pProductieJaar As New OleDbParameter("@ProductieJaar", oAlbum.ProductieJaar)
        Dim pProductiehuis As New OleDbParameter("@ProductieHuis", oAlbum.Productiehuis)
        Dim pAantalLiedjes As New OleDbParameter("@AantalLiedjes", oAlbum.AantalLiedjes)
        Dim pGenreId As New OleDbParameter("@GenreId", oAlbum.GenreId)
        Dim pLocatieId As New OleDbParameter("@LocatieId", oAlbum.LocatieId)
        Dim pFoto As New OleDbParameter("@Foto", oAlbum.Foto)
        'parameters en command samenvoegen
        oCommand.CommandText = sSQLInsertAlbum
        oCommand.Parameters.Add(pAlbumId)
        oCommand.Parameters.Add(pAlbumNaam)
        oCommand.Parameters.Add(pProductieJaar)
        oCommand.Parameters.Add(pProductiehuis)
        oCommand.Parameters.Add(pAantalLiedjes)
        oCommand.Parameters.Add(pGenreId)
        oCommand.Parameters.Add(pLocatieId)
        oCommand.Parameters.Add(pFoto)

        'command uitvoeren
        Try
            ' The Finally closes the connection whether or not the insert succeeds, and an insert
            ' error still reaches the caller because there is no Catch.
            oCommand.ExecuteNonQuery()
        Finally
            'connectie sluiten
            oConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the highest AlbumId plus one, e.g. a maximum of 41 gives 42. An empty table's NULL
    ''' maximum counts as 0, so the first id is 1.
    ''' </summary>
    Public Shared Function getVolgendAlbumId() As Integer
        Try
            Dim iMaxId As Integer
            Dim sSQLGetMaxAlbumId As String = "SELECT MAX(AlbumId) FROM tblAlbum"
            Try
                ' Only the conversion of an empty table's NULL is replaced by 0; an error of the
                ' query reaches the caller.
                iMaxId = Convert.ToInt32(clsDatabase.ExecuteScalar(sSQLGetMaxAlbumId))
            Catch ex As InvalidCastException
                iMaxId = 0
            End Try
            'nieuw id is maxId + 1
            Return iMaxId + 1
        Finally

        End Try
    End Function

    ''' <summary>
    ''' Updates name, year, production house, song count, genre and location of the row with
    ''' oAlbum's AlbumId; Foto is not in the SET list and keeps its stored value. An id that matches
    ''' no row changes nothing and raises no error. Declared without a return type, the function
    ''' returns Nothing as Object.
    ''' </summary>
    Public Shared Function WijzigAlbum(ByVal oAlbum As clsAlbum)
        Dim oConnection As OleDbConnection

        Try
            Dim sConnection As String = ConfigurationSettings.AppSettings("ConnectionString")
            'connectieobject aanmaken
            oConnection = New OleDbConnection(sConnection)
            'connectie openen
            oConnection.Open()

            'commandobject aanmaken
            Dim oCommand As OleDbCommand = oConnection.CreateCommand

            'command tekst zonder AlbumId want deze is unique id
            Dim sSQLUpdateAlbum As String = "UPDATE tblAlbum SET AlbumNaam=?, ProductieJaar=?, Productiehuis=?, AantalLiedjes=?, GenreID=?, LocatieID=? WHERE AlbumId=?"
            'parameters toevoegen
            Dim pAlbumNaam As New OleDbParameter("@AlbumNaam", oAlbum.AlbumNaam)
            Dim pProductieJaar As New OleDbParameter("@ProductieJaar", oAlbum.ProductieJaar)
            Dim pProductiehuis As New OleDbParameter("@Productiehuis", oAlbum.Productiehuis)
            Dim pAantalLiedjes As New OleDbParameter("@AantalLiedjes", oAlbum.AantalLiedjes)
            Dim pGenreId As New OleDbParameter("@GenreID", oAlbum.GenreId)
            Dim pLocatieId As New OleDbParameter("@LocatieID", oAlbum.LocatieId)
            Dim pAlbumId As New OleDbParameter("@AlbumId", oAlbum.AlbumId)

            'parameters en command samenvoegen
            oCommand.CommandText = sSQLUpdateAlbum
            ' Added in the order of the placeholders in the UPDATE text, with AlbumId last because
            ' its ? sits in the WHERE clause after the six SET values.
            oCommand.Parameters.Add(pAlbumNaam)
            oCommand.Parameters.Add(pProductieJaar)
            oCommand.Parameters.Add(pProductiehuis)
            oCommand.Parameters.Add(pAantalLiedjes)
            oCommand.Parameters.Add(pGenreId)
            oCommand.Parameters.Add(pLocatieId)
            oCommand.Parameters.Add(pAlbumId)
            'command uitvoeren
            oCommand.ExecuteNonQuery()
            'connectie sluiten
            oConnection.Close()
        Catch ex As Exception
            ' Shows a critical message box and then rethrows, so the error is both displayed and
            ' passed to the caller.
            MsgBox("fout bij wijzigen album", MsgBoxStyle.Critical, "fout")
            Throw
        Finally
            ' Runs on success too, after the explicit Close; closing an already closed
            ' OleDbConnection is allowed, so this does not fail. The Nothing check covers an
            ' exception raised before the connection object is created.
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Deletes the tblAlbum row with the given id; an id with no row deletes nothing and raises no
    ''' error. Rows in tblAlbum_Ontlener are not touched here; VerwijderOntleningenByAlbumID removes
    ''' those separately.
    ''' </summary>
    Public Shared Function VerwijderAlbum(ByVal sAlbumId As String)
        Dim oConnection As OleDbConnection
        Try
            'connectiestring ophalen (=aansluiting naar databank)
            Dim sConnection As String = ConfigurationSettings.AppSettings("ConnectionString")
            'connectieobject aanmaken
            oConnection = New OleDbConnection(sConnection)
            'connectie openen
            oConnection.Open()
            'commandobject aanmaken
            Dim oCommand As OleDbCommand = oConnection.CreateCommand
            Dim sSQLDeleteAlbum As String = "DELETE FROM tblAlbum WHERE AlbumId=?"
            Dim pAlbumId As New OleDbParameter("@AlbumId", sAlbumId)
            oCommand.CommandText = sSQLDeleteAlbum
            oCommand.Parameters.Add(pAlbumId)
            oCommand.ExecuteNonQuery()
            oConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            ' Same cleanup as in WijzigAlbum: the connection is closed and disposed whether the
            ' delete succeeds or fails.
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Removes every tblAlbum_Ontlener row whose AlbumID equals the given id, using the same open,
    ''' run and close pattern as VerwijderAlbum; zero matching rows is not an error.
    ''' </summary>
    Public Shared Function VerwijderOntleningenByAlbumID(ByVal sAlbumId As String)
        Dim oConnection As OleDbConnection
        Try
            'connectiestring ophalen (=aansluiting naar databank)
            Dim sConnection As String = ConfigurationSettings.AppSettings("ConnectionString")
            'connectieobject aanmaken
            oConnection = New OleDbConnection(sConnection)
            'connectie openen
            oConnection.Open()
            'commandobject aanmaken
            Dim oCommand As OleDbCommand = oConnection.CreateCommand
            ' Only the link rows are deleted; the album itself stays in tblAlbum until
            ' VerwijderAlbum is called for it.
            Dim sSQLDeleteOntleningen As String = "DELETE FROM tblAlbum_Ontlener WHERE AlbumID=?"
            Dim pAlbumId As New OleDbParameter("@AlbumID", sAlbumId)
            oCommand.CommandText = sSQLDeleteOntleningen
            oCommand.Parameters.Add(pAlbumId)
            oCommand.ExecuteNonQuery()
            oConnection.Close()
        Catch ex As Exception
            Throw
        Finally
            If Not oConnection Is Nothing Then
                oConnection.Close()
                oConnection.Dispose()
            End If
        End Try
    End Function

End Class
