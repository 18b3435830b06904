Imports System.IO
Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Imports Mediatheek.GUI
Imports Xunit

''' <summary>
''' Reports and statistics (J10, J11, J15, J24): the saved document, the sheet file and the
''' picture are read back.
''' </summary>
Public Class RapportTests
    Inherits Schermen

    ''' <summary>
    ''' Each test starts from a fresh database. Blue Lines is the only album lent, to Els Peeters.
    ''' Location 1 receives Parklife and Blue Lines and location 2 receives Mezzanine. Genre "2"
    ''' gets 2 songs and genre "5" gets 3 + 1 = 4. Every report and statistic asserted below rests
    ''' on exactly this data.
    ''' </summary>
    Public Sub New()
        TestDatabase.Nieuw()
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "1", "1", "1", "CD", "10"))
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "2", "1", "1", "DVD", "5"))
        clsGroepDA.VoegGroepToe(New clsGroep("0", "Blur", "4"))
        clsGroepDA.VoegGroepToe(New clsGroep("0", "Massive Attack", "3"))
        AlbumMetLiedjes("Parklife", "1994", "2", "1", "1", 2)
        AlbumMetLiedjes("Blue Lines", "1991", "5", "1", "2", 3)
        AlbumMetLiedjes("Mezzanine", "1998", "5", "2", "2", 1)
        clsOntlenerDA.VoegOntlener(New clsOntlener("0", "Els", "Peeters", "Veldstraat 12", "9000", "Gent", "5/3/1990", "091234567", "els@gent.be"))
        clsOntlenerDA.VoegOntlener(New clsOntlener("0", "Jan", "Janssens", "Markt 1", "8000", "Brugge", "1/1/1980", "050123456", "jan@brugge.be"))
        clsOntlenerDA.VoegOntlener(New clsOntlener("0", "An", "Maes", "Markt 2", "8000", "Brugge", "1/1/1985", "050123457", "an@brugge.be"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "1", #3/1/2026#, #3/15/2026#, "Ja"))
    End Sub

    ''' <summary>
    ''' Adds the album, then iLiedjes songs named after it ("Parklife 1", "Parklife 2"). Each song
    ''' is tied to the group and the album by a performance record. Those records read oLied.LiedID
    ''' and oAlbum.AlbumId after the inserts, so each insert must come before the record that uses
    ''' its id.
    ''' </summary>
    Private Shared Sub AlbumMetLiedjes(ByVal sNaam As String, ByVal sJaar As String, ByVal sGenre As String, ByVal sLocatie As String, ByVal sGroep As String, ByVal iLiedjes As Integer)
        Dim oAlbum As New clsAlbum("0", sNaam, sJaar, "Food", CStr(iLiedjes), sGenre, sLocatie, "")
        clsAlbumDA.VoegAlbumToe(oAlbum)
        For i As Integer = 1 To iLiedjes
            Dim oLied As New clsLied("0", sNaam & " " & i, "3:00")
            clsLiedDA.VoegLiedToe(oLied)
            clsUitvoeringDA.VoegUitvoeringToe(New clsUitvoering("0", sGroep, oLied.LiedID, sGenre, oAlbum.AlbumId))
        Next
    End Sub

    ''' <summary>
    ''' Report files land in the current directory. Tabs become " | " so the expected label/value
    ''' pairs can be written inline, while lines stay split on vbLf.
    ''' </summary>
    Private Shared Function Document(ByVal sNaam As String) As String
        Return File.ReadAllText(sNaam).Replace(vbTab, " | ")
    End Function

    <Fact>
    Public Sub AlbumRapport_EenOfAlle_MetLocatieEnOntleenhistoriek()
        ' Row 0 turns out to be Blue Lines, as the title asserts, so the list is not in insertion
        ' order.
        Dim oBeheer As Form = Tonen(New frmAlbumBeheer)
        KiesRij(oBeheer, "lvwAlbums", 0)
        Klik(oBeheer, "btnAlbumRapporteer")
        Dim oRapport As Form = Open(Of frmAlbumRapport)()
        Assert.Equal("Rapport voor Blue Lines - Massive Attack", oRapport.Text)

        Veld(Of CheckBox)(oRapport, "chbLocatie").Checked = True
        Veld(Of CheckBox)(oRapport, "chbOntleenHistoriek").Checked = True
        Klik(oRapport, "btnRapport")
        ' The file name joins the chosen options with album name and year (Blue Lines + 1991). The
        ' three trailing empty entries are the blank lines the report ends with.
        Assert.Equal(String.Join(vbLf, "Albumnaam | Blue Lines", "Groep | Massive Attack", "Genre | Blues", "Productiehuis | Food", "Productiejaar | 1991", _
            "Locatie | Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "", "Ontleenhistoriek van Blue Lines", "", "Ontlener: Els Peeters ID:1", _
            "Datum ontlening:1/03/2026", "Datum teruggave:15/03/2026", "", "", ""), Document("locatie_ontleenhistoriek_Blue Lines1991.doc"))

        ' Switching to all albums without the location writes a differently named file. Parklife,
        ' never lent, gets the "nog niet ontleend" line, and no block carries a location line.
        Veld(Of CheckBox)(oRapport, "chbLocatie").Checked = False
        Veld(Of CheckBox)(oRapport, "chbVoorAlleAlbums").Checked = True
        Klik(oRapport, "btnRapport")
        Dim sLijst As String = Document("ontleenhistoriek_albumlijst.doc")
        ' Parklife's block runs straight into Blue Lines', which fixes the order of the albums in
        ' the list.
        Assert.Contains(String.Join(vbLf, "Albumnaam | Parklife", "Groep | Blur", "Genre | Rock", "Productiehuis | Food", "Productiejaar | 1994", "", _
            "Ontleenhistoriek van Parklife", "", "Dit album is nog niet ontleend", "", "Albumnaam | Blue Lines"), sLijst)
        Assert.Contains(String.Join(vbLf, "Albumnaam | Mezzanine", "Groep | Massive Attack", "Genre | Blues"), sLijst)
        Assert.DoesNotContain("Locatie |", sLijst)
    End Sub

    <Fact>
    Public Sub LocatieRapport_EenOfAlle_MetOfZonderAlbums()
        Dim oBeheer As Form = Tonen(New frmLocatieBeheer)
        Klik(oBeheer, "btnRapport")
        Dim oRapport As Form = Open(Of frmLocatieRapport)()
        ' The report button stays disabled until a location is chosen from the combo.
        Assert.False(Veld(Of Button)(oRapport, "btnRapport").Enabled)
        ' The first location is already selected under "Kies een locatie.", so picking it raises
        ' nothing: another comes first.
        Kies(oRapport, "cboLocaties", "Rek: 2 Vak: 1 Schap: 1 Max: 5 DVDs")
        Kies(oRapport, "cboLocaties", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs")
        Veld(Of CheckBox)(oRapport, "chbAlbumsPerLocatie").Checked = True
        Klik(oRapport, "btnRapport")
        ' Location 1 holds 2 of its 10 places, Parklife and Blue Lines. Each album line shows
        ' group, name, production house and year, and the file name has no extension.
        Assert.Equal(String.Join(vbLf, "Locatierapport Mediatheek", "", "Locatie ID:1", "", "Rek:    1", "Vak:    1", "Schap:    1", "Soort:    CD", _
            "Aantal albums:    2 / 10", "", "Blur - Parklife ( Food 1994 )", "", "Massive Attack - Blue Lines ( Food 1991 )", "", "", "", ""), Document("Locatie_ID_1_albums"))

        ' Without albums per location, every location is listed with its counts only, so no album
        ' name appears. Location 2 shows Mezzanine as 1 of 5.
        Veld(Of CheckBox)(oRapport, "chbAlbumsPerLocatie").Checked = False
        Veld(Of CheckBox)(oRapport, "chbVoorAlleLocaties").Checked = True
        Klik(oRapport, "btnRapport")
        Dim sAlle As String = Document("alle_locaties")
        Assert.Contains(String.Join(vbLf, "Locatie ID:2", "", "Rek:    2", "Vak:    1", "Schap:    1", "Soort:    DVD", "Aantal albums:    1 / 5"), sAlle)
        Assert.Contains("Aantal albums:    2 / 10", sAlle)
        Assert.DoesNotContain("Parklife", sAlle)
    End Sub

    ''' <summary>
    ''' Sheets are read from the files folder beside the program. Tabs become "=" and line feeds
    ''' spaces, so a sheet with rows Rock 2 and Blues 4 reads "Rock=2 Blues=4".
    ''' </summary>
    Private Shared Function Blad(ByVal sNaam As String) As String
        Return File.ReadAllText(Application.StartupPath & "\files\" & sNaam).Replace(vbTab, "=").Replace(vbLf, " ").Trim()
    End Function

    ''' <summary>
    ''' Shows a statistics screen while the user has an Excel of his own open, which stays open.
    ''' </summary>
    Private Shared Function Statistiek(ByVal oForm As Form, ByVal sPrent As String) As Date
        ' The chart picture is looked up in the images folder beside the program.
        Dim sPad As String = Application.StartupPath & "\images\" & sPrent
        Dim oEigenExcel As New Microsoft.Office.Interop.Excel.Application
        ' Single throws unless exactly one Excel runs, so no other Excel may be open when a test
        ' starts.
        Dim oEigen As Process = Process.GetProcessesByName("EXCEL").Single()
        Tonen(oForm)
        ' Showing the screen must already have built a 480 by 320 chart.
        Assert.Equal(New Drawing.Size(480, 320), Veld(Of PictureBox)(oForm, "picGrafiek").Image.Size)
        Threading.Thread.Sleep(200)
        ' After a short wait the same single process is the only one left. The screen's own Excel
        ' work neither lingers as a second process nor closed the user's.
        Assert.Equal(oEigen.Id, Process.GetProcessesByName("EXCEL").Single().Id)
        ' Killing and awaiting it lets the next call again find exactly one process.
        oEigen.Kill()
        oEigen.WaitForExit()
        Return File.GetLastWriteTime(sPad)
    End Function

    <Fact>
    Public Sub LiedjesPerGenre_BladEnGrafiek_NieuwBijElkeOpening()
        ' Deleting the picture first keeps an old file from passing as new.
        File.Delete(Application.StartupPath & "\images\LiedjesPerGenre.gif")
        Dim oBeheer As Form = Tonen(New frmAlbumBeheer)
        Klik(oBeheer, "btnAlbumStatistiek")
        Dim dGemaakt As Date = Statistiek(Open(Of frmStatestiek2)(), "LiedjesPerGenre.gif")
        Assert.Equal("Rock=2 Blues=4", Blad("LiedjesPerGenre.xls"))
        ' Waiting over a second keeps the second write time distinct even at one-second file time
        ' resolution.
        Threading.Thread.Sleep(1100)
        ' One song in genre "1" makes Pop=1 appear first in the sheet.
        AlbumMetLiedjes("Modern Life Is Rubbish", "1993", "1", "1", "1", 1)
        ' A new screen instance must rebuild both sheet and chart from the changed data.
        Assert.NotEqual(dGemaakt, Statistiek(New frmStatestiek2, "LiedjesPerGenre.gif"))
        Assert.Equal("Pop=1 Rock=2 Blues=4", Blad("LiedjesPerGenre.xls"))
    End Sub

    <Fact>
    Public Sub OntlenersPerGemeente_BladEnGrafiek()
        File.Delete(Application.StartupPath & "\images\OntlenersPerGemeente.gif")
        Dim oBeheer As Form = Tonen(New frmOntlenerBeheer)
        Klik(oBeheer, "btnStatestiekTonen")
        Dim dGemaakt As Date = Statistiek(Open(Of frmStatestiek)(), "OntlenersPerGemeente.gif")
        ' Brugge has 2 borrowers and Gent 1. A new Gent borrower must then yield a newer picture.
        Assert.Equal("Brugge=2 Gent=1", Blad("OntlenersPerGemeents.xls"))
        Threading.Thread.Sleep(1100)
        clsOntlenerDA.VoegOntlener(New clsOntlener("0", "Lies", "Claes", "Kouter 7", "9000", "Gent", "2/2/1992", "091111111", "lies@gent.be"))
        Assert.NotEqual(dGemaakt, Statistiek(New frmStatestiek, "OntlenersPerGemeente.gif"))
    End Sub

End Class
