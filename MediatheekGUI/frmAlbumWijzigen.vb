' Edits one stored album: the constructor loads it by ID, and Load fills the text boxes, the
' genre, location, group and song combos and a song list. The album-save button is enabled only
' while the database holds an uitvoering for the album. Adding, changing or removing a song writes
' to the database at once. The group and album fields are written only by voerUitOpDatabase, group
' first, with mUitvoeringGroepId passing the group ID between the two steps. mbUitgevoerd records
' a successful save so closing stops asking, and Validating handlers hold focus in the name, year
' and duration boxes until their values pass.
Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Public Class frmAlbumWijzigen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Loads the album by ID and keeps the first element of the returned list; Load and most
    ''' members read mGegevenAlbum, and this constructor is the only code here that sets it before
    ''' the form is shown.
    ''' </summary>
    Public Sub New(ByVal sAlbumID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.mGegevenAlbum = DirectCast(clsAlbumDA.GetAlbumByID(sAlbumID)(0), clsAlbum)

    End Sub

#Region "Private variabelen"
    ''' <summary>
    ''' The album as loaded; albumUitvoerenOpDatabase replaces it with the saved album, so the
    ''' duplicate-name and location checks then compare against the saved values.
    ''' </summary>
    Private mGegevenAlbum As clsAlbum
    ''' <summary>
    ''' Becomes True once a save has got through WijzigAlbum; while it is False, closing the form
    ''' asks whether to save.
    ''' </summary>
    Private mbUitgevoerd As Boolean = False
    ''' <summary>
    ''' Group ID chosen or created by groepUitvoerenOpDatabase and read afterwards by
    ''' albumUitvoerenOpDatabase; it keeps its previous value if the group step fails.
    ''' </summary>
    Private mUitvoeringGroepId As String = ""
    ''' <summary>
    ''' Genre ID written into the album row; it keeps its previous value, at first an empty string,
    ''' when no genre is selected at save time.
    ''' </summary>
    Private mUitvoeringGenreId As String = ""

    ''' <summary>
    ''' Holds the name and duration of the last list row clicked; only lvwLiedjes_Click writes it.
    ''' </summary>
    Private moCurrentSelectedLied As New clsLied("", "", "0:00")

#End Region

