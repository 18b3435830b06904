Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Imports Xunit

''' <summary>
''' The data access classes against a fresh database, as the screens call them.
''' </summary>
Public Class DataAccesTests

    ''' <summary>
    ''' Each test gets a new database. Unlike the album tests, no locations are added here, so
    ''' location ids start at 1 in the location test.
    ''' </summary>
    Public Sub New()
        TestDatabase.Nieuw()
    End Sub

    ''' <summary>
    ''' The album gets year 1999, house Sony and two songs. VoegAlbumToe replaces the "0" id with
    ''' the new one in the passed object, as the AlbumId checks show.
    ''' </summary>
    Private Shared Function NieuwAlbum(ByVal sNaam As String, ByVal sGenre As String, ByVal sLocatie As String) As clsAlbum
        Dim oAlbum As New clsAlbum("0", sNaam, "1999", "Sony", "2", sGenre, sLocatie, "pad")
        clsAlbumDA.VoegAlbumToe(oAlbum)
        Return oAlbum
    End Function

    <Fact>
    Public Sub Albums_ToevoegenOpzoekenWijzigenVerwijderen()
        ' On an empty table the next album id is 1.
        Assert.Equal(1, clsAlbumDA.getVolgendAlbumId())
        Dim oEerste As clsAlbum = NieuwAlbum("Blue", "3", "1")
        Dim oTweede As clsAlbum = NieuwAlbum("Parklife", "2", "2")
        Assert.Equal("1", oEerste.AlbumId)
        Assert.Equal("2", oTweede.AlbumId)

        ' GetAlbumByID returns a list whose index 0 is the match. An unknown id such as "9" gives
        ' an empty list.
        Dim oGelezen As clsAlbum = clsAlbumDA.GetAlbumByID("2")(0)
        Assert.Equal("Parklife 1999 Sony 2 2 2", String.Join(" ", oGelezen.AlbumNaam, oGelezen.ProductieJaar, oGelezen.Productiehuis, oGelezen.AantalLiedjes, oGelezen.GenreId, oGelezen.LocatieId))
        Assert.Equal("1", CType(clsAlbumDA.GetAlbumByNaam("Blue")(0), clsAlbum).AlbumId)
        Assert.Equal("Blue", CType(clsAlbumDA.GetAlbumsByGenreID("3")(0), clsAlbum).AlbumNaam)
        Assert.Equal("Parklife", CType(clsAlbumDA.GetAlbumsByLocatieID("2")(0), clsAlbum).AlbumNaam)
        ' GetAlbumByAlbumId returns the album itself rather than a list.
        Assert.Equal("Blue", clsAlbumDA.GetAlbumByAlbumId("1").AlbumNaam)
        Assert.Empty(clsAlbumDA.GetAlbumByID("9"))

        oGelezen.AlbumNaam = "The Great Escape"
        oGelezen.LocatieId = "1"
        clsAlbumDA.WijzigAlbum(oGelezen)
        ' Moving album 2 to location 1 gives that location two albums.
        Assert.Equal(2, clsAlbumDA.GetAlbumsByLocatieID("1").Count)
        Assert.Equal("The Great Escape", CType(clsAlbumDA.GetAlbumByID("2")(0), clsAlbum).AlbumNaam)

        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        ' The album's loans are removed before the album itself.
        clsAlbumDA.VerwijderOntleningenByAlbumID("1")
        clsAlbumDA.VerwijderAlbum("1")
        Assert.Empty(clsOntleningDA.GetOntleningen())
        Assert.Equal(1, clsAlbumDA.GetAlbums().Count)
        ' Album 2 is the only one left, yet the next id is 3 rather than the count plus one (2).
        Assert.Equal(3, clsAlbumDA.getVolgendAlbumId())
    End Sub

    <Fact>
    Public Sub Genres_BeginrijenEnToevoegen()
        ' The new database starts with six genres, so the added one gets id 7, and id 3 is Jazz.
        Assert.Equal(6, clsGenreDA.GetGenres().Count)
        Dim oGenre As New clsGenre("0", "Reggae")
        clsGenreDA.VoegGenreToe(oGenre)
        Assert.Equal("7", oGenre.GenreID)
        Assert.Equal("Reggae", clsGenreDA.GetGenreByGenreID("7").GenreNaam)
        Assert.Equal("Jazz", CType(clsGenreDA.GetGenreByID("3")(0), clsGenre).GenreNaam)
        Assert.Empty(clsGenreDA.GetGenreByID("99"))
    End Sub

    <Fact>
    Public Sub LiedjesPerGenre_TeltDeUitvoeringenPerGenre()
        ' Three performances with genres 2, 5 and 2 give a count of 2 for genre 2 and 1 for genre
        ' 5, in that order.
        For Each sGenre As String In New String() {"2", "5", "2"}
            clsUitvoeringDA.VoegUitvoeringToe(New clsUitvoering("0", "1", "1", sGenre, "1"))
        Next
        Dim alTelling As ArrayList = clsAlbumDA.GetAlbumsPerGenre()
        ' The genre's id comes back as GenreNaam and the count as GenreID, as frmStatestiek2 reads them.
        Assert.Equal("2:2 5:1", String.Join(" ", alTelling.Cast(Of clsGenre).Select(Function(g) g.GenreNaam & ":" & g.GenreID)))
    End Sub

    <Fact>
    Public Sub GroepenEnLiedjes_ToevoegenWijzigenVerwijderen()
        ' The next group id on an empty table is 1, and VoegGroepToe writes the given id back into
        ' oGroep.
        Assert.Equal(1, clsGroepDA.getVolgendGroepId())
        Dim oGroep As New clsGroep("0", "Blur", "4")
        clsGroepDA.VoegGroepToe(oGroep)
        clsGroepDA.VoegGroepToe(New clsGroep("0", "Oasis", "5"))
        Assert.Equal("1", oGroep.GroepID)
        Dim oGelezen As clsGroep = clsGroepDA.GetGroepByID("2")(0)
        Assert.Equal("Oasis 5", oGelezen.GroepNaam & " " & oGelezen.AantalLeden)
        Assert.Equal(2, clsGroepDA.GetGroepen().Count)

        Dim oLied As New clsLied("0", "Song 2", "2:02")
        clsLiedDA.VoegLiedToe(oLied)
        clsLiedDA.VoegLiedToe(New clsLied("0", "Tender", "7:40"))
        Assert.Equal("1", oLied.LiedID)
        ' WijzigLied finds the song by the id in the passed object ("2") and replaces its name and
        ' duration.
        clsLiedDA.WijzigLied(New clsLied("2", "Beetlebum", "5:04"))
        Dim oLied2 As clsLied = clsLiedDA.GetLiedByID("2")
        Assert.Equal("Beetlebum 5:04", oLied2.LiedNaam & " " & oLied2.LiedDuur)
        clsLiedDA.VerwijderLied("1")
        Assert.Equal("2", CType(clsLiedDA.GetLiedjes()(0), clsLied).LiedID)
        ' After song 1 is deleted, only song 2 is left and the next id is still 3.
        Assert.Equal(3, clsLiedDA.getVolgendLiedId())
    End Sub

    <Fact>
    Public Sub Uitvoeringen_PerAlbumEnLied()
        Assert.Equal(1, clsUitvoeringDA.getVolgendUitvoeringId())
        ' The arguments run id, group, song, genre and album, as the field check on the third
        ' performance shows.
        clsUitvoeringDA.VoegUitvoeringToe(New clsUitvoering("0", "1", "10", "2", "1"))
        clsUitvoeringDA.VoegUitvoeringToe(New clsUitvoering("0", "1", "11", "2", "1"))
        clsUitvoeringDA.VoegUitvoeringToe(New clsUitvoering("0", "2", "10", "3", "2"))

        Assert.Equal(2, clsUitvoeringDA.GetUitvoeringenByAlbumID("1").Count)
        ' Index 1 is the second performance of song 10, which is the third one added, so results
        ' come in the order they were added.
        Dim oUitvoering As clsUitvoering = clsUitvoeringDA.GetUitvoeringenByLiedID("10")(1)
        Assert.Equal("3 2 10 3 2", String.Join(" ", oUitvoering.UitvoeringID, oUitvoering.GroepID, oUitvoering.LiedID, oUitvoering.GenreID, oUitvoering.AlbumID))

        ' Only album 1's performances change group, and album 2's performance keeps group 2.
        clsUitvoeringDA.WijzigUitvoeringenGroepByAlbum("1", "7")
        Assert.All(clsUitvoeringDA.GetUitvoeringenByAlbumID("1").Cast(Of clsUitvoering), Sub(u) Assert.Equal("7", u.GroepID))
        Assert.Equal("2", CType(clsUitvoeringDA.GetUitvoeringenByAlbumID("2")(0), clsUitvoering).GroepID)

        ' Deleting performance 1 leaves one for album 1. Deleting by song 10 then removes the
        ' third performance, album 2's only one.
        clsUitvoeringDA.VerwijderUitvoeringenByID("1")
        Assert.Equal(1, clsUitvoeringDA.GetUitvoeringenByAlbumID("1").Count)
        clsUitvoeringDA.VerwijderUitvoeringenByLiedID("10")
        Assert.Empty(clsUitvoeringDA.GetUitvoeringenByAlbumID("2"))
        clsUitvoeringDA.VerwijderUitvoeringenByAlbumID("1")
        Assert.Empty(clsUitvoeringDA.GetUitvoeringenByAlbumID("1"))
    End Sub

    <Fact>
    Public Sub Locaties_ToevoegenFilterenWijzigenVerwijderen()
        ' After the id, the arguments are Rek, Vak, Schap, kind and maximum, in ToString's order:
        ' ("0","1","2","4","DVD","5") gives "Rek: 1 Vak: 2 Schap: 4 Max: 5 DVDs", with an s added
        ' to the kind.
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "1", "2", "3", "CD", "10"))
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "1", "2", "4", "DVD", "5"))
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "1", "5", "1", "CD", "8"))
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "2", "1", "1", "CD", "8"))

        ' GetLocaties2 filters on Rek (3 of the 4 have Rek 1), GetLocaties3 on Rek and Vak (2
        ' match), and GetLocaties4 on all three, which leaves location 2.
        Assert.Equal(3, clsLocatieDA.GetLocaties2("1").Count)
        Assert.Equal(2, clsLocatieDA.GetLocaties3("1", "2").Count)
        Dim oLocatie As clsLocatie = clsLocatieDA.GetLocaties4("1", "2", "4")(0)
        Assert.Equal("2", oLocatie.Id)
        Assert.Equal("Rek: 1 Vak: 2 Schap: 4 Max: 5 DVDs", oLocatie.ToString)
        Assert.Equal("3", CType(clsLocatieDA.GetLocatieByID("3")(0), clsLocatie).Id)
        ' GetId also looks a location up by id: id 4 is the one in Rek 2.
        Assert.Equal("2", CType(clsLocatieDA.GetId("4")(0), clsLocatie).Rek)

        oLocatie.Soort = "CD"
        oLocatie.MaxAantal = "20"
        clsLocatieDA.WijzigLocatie(oLocatie)
        Assert.Equal("Rek: 1 Vak: 2 Schap: 4 Max: 20 CDs", CType(clsLocatieDA.GetLocatieByID("2")(0), clsLocatie).ToString)

        ' VerwijderLocatie takes an Integer id, unlike the String ids of the lookups.
        clsLocatieDA.VerwijderLocatie(4)
        Assert.Equal(3, clsLocatieDA.GetLocaties().Count)
        Assert.Empty(clsLocatieDA.GetId("4"))
    End Sub

    Private Shared Function NieuweOntlener(ByVal sVoornaam As String, ByVal sAchternaam As String, ByVal sGemeente As String) As clsOntlener
        ' All borrowers share the address, postcode, birth date, phone and e-mail, so only the
        ' names and municipality tell them apart.
        Dim oOntlener As New clsOntlener("0", sVoornaam, sAchternaam, "Kerkstraat 5", "9000", sGemeente, "5/3/1990", "091234567", "x@y.be")
        clsOntlenerDA.VoegOntlener(oOntlener)
        Return oOntlener
    End Function

    <Fact>
    Public Sub Ontleners_ToevoegenOpzoekenWijzigenVerwijderen()
        NieuweOntlener("Els", "Peeters", "Gent")
        NieuweOntlener("Jan", "Janssens", "Gent")
        Dim oDerde As clsOntlener = NieuweOntlener("An", "Janssens", "Brugge")
        Assert.Equal("3", oDerde.Id)

        ' Borrowers come back as "last, first" strings ordered on last name alone: An Janssens,
        ' added after Jan, still follows him.
        Assert.Equal("Janssens, Jan|Janssens, An|Peeters, Els", String.Join("|", clsOntlenerDA.GetOntleners().ToArray()))
        Assert.Equal(2, clsOntlenerDA.GetOntleners2("Janssens").Count)
        Dim oGelezen As clsOntlener = clsOntlenerDA.GetOntleners3("Janssens", "An")(0)
        Assert.Equal("3 Kerkstraat 5 9000 Brugge 5/3/1990 091234567 x@y.be", String.Join(" ", oGelezen.Id, oGelezen.Adres, oGelezen.PostCode, oGelezen.Gemeente, oGelezen.GeboorteDatum, oGelezen.Telefoon, oGelezen.Email))
        Assert.Equal("Peeters", CType(clsOntlenerDA.GetOntlenersById("1")(0), clsOntlener).AchterNaam)
        Assert.Equal("Els", clsOntlenerDA.GetOntlenersById2("1").VoorNaam)
        Assert.Null(clsOntlenerDA.GetOntlenersById2("9"))

        ' As with genres, the count per municipality comes back in the Id field. Brugge has one
        ' borrower and Gent two, listed in name order.
        Dim alPerGemeente As ArrayList = clsOntlenerDA.GetOntlenersPerGemeente()
        Assert.Equal("Brugge:1 Gent:2", String.Join(" ", alPerGemeente.Cast(Of clsOntlener).Select(Function(o) o.Gemeente & ":" & o.Id)))

        oGelezen.Adres = "Markt 1"
        oGelezen.Email = "an@janssens.be"
        clsOntlenerDA.WijzigOntlener(oGelezen)
        Dim oGewijzigd As clsOntlener = clsOntlenerDA.GetOntlenersById("3")(0)
        Assert.Equal("Markt 1 an@janssens.be", oGewijzigd.Adres & " " & oGewijzigd.Email)

        ' Borrowers 3 and 1 each get a loan, so the check shows that only borrower 3's loan is
        ' removed.
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "3", #3/1/2026#, #3/15/2026#, "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        Using New Dialogen()
            clsOntlenerDA.VerwijderOntleningenByOntlenerID("3")
        End Using
        ' VerwijderOntlener takes an Integer id.
        clsOntlenerDA.VerwijderOntlener(3)
        Assert.Equal("1", CType(clsOntleningDA.GetOntleningen()(0), clsOntlening).OntlenerId)
        Assert.Equal(2, clsOntlenerDA.GetOntleners().Count)
    End Sub

    <Fact>
    Public Sub Ontleningen_ToevoegenOpzoekenWijzigenVerwijderen()
        ' The arguments run id, album, borrower, date out, date in and the "Ja"/"Neen"
        ' in-possession flag.
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "4", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "5", "2", #3/2/2026#, #3/16/2026#, "Ja"))
        Dim oDerde As New clsOntlening("0", "4", "2", #4/1/2026#, #4/15/2026#, "Neen")
        clsOntleningDA.VoegOntleningToe(oDerde)
        Assert.Equal("3", oDerde.OntleningId)

        Dim oGelezen As clsOntlening = clsOntleningDA.GetOntleningById("1")(0)
        Assert.Equal(#3/1/2026#, oGelezen.DatumUit)
        Assert.Equal(#3/15/2026#, oGelezen.DatumIn)
        ' GetOntleningByBeschikbaar returns the loans marked "Ja": only loan 2 at first, and two
        ' once loan 1 is changed below.
        Assert.Equal("2", CType(clsOntleningDA.GetOntleningByBeschikbaar()(0), clsOntlening).OntleningId)
        Assert.Equal(2, clsOntleningDA.GetOntleningByAlbumId("4").Count)
        ' GetOntleningByAlbumId2 returns one loan, not a list. For album 4's two loans that is
        ' loan 1, and an album with no loans gives Nothing.
        Assert.Equal("1", clsOntleningDA.GetOntleningByAlbumId2("4").OntleningId)
        Assert.Null(clsOntleningDA.GetOntleningByAlbumId2("8"))
        ' Borrower 2 holds loans 2 and 3.
        Assert.Equal(2, clsOntleningDA.GetOntleningByOntlenerId("2").Count)

        oGelezen.DatumIn = #3/20/2026#
        oGelezen.InBezit = "Ja"
        clsOntleningDA.WijzigOntlening(oGelezen)
        Dim oGewijzigd As clsOntlening = clsOntleningDA.GetOntleningById("1")(0)
        Assert.Equal(#3/20/2026#, oGewijzigd.DatumIn)
        Assert.Equal(2, clsOntleningDA.GetOntleningByBeschikbaar().Count)

        ' VerwijderOntlening takes an Integer id, and the lookups afterwards no longer find loan
        ' 2.
        clsOntleningDA.VerwijderOntlening(2)
        Assert.Equal(2, clsOntleningDA.GetOntleningen().Count)
        Assert.Empty(clsOntleningDA.GetOntleningById("2"))
    End Sub

    <Fact>
    Public Sub Users_ToevoegenWijzigenVerwijderen()
        ' The new database already holds one user, so the added one gets id 2, the list counts 2,
        ' and the id is written back into oUser.
        Dim oUser As New clsUser(0)
        oUser.UserName = "kassa"
        oUser.UserPassword = "geheim"
        clsLoginDA.VoegUserToe(oUser)
        Assert.Equal(2, oUser.UserID)
        Assert.Equal(2, clsLoginDA.GetUsers().Count)

        oUser.UserPassword = "anders"
        clsLoginDA.WijzigUser(oUser)
        Assert.Equal("anders", CType(clsLoginDA.GetUserById(2), clsUser).UserPassword)
        clsLoginDA.VerwijderUser(2)
        ' GetUserById gives Nothing once the user is deleted.
        Assert.Null(clsLoginDA.GetUserById(2))
    End Sub

    <Fact>
    Public Sub Gemeentes_OpNaamMetPostcode()
        ' ToString gives the name, two spaces and the postcode, and the first municipality is
        ' Antwerpen.
        Assert.Equal("Antwerpen  2000", clsGemeenteDA.GetGemeentes()(0).ToString)
        Assert.Equal("9000", CType(clsGemeenteDA.GetPostcode2("Gent")(0), clsGemeente).PostCode)
        ' GetPostcode2 needs the whole name, so "Gen" finds nothing.
        Assert.Empty(clsGemeenteDA.GetPostcode2("Gen"))
    End Sub

    <Fact>
    Public Sub Database_RechtstreekseOproepen()
        clsDatabase.ExecuteSQL("INSERT INTO tblGroep(GroepID, GroepNaam, AantalLeden) VALUES (1, 'Blur', 4)")
        ' COUNT(*) comes back as a Long. The OleDb command hands the query to SQLite through
        ' Mono.Data.Sqlite and returns its scalar unchanged, and SQLite integers arrive as Int64.
        Assert.Equal(1L, clsDatabase.ExecuteScalar("SELECT COUNT(*) FROM tblGroep"))
        Assert.Equal("Blur", clsDatabase.GetDT("SELECT * FROM tblGroep").Rows(0)("GroepNaam"))

        ' The table holds a single row, so the reader's second Read returns False.
        Dim oDR = clsDatabase.GetDR("SELECT GroepNaam FROM tblGroep")
        Assert.True(oDR.Read())
        Assert.Equal("Blur", oDR("GroepNaam"))
        Assert.False(oDR.Read())
        oDR.Close()
    End Sub

    <Fact>
    Public Sub Database_DieNietOpengaat_GeeftZijnEigenFout()
        ' Replacing the database file with a directory of the same name means no connection to it
        ' can be opened.
        IO.File.Delete("mediatheek-test.db")
        IO.Directory.CreateDirectory("mediatheek-test.db")
        Try
            ' Each of the three entry points must throw when the connection cannot open, and a
            ' NullReferenceException is not accepted as that failure.
            For Each oOproep As Action In New Action() {Sub() clsDatabase.GetDT("SELECT 1"), Sub() clsDatabase.ExecuteScalar("SELECT 1"), Sub() clsDatabase.ExecuteSQL("SELECT 1")}
                Dim oFout As Exception = Record.Exception(oOproep)
                Assert.NotNull(oFout)
                Assert.IsNotType(Of NullReferenceException)(oFout)
            Next
        Finally
            ' The directory is removed in Finally so the path is free again after the test, even
            ' when an assertion fails.
            IO.Directory.Delete("mediatheek-test.db")
        End Try
    End Sub

End Class
