' Builds the album search screen. The user first picks a search mode, which swaps a matching
' search field into the search group box. The search button runs the matching data-access query
' and fills the result list. Selecting a row reloads that album by the ID in its fourth column and
' shows its details. Edit and delete always act on mHuidigAlbum, the album last selected or the
' one passed to the constructor. Load must build the list columns and fill the search modes before
' any search can run.
Option Strict On
Option Explicit On 

Imports Mediatheek.DataAcces
Imports Mediatheek.Data

Public Class frmAlbumOpzoeken
    'A searchscreen that's part of the album package.
    'Searching can be done the in various ways.
    'When searched, the selected list items can be operated on. 
    'The supported operations are :
    '- editing the album
    '- deleting the album
    'And if multiple items have been selected 
    'that should be easy to expand

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With this constructor mbAlbumMeegegeven stays False, so Load shows no album details until a
    ''' row is selected.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub
    'Constructor added to give the forms dependency on the select screen
    'If needed.
    Public Sub New(ByVal oAlbum As clsAlbum)
        ' The passed album becomes both the given and the current album, so Load shows its details
        ' and edit or delete act on it at once.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mGegevenAlbum = oAlbum
        mHuidigAlbum = oAlbum
        mbAlbumMeegegeven = True
    End Sub

#Region "Declarations"

    Dim mGegevenAlbum As clsAlbum
    ''' <summary>
    ''' Starts as the passed album and is replaced on every row selection; the edit and delete
    ''' handlers read it.
    ''' </summary>
    Dim mHuidigAlbum As clsAlbum
    Dim marlResultaten As ArrayList
    Dim mbAlbumMeegegeven As Boolean = False
    ''' <summary>
    ''' These three search fields are created once per form and reused each time the mode changes,
    ''' so typed text or a chosen item stays when the user switches back to that mode.
    ''' </summary>
    Dim txtZoekString As New TextBox
    Dim cboZoekOpLocatie As New ComboBox
    Dim cboZoekOpGenre As New ComboBox
    Dim mZoekvelden As Form.ControlCollection = New Form.ControlCollection(Me)

#End Region
#Region "Events"

    ''' <summary>
    ''' Raised when the form closes and after every delete prompt, so a listener can refresh its own
    ''' data.
    ''' </summary>
    Public Event ZoekOpAlbum()
    ''' <summary>
    ''' Columns are built first and the modes filled before any details are shown, since selection
    ''' and search depend on both.
    ''' </summary>
    Private Sub frmAlbumOpzoeken_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateAlbumListview()
        ZoekWijzeOpvullen()
        If mbAlbumMeegegeven Then
            AlbumDetailsOpvullen(mGegevenAlbum)
        End If
    End Sub

    Private Sub frmAlbumOpzoeken_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        RaiseEvent ZoekOpAlbum()
    End Sub

    Private Sub lvwResultaten_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwResultaten.SelectedIndexChanged
        If lvwResultaten.SelectedItems.Count > 0 Then
            ' Subitem 3 is the ID column set up in CreateAlbumListview; the lookup returns a list
            ' and only its first element is used.
            mHuidigAlbum = CType(clsAlbumDA.GetAlbumByID(lvwResultaten.SelectedItems.Item(0).SubItems.Item(3).Text)(0), clsAlbum)
            AlbumDetailsOpvullen(mHuidigAlbum)
        End If
    End Sub

    Private Sub cboZoekWijze_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboZoekWijze.SelectedIndexChanged
        ' The controls at index 0 to 3 are treated as fixed; index 4 holds the current search
        ' field and is removed so only one field is present at a time.
        If gpbZoekAlbumOp.Controls.Count > 4 Then
            gpbZoekAlbumOp.Controls.RemoveAt(4)
        End If
        btnZoek.Enabled = True
        'Creates a searchfield dependant on the selected searchmode
        Dim cZoekVeld As Control
        ' The index follows the order in which ZoekWijzeOpvullen adds the items: 0 album text, 1
        ' location, 2 genre.
        Select Case cboZoekWijze.SelectedIndex
            Case 0
                cZoekVeld = CreateZoekStringTextbox()
            Case 1
                cZoekVeld = CreateLocatieCombobox()
            Case 2
                cZoekVeld = CreateGenreCombobox()
            Case 3
            Case 4
        End Select
        lblZoek.Visible = True
        gpbZoekAlbumOp.Controls.Add(cZoekVeld)
        ControlSetFocus(cZoekVeld)
    End Sub
    Sub ControlSetFocus(ByVal cControl As Control)
        ' Focus is only requested when CanFocus is true, for example when the control is visible
        ' and enabled.
        If cControl.CanFocus Then
            cControl.Focus()
        End If

    End Sub

    'When the user wants to edit/change something we open the related edit form
    Private Sub btnAlbumWijzigen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlbumWijzigen.Click
        ' The edit form opens modelessly with only the album ID; this list is not refreshed
        ' afterwards.
        Dim frmAlbumWijzigen As New frmAlbumWijzigen(mHuidigAlbum.AlbumId)
        frmAlbumWijzigen.Show()
    End Sub
    Private Sub btnAlbumVerwijderen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAlbumVerwijderen.Click
        'Handles the deletion of an album
        Dim antwoord As MsgBoxResult = MsgBox("Bent U zeker dat U " & mHuidigAlbum.AlbumNaam & " " & mHuidigAlbum.ProductieJaar & " wil verwijderen?", MsgBoxStyle.YesNo, "Confirmatie album verwijderen")
        ' The confirmation shows the album name and production year.
        If antwoord = MsgBoxResult.Yes Then
            verwijderAlbum(mHuidigAlbum.AlbumId)
        ElseIf antwoord = MsgBoxResult.No Then
        End If
        ' Raised whether the user answered Yes or No.
        RaiseEvent ZoekOpAlbum()

    End Sub
    Private Sub verwijderAlbum(ByVal sAlbumID As String)
     
        Try
            ' Performances and loans are removed by album id before the album itself. If the album
            ' delete then fails, they stay removed and only the message is shown.
            clsUitvoeringDA.VerwijderUitvoeringenByAlbumID(sAlbumID)
            clsAlbumDA.VerwijderOntleningenByAlbumID(sAlbumID)
            clsAlbumDA.VerwijderAlbum(sAlbumID)
            Dim lviItem As ListViewItem
            For Each lviItem In lvwResultaten.Items
                ' Rows are matched on the ID column, the same subitem read on selection.
                If lviItem.SubItems.Item(3).Text = sAlbumID Then
                    lvwResultaten.Items.Remove(lviItem)
                End If
            Next

        Catch ex As Exception
            ' Any exception from the three deletes or from the row removal ends in this same
            ' generic message.
            MessageBox.Show("Er trad een onverwachte fout op bij het verwijderen van het album")
        Finally

        End Try
    End Sub

    Private Sub btnZoek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoek.Click
        ' Validatie returns True, so every click runs the chosen search.
        If Validatie() Then
            gekozenZoekFunctie(cboZoekWijze.SelectedIndex)
        End If

    End Sub

    Private Sub ControleerLocatie()

    End Sub

    Private Function CheckFieldsNotEmpty() As Boolean
        ' Only the album text box is checked; the combo box fields are not.
        If txtZoekString.Text.Length = 0 Then
            MsgBox("Gelieve alle velden in te vullen.")
            Return False
        Else
            Return True
        End If
    End Function

    Private Function Validatie() As Boolean
        Return True
    End Function

    Private Sub ZoekWijzeOpvullen()
        ' The order of these items sets the indexes used by both Select Case blocks.
        cboZoekWijze.Items.Add("Zoek op album")
        cboZoekWijze.Items.Add("Zoek op locatie")
        cboZoekWijze.Items.Add("Zoek albums op genre")
    End Sub

    Private Sub AlbumDetailsOpvullen(ByVal oAlbum As clsAlbum)
        btnAlbumWijzigen.Enabled = True
        btnAlbumVerwijderen.Enabled = True
        gpbHuidigAlbum.Text = oAlbum.AlbumNaam & " - " & oAlbum.ProductieJaar
        txtAlbumProductieHuis.Text = oAlbum.Productiehuis
        ' A non-numeric GenreId is shown as it is; a numeric one is looked up and the first
        ' match's text is shown instead.
        If Not IsNumeric(oAlbum.GenreId) Then
            txtAlbumGenre.Text = oAlbum.GenreId
        ElseIf IsNumeric(oAlbum.GenreId) Then
            Dim oGenre As clsGenre = CType(clsGenreDA.GetGenreByID(oAlbum.GenreId)(0), clsGenre)
            txtAlbumGenre.Text = oGenre.ToString
        End If
        ' The location is always looked up by its ID and the first result is displayed.
        Dim oLocatie As clsLocatie = CType(clsLocatieDA.GetLocatieByID(oAlbum.LocatieId)(0), clsLocatie)
        txtAlbumLocatie.Text = oLocatie.ToString
    End Sub
    Function CreateZoekStringTextbox() As Control

        ' All three search fields use the same position and size, so the new one takes the spot of
        ' the one removed.
        txtZoekString.Location = New System.Drawing.Point(72, 56)
        txtZoekString.Size = New System.Drawing.Size(216, 20)

        Return txtZoekString

    End Function
    Function CreateLocatieCombobox() As Control
        cboZoekOpLocatie.Location = New System.Drawing.Point(72, 56)
        cboZoekOpLocatie.Size = New System.Drawing.Size(216, 20)
        ' The data source is reassigned each time this mode is chosen, which reloads the
        ' locations.
        cboZoekOpLocatie.DataSource = clsLocatieDA.GetLocaties()
        Return cboZoekOpLocatie
    End Function
    Function CreateGenreCombobox() As Control
        cboZoekOpGenre.Location = New System.Drawing.Point(72, 56)
        cboZoekOpGenre.Size = New System.Drawing.Size(216, 20)
        cboZoekOpGenre.DataSource = clsGenreDA.GetGenres()
        Return cboZoekOpGenre
    End Function

    Private Sub CreateAlbumListview()
        For Each chHeader As ColumnHeader In lvwResultaten.Columns
            lvwResultaten.Columns.Remove(chHeader)
        Next
        Dim ch1 As ColumnHeader = New ColumnHeader
        Dim ch2 As ColumnHeader = New ColumnHeader
        Dim ch3 As ColumnHeader = New ColumnHeader
        Dim ch4 As ColumnHeader = New ColumnHeader
        Dim ch5 As ColumnHeader = New ColumnHeader
        Dim ch6 As ColumnHeader = New ColumnHeader
        ch1.Text = "Album"
        ch1.Width = 120
        ch2.Text = "Jaar"
        ch2.Width = 40
        ch3.Text = "Productie"
        ch3.Width = 115
        ch4.Text = "ID"
        ch4.Width = 25
        ch5.Text = "Genre"
        ch5.Width = 64
        ch6.Text = "Locatie"
        ch6.Width = 40
        ' The add order fixes the subitem indexes, with ID at index 3, which row selection and
        ' deletion rely on.
        lvwResultaten.Columns.Add(ch1)
        lvwResultaten.Columns.Add(ch2)
        lvwResultaten.Columns.Add(ch3)
        lvwResultaten.Columns.Add(ch4)
        lvwResultaten.Columns.Add(ch5)
    End Sub

    Private Function gekozenZoekFunctie(ByVal iZoekWijze As Integer) As ArrayList
        'Depending on the combobox choice we'll search by album name, location or genre
        Dim arlAlbums As ArrayList
        Select Case iZoekWijze
            Case 0
                ' The text is lower-cased here, and AlbumsZoekenOpString lower-cases each album's
                ' text, which makes the match case-insensitive.
                arlAlbums = AlbumsZoekenOpString(txtZoekString.Text.ToLower)
                gpbResultaten.Text = "Albums gevonden met " & txtZoekString.Text
            Case 1
                Dim oLocatie As clsLocatie = CType(cboZoekOpLocatie.SelectedItem, clsLocatie)
                ' The album query uses the Id of the location chosen in the combo box.
                arlAlbums = clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id)
                gpbResultaten.Text = "Albums gevonden in " & oLocatie.ToString
            Case 2
                Dim oGenre As clsGenre = CType(cboZoekOpGenre.SelectedItem, clsGenre)
                arlAlbums = clsAlbumDA.GetAlbumsByGenreID(oGenre.GenreID)
                gpbResultaten.Text = "Alle " & oGenre.GenreNaam & " albums"
            Case 3

            Case 4

        End Select
        ' When nothing is found, the title is cleared but the list is not, so the rows from the
        ' previous search stay visible.
        If arlAlbums.Count = 0 Then
            gpbResultaten.Text = ""
            MsgBox("Probeer op andere criteria te zoeken.", , "Geen resultaten gevonden met deze zoekopdracht")
        Else
            lvwResultatenOpvullen(arlAlbums)
        End If
    End Function
    Private Function AlbumsZoekenOpString(ByVal sZoekString As String) As ArrayList
        'Creates the ArrayList arlReturn with the albums whose text contains the search string
        Dim arlReturn As New ArrayList
        Dim arlZoek As ArrayList = clsAlbumDA.GetAlbums
        For Each oAlbum As clsAlbum In clsAlbumDA.GetAlbums
            ' Example: if an album's ToString is "Abba Gold", a search for "GOLD" arrives as
            ' "gold" and IndexOf returns 5, so it matches. An empty search string gives 0 for
            ' every album, so all albums are returned.
            If oAlbum.ToString.ToLower.IndexOf(sZoekString) <> -1 Then
                arlReturn.Add(oAlbum)
            End If
        Next
        Return arlReturn
    End Function
    Private Sub AlbumsZoekenOpGenre()
    End Sub
    Private Sub AlbumsZoekenOpGroep()
    End Sub
    Private Sub AlbumsZoekenOpLiedje()
    End Sub

    Private Function lvwResultatenOpvullen(ByVal arlAlbums As ArrayList) As Object
        ' The list is cleared first so the rows of a new search replace the old ones.
        lvwResultaten.Items.Clear()
        Dim arlGenres As ArrayList = clsGenreDA.GetGenres()
        For Each oAlbum As clsAlbum In arlAlbums
            Dim lviAlbum As New ListViewItem
            lviAlbum.Text = oAlbum.AlbumNaam
            ' Subitems are added in the column order: year, production house, ID, then genre.
            lviAlbum.SubItems.Add(oAlbum.ProductieJaar)
            lviAlbum.SubItems.Add(oAlbum.Productiehuis)
            lviAlbum.SubItems.Add(oAlbum.AlbumId)
            ' The genre is looked up by its id; a GenreId that matches no genre is shown as is.
            Dim oGenre As clsGenre = clsGenreDA.GetGenreByGenreID(oAlbum.GenreId)
            lviAlbum.SubItems.Add(If(oGenre Is Nothing, oAlbum.GenreId, oGenre.ToString))
            lvwResultaten.Items.Add(lviAlbum)
        Next

    End Function

#End Region
 End Class