#Region "Eventen"
    ''' <summary>
    ''' Raised after each save that WijzigAlbum accepted.
    ''' </summary>
    Public Event AlbumGewijzigd()
#End Region

#Region "eventhandlers"
    Private Sub frmAlbumWijzigen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs before the controls are filled, since it needs only mGegevenAlbum.
        Me.EnableDisableControls()

        Me.txtWijzigId.Text = Me.mGegevenAlbum.AlbumId
        Me.opVullen(Me.mGegevenAlbum)
    End Sub

    Private Sub frmAlbumWijzigen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Answering Yes cancels the close even when the save succeeds. The next close no longer
        ' prompts, because mbUitgevoerd is then True.
        ' Mono validates every field when a form closes, and the main window every field of the
        ' screens inside it. As on Windows, an empty year or duration does not keep this screen open;
        ' a screen that stays open keeps checking them.
        e.Cancel = False
        Me.CheckUitgevoerdOpDatabase(e)
        Me.txtWijzigAlbumProductieJaar.CausesValidation = e.Cancel
        Me.txtDuurLied.CausesValidation = e.Cancel
    End Sub

    Private Sub chbNieuweGroep_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbNieuweGroep.CheckedChanged
        ' Checking the box starts a new group: the member count becomes editable and the name is
        ' cleared for typing. Unchecking puts back the name of the group used by the album's first
        ' uitvoering.
        If Me.chbNieuweGroep.Checked = True Then
            Me.txtAantalLeden.Enabled = True
            Me.cboGroepNaam.Text = ""
        ElseIf Me.chbNieuweGroep.Checked = False Then
            Me.GroepOphalen()
        End If
    End Sub
    Private Sub cboGroepNaam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroepNaam.SelectedIndexChanged
        Dim oGroep As clsGroep
        ' Shows the member count of the group picked in the list. Binding the group list in
        ' BindGroepenCombobox also raises this event for the first group.
        oGroep = CType(Me.cboGroepNaam.SelectedItem, clsGroep)
        Me.txtAantalLeden.Text = oGroep.AantalLeden

    End Sub
    Private Sub lvwLiedjes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwLiedjes.Click


        ' With several rows selected, each pass overwrites the fields, so the last selected row
        ' ends up in the name and duration boxes. SubItems(0) is the row's own text, the song
        ' name.
        If Me.lvwLiedjes.SelectedItems.Count <> 0 Then

            Dim lvwItem As ListViewItem
            For Each lvwItem In Me.lvwLiedjes.SelectedItems

                Me.moCurrentSelectedLied.LiedNaam = lvwItem.SubItems(0).Text
                Me.moCurrentSelectedLied.LiedDuur = lvwItem.SubItems(1).Text

                Me.cboLiedNaam.Text = Me.moCurrentSelectedLied.LiedNaam
                Me.txtDuurLied.Text = Me.moCurrentSelectedLied.LiedDuur

            Next

        End If
    End Sub

    Private Sub cboLiedNaam_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLiedNaam.SelectedIndexChanged
        ' Picking a known song fills in its stored duration; BindLiedjesCombobox blanks the
        ' duration again after binding triggers this.
        Dim oLied As clsLied = CType(Me.cboLiedNaam.SelectedItem, clsLied)
        Me.txtDuurLied.Text = oLied.LiedDuur
    End Sub

    ''' <summary>
    ''' Asks the database, not the list, on every call: the album-save button is enabled when at
    ''' least one uitvoering exists for the album, and disabled at zero. Since song changes are
    ''' stored at once, the button follows adding and removing songs.
    ''' </summary>
    Public Sub EnableDisableControls()
        Dim liUitvoeringen As ArrayList = clsUitvoeringDA.GetUitvoeringenByAlbumID(Me.mGegevenAlbum.AlbumId)
        If liUitvoeringen.Count > 0 Then
            Me.btnWijzigAlbum.Enabled = True
        ElseIf liUitvoeringen.Count = 0 Then
            Me.btnWijzigAlbum.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Clears the name, ProductieHuis and year boxes and the song rows; the button state afterwards
    ''' still depends on stored uitvoeringen, not on the emptied list.
    ''' </summary>
    Public Sub resetInputFields()
        Me.txtWijzigAlbumNaam.Text = ""
        Me.txtWijzigAlbumProductieHuis.Text = ""
        Me.txtWijzigAlbumProductieJaar.Text = ""
        Me.lvwLiedjes.Items.Clear()
        EnableDisableControls()
    End Sub
    Private Sub btnVoegLiedToe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVoegLiedToe.Click
        Dim sMessage As String

        ' A song is added only with a title and a duration that valideerLiedDuur accepts. After
        ' adding, the name is cleared and the duration reset to 00:00; the button state is
        ' refreshed on every path.
        If Me.cboLiedNaam.Text = "" Then
            MessageBox.Show("Vul een titel in")

        ElseIf Not valideerLiedDuur(Me.txtDuurLied.Text, sMessage) Then
            MessageBox.Show("Vul duur lied in")

        Else
            Me.VoegLiedToe()
            Me.cboLiedNaam.Text = ""
            Me.txtDuurLied.Text = "00:00"

        End If
        EnableDisableControls()

    End Sub

    Private Sub btnWijzigLied_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWijzigLied.Click
        Me.WijzigLied()

        EnableDisableControls()

    End Sub

    Private Sub btnVerwijderLied_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVerwijderLied.Click

        ' VerwijderLied deletes in the database first, so the refresh after it sees the result.
        Me.VerwijderLied()
        EnableDisableControls()

        ' Selecting the first remaining row keeps a row ready for the edit and delete buttons;
        ' this does not raise Click, so the edit fields are not filled from it.
        If Me.lvwLiedjes.Items.Count <> 0 Then
            Me.lvwLiedjes.Items(0).Selected = True
        End If

    End Sub
    Private Sub btnWijzigAlbum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWijzigAlbum.Click

        ' And does not short-circuit in Visual Basic, so the name check runs even when Validatie
        ' fails, and each failing check can show its own message. The save runs only when both are
        ' True.
        If Me.Validatie() And clsValidatie.checkValidString(Me.txtWijzigAlbumNaam.Text) Then
            Me.voerUitOpDatabase()
        End If
    End Sub
#End Region

