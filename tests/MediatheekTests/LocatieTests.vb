Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Imports Mediatheek.GUI
Imports Xunit

''' <summary>
''' Locations: list, add, edit, albums on a location, delete (J20 to J23).
''' </summary>
Public Class LocatieTests
    Inherits Schermen

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this runs before every test; the proposed ids
    ''' ("1", then "3") and lookups such as GetLocatieByID("3") expect a fresh database.
    ''' </summary>
    Public Sub New()
        TestDatabase.Nieuw()
    End Sub

    ''' <summary>
    ''' Fills the add form, then clicks add while a Dialogen answers each message box with OK.
    ''' Returns the box texts joined by line feeds, so an empty string means no box appeared. The
    ''' Return sits inside Using, so the texts are read before Dispose stops the timer.
    ''' </summary>
    Private Shared Function LocatieInvoeren(ByVal oForm As Form, ByVal sRek As String, ByVal sVak As String, ByVal sSchap As String, ByVal sMax As String, Optional ByVal sSoort As String = "CD") As String
        Typ(oForm, "txtNieuweLocatieRek", sRek)
        Typ(oForm, "txtNieuweLocatieVak", sVak)
        Typ(oForm, "txtNieuweLocatieSchap", sSchap)
        Typ(oForm, "txtNieuweLocatieMaxAantal", sMax)
        Kies(oForm, "cboNieuweLocatieSoort", sSoort)
        Using oDialogen As New Dialogen
            Klik(oForm, "btnLocatieToevoegenToevoegen")
            Return oDialogen.ToString
        End Using
    End Function

    ''' <summary>
    ''' Each string holds rek, vak, schap, soort and max, separated by single spaces, and is passed
    ''' after an id of "0". Fewer than five parts makes the indexing throw. The tests expect ids 1,
    ''' 2, 3 in the order the strings are listed.
    ''' </summary>
    Private Shared Sub Locaties(ByVal ParamArray aLocaties() As String)
        For Each sLocatie As String In aLocaties
            Dim aDelen() As String = sLocatie.Split(" "c)
            clsLocatieDA.VoegLocatieToe(New clsLocatie("0", aDelen(0), aDelen(1), aDelen(2), aDelen(3), aDelen(4)))
        Next
    End Sub

    <Fact>
    Public Sub Toevoegen_VoorgesteldId_CdOfDvd_LijstVernieuwt()
        Dim oBeheer As Form = Tonen(New frmLocatieBeheer)
        Klik(oBeheer, "btnLocatieToevoegen")
        Dim oToevoegen As Form = Open(Of frmLocatieToevoegen)()
        Assert.Equal("1", Veld(Of TextBox)(oToevoegen, "txtToevoegId").Text)
        Assert.Equal("", LocatieInvoeren(oToevoegen, "2", "1", "3", "25", "DVD"))
        Assert.Equal("", LocatieInvoeren(oToevoegen, "1", "4", "1", "40"))
        ' Two successful adds move the proposed id from 1 to 3.
        Assert.Equal("3", Veld(Of TextBox)(oToevoegen, "txtToevoegId").Text)
        Assert.Equal("Rek: 2 Vak: 1 Schap: 3 Max: 25 DVDs", CType(clsLocatieDA.GetLocatieByID("1")(0), clsLocatie).ToString)
        ' Rows show rek, vak, schap, soort, max and id, joined by "|". 1 4 1 (id 2) comes before 2
        ' 1 3 (id 1), so rows are ordered by position, not by id.
        Assert.Equal("1 4 1 CD 40 2|2 1 3 DVD 25 1", Rijen(oBeheer, "lvwLocaties"))
    End Sub

    <Fact>
    Public Sub Toevoegen_Regels_LengteGetalBestaand()
        Dim oToevoegen As Form = Tonen(New frmLocatieToevoegen)
        ' Each input is refused before anything is stored: 1000 is outside 1 to 999, "A" is not a
        ' number and the schap is empty.
        Assert.Contains("range van 1 tot 999", LocatieInvoeren(oToevoegen, "1000", "1", "1", "10"))
        Assert.Contains("Gelieve geldige waarden in te geven", LocatieInvoeren(oToevoegen, "A", "1", "1", "10"))
        Assert.Contains("Gelieve geldige waarden in te geven", LocatieInvoeren(oToevoegen, "1", "1", "", "10"))
        Assert.Empty(clsLocatieDA.GetLocaties())
        LocatieInvoeren(oToevoegen, "1", "1", "1", "10")
        ' Only rek, vak and schap decide a duplicate, so 1 1 1 is refused even with another max
        ' and soort.
        Assert.Contains("De locatie die u wilt toevoegen bestaat al", LocatieInvoeren(oToevoegen, "1", "1", "1", "20", "DVD"))
        Assert.Single(clsLocatieDA.GetLocaties())
    End Sub

    <Fact>
    Public Sub Wijzigen_RekVakSchap_SoortEnMaxBewaard()
        ' Rek 1 has vak 1 and vak 2, so the vak list holds two entries. Vak 2 offers schap 1 and
        ' 2. 1 2 2 was inserted third, hence id 3.
        Locaties("1 1 1 CD 10", "1 2 1 CD 10", "1 2 2 CD 15", "2 1 1 CD 10")
        Dim oBeheer As Form = Tonen(New frmLocatieBeheer)
        Klik(oBeheer, "btnLocatieWijzigen")
        Dim oWijzigen As Form = Open(Of frmLocatieWijzigen)()
        Kies(oWijzigen, "cboWijzigRek", "1")
        Assert.Equal(2, Veld(Of ComboBox)(oWijzigen, "cboWijzigVak").Items.Count)
        Kies(oWijzigen, "cboWijzigVak", "2")
        Assert.Equal("1 2", String.Join(" ", Veld(Of ComboBox)(oWijzigen, "cboWijzigSchap").Items.Cast(Of String)()))
        Kies(oWijzigen, "cboWijzigSchap", "2")
        Assert.Equal("CD 15 3", String.Join(" ", Veld(Of ComboBox)(oWijzigen, "cboWijzigLocatieSoort").Text, _
            Veld(Of TextBox)(oWijzigen, "txtWijzigLocatieMaxAantal").Text, Veld(Of TextBox)(oWijzigen, "txtWijzigId").Text))

        Kies(oWijzigen, "cboWijzigLocatieSoort", "DVD")
        Typ(oWijzigen, "txtWijzigLocatieMaxAantal", "30")
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnLocatieWijzigenWijzigen")
            Assert.Empty(oDialogen.Teksten)
        End Using
        Assert.Equal("Rek: 1 Vak: 2 Schap: 2 Max: 30 DVDs", CType(clsLocatieDA.GetLocatieByID("3")(0), clsLocatie).ToString)
        Assert.Contains("1 2 2 DVD 30 3", Rijen(oBeheer, "lvwLocaties"))
        Typ(oWijzigen, "txtWijzigLocatieMaxAantal", "1000")
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnLocatieWijzigenWijzigen")
            Assert.Contains("Gelieve een getal tussen 1 en 999", oDialogen.ToString)
        End Using
    End Sub

    <Fact>
    Public Sub AlbumsOpLocatie_KiesEenLocatie()
        ' After id 1 is deleted, id 2 is 3 1 1 and id 3 is 2 1 1. The seventh album argument
        ' matches these ids: Parklife is on 3 and Blue Lines on 2.
        Locaties("1 1 1 CD 10", "3 1 1 CD 10", "2 1 1 CD 10")
        clsLocatieDA.VerwijderLocatie(1)
        clsAlbumDA.VoegAlbumToe(New clsAlbum("0", "Parklife", "1994", "Food", "1", "1", "3", ""))
        clsAlbumDA.VoegAlbumToe(New clsAlbum("0", "Blue Lines", "1991", "Wild Bunch", "1", "1", "2", ""))
        Dim oBeheer As Form = Tonen(New frmLocatieBeheer)
        Klik(oBeheer, "btnZoekenOpLocatie")
        Dim oZoeken As Form = Open(Of frmLocatieZoeken)()
        ' Rows are ordered by rek, so row 0 is id 3 and row 1 is id 2. The albums must follow the
        ' chosen row's location, not its index.
        Assert.Equal("2 1 1 CD 10|3 1 1 CD 10", Rijen(oZoeken, "lvwLocatiesZoeken"))
        KiesRij(oZoeken, "lvwLocatiesZoeken", 0)
        Assert.Equal("Parklife 1994", Rijen(oZoeken, "lvwGevondenAlbums"))
        KiesRij(oZoeken, "lvwLocatiesZoeken", 1)
        Assert.Equal("Blue Lines 1991", Rijen(oZoeken, "lvwGevondenAlbums"))
    End Sub

    <Fact>
    Public Sub Verwijderen_LegeLocatieNaBevestiging_MetAlbumsNaarZoeken()
        Locaties("1 1 1 CD 10", "2 1 1 CD 10")
        clsAlbumDA.VoegAlbumToe(New clsAlbum("0", "Parklife", "1994", "Food", "1", "1", "2", ""))
        Dim oBeheer As Form = Tonen(New frmLocatieBeheer)
        ' Row 1 is 2 1 1 (id 2), which still holds Parklife, so deletion is refused and the album
        ' search form opens instead.
        KiesRij(oBeheer, "lvwLocaties", 1)
        Using oDialogen As New Dialogen
            Klik(oBeheer, "btnLocatieVerwijderen")
            Assert.Contains("Gelieve eerst alle albums van locatie te verwisselen", oDialogen.ToString)
        End Using
        Assert.NotNull(Open(Of frmAlbumOpzoeken)())
        Assert.Equal(2, clsLocatieDA.GetLocaties().Count)

        KiesRij(oBeheer, "lvwLocaties", 0)
        Using New Dialogen(DialogResult.No)
            Klik(oBeheer, "btnLocatieVerwijderen")
        End Using
        Assert.Equal(2, clsLocatieDA.GetLocaties().Count)
        ' The first box gets Yes and any later box gets OK. Location 1 holds no albums, so it is
        ' deleted.
        Using oDialogen As New Dialogen(DialogResult.Yes)
            Klik(oBeheer, "btnLocatieVerwijderen")
            Assert.Contains("Deze locatie bevat geen albums", oDialogen.ToString)
        End Using
        Assert.Empty(clsLocatieDA.GetLocatieByID("1"))
        Assert.Equal("2 1 1 CD 10 2", Rijen(oBeheer, "lvwLocaties"))
    End Sub

End Class
