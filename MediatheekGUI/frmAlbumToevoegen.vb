Imports Mediatheek.Data
Imports Mediatheek.DataAcces


Public Class frmAlbumToevoegen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' This starts as an empty song with duration "0:00" until a row is clicked.
    ''' </summary>
    Private moCurrentSelectedLied As New clsLied("", "", "0:00")
    Private mItemIndex As Integer
    Private mUitvoeringGenreID As String = ""
    Private mUitvoeringGroepID As String = ""
    Private mbUitgevoerd As Boolean = False

    Public Event AlbumToegevoegd()
    Public Event eGeselecteerd()
    Public Event GroepToegevoegd()
    Public Event GenreToegevoegd()

#Region "Form Functions"

    Private Sub frmAlbumToevoegen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The next album ID is shown before the combos are filled. It stays in the read-only
        ' box and is used for the album and every performance.
        toevoegIdIngeven()
        opVullen()

    End Sub

    Private Sub txtToevoegRek_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        toevoegIdIngeven()
    End Sub

    Private Sub frmAlbumToevoegen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Mono validates every field when a form closes, and the main window every field of the
        ' screens inside it. As on Windows, an empty year or duration does not keep this screen open.
        e.Cancel = False
        Me.txtNieuwAlbumProductieJaar.CausesValidation = False
        Me.txtDuurLied.CausesValidation = False
    End Sub

    Private Sub chbNieuweGroep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbNieuweGroep.CheckedChanged

        If chbNieuweGroep.Checked Then
            txtAantalLeden.Enabled = True
            ' The combo text is cleared so the user can type a new group name instead of
            ' picking one.
            cboGroepNaam.Text = ""
        Else : txtAantalLeden.Enabled = False
            ' Unchecking rebinds the list from the database, so it also shows groups added
            ' earlier.
            BindGroepenCombobox()
        End If


    End Sub

    Private Sub cboGroepNaam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroepNaam.SelectedIndexChanged

        ' This runs when the combo is rebound as well as when the user picks, and copies the
        ' selected group's member count.
        Dim oGroep As clsGroep = CType(cboGroepNaam.SelectedItem, clsGroep)
        txtAantalLeden.Text = oGroep.AantalLeden

    End Sub

    Private Sub lvwLiedjes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwLiedjes.Click

        Dim s As ListViewItem
        ' A nonzero count counts as True. With MultiSelect off, the loop runs at most once.
        If lvwLiedjes.SelectedItems.Count Then
            For Each s In lvwLiedjes.SelectedItems
                moCurrentSelectedLied.LiedNaam = s.SubItems(0).Text
                moCurrentSelectedLied.LiedDuur = s.SubItems(1).Text
                txtTitelLied.Text = moCurrentSelectedLied.LiedNaam
                txtDuurLied.Text = moCurrentSelectedLied.LiedDuur
            Next s
        End If

    End Sub

    Private Sub cboNieuwAlbumGenre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNieuwAlbumGenre.SelectedIndexChanged

        If cboNieuwAlbumGenre.SelectedIndex <> -1 Then
            ' The genre ID is the chosen genre's own id.
            mUitvoeringGenreID = CType(cboNieuwAlbumGenre.SelectedItem, clsGenre).GenreID
        End If

    End Sub

    Public Sub EnableDisableControls()

        ' An album can only be saved once it has at least one song.
        If lvwLiedjes.Items.Count > 0 Then
            btnNieuwAlbum.Enabled = True
        Else
            btnNieuwAlbum.Enabled = False
        End If

    End Sub

    Public Sub resetInputFields()

        txtNieuwAlbumNaam.Text = ""
        txtNieuwAlbumProductieHuis.Text = ""
        txtNieuwAlbumProductieJaar.Text = ""
        lvwLiedjes.Items.Clear()

        EnableDisableControls()

    End Sub

    Private Sub btnVoegLiedToe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoegLiedToe.Click

        Dim errorMessage As String

        If txtTitelLied.Text = "" Then
            MessageBox.Show("Vul een titel in")
        ElseIf valideerLied(txtDuurLied.Text, errorMessage) = False Then
            MessageBox.Show("Vul duur lied in")
        Else
            VoegLiedToe()
        End If

        EnableDisableControls()

    End Sub

    Private Sub btnWijzigLied_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWijzigLied.Click

        WijzigLied()
        EnableDisableControls()
    End Sub

    Private Sub btnVerwijderLied_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerwijderLied.Click

        VerwijderLied()
        EnableDisableControls()

    End Sub

    Private Sub btnNieuwAlbum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNieuwAlbum.Click

        ' Saving only happens while mbUitgevoerd is False.
        If Not (mbUitgevoerd) Then
            If Me.Validatie = True Then
                voerUitOpDatabase()
                resetInputFields()
                toevoegIdIngeven()
            End If
        End If

    End Sub

    Private Sub groepUitvoerenOpDatabase()
        Try
            If chbNieuweGroep.Checked Then 'voeg nieuwgroep in database en instantieer een object als uitvoering
                Dim alGroepen As ArrayList = clsGroepDA.GetGroepen()
                Dim groepID As String
                Dim groepNaam As String
                groepID = clsGroepDA.getVolgendGroepId()
                groepNaam = cboGroepNaam.Text
                ' A new group takes its name from the text typed into cboGroepNaam and its
                ' member count from txtAantalLeden.
                Dim oGroep As New clsGroep(groepID, groepNaam, txtAantalLeden.Text)
                clsGroepDA.VoegGroepToe(oGroep)
                ' Every performance of this album is linked to the group ID kept here.
                mUitvoeringGroepID = groepID
            Else
                Dim oGroep As clsGroep = CType(cboGroepNaam.SelectedItem, clsGroep)
                mUitvoeringGroepID = oGroep.GroepID
            End If
        Catch ex As Exception
            ' Errors are shown and passed on, so voerUitOpDatabase stores no album and songs
            ' without their group.
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Er tradt een fout op bij het toevoegen van de artiestgegevens in de database")
            Throw
        End Try
    End Sub

    Private Sub VoegLiedToe()

        Dim s As ListViewItem
        btnVerwijderLied.Enabled = True
        btnWijzigLied.Enabled = True
        ' The button state here still counts the song list before this song is added. The
        ' click handler updates it again afterwards.
        EnableDisableControls()
        Dim oLied As New clsLied("", "", "")
        oLied.LiedNaam = txtTitelLied.Text
        oLied.LiedDuur = txtDuurLied.Text

        txtTitelLied.Text = ""
        txtDuurLied.Text = ""

        s = New ListViewItem
        s.Text = oLied.LiedNaam
        s.SubItems.Add(oLied.LiedDuur)
        lvwLiedjes.Items.Add(s)

    End Sub

    Private Sub WijzigLied()

        If lvwLiedjes.SelectedItems.Count Then
            Dim selectedItem As New ListViewItem
            selectedItem = lvwLiedjes.SelectedItems(0)
            selectedItem.Text = txtTitelLied.Text
            selectedItem.SubItems(1).Text = txtDuurLied.Text

        End If

    End Sub

    Private Sub VerwijderLied()
        ' The button state here still counts the row about to be removed. The click handler
        ' calls EnableDisableControls again afterwards.
        EnableDisableControls()

        If lvwLiedjes.SelectedItems.Count Then
            lvwLiedjes.Items.Remove(lvwLiedjes.SelectedItems(0))
        End If

        ' An empty list leaves nothing to edit or delete. VoegLiedToe enables these buttons
        ' again.
        If lvwLiedjes.Items.Count = 0 Then
            btnVerwijderLied.Enabled = False
            btnWijzigLied.Enabled = False
        End If

    End Sub

    Private Sub liedjes_uitvoeringenUitvoerenOpDatabase()
        Dim s As ListViewItem
        Dim liedTitel, liedDuur, liedID As String
        Dim oLied As clsLied
        For Each s In lvwLiedjes.Items
            liedTitel = s.Text
            liedDuur = s.SubItems.Item(1).Text
            ' Each song gets its own ID, requested inside the loop just before that song is
            ' stored.
            liedID = clsLiedDA.getVolgendLiedId
            oLied = New clsLied(liedID, liedTitel, liedDuur)
            ' A failed song insert is shown and then skipped over, with no performance for that
            ' song, and the loop goes on with the next song.
            Try
                clsLiedDA.VoegLiedToe(oLied)
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Er tradt een fout op bij het toevoegen van de liedjes in de database " & s.Text & " " & s.SubItems.Item(1).Text & " .")
                Continue For
            End Try
            'hier moeten ook de uitvoeringen aan de database toegevoegd worden(waarin de liedjes worden toe gekoppeld aan de artiestgroep)
            Try
                voegUitvoeringToe(oLied)
            Catch ex As Exception
                MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Er tradt een fout op bij het toevoegen van de uitvoeringen in de database")
            End Try

        Next
    End Sub

    Private Sub voegUitvoeringToe(ByVal oLied As clsLied)

        Try
            'hier wordt van elk lied een uitvoering gemaakt en aan de tabel uitvoeringen toegevoegd

            Dim uitvoeringID, groepID, liedID, genreID, albumID As String

            If cboNieuwAlbumGenre.SelectedIndex <> -1 Then
                ' The genre ID is taken for every song from the chosen clsGenre object, as
                ' albumUitvoerenOpDatabase does.
                mUitvoeringGenreID = CType(cboNieuwAlbumGenre.SelectedItem, clsGenre).GenreID
            Else
                ' With no genre chosen, the performances get genre "1".
                mUitvoeringGenreID = 1  'als er geen genre gekozen is wordt automatisch het eerste genre genomen

            End If
            ' Every song gets a fresh performance ID, so one album gives as many performances
            ' as there are songs.
            uitvoeringID = clsUitvoeringDA.getVolgendUitvoeringId()
            'hier maken we een component die wordt voorgesteld door de artiestgroep(tussentabel uitvoering). Deze component hebben we nodig om een uitvoerder toe te kennen aan het lied dat op het album zal komen
            groepID = mUitvoeringGroepID
            liedID = oLied.LiedID
            genreID = mUitvoeringGenreID
            albumID = txtToevoegId.Text
            Dim oUitvoering As New clsUitvoering(uitvoeringID, groepID, liedID, genreID, albumID)
            clsUitvoeringDA.VoegUitvoeringToe(oUitvoering)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Er tradt een fout op bij het toevoegen van de uitvoeringen in de database")
        End Try
    End Sub

    Private Sub albumUitvoerenOpDatabase()

        Try

            If cboNieuwAlbumGenre.SelectedIndex <> -1 Then
                Dim oGenre As clsGenre = CType(cboNieuwAlbumGenre.SelectedItem, clsGenre)
                ' The album's genre comes from the bound clsGenre object itself, not from the
                ' list position.
                mUitvoeringGenreID = oGenre.GenreID
            Else
                MessageBox.Show("Kies een albumgenre")
            End If
            'we maken een instance van het object album die we dan kunnen toekennen aan de tabel 

            Dim oAlbum As clsAlbum
            Dim albumID, albumNaam, albumProductieJaar, albumproductieHuis, aantalLiedjes, locatieID, uploadPath, genreId As String
            albumID = txtToevoegId.Text
            albumNaam = txtNieuwAlbumNaam.Text
            albumProductieJaar = txtNieuwAlbumProductieJaar.Text
            albumproductieHuis = txtNieuwAlbumProductieHuis.Text
            ' The song count is stored as text.
            aantalLiedjes = lvwLiedjes.Items.Count
            genreId = mUitvoeringGenreID
            Dim oLocatie As clsLocatie = CType(cboNieuwAlbumLocatie.SelectedItem, clsLocatie)
            locatieID = oLocatie.Id
            ' Every album is stored with this same fixed upload path.
            uploadPath = "een of ander pad"
            oAlbum = New clsAlbum(albumID, albumNaam, albumProductieJaar, albumproductieHuis, aantalLiedjes, genreId, locatieID, uploadPath)
            clsAlbumDA.VoegAlbumToe(oAlbum)

            ' The event is raised only after VoegAlbumToe returns without an exception.
            RaiseEvent AlbumToegevoegd()

        Catch ex As Exception

            MessageBox.Show("Er tradt een onverwachte fout op bij het toevoegen van het Album")
            ' Passed on, so voerUitOpDatabase stores no songs and performances for a missing album.
            Throw

        End Try
    End Sub

    Private Function checkFieldsNotEmpty() As Boolean

        ' Checks if all textboxes are not empty.

        If txtNieuwAlbumProductieJaar.Text.Length = 0 _
           Or txtNieuwAlbumProductieHuis.Text.Length = 0 _
           Or txtNieuwAlbumNaam.Text.Length = 0 Then

            MsgBox("Gelieve alle velden in te vullen.", MsgBoxStyle.OkOnly, "Gegevens onvolledig")
            Return False
        Else
            Return True
        End If
    End Function

    Private Function checkMaxChar(ByVal sString As String, ByVal iMax As Integer) As Boolean

        If sString.Length > iMax Then
            MsgBox(sString & " is geen geldige ingave." & vbCrLf & vbCrLf & _
                   "Gelieve niet meer dan " & iMax & " karakters in te vullen.", MsgBoxStyle.OkOnly, "Ongeldige invoergegevens.")
            Return False
        End If
        Return True
    End Function

    Private Sub CheckUitgevoerdOpDatabase(ByVal e As System.ComponentModel.CancelEventArgs)

        If mbUitgevoerd = False Then

            ' Gewijzigde gegevens worden nog niet uitgevoerd op de database.
            Dim mbsResult As MsgBoxResult = MessageBox.Show(Me, "De veranderingen zijn nog niet uitgevoerd op de database, wilt u dat nu doen?", "Database update pending.", MessageBoxButtons.YesNo)
            Select Case mbsResult
                Case MsgBoxResult.Yes
                    ' Answering Yes cancels the close and keeps the form open.
                    e.Cancel = True

                Case MsgBoxResult.No

            End Select
        End If

    End Sub

    Private Function Validatie() As Boolean

        ' Without a genre nothing is stored.
        If cboNieuwAlbumGenre.SelectedIndex = -1 Then
            MessageBox.Show("Kies een albumgenre")
            Return False
        End If
        ' VB "And" does not short-circuit, so ControleerLocatie runs and may show its own
        ' message even when checkFieldsNotEmpty already failed. If either check fails, the
        ' function returns the default False.
        If checkFieldsNotEmpty() And ControleerLocatie(cboNieuwAlbumLocatie.SelectedItem) Then
            Return True
        End If

    End Function

#End Region

#Region "Validatie functions"

    Private Function valideerAlbumNaam(ByVal sAlbumNaam As String, ByRef errorMessage As String) As Boolean
        'hier moeten we nu de database checken op reeds bestaande albumnamen
        Dim oAlbumsList As ArrayList = clsAlbumDA.GetAlbums
        Dim isValide As Boolean = True
        Dim oAlbum As clsAlbum
        For Each oAlbum In oAlbumsList
            ' Names are compared without regard to case, and a message box appears for every
            ' matching album.
            If oAlbum.AlbumNaam.ToLower = sAlbumNaam.ToLower Then
                isValide = False
                MsgBox("Kies een andere albumnaam", MsgBoxStyle.OkOnly, "Albumnaam reeds in database")
            End If
        Next
        ' The error text is always filled in, even when the name is valid. Callers only use it
        ' on failure.
        errorMessage = sAlbumNaam & " bestaat al als albumnaam... kies een andere albumnaam."
        Return isValide
    End Function

    Private Sub txtNieuwAlbumNaam_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNieuwAlbumNaam.Validating

        Dim errorMsg As String
        Dim isValide As Boolean = valideerAlbumNaam(txtNieuwAlbumNaam.Text, errorMsg)
        If isValide = False Then
            ' Cancelling keeps focus in the text box until the name is accepted.
            e.Cancel = True
            txtNieuwAlbumNaam.Select(0, txtNieuwAlbumNaam.Text.Length)
            ErrorProvider1.SetError(txtNieuwAlbumNaam, errorMsg)
        End If
    End Sub

    Private Sub txtNieuwAlbumNaam_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNieuwAlbumNaam.Validated
        ErrorProvider1.SetError(txtNieuwAlbumNaam, "")
    End Sub

    Private Function valideerProductieJaar(ByVal sProductieJaar As String, ByRef errorMessage As String) As Boolean
        'hier moet er natuurlijk een integer worden meegegeven . Ook is het nodig om het jaartal te controleren.

        If txtNieuwAlbumProductieJaar.Text.Length = 0 Then
            errorMessage = "U moet een jaartal invullen."
            Return False
        End If

        If IsNumeric(txtNieuwAlbumProductieJaar.Text) Then
            ' Any numeric text of one to four characters passes, so "1999" and "12" are
            ' accepted and "19999" is not. The check reads the text box, not the parameter.
            If txtNieuwAlbumProductieJaar.Text.Length < 5 Then
                Return True
            Else : errorMessage = "Een productiejaar van 4 cijfers..."
            End If

        Else : errorMessage = "Productiejaar moet een jaartal zijn."

        End If
        Return (False)
    End Function

    Private Sub txtNieuwAlbumProductieJaar_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNieuwAlbumProductieJaar.Validating

        Dim errorMsg As String
        Dim isValide As Boolean = valideerProductieJaar(txtNieuwAlbumProductieJaar.Text, errorMsg)
        If isValide = False Then
            e.Cancel = True
            txtNieuwAlbumProductieJaar.Select(0, txtNieuwAlbumProductieJaar.Text.Length)
            ErrorProvider1.SetError(txtNieuwAlbumProductieJaar, errorMsg)
        End If
    End Sub

    Private Sub txtNieuwAlbumProductieJaar_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNieuwAlbumProductieJaar.Validated
        ErrorProvider1.SetError(txtNieuwAlbumProductieJaar, "")

    End Sub

    ''' <summary>
    ''' A duration passes when it is non-empty, at most 8 characters and contains a colon
    ''' anywhere. "3:34" passes and "334" fails.
    ''' </summary>
    Private Function valideerLied(ByVal duurLied As String, ByRef errorMessage As String) As Boolean
        'het moet duidelijk worden dat een hh:mm format wordt gebruikt

        If txtDuurLied.Text.Length = 0 Then
            errorMessage = "Duur lied moet ingevuld worden"
            Return False

        ElseIf checkMaxChar(txtDuurLied.Text, 30) = False Then
            errorMessage = "Naam lied mag niet meer dan 30 karakters bevatten."
            Return False
        ElseIf checkMaxChar(txtDuurLied.Text, 8) = False Then
            Return False
        Else
            Dim dotPos As Integer = 0
            dotPos = duurLied.IndexOf(":")

            If dotPos > -1 Then
                errorMessage = "Duur lied moet geldig genoteerd zijn" & vbCr & "Bijvoorbeeld '03:34' "
                Return True
            Else : errorMessage = "Duur lied moet geldig genoteerd zijn" & vbCr & "Bijvoorbeeld '03:34' "
                Return False
            End If

        End If

    End Function

    Private Sub txtDuurLied_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDuurLied.Validating

        Dim errorMsg As String
        Dim isValide As Boolean = valideerLied(txtDuurLied.Text, errorMsg)
        If isValide = False Then
            e.Cancel = True
            txtDuurLied.Select(0, txtDuurLied.Text.Length)
            ErrorProvider1.SetError(txtDuurLied, errorMsg)
        End If

    End Sub

    Private Sub txtDuurLied_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuurLied.Validated

        ErrorProvider1.SetError(txtDuurLied, "")

    End Sub

#End Region

#Region "Libje voor databinding"

    Private Function ControleerLocatie(ByVal oLocatie As clsLocatie) As Boolean

        ' The parameter is overwritten with the combo's selected item, so the value passed in
        ' does not matter.
        oLocatie = CType(cboNieuwAlbumLocatie.SelectedItem, clsLocatie)
        ' A location is full when one more album would pass its maximum. With MaxAantal 10 and
        ' 10 albums stored, 10 < 11 rejects it; with 9 stored, 10 < 10 is false and the album
        ' is accepted.
        If oLocatie.MaxAantal < (clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id).Count + 1) Then
            MsgBox(("Aantal: " & clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id).Count & "    Maximum: " & oLocatie.MaxAantal), MsgBoxStyle.OkCancel, "Het maximum aantal albums op die locatie is reeds bereikt, gelieve een andere locatie te kiezen")
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub BindGenreComboBox()
        'hier halen we alle mogelijke genres op uit de tabel genres. We vullen hier dan een dropdown list mee
        Dim genres As ArrayList = clsGenreDA.GetGenres()
        ' Binding a non-empty list selects its first item, which raises SelectedIndexChanged.
        cboNieuwAlbumGenre.DataSource = genres

    End Sub

    Private Sub BindLocatieComboBox()
        'hier halen we alle mogelijke locaties op. We vullen hier dan een dropdown list mee. Nu worden clsLocatie objects meegegeven met GetLocaties
        Dim locaties As ArrayList = clsLocatieDA.GetLocaties()
        cboNieuwAlbumLocatie.DataSource = locaties

    End Sub

    Private Sub BindGroepenCombobox()

        Dim alGroepen As ArrayList = clsGroepDA.GetGroepen()
        cboGroepNaam.DataSource = alGroepen

    End Sub

    Private Sub toevoegIdIngeven()
        'Hier halen we de max id op van de tabel albums. De volgende ID krijgt die id + 1
        txtToevoegId.Text = clsAlbumDA.getVolgendAlbumId
    End Sub

    Private Sub opVullen()
        BindGenreComboBox()
        BindLocatieComboBox()
        BindGroepenCombobox()
    End Sub

    'Database operaties

    Private Sub voerUitOpDatabase()
        Try
            'nu we alle gegevens in de gui hebben kunnen we de objecten in de DB steken
            groepUitvoerenOpDatabase() 'als er een nieuwe groep werd toegevoegd kunnen er een heleboel liedjes en uitvoeringen toegevoegd worden aan die nieuwe groep
            ' The album is stored before the songs and performances, because each performance
            ' carries the album ID taken from txtToevoegId.
            albumUitvoerenOpDatabase()
            'voorlopig hebben we alle liedjes op 1 album
            'we maken een nieuwe liedje obejct en een nieuwe uitvoering object en insreten in de database. We hebben daar nog de AlbumID nodig
            liedjes_uitvoeringenUitvoerenOpDatabase() 'de liedjes moeten geinsert worden vooraleer de uitvoeringen kunnen geinsert worden omwille van de primary key referentie

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Fout bij uitvoeren data op database.")
        End Try
    End Sub

#End Region
End Class