#Region "Database functies"
    Private Sub groepUitvoerenOpDatabase()
        Try
            ' A checked box creates a new group with the next free ID, the typed name and the
            ' typed member count; otherwise the group selected in the list is used.
            If Me.chbNieuweGroep.Checked Then
                Dim liGroepen As ArrayList = clsGroepDA.GetGroepen
                Dim oGroep As New clsGroep(CStr(clsGroepDA.getVolgendGroepId), Me.cboGroepNaam.Text, Me.txtAantalLeden.Text)
                clsGroepDA.VoegGroepToe(oGroep)
                mUitvoeringGroepId = oGroep.GroepID
            Else

                Dim oGroep As clsGroep = CType(Me.cboGroepNaam.SelectedItem, clsGroep)
                mUitvoeringGroepId = oGroep.GroepID

            End If
            ' Every uitvoering of the album gets the chosen group. Errors are shown here and not
            ' passed on, so voerUitOpDatabase still continues to the album step.
            clsUitvoeringDA.WijzigUitvoeringenGroepByAlbum(txtWijzigId.Text, mUitvoeringGroepId)

        Catch ex As Exception
            MsgBox(ex.ToString, , "Er tradt een fout op bij het toevoegen van de artiestgegevens in de database [ oGroep in tblGroep ]")
        End Try

    End Sub
    Private Sub VoegLiedToe()
        ' The edit and delete buttons come on before the insert; the EnableDisableControls call
        ' here still sees the database as it was before this song.
        Me.btnVerwijderLied.Enabled = True
        Me.btnWijzigLied.Enabled = True
        EnableDisableControls()
        Dim LiedId As String

        'Neemt de waarde op de juist Plaats in arraylist
        Dim sNewLiedNaam As String
        Dim lvwItem As ListViewItem


        Dim sNewStringLiedDuur As String
        Dim sNewLiedId As String
        Dim oLied As clsLied
        Dim oUitvoering As clsUitvoering


        sNewLiedNaam = Me.cboLiedNaam.Text
        sNewStringLiedDuur = Me.txtDuurLied.Text
        sNewLiedId = clsLiedDA.getVolgendLiedId().ToString()
        ' The three setters below assign name, duration and ID explicitly, so the object holds
        ' each value in its own property whatever the constructor's parameter order.
        oLied = New clsLied(sNewStringLiedDuur, sNewLiedNaam, sNewLiedId)
        oLied.LiedNaam = sNewLiedNaam
        oLied.LiedDuur = sNewStringLiedDuur
        oLied.LiedID = sNewLiedId

        ' Row layout used throughout: text is the name, SubItems(1) the duration, SubItems(2) the
        ' song ID. The row is added before the database calls so voegUitvoeringToe can drop it as
        ' the last row if its insert fails.
        lvwItem = New ListViewItem
        lvwItem.Text = oLied.LiedNaam
        lvwItem.SubItems.Add(oLied.LiedDuur)
        lvwItem.SubItems.Add(oLied.LiedID)
        Me.lvwLiedjes.Items.Add(lvwItem)

        ' The song is stored first, then an uitvoering links it to this album.
        clsLiedDA.VoegLiedToe(oLied)
        voegUitvoeringToe(oLied)

    End Sub
    Private Sub WijzigLied()
        ' Only the first selected row is changed: its name and duration are rewritten, and the
        ' song with the ID in SubItems(2) is saved with the new values. Without a selection
        ' nothing happens.
        If Me.lvwLiedjes.SelectedItems.Count <> 0 Then
            Dim lvwItem, lvwSelectedItem As ListViewItem
            Dim sNewLiedNaam As String
            Dim oLied As clsLied

            lvwItem = New ListViewItem

            lvwSelectedItem = Me.lvwLiedjes.SelectedItems(0)
            lvwSelectedItem.Text = Me.cboLiedNaam.Text
            lvwSelectedItem.SubItems(1).Text = Me.txtDuurLied.Text()

            oLied = New clsLied(Me.lvwLiedjes.SelectedItems(0).SubItems(2).Text, Me.cboLiedNaam.Text, Me.txtDuurLied.Text)
            clsLiedDA.WijzigLied(oLied)
        End If
    End Sub

    Private Sub VerwijderLied()
        ' This refresh runs before anything is deleted; the click handler refreshes again
        ' afterwards.
        Me.EnableDisableControls()
        If Me.lvwLiedjes.SelectedItems.Count <> 0 Then
            ' All uitvoeringen of the selected song are fetched, but only those on this album are
            ' deleted; the song itself and its uitvoeringen on other albums stay in the database.
            Dim liUitvoeringen As ArrayList = clsUitvoeringDA.GetUitvoeringenByLiedID(Me.lvwLiedjes.SelectedItems(0).SubItems(2).Text)
            Dim oUitvoering As clsUitvoering
            For Each oUitvoering In liUitvoeringen
                If oUitvoering.AlbumID = Me.mGegevenAlbum.AlbumId Then
                    clsUitvoeringDA.VerwijderUitvoeringenByID(oUitvoering.UitvoeringID)
                End If

            Next
            Me.lvwLiedjes.Items.Remove(Me.lvwLiedjes.SelectedItems(0))
        End If

        ' With no rows left, editing or removing has nothing to act on, so both buttons are
        ' disabled.
        If Me.lvwLiedjes.Items.Count = 0 Then
            Me.btnVerwijderLied.Enabled = False
            Me.btnWijzigLied.Enabled = False
        End If

    End Sub

    'voegt 1 lied toe
    Private Sub voegUitvoeringToe(ByVal oLied As clsLied)

        Dim sAangepasteGenreId, sAangepasteGroepId As String
        Try
            'genre ok voor database
            If Me.cboWijzigAlbumGenre.SelectedIndex <> -1 Then
                ' The genre ID is the chosen genre's own id. With no selection the variable stays
                ' Nothing.
                sAangepasteGenreId = CType(Me.cboWijzigAlbumGenre.SelectedItem, clsGenre).GenreID
            End If
            'groep OK voor database
            If Me.cboGroepNaam.SelectedIndex <> -1 Then
                ' The group ID is likewise the chosen group's own id.
                sAangepasteGroepId = CType(Me.cboGroepNaam.SelectedItem, clsGroep).GroepID
            End If
            ' The new uitvoering takes the next uitvoering ID and links the song, this album and
            ' whatever group and genre are currently selected on the form.
            Dim oUitvoering As New clsUitvoering(clsUitvoeringDA.getVolgendUitvoeringId, sAangepasteGroepId, oLied.LiedID, sAangepasteGenreId, Me.mGegevenAlbum.AlbumId)
            clsUitvoeringDA.VoegUitvoeringToe(oUitvoering)
        Catch ex As Exception
            ' The song's row, added last, goes again, as the song is not on the album.
            Me.lvwLiedjes.Items.RemoveAt(Me.lvwLiedjes.Items.Count - 1)
            MsgBox(ex.ToString, , "Er tradt een fout op bij het toevoegen van de uitvoeringen in de database")
        End Try
    End Sub

    Private Sub uitvoeringenUitvoerenOpDatabase()
        Dim sAangepasteGenreId, sAangepasteGroepId As String
        Try
            ' Inserts a new uitvoering with a fresh ID for every row in the list, whatever
            ' uitvoeringen already exist. The first failure ends the loop, and earlier inserts
            ' remain.
            For Each lvwItem As ListViewItem In Me.lvwLiedjes.Items
                'genre ok voor database
                If Me.cboWijzigAlbumGenre.SelectedIndex <> -1 Then
                    sAangepasteGenreId = CType(Me.cboWijzigAlbumGenre.SelectedItem, clsGenre).GenreID
                End If
                'groep OK voor database
                If Me.cboGroepNaam.SelectedIndex <> -1 Then
                    sAangepasteGroepId = CType(Me.cboGroepNaam.SelectedItem, clsGroep).GroepID
                End If
                Dim oUitvoering As New clsUitvoering(clsUitvoeringDA.getVolgendUitvoeringId, sAangepasteGroepId, lvwItem.SubItems(2).Text, sAangepasteGenreId, Me.mGegevenAlbum.AlbumId)
                clsUitvoeringDA.VoegUitvoeringToe(oUitvoering)
            Next
        Catch ex As Exception
            MessageBox.Show("Er tradt een fout op bij het toevoegen van de uitvoeringen in de database")
        End Try
    End Sub
    Private Sub albumUitvoerenOpDatabase()
        Try
            Dim sId, sTitel, sJaar, sHuis, sAantal, sGenre, sLocatie, sPad As String
            Dim oAlbum As clsAlbum
            Dim oLocatie As clsLocatie
            ' With no genre selected, mUitvoeringGenreId keeps its earlier value.
            If Me.cboWijzigAlbumGenre.SelectedIndex <> -1 Then
                Dim oGenre As clsGenre = CType(Me.cboWijzigAlbumGenre.SelectedItem, clsGenre)
                Me.mUitvoeringGenreId = oGenre.GenreID
            End If
            ' This reassigns the uitvoeringen with the ID that groepUitvoerenOpDatabase left,
            ' which is why that step runs first.
            If Me.cboGroepNaam.SelectedIndex <> -1 Then
                clsUitvoeringDA.WijzigUitvoeringenGroepByAlbum(txtWijzigId.Text, mUitvoeringGroepId)
            End If

            sId = Me.txtWijzigId.Text
            sTitel = Me.txtWijzigAlbumNaam.Text
            sJaar = Me.txtWijzigAlbumProductieJaar.Text
            sHuis = Me.txtWijzigAlbumProductieHuis.Text
            ' The count is the number of uitvoeringen the database holds for the album, converted
            ' implicitly to a string; with 12 stored it becomes 12.
            sAantal = clsUitvoeringDA.GetUitvoeringenByAlbumID(Me.txtWijzigId.Text).Count
            sGenre = Me.mUitvoeringGenreId
            ' With no location selected, reading Id throws; the catch shows the message, nothing
            ' is written and mbUitgevoerd stays False.
            oLocatie = CType(Me.cboWijzigAlbumLocatie.SelectedItem, clsLocatie)
            sLocatie = oLocatie.Id
            sPad = "een of ander pad"
            ' Argument order: ID, title, year, ProductieHuis, count, genre, location, path.
            oAlbum = New clsAlbum(sId, sTitel, sJaar, sHuis, sAantal, sGenre, sLocatie, sPad)
            clsAlbumDA.WijzigAlbum(oAlbum)
            Me.mGegevenAlbum = oAlbum
            mbUitgevoerd = True
            ' Set and raised only when WijzigAlbum returned without an exception, so closing
            ' still asks after a failed save, and listeners can refresh.
            RaiseEvent AlbumGewijzigd()
        Catch ex As Exception
            MsgBox(ex.ToString, , "Er tradt een onverwachte fout op bij het wijzigen van het Album")
        End Try

    End Sub

    Private Function Validatie() As Boolean
        ' All three checks run because And does not short-circuit, and each failure shows its own
        ' box. ControleerLocatie reads the combo itself, whatever is passed to it. When any check
        ' fails, the function ends without Return and yields False.
        If checkFieldsNotEmpty() And checkMaxChar() And Me.ControleerLocatie(CType(Me.cboWijzigAlbumLocatie.SelectedItem, clsLocatie), Me.mGegevenAlbum) Then
            Return True
        End If
    End Function
