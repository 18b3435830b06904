Imports System.IO
Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Imports Mediatheek.GUI
Imports Xunit

''' <summary>
''' Borrowers, loans and overdue reminders (J12 to J14, J16 to J19).
''' </summary>
Public Class OntleningTests
    Inherits Schermen

    ''' <summary>
    ''' Each test starts on a fresh database with three albums, ids 1 to 3 in this order. Later
    ''' asserts rely on this: album 1 shows as Parklife and album 2 as Blue Lines.
    ''' </summary>
    Public Sub New()
        TestDatabase.Nieuw()
        For Each sNaam As String In New String() {"Parklife", "Blue Lines", "Maxinquaye"}
            clsAlbumDA.VoegAlbumToe(New clsAlbum("0", sNaam, "1995", "Food", "1", "1", "1", ""))
        Next
    End Sub

    ''' <summary>
    ''' Fills every field of the add form. Address, phone, birth month and birth year are fixed,
    ''' only the names and the birth day vary, and the email is the lowercased first name at
    ''' gent.be.
    ''' </summary>
    Private Shared Sub OntlenerInvullen(ByVal oForm As Form, ByVal sVoornaam As String, ByVal sAchternaam As String, ByVal sDag As String)
        Typ(oForm, "txtNieuweOntVoorNaam", sVoornaam)
        Typ(oForm, "txtNieuweOntAchterNaam", sAchternaam)
        Typ(oForm, "txtNieuweOntStraat", "Veldstraat")
        Typ(oForm, "txtNieuweOntNr", "12")
        ' Clearing the selection first makes picking Gent a real change again when the same form
        ' is filled a second time.
        Veld(Of ComboBox)(oForm, "cboNieuweOntGemeente").SelectedIndex = -1
        Kies(oForm, "cboNieuweOntGemeente", "Gent")
        Typ(oForm, "txtNieuweOntGeboorteDag", sDag)
        Typ(oForm, "txtNieuweOntGeboorteMaand", "3")
        Typ(oForm, "txtNieuweOntGeboorteJaar", "1990")
        Typ(oForm, "txtNieuweOntTelefoon", "091234567")
        Typ(oForm, "txtNieuweOntEmail", sVoornaam.ToLower & "@gent.be")
    End Sub

    ''' <summary>
    ''' Clicks add while a Dialogen answers each box with OK, and returns the box texts joined by
    ''' line feeds; an empty string means the add showed no message.
    ''' </summary>
    Private Shared Function Toevoegen(ByVal oForm As Form) As String
        Using oDialogen As New Dialogen
            Klik(oForm, "btnOntlenerToevoegenToevoegen")
            Return oDialogen.ToString
        End Using
    End Function

    ''' <summary>
    ''' Inserts ontleners directly through the data layer from "Voornaam Achternaam" strings. All of
    ''' them share the address, Gent 9000, birth date 5/3/1990 and phone. A name without a space
    ''' makes the second Split index throw.
    ''' </summary>
    Private Shared Sub Ontleners(ByVal ParamArray aNamen() As String)
        For Each sNaam As String In aNamen
            clsOntlenerDA.VoegOntlener(New clsOntlener("0", sNaam.Split(" "c)(0), sNaam.Split(" "c)(1), "Veldstraat 12", "9000", "Gent", "5/3/1990", "091234567", sNaam.Split(" "c)(0).ToLower & "@gent.be"))
        Next
    End Sub

    <Fact>
    Public Sub OntlenerToevoegen_GemeenteGeeftPostcode_LijstVernieuwt()
        Dim oBeheer As Form = Tonen(New frmOntlenerBeheer)
        Klik(oBeheer, "btnOntlenerToevoegen")
        Dim oToevoegen As Form = Open(Of frmOntlenerToevoegen)()
        OntlenerInvullen(oToevoegen, "Els", "Peeters", "5")
        ' Picking Gent alone fills the postcode field with 9000.
        Assert.Equal("9000", Veld(Of TextBox)(oToevoegen, "txtNieuweOntPostcode").Text)
        Assert.Equal("", Toevoegen(oToevoegen))
        Dim oOntlener As clsOntlener = clsOntlenerDA.GetOntlenersById("1")(0)
        Assert.Equal("Els Peeters Veldstraat 12 9000 Gent 5/3/1990 091234567 els@gent.be", String.Join(" ", oOntlener.VoorNaam, oOntlener.AchterNaam, oOntlener.Adres, oOntlener.PostCode, oOntlener.Gemeente, oOntlener.GeboorteDatum, oOntlener.Telefoon, oOntlener.Email))
        ' The list puts achternaam before voornaam, while the stored record keeps the fields as
        ' entered.
        Assert.Equal("Peeters Els Veldstraat 12 9000 Gent 5/3/1990 091234567 els@gent.be", Rijen(oBeheer, "lvwOntleners"))
        Assert.Equal("2", Veld(Of TextBox)(oToevoegen, "txtToevoegId").Text)
    End Sub

    <Fact>
    Public Sub OntlenerToevoegen_Regels_LeegNietNumeriekDubbelGetypteGemeente()
        Dim oToevoegen As Form = Tonen(New frmOntlenerToevoegen)
        OntlenerInvullen(oToevoegen, "Els", "Peeters", "5")
        Typ(oToevoegen, "txtNieuweOntStraat", "")
        ' An empty street is refused, and so is a non-numeric birth day ("v"); neither stores
        ' anything.
        Assert.Contains("Gelieve geldige waarden in te geven", Toevoegen(oToevoegen))
        OntlenerInvullen(oToevoegen, "Els", "Peeters", "v")
        Assert.Contains("Gelieve geldige waarden in te geven", Toevoegen(oToevoegen))
        Assert.Empty(clsOntlenerDA.GetOntleners())

        OntlenerInvullen(oToevoegen, "Els", "Peeters", "5")
        Toevoegen(oToevoegen)
        OntlenerInvullen(oToevoegen, "Els", "Peeters", "5")
        ' Entering the same names and data a second time counts as an existing ontlener.
        Assert.Contains("De ontlener die u wilt toevoegen bestaat al", Toevoegen(oToevoegen))
        Assert.Single(clsOntlenerDA.GetOntleners())

        OntlenerInvullen(oToevoegen, "Jan", "Peeters", "5")
        ' Calls the combo's protected OnKeyDown through reflection, raising KeyDown as if G were
        ' pressed. The next add must then reject the gemeente until one is picked from the list
        ' again.
        Veld(Of ComboBox)(oToevoegen, "cboNieuweOntGemeente").GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(Veld(Of ComboBox)(oToevoegen, "cboNieuweOntGemeente"), New Object() {New KeyEventArgs(Keys.G)})
        Assert.Contains("geldige keuze te maken in keuzelijst van gemeente", Toevoegen(oToevoegen))
        Veld(Of ComboBox)(oToevoegen, "cboNieuweOntGemeente").SelectedIndex = -1
        Kies(oToevoegen, "cboNieuweOntGemeente", "Gent")
        Assert.Equal("", Toevoegen(oToevoegen))
        Assert.Equal(2, clsOntlenerDA.GetOntleners().Count)
    End Sub

    <Fact>
    Public Sub OntlenerWijzigen_AchternaamDanVoornaam_WijzigingenBewaard()
        ' Ids 2 and 4 are both An Janssens, so the voornaam list for Janssens holds An, Jan and
        ' An: three entries, duplicates kept.
        Ontleners("Els Peeters", "An Janssens", "Jan Janssens", "An Janssens")
        Dim oBeheer As Form = Tonen(New frmOntlenerBeheer)
        Klik(oBeheer, "btnOntlenerwijzigen")
        Dim oWijzigen As Form = Open(Of frmOntlenerWijzigen)()
        Kies(oWijzigen, "cboWijzigOntAchterNaam", "Janssens")
        Assert.Equal(3, Veld(Of ComboBox)(oWijzigen, "cboWijzigOntVoorNaam").Items.Count)
        Kies(oWijzigen, "cboWijzigOntVoorNaam", "An")
        ' The test expects the second An Janssens, id 4, to be loaded; the last assert checks that
        ' id 2 keeps its old address.
        Assert.Equal("4 Veldstraat 12 Gent 9000 091234567 an@gent.be", String.Join(" ", Veld(Of TextBox)(oWijzigen, "txtWijzigId").Text, _
            Veld(Of TextBox)(oWijzigen, "txtWijzigOntStraat").Text, Veld(Of TextBox)(oWijzigen, "txtWijzigOntNr").Text, Veld(Of ComboBox)(oWijzigen, "cboWijzigOntGemeente").Text, _
            Veld(Of TextBox)(oWijzigen, "txtWijzigOntPostcode").Text, Veld(Of TextBox)(oWijzigen, "txtWijzigOntTelefoon").Text, Veld(Of TextBox)(oWijzigen, "txtWijzigOntEmail").Text))
        ' The stored "5/3/1990" is read as day 5, month 3, while the literal #3/5/1990# is written
        ' month first.
        Assert.Equal(#3/5/1990#, Veld(Of DateTimePicker)(oWijzigen, "dtpGeboorteDatum").Value.Date)

        Typ(oWijzigen, "txtWijzigOntStraat", "Korenmarkt")
        Typ(oWijzigen, "txtWijzigOntNr", "1")
        Typ(oWijzigen, "txtWijzigOntTelefoon", "0471123456")
        Typ(oWijzigen, "txtWijzigOntEmail", "an.janssens@gent.be")
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnOntlenerWijzigenWijzigen")
            Assert.Empty(oDialogen.Teksten)
        End Using
        Dim oOntlener As clsOntlener = clsOntlenerDA.GetOntlenersById("4")(0)
        ' After the edit, the birth date comes back as "5/03/1990", the short date form, not as it
        ' was inserted.
        Assert.Equal("An Janssens Korenmarkt 1 0471123456 an.janssens@gent.be 5/03/1990", String.Join(" ", oOntlener.VoorNaam, oOntlener.AchterNaam, oOntlener.Adres, oOntlener.Telefoon, oOntlener.Email, oOntlener.GeboorteDatum))
        Assert.Contains("Janssens An Korenmarkt 1", Rijen(oBeheer, "lvwOntleners"))
        Assert.Equal("Veldstraat 12", CType(clsOntlenerDA.GetOntlenersById("2")(0), clsOntlener).Adres)
    End Sub

    <Fact>
    Public Sub OntlenerVerwijderen_MetZijnOntleningen()
        Ontleners("Els Peeters", "Jan Janssens")
        ' Loan arguments are id, album id, ontlener id, out date, in date and InBezit, as the
        ' AlbumId and OntlenerId asserts confirm. Row 0 below is Janssens Jan (id 2), so his loan
        ' of album 1 must be deleted with him while Peeters' loan stays.
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "2", #3/1/2026#, #3/15/2026#, "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        Dim oBeheer As Form = Tonen(New frmOntlenerBeheer)
        KiesRij(oBeheer, "lvwOntleners", 0)
        Using oDialogen As New Dialogen(DialogResult.Yes)
            Klik(oBeheer, "btnOntlenerVerwijderen")
            ' Yes answers the first box; the joined texts are expected to contain the DELETE
            ' statement on tblAlbum_Ontlener.
            Assert.Contains("DELETE FROM tblAlbum_Ontlener", oDialogen.ToString)
        End Using
        Assert.Equal("Peeters, Els", String.Join("|", clsOntlenerDA.GetOntleners().ToArray()))
        Assert.Equal("1", CType(clsOntleningDA.GetOntleningen()(0), clsOntlening).OntlenerId)
        Assert.Single(clsOntleningDA.GetOntleningen())
        Assert.Equal(1, Veld(Of ListView)(oBeheer, "lvwOntleners").Items.Count)
    End Sub

    <Fact>
    Public Sub NieuweOntlening_EenBeschikbaarAlbum_InDeLijst()
        Ontleners("An Janssens", "Jan Janssens", "Els Janssens")
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        clsAlbumDA.VoegAlbumToe(New clsAlbum("0", "Maxinquaye", "2009", "Island", "1", "1", "1", ""))
        Dim oLijst As Form = Tonen(New frmOntleningen)
        Klik(oLijst, "btnNieuweOntlening")
        Dim oNieuw As Form = Open(Of frmOntleningToevoegen)()
        ' Parklife is out on loan 1 with InBezit "Neen", so it is left out. The extra Maxinquaye
        ' is album 4 and is listed next to album 3.
        Assert.Equal("Blue Lines|Maxinquaye|Maxinquaye", Rijen(oNieuw, "lvwBeschikbaar"))

        Kies(oNieuw, "cboKiesOntlener", "Janssens, Jan")
        Veld(Of DateTimePicker)(oNieuw, "dtpTijd").Value = #12/1/2026#
        ' Row 1 is album 3, the first Maxinquaye, which the stored loan later shows as AlbumId 3.
        KiesRij(oNieuw, "lvwBeschikbaar", 1)
        Klik(oNieuw, "btnVoegAlbumToe")
        KiesRij(oNieuw, "lvwBeschikbaar", 0)
        Using oDialogen As New Dialogen
            Klik(oNieuw, "btnVoegAlbumToe")
            ' A second album for the same loan is refused, so the selection keeps only Maxinquaye.
            Assert.Contains("Een ontlener mag maar 1 album tegelijk ontlenen", oDialogen.ToString)
        End Using
        Assert.Equal("Maxinquaye", Rijen(oNieuw, "lvwVoorOntlener"))
        Klik(oNieuw, "btnVoegOntleningToeVoegToe")
        ' The proposed id has moved on to 3, so the loan just saved has id 2.
        Assert.Equal("3", Veld(Of TextBox)(oNieuw, "txtToevoegId").Text)

        Dim oOntlening As clsOntlening = clsOntleningDA.GetOntleningById("2")(0)
        Assert.Equal("3 2 Neen", String.Join(" ", oOntlening.AlbumId, oOntlening.OntlenerId, oOntlening.InBezit))
        ' The picked date is stored as DatumUit, and DatumIn is expected to be today.
        Assert.Equal(#12/1/2026#, oOntlening.DatumUit)
        Assert.Equal(Date.Today, oOntlening.DatumIn)
        Assert.Contains("Janssens Jan Maxinquaye 1/12/2026", Rijen(oLijst, "lvwOntleningen"))
    End Sub

    <Fact>
    Public Sub OntleningWijzigen_EnVerwijderen_VanuitDeLijst()
        Ontleners("Els Peeters", "Jan Janssens")
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", #3/1/2026#, #3/15/2026#, "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "1", #4/1/2026#, #4/15/2026#, "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "3", "2", #5/1/2026#, #5/15/2026#, "Neen"))
        Dim oLijst As Form = Tonen(New frmOntleningen)
        ' Loans get ids 1 to 3. Row 1 is loan 2 (Blue Lines for Els), and Yes confirms its
        ' deletion.
        KiesRij(oLijst, "lvwOntleningen", 1)
        Using New Dialogen(DialogResult.Yes)
            Klik(oLijst, "btnVerwijderOntlening")
        End Using
        Assert.Empty(clsOntleningDA.GetOntleningById("2"))
        Assert.Equal(2, Veld(Of ListView)(oLijst, "lvwOntleningen").Items.Count)

        Klik(oLijst, "btnWijzigOntlening")
        Dim oWijzigen As Form = Open(Of frmOntleningWijzigen)()
        Kies(oWijzigen, "cboKiesOntlener", "Janssens, Jan")
        Assert.Equal("3", Veld(Of TextBox)(oWijzigen, "txtToevoegId").Text)
        Assert.Equal("Maxinquaye", Rijen(oWijzigen, "lvwVanOntlener"))
        ' An out date of 20 May falls after the 15 May in date, so it is rejected and the stored
        ' out date stays 1 May.
        Veld(Of DateTimePicker)(oWijzigen, "dtpDatumUit").Value = #5/20/2026#
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnWijzigOntleningWijzig")
            Assert.Contains("De ontleningsdatums zijn ongeldig", oDialogen.ToString)
        End Using
        Assert.Equal(#5/1/2026#, CType(clsOntleningDA.GetOntleningById("3")(0), clsOntlening).DatumUit)

        Veld(Of DateTimePicker)(oWijzigen, "dtpDatumUit").Value = #5/2/2026#
        Veld(Of DateTimePicker)(oWijzigen, "dtpDatumIn").Value = #5/30/2026#
        Veld(Of CheckBox)(oWijzigen, "chkInBezit").Checked = True
        KiesRij(oWijzigen, "lvwVanOntlener", 0)
        Klik(oWijzigen, "btnVoegAlbumTerug")
        ' Maxinquaye goes back among the available albums next to Blue Lines, which became free
        ' when loan 2 was deleted. Parklife is still out on loan 1.
        Assert.Equal("Blue Lines|Maxinquaye", Rijen(oWijzigen, "lvwBeschikbaar"))
        KiesRij(oWijzigen, "lvwBeschikbaar", 0)
        Klik(oWijzigen, "btnVoegAlbumToe")
        Assert.Equal("Blue Lines", Rijen(oWijzigen, "lvwVanOntlener"))
        Klik(oWijzigen, "btnWijzigOntleningWijzig")
        Dim oOntlening As clsOntlening = clsOntleningDA.GetOntleningById("3")(0)
        ' Checking chkInBezit stores "Ja". Loan 3 now holds album 2, with the new dates in short
        ' date form.
        Assert.Equal("2 2 Ja 2/05/2026 30/05/2026", String.Join(" ", oOntlening.AlbumId, oOntlening.OntlenerId, oOntlening.InBezit, oOntlening.DatumUit.ToShortDateString, oOntlening.DatumIn.ToShortDateString))
        Assert.Contains("Janssens Jan Blue Lines 2/05/2026", Rijen(oLijst, "lvwOntleningen"))
    End Sub

    <Fact>
    Public Sub TeLaat_NietTeruggebracht_HerinneringNaarDeOutbox()
        Ontleners("Els Peeters", "Jan Janssens")
        ' Loan 1 was due yesterday, loan 2 is due today and loan 3 has InBezit "Ja". Only the
        ' first two are listed. Column 5 reads Ja for the one past its date and Neen for the one
        ' due today.
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", Date.Today.AddDays(-20), Date.Today.AddDays(-1), "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "2", Date.Today.AddDays(-5), Date.Today, "Neen"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "3", "2", #1/1/2026#, #1/15/2026#, "Ja"))
        Dim oLijst As Form = Tonen(New frmOntleningen)
        Klik(oLijst, "Button1")
        Dim oTeLaat As Form = Open(Of frmOntleningTeLaat)()
        Dim oLvw As ListView = Veld(Of ListView)(oTeLaat, "lvwOntleningenTeLaat")
        Assert.Equal("Parklife Ja|Blue Lines Neen", String.Join("|", oLvw.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text & " " & i.SubItems(5).Text)))

        KiesRij(oTeLaat, "lvwOntleningenTeLaat", 1)
        ' The email button is enabled only on the row whose column 5 reads Ja.
        Assert.False(Veld(Of Button)(oTeLaat, "btnStuurEmail").Enabled)
        KiesRij(oTeLaat, "lvwOntleningenTeLaat", 0)
        Assert.True(Veld(Of Button)(oTeLaat, "btnStuurEmail").Enabled)
        ' Deleting the outbox folder first lets Single find exactly the one file this click
        ' writes.
        If Directory.Exists("outbox") Then Directory.Delete("outbox", True)
        Klik(oTeLaat, "btnStuurEmail")
        Dim sMail As String = File.ReadAllText(Directory.GetFiles("outbox").Single())
        ' The mail goes to Els, the ontlener of the overdue loan, has a line feed after the To
        ' header, and names the album with its out and due dates.
        Assert.StartsWith("To: els@gent.be" & vbLf, sMail)
        Assert.Contains("Parklife", sMail)
        Assert.Contains(Date.Today.AddDays(-20).ToShortDateString, sMail)
        Assert.Contains(Date.Today.AddDays(-1).ToShortDateString, sMail)
    End Sub

    <Fact>
    Public Sub OntleningWijzigen_GetypteOntlenerEnOntlenerMetTweeOntleningen()
        Ontleners("Els Peeters")
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "1", "1", #3/1/2026#, #3/15/2026#, "Ja"))
        clsOntleningDA.VoegOntleningToe(New clsOntlening("0", "2", "1", #4/1/2026#, #4/15/2026#, "Neen"))
        Dim oWijzigen As Form = Tonen(New frmOntleningWijzigen)
        ' Both loans belong to Els. Typing her name instead of picking an entry leaves no loan
        ' chosen, so saving is refused.
        Typ(oWijzigen, "cboKiesOntlener", "Peeters")
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnWijzigOntleningWijzig")
            Assert.Contains("Kies een ontlening aub", oDialogen.ToString)
        End Using

        ' Index 1 selects loan 2, yet the album list shows the albums of both her loans.
        Veld(Of ComboBox)(oWijzigen, "cboKiesOntlener").SelectedIndex = 1
        Assert.Equal("Parklife|Blue Lines", Rijen(oWijzigen, "lvwVanOntlener"))
        Veld(Of DateTimePicker)(oWijzigen, "dtpDatumIn").Value = #4/20/2026#
        Using oDialogen As New Dialogen
            Klik(oWijzigen, "btnWijzigOntleningWijzig")
            Assert.Empty(oDialogen.Teksten)
        End Using
        Dim oOntlening As clsOntlening = clsOntleningDA.GetOntleningById("2")(0)
        ' Only DatumIn changed: loan 2 keeps album 2 and its 1 April out date, and gets 20 April
        ' as its in date.
        Assert.Equal("2 1/04/2026 20/04/2026", String.Join(" ", oOntlening.AlbumId, oOntlening.DatumUit.ToShortDateString, oOntlening.DatumIn.ToShortDateString))
    End Sub

End Class
