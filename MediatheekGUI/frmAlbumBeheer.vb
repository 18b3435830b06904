Imports Mediatheek.Data
Imports Mediatheek.DataAcces

''' <summary>
''' Lists every album and opens the add, edit, search, report and statistics screens. Deleting an
''' album also removes its recordings and loans.
''' </summary>
Public Class frmAlbumBeheer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '---------------------------------------------------------------------------------'
    '                   Private and public declarations
    '---------------------------------------------------------------------------------'
    Friend msSelectedAlbumID As String

    '---------------------------------------------------------------------------------'
    '                            Form Events
    '---------------------------------------------------------------------------------'
    Private Sub frmAlbumBeheer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Voert listview opvulling en enable disable functies uit bij laden van form
        ListViewOpvullen()

        EnableDisableControls()
    End Sub

    '---------------------------------------------------------------------------------'
    '                                 Button Events
    '---------------------------------------------------------------------------------'

    Private Sub lvwAlbums_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAlbums.SelectedIndexChanged
        '
        'Deze sub zet de geselecteerde lvwAlbum items in overeenkomstige variabelen
        'En roept tevens onze enable/disable procedure op
        '
        EnableDisableControls()

        If lvwAlbums.SelectedItems.Count <> 0 Then
            ' Index 6 is the AlbumId column. If the selection becomes empty, the previous id is
            ' kept.
            msSelectedAlbumID = lvwAlbums.SelectedItems.Item(0).SubItems.Item(6).Text
        End If

    End Sub


    Private Sub lvwAlbums_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAlbums.Click

        If lvwAlbums.SelectedItems.Count <> 0 Then
            ' Click repeats the id capture so that re-clicking an already selected row also sets
            ' it.
            msSelectedAlbumID = lvwAlbums.SelectedItems.Item(0).SubItems.Item(6).Text
        End If

    End Sub

    Private Sub EnableDisableControls()
        'deze procedure zorgt ervoor dat de  buttons disabled worden of niet
        'afhankelijk of er in de listview items zijn geselecteerd of niet
        If (lvwAlbums.SelectedItems.Count = 0) Then
            ' Edit and delete read SelectedItems(0), so they must stay disabled without a
            ' selection.
            Me.btnAlbumWijzigen.Enabled = False
            Me.btnAlbumVerwijderen.Enabled = False
        Else
            Me.btnAlbumWijzigen.Enabled = True
            Me.btnAlbumVerwijderen.Enabled = True
        End If
    End Sub

    Private Sub ListViewOpvullen()
        'procedure die de listview opvult met alle albums
        Dim oAlbum As clsAlbum
        Dim oGenre As clsGenre

        ' eerst listitems wissen alvorens opvullen
        lvwAlbums.Items.Clear()
        ' Each call clears and reloads all albums and genres.
        Dim alAlbum As ArrayList
        Dim alGenre As ArrayList

        alAlbum = clsAlbumDA.GetAlbums
        alGenre = clsGenreDA.GetGenres

        For Each oAlbum In alAlbum
            'genreid opzoeken om op scherm weer te geven
            Dim oLvwItem As New ListViewItem
            ' Subitems must be added in the same order as the designer's columns. The AlbumId
            ' lands at subitem 6, where the selection handlers read it.
            oLvwItem.Text = oAlbum.AlbumNaam
            oLvwItem.SubItems.Add(oAlbum.ProductieJaar)
            oLvwItem.SubItems.Add(oAlbum.Productiehuis)
            oLvwItem.SubItems.Add(oAlbum.AantalLiedjes)
            ' Looks up the genre by its id. An id that matches no genre is shown as is.
            oGenre = clsGenreDA.GetGenreByGenreID(oAlbum.GenreId)
            ' The Genre column holds the genre's display text, not its id.
            oLvwItem.SubItems.Add(If(oGenre Is Nothing, oAlbum.GenreId, oGenre.ToString))
            oLvwItem.SubItems.Add(oAlbum.LocatieId)
            oLvwItem.SubItems.Add(oAlbum.AlbumId)
            lvwAlbums.Items.Add(oLvwItem)
        Next
        'enable/disable knoppen
        EnableDisableControls()
    End Sub

    Private Sub btnAlbumToevoegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlbumToevoegen.Click
        'scherm openen waar album ingegeven kan worden
        Dim frmAlbumToevoegen As New frmAlbumToevoegen
        ' The add form is modeless. Its AlbumToegevoegd event reloads the whole list.
        AddHandler frmAlbumToevoegen.AlbumToegevoegd, AddressOf ListViewOpvullen
        frmAlbumToevoegen.Show()
    End Sub

    Private Sub btnAlbumWijzigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlbumWijzigen.Click
        '-> scherm openen waar album gewijzigd kan worden
        Dim oEditAlbum As New clsAlbum("", "", "", "", "", "", "", "")
        oEditAlbum.AlbumNaam = lvwAlbums.SelectedItems.Item(0).SubItems.Item(0).Text
        oEditAlbum.AlbumId = lvwAlbums.SelectedItems.Item(0).SubItems.Item(6).Text
        oEditAlbum.ProductieJaar = lvwAlbums.SelectedItems.Item(0).SubItems.Item(1).Text
        oEditAlbum.Productiehuis = lvwAlbums.SelectedItems.Item(0).SubItems.Item(2).Text
        oEditAlbum.AantalLiedjes = lvwAlbums.SelectedItems.Item(0).SubItems.Item(3).Text
        oEditAlbum.GenreId = lvwAlbums.SelectedItems.Item(0).SubItems.Item(4).Text
        oEditAlbum.LocatieId = lvwAlbums.SelectedItems.Item(0).SubItems.Item(5).Text

        Dim frmAlbumWijzigen As New frmAlbumWijzigen(msSelectedAlbumID)
        ' The edit form gets only the selected id, and reloads the list when it raises
        ' AlbumGewijzigd.
        AddHandler frmAlbumWijzigen.AlbumGewijzigd, AddressOf ListViewOpvullen
        frmAlbumWijzigen.Show()
    End Sub

    Private Sub btnZoekenOpAlbum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoekenOpAlbum.Click
        'Scherm tonen waar Album(s) gezocht kunnen worden
        'Als er een Album geselecteerd is in de listview dan worden deze gegevens reeds
        'in de form ingevuld
        If (lvwAlbums.SelectedItems.Count = 0) Then
            'Als er geen items geselecteerd zijn kunnen we ze ook niet uit de listbox halen
            'en moeten we dus een lege formulier tonen.
            Dim frmAlbumOpzoeken As New frmAlbumOpzoeken
            ' With nothing selected, the search form opens empty. Otherwise it is pre-filled from
            ' the selected row.
            AddHandler frmAlbumOpzoeken.ZoekOpAlbum, AddressOf ListViewOpvullen
            frmAlbumOpzoeken.Show()
        Else
            Dim oEditAlbum As New clsAlbum("", "", "", "", "", "", "", "")
            oEditAlbum.AlbumNaam = lvwAlbums.SelectedItems.Item(0).SubItems.Item(0).Text
            oEditAlbum.AlbumId = lvwAlbums.SelectedItems.Item(0).SubItems.Item(6).Text
            oEditAlbum.ProductieJaar = lvwAlbums.SelectedItems.Item(0).SubItems.Item(1).Text
            oEditAlbum.Productiehuis = lvwAlbums.SelectedItems.Item(0).SubItems.Item(2).Text
            oEditAlbum.AantalLiedjes = lvwAlbums.SelectedItems.Item(0).SubItems.Item(3).Text
            oEditAlbum.GenreId = lvwAlbums.SelectedItems.Item(0).SubItems.Item(4).Text
            oEditAlbum.LocatieId = lvwAlbums.SelectedItems.Item(0).SubItems.Item(5).Text

            Dim frmAlbumOpzoeken As New frmAlbumOpzoeken(oEditAlbum)
            AddHandler frmAlbumOpzoeken.ZoekOpAlbum, AddressOf ListViewOpvullen
            frmAlbumOpzoeken.Show()
        End If
    End Sub

    Private Sub btnAlbumRapporteer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlbumRapporteer.Click
        ' This button is not handled by EnableDisableControls, so the selection is checked here.
        If lvwAlbums.SelectedItems.Count = 0 Then
            MsgBox("Selecteer een album waarvan u een rapport wil.", MsgBoxStyle.OKOnly, "Er is geen album geselecteerd")
        Else
            Dim frm As New frmAlbumRapport(msSelectedAlbumID)
            frm.Show()
        End If
    End Sub

    Private Sub btnAlbumStatistiek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlbumStatistiek.Click
        'scherm openen waar alle statistiek opvraagbaar is
        Dim frmStatestiek2 As New frmStatestiek2
        frmStatestiek2.Show()
    End Sub

    Private Sub btnAlbumVerwijderen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlbumVerwijderen.Click
        'roept procedure op om geselecteerd album te verwijderen
        Dim result As MsgBoxResult = MsgBox("Bent U zeker dat U " & lvwAlbums.SelectedItems.Item(0).SubItems(0).Text & " wil verwijderen?" & _
                            "   Alle overeenkomstige ontleningen worden mede verwijderd !", MsgBoxStyle.YesNo, _
                            "Confirmatie album verwijderen")

        If result = MsgBoxResult.Yes Then
            verwijderAlbum(lvwAlbums.SelectedItems.Item(0).SubItems(6).Text)
        ElseIf result = MsgBoxResult.No Then
        End If
        'geselecteerd item in positie 0 in de lijst selecteren
        If lvwAlbums.Items.Count <> 0 Then
            ' Sorting is ascending, so item 0 is the first album by name. With MultiSelect off,
            ' this replaces the current selection and raises SelectedIndexChanged, which refreshes
            ' the id and the buttons. This also runs after "No".
            lvwAlbums.Items.Item(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' If a step throws, the deletions already done stay done and the list is not rebuilt.
    ''' </summary>
    Private Sub verwijderAlbum(ByVal sAlbumID As String)
        'verwijderen van album op id
        Try
            'Eerst verwijderen alle uitvoeringen van het album
            clsUitvoeringDA.VerwijderUitvoeringenByAlbumID(sAlbumID)
            'dan verwijderen van ontleningen aan het album
            clsAlbumDA.VerwijderOntleningenByAlbumID(sAlbumID)
            'dan verwijderen het album
            clsAlbumDA.VerwijderAlbum(sAlbumID)

            'Heropbouwen van de ListView
            ListViewOpvullen()
        Catch ex As Exception
            ' The album id is appended to the title with no separator.
            MsgBox(ex.ToString, MsgBoxStyle.OKOnly, "Er trad een onverwachte fout op bij het verwijderen van het album" & sAlbumID)
        Finally
        End Try
    End Sub
End Class
