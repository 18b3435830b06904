Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Imports Mediatheek.GUI
Imports Xunit

''' <summary>
''' Albums: list, add, edit, search, delete (J5 to J9).
''' </summary>
Public Class AlbumTests
    Inherits Schermen

    ''' <summary>
    ''' Each test starts from a new database with two CD locations in Rek 1, Vak 1. Schap 1 takes up
    ''' to 10 albums and Schap 2 only one, which lets the rule test fill it with a single album.
    ''' They get ids 1 and 2, the location numbers seen in the album rows, and their list texts are
    ''' "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs" and "Rek: 1 Vak: 1 Schap: 2 Max: 1 CDs".
    ''' </summary>
    Public Sub New()
        TestDatabase.Nieuw()
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "1", "1", "1", "CD", "10"))
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "1", "1", "2", "CD", "1"))
    End Sub

    Private Shared Function Beheer() As Form
        Return Tonen(New frmAlbumBeheer)
    End Function

    ''' <summary>
    ''' The add screen takes the song title in txtTitelLied. The change screen passes cboLiedNaam
    ''' instead, and both screens share the duration field and the button.
    ''' </summary>
    Private Shared Sub LiedToevoegen(ByVal oForm As Form, ByVal sTitel As String, ByVal sDuur As String, Optional ByVal sTitelVeld As String = "txtTitelLied")
        Typ(oForm, sTitelVeld, sTitel)
        Typ(oForm, "txtDuurLied", sDuur)
        Klik(oForm, "btnVoegLiedToe")
    End Sub

    ''' <summary>
    ''' Adds an album through the add screen as a user does, with a new group or an existing one.
    ''' </summary>
    Private Shared Sub AlbumInvoeren(ByVal oForm As Form, ByVal sNaam As String, ByVal sGenre As String, ByVal sLocatie As String, ByVal sGroep As String, ByVal sLeden As String, ByVal ParamArray aLiedjes() As String)
        Typ(oForm, "txtNieuwAlbumNaam", sNaam)
        Typ(oForm, "txtNieuwAlbumProductieJaar", "1995")
        Typ(oForm, "txtNieuwAlbumProductieHuis", "Food")
        Kies(oForm, "cboNieuwAlbumGenre", sGenre)
        Kies(oForm, "cboNieuwAlbumLocatie", sLocatie)
        ' With sLeden Nothing, an existing group is picked from cboGroepNaam. Otherwise the
        ' new-group box is ticked, the new name is typed into that same combo, and the member
        ' count goes beside it.
        If sLeden Is Nothing Then
            Veld(Of CheckBox)(oForm, "chbNieuweGroep").Checked = False
            Kies(oForm, "cboGroepNaam", sGroep)
        Else
            Veld(Of CheckBox)(oForm, "chbNieuweGroep").Checked = True
            Typ(oForm, "cboGroepNaam", sGroep)
            Typ(oForm, "txtAantalLeden", sLeden)
        End If
        ' Each song comes as "title=duration" and only the first two pieces of the split are used.
        ' For example, "Girls and Boys=4:50" gives title "Girls and Boys" and duration "4:50".
        For Each sLied As String In aLiedjes
            LiedToevoegen(oForm, sLied.Split("="c)(0), sLied.Split("="c)(1))
        Next
    End Sub

    ''' <summary>
    ''' Two albums with their songs, stored through the add screen.
    ''' </summary>
    Private Shared Sub TweeAlbums()
        ' One add screen stores both albums one after the other. Parklife becomes album 1 and
        ' Definitely Maybe album 2, both on location 1, and each gets a new group.
        Dim oToevoegen As Form = Tonen(New frmAlbumToevoegen)
        AlbumInvoeren(oToevoegen, "Parklife", "Rock", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "Blur", "4", "Girls and Boys=4:50", "Tracy Jacks=4:20")
        Klik(oToevoegen, "btnNieuwAlbum")
        AlbumInvoeren(oToevoegen, "Definitely Maybe", "Pop", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "Oasis", "5", "Supersonic=4:44")
        Klik(oToevoegen, "btnNieuwAlbum")
        oToevoegen.Close()
    End Sub

    ''' <summary>
    ''' Gives an album's performances as "song/group" pairs joined by commas, in the order
    ''' GetUitvoeringenByAlbumID returns them. Each performance's song and group are looked up by
    ''' their ids, and an album with no performances gives an empty string.
    ''' </summary>
    Private Shared Function Liedjes(ByVal sAlbumId As String) As String
        Return String.Join(",", clsUitvoeringDA.GetUitvoeringenByAlbumID(sAlbumId).Cast(Of clsUitvoering)() _
            .Select(Function(u) clsLiedDA.GetLiedByID(u.LiedID).LiedNaam & "/" & CType(clsGroepDA.GetGroepByID(u.GroepID)(0), clsGroep).GroepNaam))
    End Function

    <Fact>
    Public Sub Toevoegen_AlbumsNaElkaar_MetNieuweEnBestaandeGroep()
        ' The management screen stays open through the whole test, so the final row check shows
        ' that its list takes in albums stored from the add screen.
        Dim oBeheer As Form = Beheer()
        Klik(oBeheer, "btnAlbumToevoegen")
        Dim oToevoegen As Form = Open(Of frmAlbumToevoegen)()
        ' The id field shows the next album id: 1 on an empty database, and 2 once Parklife is
        ' saved.
        Assert.Equal("1", Veld(Of TextBox)(oToevoegen, "txtToevoegId").Text)

        Using oDialogen As New Dialogen
            ' Three songs are entered. Row 1 (zero-based, "Tracy Jack") is then renamed and row 2
            ' ("Weg") removed before saving, so exactly two songs must reach the database and
            ' AantalLiedjes must be 2.
            AlbumInvoeren(oToevoegen, "Parklife", "Rock", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "Blur", "4", "Girls and Boys=4:50", "Tracy Jack=4:20", "Weg=1:00")
            KiesRij(oToevoegen, "lvwLiedjes", 1)
            Typ(oToevoegen, "txtTitelLied", "Tracy Jacks")
            Klik(oToevoegen, "btnWijzigLied")
            KiesRij(oToevoegen, "lvwLiedjes", 2)
            Klik(oToevoegen, "btnVerwijderLied")
            Klik(oToevoegen, "btnNieuwAlbum")
            Assert.Empty(oDialogen.Teksten)
        End Using
        Assert.Equal("2", Veld(Of TextBox)(oToevoegen, "txtToevoegId").Text)
        Using oDialogen As New Dialogen
            ' Blur is now chosen from the existing groups, so no second group row may be created
            ' and Blur's member count stays 4.
            AlbumInvoeren(oToevoegen, "The Great Escape", "Pop", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "Blur", Nothing, "Stereotypes=3:10")
            Klik(oToevoegen, "btnNieuwAlbum")
            Assert.Empty(oDialogen.Teksten)
        End Using

        Assert.Equal("Girls and Boys/Blur,Tracy Jacks/Blur", Liedjes("1"))
        Assert.Equal("Stereotypes/Blur", Liedjes("2"))
        Assert.Single(clsGroepDA.GetGroepen())
        Assert.Equal("4", CType(clsGroepDA.GetGroepen()(0), clsGroep).AantalLeden)
        Dim oAlbum As clsAlbum = clsAlbumDA.GetAlbumByID("1")(0)
        ' The values run name, year, house, song count, genre id (Rock is 2) and location id.
        Assert.Equal("Parklife 1995 Food 2 2 1", String.Join(" ", oAlbum.AlbumNaam, oAlbum.ProductieJaar, oAlbum.Productiehuis, oAlbum.AantalLiedjes, oAlbum.GenreId, oAlbum.LocatieId))
        ' Each list row reads name, year, house, song count, genre name, location id and album id.
        Assert.Equal("Parklife 1995 Food 2 Rock 1 1|The Great Escape 1995 Food 1 Pop 1 2", Rijen(oBeheer, "lvwAlbums"))
        ' After a save the screen's fields are empty again, and it closes so.
        oToevoegen.Close()
        Assert.True(oToevoegen.IsDisposed)
    End Sub

    <Fact>
    Public Sub Wijzigen_VanuitLijst_LiedjesMeteen_AlbumBijOpslaan()
        TweeAlbums()
        Dim oBeheer As Form = Beheer()
        ' Row 1 is Parklife because Definitely Maybe comes before it in this list, as in the
        ' delete test, where row 1 also removes album 1.
        KiesRij(oBeheer, "lvwAlbums", 1)
        Klik(oBeheer, "btnAlbumWijzigen")
        Dim oWijzigen As Form = Open(Of frmAlbumWijzigen)()
        ' The change screen loads the album's own fields, the group of its performances and that
        ' group's member count.
        Assert.Equal("Parklife 1995 Food Rock Blur 4", String.Join(" ", Veld(Of TextBox)(oWijzigen, "txtWijzigAlbumNaam").Text, _
            Veld(Of TextBox)(oWijzigen, "txtWijzigAlbumProductieJaar").Text, Veld(Of TextBox)(oWijzigen, "txtWijzigAlbumProductieHuis").Text, _
            Veld(Of ComboBox)(oWijzigen, "cboWijzigAlbumGenre").Text, Veld(Of ComboBox)(oWijzigen, "cboGroepNaam").Text, Veld(Of TextBox)(oWijzigen, "txtAantalLeden").Text))
        Assert.Equal("Girls and Boys 4:50 1 1|Tracy Jacks 4:20 2 2", Rijen(oWijzigen, "lvwLiedjes"))

        ' Songs added, renamed or removed here reach the database at once, before btnWijzigAlbum
        ' is clicked, as the Liedjes check after each step shows.
        LiedToevoegen(oWijzigen, "Bank Holiday", "1:42", "cboLiedNaam")
        Assert.Equal("Girls and Boys/Blur,Tracy Jacks/Blur,Bank Holiday/Blur", Liedjes("1"))
        KiesRij(oWijzigen, "lvwLiedjes", 0)
        Typ(oWijzigen, "cboLiedNaam", "Girls & Boys")
        Klik(oWijzigen, "btnWijzigLied")
        ' The rename changes song record 1 itself, not only its row in the list.
        Assert.Equal("Girls & Boys", clsLiedDA.GetLiedByID("1").LiedNaam)
        KiesRij(oWijzigen, "lvwLiedjes", 1)
        Klik(oWijzigen, "btnVerwijderLied")
        Assert.Equal("Girls & Boys/Blur,Bank Holiday/Blur", Liedjes("1"))

        Typ(oWijzigen, "txtWijzigAlbumNaam", "Parklife (heruitgave)")
        Typ(oWijzigen, "txtWijzigAlbumProductieJaar", "2012")
        Typ(oWijzigen, "txtWijzigAlbumProductieHuis", "Parlophone")
        Kies(oWijzigen, "cboWijzigAlbumGenre", "Jazz")
        Kies(oWijzigen, "cboWijzigAlbumLocatie", "Rek: 1 Vak: 1 Schap: 2 Max: 1 CDs")
        ' Picking another existing group moves every performance of the album to it, as the check
        ' after saving shows.
        Kies(oWijzigen, "cboGroepNaam", "Oasis")
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnWijzigAlbum")
            Assert.Empty(oDialogen.Teksten)
        End Using
        Dim oAlbum As clsAlbum = clsAlbumDA.GetAlbumByID("1")(0)
        ' After saving, the album has two songs (one added, one removed), genre 3 (Jazz) and
        ' location 2.
        Assert.Equal("Parklife (heruitgave) 2012 Parlophone 2 3 2", String.Join(" ", oAlbum.AlbumNaam, oAlbum.ProductieJaar, oAlbum.Productiehuis, oAlbum.AantalLiedjes, oAlbum.GenreId, oAlbum.LocatieId))
        Assert.Equal("Girls & Boys/Oasis,Bank Holiday/Oasis", Liedjes("1"))
        ' Only the changed album's row is checked. It now shows Jazz and location 2.
        Assert.Contains("Parklife (heruitgave) 2012 Parlophone 2 Jazz 2 1", Rijen(oBeheer, "lvwAlbums"))

        ' Saving with a newly typed group again re-links every performance of the album, this time
        ' to Elastica.
        Veld(Of CheckBox)(oWijzigen, "chbNieuweGroep").Checked = True
        Typ(oWijzigen, "cboGroepNaam", "Elastica")
        Typ(oWijzigen, "txtAantalLeden", "4")
        Klik(oWijzigen, "btnWijzigAlbum")
        Assert.Equal("Girls & Boys/Elastica,Bank Holiday/Elastica", Liedjes("1"))
        oWijzigen.Close()
        Assert.True(oWijzigen.IsDisposed)
    End Sub

    <Fact>
    Public Sub Wijzigen_SluitenMetOnopgeslagenWijzigingen_VraagtEerst()
        TweeAlbums()
        ' The change screen is opened straight from album id "2", and closing it with no edits
        ' still asks about unsaved changes. No closes it without saving.
        Dim oWijzigen As Form = Tonen(New frmAlbumWijzigen("2"))
        Using oDialogen As New Dialogen(DialogResult.No)
            oWijzigen.Close()
            Assert.Contains("De veranderingen zijn nog niet uitgevoerd", oDialogen.ToString)
        End Using
        Assert.True(oWijzigen.IsDisposed)

        ' Yes saves and keeps the screen open, and its empty duration is still refused.
        oWijzigen = Tonen(New frmAlbumWijzigen("2"))
        Typ(oWijzigen, "txtWijzigAlbumNaam", "Be Here Now")
        Using New Dialogen(DialogResult.Yes)
            oWijzigen.Close()
        End Using
        Assert.Equal("Be Here Now", CType(clsAlbumDA.GetAlbumByID("2")(0), clsAlbum).AlbumNaam)
        Assert.False(oWijzigen.IsDisposed)
        Assert.False(oWijzigen.ValidateChildren())
        oWijzigen.Close()
        Assert.True(oWijzigen.IsDisposed)
    End Sub

    ''' <summary>
    ''' In the calls below, mode 0 searches text, 1 location and 2 genre. Controls(4) of the group
    ''' box is taken as the value field. A combo gets the item whose text equals sWaarde, and when
    ''' none matches, FindIndex gives -1, which leaves nothing selected. Any other control gets the
    ''' text.
    ''' </summary>
    Private Shared Function Zoeken(ByVal oZoek As Form, ByVal iWijze As Integer, ByVal sWaarde As String) As Dialogen
        Veld(Of ComboBox)(oZoek, "cboZoekWijze").SelectedIndex = iWijze
        Dim oVeld As Control = Veld(Of GroupBox)(oZoek, "gpbZoekAlbumOp").Controls(4)
        If TypeOf oVeld Is ComboBox Then
            Dim oCombo As ComboBox = CType(oVeld, ComboBox)
            oCombo.SelectedIndex = oCombo.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString = sWaarde)
        Else
            oVeld.Text = sWaarde
        End If
        ' The Dialogen is created just before the click and disposed right after it. The returned
        ' object therefore holds only this search's messages and can still be read afterwards.
        Dim oDialogen As New Dialogen
        Klik(oZoek, "btnZoek")
        oDialogen.Dispose()
        Return oDialogen
    End Function

    <Fact>
    Public Sub Zoeken_OpTekstLocatieGenre_DetailsWijzigenVerwijderen()
        TweeAlbums()
        clsLocatieDA.VoegLocatieToe(New clsLocatie("0", "3", "1", "1", "DVD", "5"))
        Dim oBeheer As Form = Beheer()
        Klik(oBeheer, "btnZoekenOpAlbum")
        Dim oZoek As Form = Open(Of frmAlbumOpzoeken)()

        ' The text search ignores case: "PARK" finds Parklife. Result rows read name, year, house,
        ' album id and genre name.
        Assert.Empty(Zoeken(oZoek, 0, "PARK").Teksten)
        Assert.Equal("Parklife 1995 Food 1 Rock", Rijen(oZoek, "lvwResultaten"))
        ' Location 1 holds both albums, so two rows come back.
        Zoeken(oZoek, 1, "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs")
        Assert.Equal(2, Veld(Of ListView)(oZoek, "lvwResultaten").Items.Count)
        Assert.Empty(Zoeken(oZoek, 2, "Pop").Teksten)
        Assert.Equal("Definitely Maybe 1995 Food 2 Pop", Rijen(oZoek, "lvwResultaten"))
        ' Location 3 is the DVD location added above and holds no albums, so this search reports
        ' that nothing was found. "Blur Blur" matches no album either.
        Assert.Contains("Probeer op andere criteria te zoeken", Zoeken(oZoek, 1, "Rek: 3 Vak: 1 Schap: 1 Max: 5 DVDs").ToString)
        Assert.Contains("Probeer op andere criteria te zoeken", Zoeken(oZoek, 0, "Blur Blur").ToString)

        ' After the two empty searches, row 0 is Definitely Maybe. Selecting it fills the detail
        ' fields, and the group box is titled "name - year".
        KiesRij(oZoek, "lvwResultaten", 0)
        Assert.Equal("Definitely Maybe - 1995 Food Pop Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", String.Join(" ", Veld(Of GroupBox)(oZoek, "gpbHuidigAlbum").Text, _
            Veld(Of TextBox)(oZoek, "txtAlbumProductieHuis").Text, Veld(Of TextBox)(oZoek, "txtAlbumGenre").Text, Veld(Of TextBox)(oZoek, "txtAlbumLocatie").Text))
        Klik(oZoek, "btnAlbumWijzigen")
        Assert.Equal("Definitely Maybe", Veld(Of TextBox)(Open(Of frmAlbumWijzigen)(), "txtWijzigAlbumNaam").Text)

        ' A loan on album 2 means the delete below also has a loan to remove.
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        Using oDialogen As New Dialogen(DialogResult.Yes)
            Klik(oZoek, "btnAlbumVerwijderen")
            Assert.Contains("Bent U zeker dat U Definitely Maybe 1995 wil verwijderen?", oDialogen.ToString)
        End Using
        ' After Yes, the album, its performances and its loan are all gone, and the result list is
        ' emptied.
        Assert.Empty(clsAlbumDA.GetAlbumByID("2"))
        Assert.Empty(clsUitvoeringDA.GetUitvoeringenByAlbumID("2"))
        Assert.Empty(clsOntleningDA.GetOntleningByAlbumId("2"))
        Assert.Empty(Veld(Of ListView)(oZoek, "lvwResultaten").Items)
    End Sub

    <Fact>
    Public Sub Verwijderen_UitLijst_MetUitvoeringenEnOntleningen()
        TweeAlbums()
        ' Each album gets one loan, so the check below shows that deleting album 1 removes only
        ' its own loan and keeps album 2's.
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", #3/1/2026#, #3/15/2026#, "Ja"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        Dim oBeheer As Form = Beheer()
        KiesRij(oBeheer, "lvwAlbums", 1)
        Using New Dialogen(DialogResult.Yes)
            Klik(oBeheer, "btnAlbumVerwijderen")
        End Using
        Assert.Empty(clsAlbumDA.GetAlbumByID("1"))
        Assert.Empty(clsUitvoeringDA.GetUitvoeringenByAlbumID("1"))
        Assert.Equal("2", CType(clsOntleningDA.GetOntleningen().Cast(Of clsOntlening)().Single(), clsOntlening).AlbumId)
        Assert.Equal("Definitely Maybe 1995 Food 1 Pop 1 2", Rijen(oBeheer, "lvwAlbums"))
    End Sub

    <Fact>
    Public Sub Regels_DuurZonderDubbelpunt_VolleLocatie_BestaandeNaam_LegeNaam()
        TweeAlbums()
        Dim oToevoegen As Form = Tonen(New frmAlbumToevoegen)
        ' Parklife already exists as album 1, and location 2 takes at most one album. Blur is
        ' chosen from the existing groups.
        AlbumInvoeren(oToevoegen, "Parklife", "Rock", "Rek: 1 Vak: 1 Schap: 2 Max: 1 CDs", "Blur", Nothing, "Jubilee=2:47")
        Using oDialogen As New Dialogen
            ' "323" has no colon, so the song is refused with a message and the list keeps only
            ' Jubilee.
            LiedToevoegen(oToevoegen, "Clover Over Dover", "323")
            Assert.Contains("Vul duur lied in", oDialogen.ToString)
        End Using
        Assert.Single(Veld(Of ListView)(oToevoegen, "lvwLiedjes").Items)

        ' A valid duration is now in the field, but validation still fails on the album name,
        ' which is already taken.
        Typ(oToevoegen, "txtDuurLied", "0:00")
        Using oDialogen As New Dialogen
            Assert.False(oToevoegen.ValidateChildren())
            Assert.Contains("Kies een andere albumnaam", oDialogen.ToString)
        End Using
        Typ(oToevoegen, "txtNieuwAlbumNaam", "Modern Life Is Rubbish")
        Assert.True(oToevoegen.ValidateChildren())

        ' An album put straight on location 2 fills its single place. The save must then be
        ' refused, and the renamed album must not be stored.
        clsAlbumDA.VoegAlbumToe(New clsAlbum("0", "13", "1999", "Food", "1", "2", "2", ""))
        Using oDialogen As New Dialogen
            Klik(oToevoegen, "btnNieuwAlbum")
            Assert.Contains("Het maximum aantal albums op die locatie is reeds bereikt", oDialogen.ToString)
        End Using
        Assert.Empty(clsAlbumDA.GetAlbumByNaam("Modern Life Is Rubbish"))

        Dim oWijzigen As Form = Tonen(New frmAlbumWijzigen("1"))
        ' A name of only spaces counts as empty: the save is refused and the stored name stays
        ' Parklife.
        Typ(oWijzigen, "txtWijzigAlbumNaam", "   ")
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnWijzigAlbum")
            Assert.Contains("Gelieve een naam in te vullen", oDialogen.ToString)
        End Using
        Assert.Equal("Parklife", CType(clsAlbumDA.GetAlbumByID("1")(0), clsAlbum).AlbumNaam)
        ' The name is set back so that only the close question remains, and answering No closes
        ' the screen without saving.
        Typ(oWijzigen, "txtWijzigAlbumNaam", "Parklife")
        Using New Dialogen(DialogResult.No)
            oWijzigen.Close()
        End Using
    End Sub

    <Fact>
    Public Sub GenresEnGroepenMetEenGat_OpHunIdGevonden()
        TweeAlbums()
        ' Deleting genre 3 here, and group 2 below, leaves gaps in both id ranges. The checks that
        ' follow need Blues (id 5) and Massive Attack still shown and used for album 3.
        clsDatabase.ExecuteSQL("DELETE FROM tblGenre WHERE GenreID = 3")
        Dim oToevoegen As Form = Tonen(New frmAlbumToevoegen)
        AlbumInvoeren(oToevoegen, "Blue Lines", "Blues", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "Massive Attack", "3", "Unfinished Sympathy=5:08")
        Klik(oToevoegen, "btnNieuwAlbum")
        oToevoegen.Close()
        clsDatabase.ExecuteSQL("DELETE FROM tblGroep WHERE GroepID = 2")

        ' The management row shows Blues, location 1 and album id 3. The search row shows album id
        ' 3 and Blues.
        Assert.Contains("Blue Lines 1995 Food 1 Blues 1 3", Rijen(Beheer(), "lvwAlbums"))
        Dim oZoek As Form = Tonen(New frmAlbumOpzoeken)
        Zoeken(oZoek, 0, "Blue")
        Assert.Equal("Blue Lines 1995 Food 3 Blues", Rijen(oZoek, "lvwResultaten"))

        Dim oWijzigen As Form = Tonen(New frmAlbumWijzigen("3"))
        LiedToevoegen(oWijzigen, "Safe From Harm", "5:18", "cboLiedNaam")
        Assert.Equal("Unfinished Sympathy/Massive Attack,Safe From Harm/Massive Attack", Liedjes("3"))
        ' Every performance of album 3 carries genre 5, Blues, including the one just added from
        ' the change screen.
        Assert.All(clsUitvoeringDA.GetUitvoeringenByAlbumID("3").Cast(Of clsUitvoering), Sub(u) Assert.Equal("5", u.GenreID))
        Using New Dialogen(DialogResult.No)
            oWijzigen.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Toevoegen_ZonderGekozenGroep_BewaartNiets()
        ' The new database has no groups yet, so Blur cannot be taken as an existing group.
        Dim oToevoegen As Form = Tonen(New frmAlbumToevoegen)
        AlbumInvoeren(oToevoegen, "Parklife", "Rock", "Rek: 1 Vak: 1 Schap: 1 Max: 10 CDs", "Blur", Nothing, "Girls and Boys=4:50")
        Using oDialogen As New Dialogen
            Klik(oToevoegen, "btnNieuwAlbum")
            Assert.Contains("artiestgegevens", oDialogen.ToString)
        End Using
        ' The refused save leaves both the album table and the song table empty, so the typed song
        ' is not stored ahead of the album either.
        Assert.Empty(clsAlbumDA.GetAlbums())
        Assert.Empty(clsLiedDA.GetLiedjes())
    End Sub

End Class