#End Region

#Region "Validateren van inputvelden"
    Private Function checkFieldsNotEmpty() As Boolean
        ' Year, ProductieHuis and album name must each have at least one character.
        If Me.txtWijzigAlbumProductieJaar.Text.Length = 0 Or Me.txtWijzigAlbumProductieHuis.Text.Length = 0 Or Me.txtWijzigAlbumNaam.Text.Length = 0 Then
            MsgBox("Gelieve alle velden in te vullen.", , "Ongeldige invoergegevens.")
            Return False
        Else : Return True
        End If
    End Function

    Private Function checkMaxChar() As Boolean
        ' ProductieHuis and album name may have up to 50 characters; 51 fails.
        If Me.txtWijzigAlbumProductieHuis.Text.Length > 50 Or Me.txtWijzigAlbumNaam.Text.Length > 50 Then
            MsgBox("Gelieve niet meer dan 50 karakters in te vullen.", , "Ongeldige invoergegevens.")
            Return False
        Else : Return True
        End If
    End Function

    Private Function checkMaxChar(ByVal sString As String, ByVal iMax As Integer) As Boolean
        ' Shows its own message naming the text and the limit, and sets no error text for the
        ' caller.
        If sString.Length > iMax Then
            MsgBox(sString & " is geen geldige ingave." & vbNewLine & vbNewLine & "Gelieve niet meer dan " & iMax & " karakters in te vullen.", , "Ongeldige invoergegevens.")
            Return False
        Else : Return True
        End If
    End Function
