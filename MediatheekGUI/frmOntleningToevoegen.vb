Imports Mediatheek.DataAcces

''' <summary>
''' Dialog that records one loan: a borrower, a lending date and one album that is not out on loan,
''' stored with InBezit "Neen".
''' </summary>
Public Class frmOntleningToevoegen

    'Dit is een Visual Studio .NET Windows Form-klasse.

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Variables, properties and events."
    ''' <summary>
    ''' Raised only after VoegOntleningToe succeeds and the form is cleared. It carries no data, so
    ''' a listener must reload loans itself.
    ''' </summary>
    Public Event OntleningToegevoegd()
#End Region

#Region "Private methodes"

    Private Sub frmOntleningToevoegen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vulcboontlenersop()
        beschikbarealbumsopvullen()
        toevoegidmeegeven()
    End Sub

    Private Sub vulcboontlenersop()
        Dim lstOntleners As ArrayList
        lstOntleners = clsOntlenerDA.GetOntleners()
        cboKiesOntlener.DataSource = lstOntleners
    End Sub

    Private Sub beschikbarealbumsopvullen()
        lvwBeschikbaar.Items.Clear()
        Dim lstAlbumids As New ArrayList
        Dim intalbumid As Integer
        Dim lstAlbums As ArrayList
        Dim lstOntleningen As ArrayList
        Dim objOntlening As Data.clsOntlening
        lstOntleningen = clsOntleningDA.GetOntleningen()
        ' Eerst alle albums samen zoeken die nu ontleend zijn
        For Each objOntlening In lstOntleningen
            ' An album counts as out only while a loan has InBezit "Neen", the same value this
            ' dialog stores, so newly lent albums drop out of this list.
            If objOntlening.InBezit = "Neen" Then
                intalbumid = CInt(objOntlening.AlbumId)
                lstAlbumids.Add(intalbumid)
            End If
        Next objOntlening
        ' Alle albums ophalen
        Dim intontleend As Integer ' Dit is een controle om te zien of het album toe te voegen is.
        lstAlbums = New ArrayList
        lstAlbums = clsAlbumDA.GetAlbums()
        Dim objAlbums As Data.clsAlbum
        Dim int As Integer
        Dim intnummer As Integer
        Dim lvwItem As ListViewItem
        intontleend = 0
        For Each objAlbums In lstAlbums
            ' De volgende lus vergelijkt alle beschikbare albums met ontleende albums en enkel de beschikbare worden gegeven .
            For int = 0 To lstAlbumids.Count - 1
                intnummer = lstAlbumids(int)
                If CDbl(objAlbums.AlbumId) = intnummer Then
                    intontleend = 1
                End If
            Next int
            ' An album is listed only if its id matched none of the lent ids.
            If intontleend = 0 Then
                lvwItem = New ListViewItem
                lvwItem.Text = objAlbums.AlbumNaam
                lvwItem.Tag = objAlbums
                lvwBeschikbaar.Items.Add(lvwItem)
            End If
            ' Reset for every album, or one match would hide all albums after it.
            intontleend = 0
        Next objAlbums
    End Sub

    Private Sub toevoegidmeegeven()
        Dim intteller As Integer
        Dim objOntlenening As Data.clsOntlening
        Dim lstOntleningen As ArrayList
        intteller = 0
        lstOntleningen = clsOntleningDA.GetOntleningen()
        For Each objOntlenening In lstOntleningen
            intteller = intteller + 1
        Next objOntlenening
        ' The proposed id is the loan count plus one. For example, 12 loans give "13".
        intteller = intteller + 1
        txtToevoegId.Text = Convert.ToString(intteller)
    End Sub

    Private Sub btnVoegAlbumToe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoegAlbumToe.Click
        ' At most one album per loan: moving is refused while the right list holds any item.
        If lvwVoorOntlener.Items.Count = 0 Then
            albumtoevoegen()
        Else
            MsgBox("Een ontlener mag maar 1 album tegelijk ontlenen." & vbCrLf _
                   & "Maak het ontleende album eerst terug beschikbaar", MsgBoxStyle.OKOnly, "Maximum 1 album.")
        End If
    End Sub

    Private Sub btnVoegAlbumTerug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoegAlbumTerug.Click
        albumterugzetten()
    End Sub

    Private Sub albumtoevoegen()
        Dim objAlbum As Data.clsAlbum
        Dim item As ListViewItem
        For Each item In lvwBeschikbaar.SelectedItems
            objAlbum = item.Tag
            ' A ListViewItem can belong to only one ListView, so it is removed before it is added
            ' to the other list.
            lvwBeschikbaar.Items.Remove(item)
            lvwVoorOntlener.Items.Add(item)
        Next item
    End Sub

    Private Sub albumterugzetten()
        Dim objAlbum As Data.clsAlbum
        Dim item As ListViewItem
        For Each item In lvwVoorOntlener.SelectedItems
            objAlbum = item.Tag
            lvwVoorOntlener.Items.Remove(item)
            lvwBeschikbaar.Items.Add(item)
        Next item
    End Sub

    Private Sub btnVoegOntleningToeVoegToe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoegOntleningToeVoegToe.Click
        ' The borrower check comes first. SelectedIndex -1 means no borrower was picked.
        If gebruikerGekozen() = True Then
            voercontroleuit()
        End If
    End Sub

    Private Sub voercontroleuit()
        If cboKiesOntlener.Text <> "" And dtpTijd.Text <> "" And lvwVoorOntlener.Items.Count <> 0 Then
            controlebestaand()
        Else
            MsgBox("Gelieve geldige waarden in te geven om een nieuwe ontlening toe te voegen")
        End If
    End Sub
    Private Function gebruikerGekozen() As Boolean
        If cboKiesOntlener.SelectedIndex = -1 Then
            MsgBox("Gelieve een gebruiker te kiezen", MsgBoxStyle.OKOnly, "Ongeldige invoer")
            cboKiesOntlener.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub controlebestaand()
        Dim lstOntleners As ArrayList
        Dim lstOntleners2 As ArrayList
        Dim objOntlener As Data.clsOntlener ' objekt van de ontlener op te zoeken.
        Dim objOntlenerBezit As Data.clsOntlener
        Dim strachternaam As String ' om de ontlener op te zoeken.
        Dim intGekozenId As Integer
        Dim intOntlenerid As Integer
        Dim lstOntleningen As ArrayList
        Dim intaantaal As Integer 'om het aantal keer via een loop een controle uit te voeren.
        Dim lvwItem As ListViewItem
        Dim objAlbum As Data.clsAlbum
        Dim lstAlbums As ArrayList
        Dim strNaam As String
        Dim intAlbumId As Integer
        Dim objOntleningToevoegen As Data.clsOntlening
        Dim intbestaat As Integer
        Dim objCtrlOntlening As Data.clsOntlening
        objOntlener = cboKiesOntlener.SelectedItem
        intGekozenId = CInt(objOntlener.Id)
        lstOntleners = clsOntlenerDA.GetOntlenersById(intGekozenId)
        ' Van de aanwezige ontlener een loop maken enkel door het nodige te bereiken 1 loop wordt aangemaakt.
        For Each objOntlenerBezit In lstOntleners
            ' Keeps the surname of the last borrower returned for the chosen id.
            strachternaam = objOntlenerBezit.AchterNaam
        Next objOntlenerBezit
        ' Objekt aanmaken van die ontlener.
        lstOntleners2 = lstOntleners
        ' loop maken enkel door het nodige te bereiken 1 loop wordt aangemaakt. Zo kunnen we de id infoen.
        For Each objOntlener In lstOntleners2
            ' intOntlenerid takes the Id of the chosen borrower.
            intOntlenerid = CInt(objOntlener.Id)
        Next objOntlener
        ' Runs once per album on the right. That is at most one, given the rule in
        ' btnVoegAlbumToe_Click.
        intaantaal = lvwVoorOntlener.Items.Count
        Do Until intaantaal = 0
            ' Het album bemachtigen van de lijst
            For Each lvwItem In lvwVoorOntlener.Items
                strNaam = lvwItem.Text
                lstAlbums = New ArrayList
                lstAlbums.Add(lvwItem.Tag)
                ' Het albumid bemachtigen.
                For Each objAlbum In lstAlbums
                    ' The album is the one the row carries, also when several share its name.
                    intAlbumId = CInt(objAlbum.AlbumId)
                Next objAlbum
            Next lvwItem

            ' Used only for the duplicate check. Its empty InBezit plays no part in the
            ' comparison.
            objOntleningToevoegen = New Data.clsOntlening(txtToevoegId.Text, Convert.ToString(intAlbumId), Convert.ToString(intOntlenerid), Convert.ToDateTime(dtpTijd.Text), Date.Today, "")

            lstOntleningen = clsOntleningDA.GetOntleningen()
            intbestaat = 0
            For Each objCtrlOntlening In lstOntleningen
                ' A duplicate is the same borrower, album and DatumUit, whatever InBezit holds. A
                ' returned loan with these values still blocks.
                If objCtrlOntlening.OntlenerId = objOntleningToevoegen.OntlenerId And objCtrlOntlening.AlbumId = objOntleningToevoegen.AlbumId And objCtrlOntlening.DatumUit = objOntleningToevoegen.DatumUit Then
                    MsgBox("De ontlening die u wilt toevoegen bestaat al!")
                    allesledigen()
                    ' The album leaves the right list, and is listed as available again.
                    beschikbarealbumsopvullen()
                    intbestaat = 1
                End If
            Next objCtrlOntlening
            ' In geval dat deze ontlening niet bestaat kan hij toegevoegd worden.
            If intbestaat = 0 Then
                Try
                    Dim objOntleningGedaan As New Data.clsOntlening(txtToevoegId.Text, Convert.ToString(intAlbumId), Convert.ToString(intOntlenerid), Convert.ToDateTime(dtpTijd.Text), Date.Today, "Neen")
                    clsOntleningDA.VoegOntleningToe(objOntleningGedaan)
                    ' controle op alles te lege doen.
                    allesledigen()
                    toevoegidmeegeven()
                    RaiseEvent OntleningToegevoegd()
                Catch ex As Exception
                    ' On failure the form keeps its values and no event is raised.
                    MsgBox(ex.ToString, MsgBoxStyle.OKCancel, "Er trad een onverwachte fout op bij het toevoegen van de ontlening")
                End Try
            End If
            intaantaal = intaantaal - 1
        Loop
    End Sub

    Private Sub allesledigen()
        cboKiesOntlener.Text = ""
        lvwVoorOntlener.Items.Clear()
    End Sub
#End Region

End Class