#End Region

#Region "Validatie voor data invoeren in database"
    ' Check of het aantal liedjes minstens 1 is
    Private Sub CheckAantalLiedjes(ByVal e As System.ComponentModel.CancelEventArgs)
        ' With an empty song list, the OK answer cancels the event, moves focus to the song name
        ' and selects a prompt text so typing replaces it. The box has only an OK button, so the
        ' other cases take no action.
        If Me.lvwLiedjes.Items.Count = 0 Then
            Dim iAntwoord As DialogResult
            Dim sMessage As String = "Je moet eerst minstens 1 liedje toevoegen aan het album."
            Dim sTitel As String = "Albumgegevens onvolledig."
            iAntwoord = MessageBox.Show(Me, sMessage, sTitel, MessageBoxButtons.OK)
            Select Case iAntwoord
                Case DialogResult.OK
                    e.Cancel = True

                    Me.cboLiedNaam.Focus()
                    Me.cboLiedNaam.Text = "vul liedje in"
                    Me.cboLiedNaam.SelectAll()
                Case DialogResult.CANCEL
                Case DialogResult.ABORT
                Case DialogResult.IGNORE
                Case DialogResult.NO
                Case DialogResult.NONE
                Case DialogResult.RETRY
                Case DialogResult.YES
            End Select
        ElseIf Me.lvwLiedjes.Items.Count > 0 Then
        End If
    End Sub

    ' rekent uit of alle uitvoeringen werden uitgevoerd op het moment dat het form word gesloten
    Private Sub CheckUitgevoerdOpDatabase(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Songs were already written when added, changed or removed, so the pending save concerns
        ' the group and album fields. Yes keeps the form open and saves when Validatie passes; No
        ' lets the close go ahead without saving. Once a save has succeeded, no question is asked,
        ' even after later edits.
        If Not mbUitgevoerd Then
            Dim iAntwoord As DialogResult
            Dim sMessage As String = "De veranderingen zijn nog niet uitgevoerd op de database, wilt u dat nu doen?"
            Dim sTitel As String = "Database update pending."

            iAntwoord = MessageBox.Show(Me, sMessage, sTitel, MessageBoxButtons.YesNo)
            Select Case iAntwoord
                Case DialogResult.YES
                    e.Cancel = True
                    If Me.Validatie = True Then
                        voerUitOpDatabase()
                    End If
                Case DialogResult.NO
            End Select
        End If
    End Sub


    Private Function valideerAlbumNaam(ByVal sAlbumNaam As String, ByRef errorMessage As String) As Boolean
        Dim ReturnValue As Boolean = True
        ' Emptiness is checked on the text box, not on the parameter; the only caller passes that
        ' same text.
        If Me.txtWijzigAlbumNaam.Text.Length = 0 Then
            errorMessage = "Albumnaam moet ingevuld worden"
            Return False
        End If
        'Albums met de zelfde albumnaam niet laten toevoegen
        Dim liAlb As ArrayList = clsAlbumDA.GetAlbums
        Dim oAlb As clsAlbum
        ' Albums whose name equals this album's stored name, ignoring case, are skipped, so
        ' keeping the current name passes. Any other album with the new name fails: renaming to
        ' thriller when Thriller exists shows a box and returns False.
        For Each oAlb In liAlb
            If oAlb.AlbumNaam.ToLower() <> Me.mGegevenAlbum.AlbumNaam.ToLower() Then
                If oAlb.AlbumNaam.ToLower() = sAlbumNaam.ToLower() Then
                    ReturnValue = False
                    MsgBox("Kies een andere albumnaam", , "Albumnaam reeds in database")
                End If
            End If
        Next
        ' The error text is set on every path that gets here; the Validating handler uses it only
        ' when the result is False.
        errorMessage = sAlbumNaam & " bestaat al als albumnaam... kies een andere albumnaam."
        Return ReturnValue
    End Function

    Private Sub txtWijzigAlbumNaam_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWijzigAlbumNaam.Validating
        Dim msg As String
        If Me.valideerAlbumNaam(Me.txtWijzigAlbumNaam.Text, msg) = False Then
            ' Cancelling keeps focus in the box; the text is selected, and the error icon shows
            ' msg until the Validated handler clears it.
            e.Cancel = True
            'Select and describe error
            Me.txtWijzigAlbumNaam.Select(0, Me.txtWijzigAlbumNaam.Text.Length)
            ErrorProvider1.SetError(Me.txtWijzigAlbumNaam, msg)
        End If

    End Sub

    'Remove any error message When the textbox has passed validation.
    Private Sub txtWijzigAlbumNaam_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWijzigAlbumNaam.Validated
        ErrorProvider1.SetError(Me.txtWijzigAlbumNaam, "")
    End Sub


    Private Function ControleerLocatie(ByVal oLocatie As clsLocatie, ByVal oAlbum As clsAlbum) As Boolean

        oLocatie = CType(Me.cboWijzigAlbumLocatie.SelectedItem, clsLocatie)

        ' A move to another location must leave room there: with MaxAantal 10 and 10 albums
        ' stored, 10 < 11 fails, while with 9 stored, 10 < 10 is False and the move passes.
        ' Keeping the same location needs no count, as the album is already counted there.
        If oAlbum.LocatieId <> oLocatie.Id Then
            If oLocatie.MaxAantal < (clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id).Count + 1) Then
                ' The OKCancel answer is not read; the result is False either way.
                MsgBox("Aantal: " & clsAlbumDA.GetAlbumsByLocatieID(oLocatie.Id).Count & "    Maximum: " & oLocatie.MaxAantal, MsgBoxStyle.OKCancel, "Het maximum aantal albums op die locatie is reeds bereikt, gelieve een andere locatie te kiezen")
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function

    Private Function valideerLiedDuur(ByVal duurLied As String, ByRef errorMessage As String) As Boolean
        ' Empty fails. More than 8 characters fails with checkMaxChar's box, and errorMessage is
        ' left unset. Otherwise the only format rule is a colon: 03:34 passes, 0334 fails.
        If Me.txtDuurLied.Text.Length = 0 Then
            errorMessage = "Duur lied moet ingevuld worden"
            Return False
        ElseIf Not checkMaxChar(Me.txtDuurLied.Text, 8) Then
            Return False
        ElseIf duurLied.IndexOf(":") > -1 Then
            errorMessage = "Duur lied moet geldig genoteerd zijn" & vbCr & "Bijvoorbeeld '03:34' "
            Return True
        Else
            errorMessage = "Duur lied moet geldig genoteerd zijn" & vbCr & "Bijvoorbeeld '03:34' "
            Return False
        End If
    End Function

    Private Sub txtDuurLied_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDuurLied.Validating
        Dim msg As String
        ' Cancelling keeps focus here until the duration passes; the Closing handler turns
        ' CausesValidation off when the form is really closing.
        If valideerLiedDuur(Me.txtDuurLied.Text, msg) = False Then
            e.Cancel = True
            'Select and describe error
            Me.txtDuurLied.Select(0, Me.txtDuurLied.Text.Length)
            ErrorProvider1.SetError(Me.txtDuurLied, msg)

        End If

    End Sub
    Private Sub txtDuurLied_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDuurLied.Validated
        ErrorProvider1.SetError(Me.txtDuurLied, "")
    End Sub

    Private Function valideerProductieJaar(ByVal sProductieJaar As String, ByRef errorMessage As String) As Boolean
        ' The year must be exactly four characters that IsNumeric accepts: 1999 passes, 99 and
        ' 19a9 fail.
        If Me.txtWijzigAlbumProductieJaar.Text.Length = 0 Then
            errorMessage = "U moet een jaartal invullen."
            Return False
        ElseIf Me.txtWijzigAlbumProductieJaar.Text.Length = 0 Then
            errorMessage = "U moet een jaartal invullen."
            Return False
        ElseIf (IsNumeric(Me.txtWijzigAlbumProductieJaar.Text) And Me.txtWijzigAlbumProductieJaar.Text.Length = 4) Then
            Return True
        Else
            errorMessage = "Productiejaar moet een jaartal zijn."
            Return False
        End If
    End Function

    Private Sub txtWijzigAlbumProductieJaar_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWijzigAlbumProductieJaar.Validating
        Dim msg As String
        ' Closing decides whether this runs at all, by setting CausesValidation on the year box.
        If valideerProductieJaar(Me.txtWijzigAlbumProductieJaar.Text, msg) = False Then
            e.Cancel = True
            'Select and describe error
            Me.txtWijzigAlbumProductieJaar.Select(0, Me.txtWijzigAlbumProductieJaar.Text.Length)
            ErrorProvider1.SetError(Me.txtWijzigAlbumProductieJaar, msg)
        End If
    End Sub
    Private Sub txtWijzigAlbumProductieJaar_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWijzigAlbumProductieJaar.Validated
        ErrorProvider1.SetError(Me.txtWijzigAlbumProductieJaar, "")
    End Sub
#End Region

#Region "Bind genre en locatie aan combobox"
    Private Sub BindGenreComboBox(ByVal oAlbum As clsAlbum)
        Dim liGenre As ArrayList = clsGenreDA.GetGenres
        ' Binding lists every genre, and setting Text afterwards selects the album's own genre by
        ' its name. If the lookup returns an empty list, Item(0) throws.
        Me.cboWijzigAlbumGenre.DataSource = liGenre
        Dim oGenre As clsGenre = CType(clsGenreDA.GetGenreByID(oAlbum.GenreId).Item(0), clsGenre)
        Me.cboWijzigAlbumGenre.Text = oGenre.GenreNaam
    End Sub

    Private Sub BindLocatieComboBox(ByVal sLocatieID As String)
        Dim liLocaties As ArrayList = clsLocatieDA.GetLocaties
        Me.cboWijzigAlbumLocatie.DataSource = liLocaties
        ' After all locations are bound, the album's location is selected by its ToString text.
        Dim oLocatie As clsLocatie = CType(clsLocatieDA.GetLocatieByID(sLocatieID).Item(0), clsLocatie)
        Me.cboWijzigAlbumLocatie.Text = oLocatie.ToString

    End Sub
    Private Sub BindGroepenCombobox()
        Dim liGroep As ArrayList = clsGroepDA.GetGroepen
        ' Binding selects the first group and raises SelectedIndexChanged, which fills the member
        ' count; GroepOphalen then sets the album's own group by name.
        Me.cboGroepNaam.DataSource = liGroep
    End Sub
#End Region

#Region "Databinding"
    Private Sub BindLiedjesCombobox()
        Dim liLied As ArrayList = clsLiedDA.GetLiedjes
        ' Binding selects the first song and fills its duration, so both are blanked here and the
        ' edit fields start empty.
        Me.cboLiedNaam.DataSource = liLied
        Me.cboLiedNaam.Text = ""
        Me.txtDuurLied.Text = ""
    End Sub

    Private Sub GroepOphalen()
        ' The album's group is taken from its first uitvoering. The album ID is read from
        ' txtWijzigId, so that box must be filled before this runs.
        Dim liUitvoeringen As ArrayList = clsUitvoeringDA.GetUitvoeringenByAlbumID(Me.txtWijzigId.Text)
        If liUitvoeringen.Count = 0 Then
            ' An album without uitvoeringen has no group to show, so after the message nothing is
            ' changed.
            MsgBox("Dit is een album zonder liedjes.  Dit kan alleen gebeuren door een album in te voeren in de database", MsgBoxStyle.OKCancel, "Fout")
            Exit Sub
        End If

        Dim oUitvoering As clsUitvoering
        oUitvoering = CType(liUitvoeringen.Item(0), clsUitvoering)

        Try
            ' Setting Text selects the group of that name in the bound list; a failed lookup is
            ' shown and leaves the name as it was.
            Dim oGroep As clsGroep = CType(clsGroepDA.GetGroepByID(oUitvoering.GroepID).Item(0), clsGroep)
            Me.cboGroepNaam.Text = oGroep.GroepNaam
        Catch ex As Exception
            MsgBox(ex.ToString, , "Fout bij ophalen groep")
            Exit Sub
        End Try

    End Sub

    Private Sub uitvoeringenOphalen(ByVal sAlbumID As String)
        Try
            Dim liUitvoering As ArrayList = clsUitvoeringDA.GetUitvoeringenByAlbumID(sAlbumID)

            ' The list is rebuilt from the database. Each row holds name, duration and song ID;
            ' only rows loaded here also carry the uitvoering ID in SubItems(3).
            Me.lvwLiedjes.Items.Clear()
            For Each oUitvoer As clsUitvoering In liUitvoering
                Dim lvwItem As New ListViewItem
                Dim oLied As clsLied = clsLiedDA.GetLiedByID(oUitvoer.LiedID)
                lvwItem.Text = oLied.LiedNaam
                lvwItem.SubItems.Add(oLied.LiedDuur)
                lvwItem.SubItems.Add(oLied.LiedID)
                lvwItem.SubItems.Add(oUitvoer.UitvoeringID)
                Me.lvwLiedjes.Items.Add(lvwItem)
            Next
        Catch ex As Exception
            MsgBox(ex.ToString, , "Fout bij Liedjes listview opvullen")
            Exit Sub
        End Try
    End Sub

    Private Sub opVullen(ByVal oAlbum As clsAlbum)
        ' Order matters: txtWijzigId comes first because GroepOphalen reads it, and the groups are
        ' bound before GroepOphalen so its name can select an item. The song combo is bound and
        ' cleared before the rows are loaded.
        Me.txtWijzigId.Text = oAlbum.AlbumId
        Me.BindGenreComboBox(oAlbum)
        Me.BindLocatieComboBox(oAlbum.LocatieId)
        Me.BindGroepenCombobox()
        Me.GroepOphalen()
        Me.BindLiedjesCombobox()

        Me.txtWijzigAlbumNaam.Text = oAlbum.AlbumNaam
        Me.txtWijzigAlbumProductieJaar.Text = oAlbum.ProductieJaar
        Me.txtWijzigAlbumProductieHuis.Text = oAlbum.Productiehuis
        Me.uitvoeringenOphalen(oAlbum.AlbumId)

    End Sub
#End Region

#Region "data uitvoeren"
    Private Sub voerUitOpDatabase()
        Try
            ' Group before album, since albumUitvoerenOpDatabase uses the group ID set here. Both
            ' steps catch their own errors, so a failed group step does not stop the album step.
            groepUitvoerenOpDatabase()
            albumUitvoerenOpDatabase()
        Catch ex As Exception
            MsgBox(ex.ToString, , "Fout bij uitvoeren data op database.")
        End Try

    End Sub

#End Region

End Class
