' Lets the user pick a borrower that has loans, load that borrower's loan into the date pickers,
' the checkbox and the borrowed-album list, swap the album with one from the available albums, and
' write the loan back. On load the borrower combobox and the available-album list are filled from
' the loan and album data classes. Saving runs as a chain: the change button checks that a
' borrower is chosen, controletijd checks the dates, controleBestaand refuses a loan equal to a
' stored one, and voeruitopdatabase writes the loan and raises OntleningGewijzigd. txtToevoegId
' carries the loan id from loading to saving.
Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class frmOntleningWijzigen
    ''' <summary>
    ''' Raised once for every album row written back in voeruitopdatabase, so a listening form can
    ''' refresh its loans.
    ''' </summary>
    Public Event OntleningGewijzigd()

    Private Sub frmOntleningWijzigen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vulcboontlenersop()
        beschikbarealbumsopvullen()

    End Sub
    ''' <summary>
    ''' Fills the combobox with borrower objects rather than text, and the selection handler casts
    ''' SelectedItem back to clsOntlener. The list follows the loans, so a borrower with three loans
    ''' appears three times and a borrower with none is absent.
    ''' </summary>
    Private Sub vulcboontlenersop()

        Dim listontlenen As ArrayList = clsOntleningDA.GetOntleningen

        'door alle ontleningen lopen en telkens de ontlenerid bekijk: die termijn is dan de ontlenerid
        'en voor die termijn worde onttlenersid opgevraagd: die toevoegen aan de combobox

        For Each onl As clsOntlening In listontlenen
            Dim ontlenerid As Integer
            ontlenerid = CInt(onl.OntlenerId)
            Dim listontlener As ArrayList = clsOntlenerDA.GetOntlenersById(CStr(ontlenerid))
            For Each onr As clsOntlener In listontlener
                cboKiesOntlener.Items.Add(onr)
            Next

        Next
    End Sub

    ''' <summary>
    ''' Lists every album that has no loan marked "Neen". For example, a loan for album 3 with
    ''' "Neen" and a loan for album 5 with "Ja" leave album 3 out and show album 5. Each row's Tag
    ''' holds the clsAlbum that later steps read the id from.
    ''' </summary>
    Private Sub beschikbarealbumsopvullen()
        lvwBeschikbaar.Items.Clear()

        'hier de ontleningen gebruiken om een arraylist te maken van de albumid's die momenteel niet in bezit zijn.
        Dim listtelkensalbums As New ArrayList
        Dim listontleningen As ArrayList = clsOntleningDA.GetOntleningen
        Dim inbezit As String
        Dim albumid As Integer
        For Each ontlening As clsOntlening In listontleningen
            If ontlening.InBezit = "Neen" Then
                albumid = CInt(ontlening.AlbumId)
                listtelkensalbums.Add(albumid)
            End If
        Next
        Dim ontleendalbumid As Integer

        Dim listitem As ListViewItem
        Dim listalbums As New ArrayList
        listalbums = clsAlbumDA.GetAlbums
        ' Set to 1 when the current album's id is among the loaned ids. It is reset after each
        ' album so that one loaned album does not hide every album after it.
        Dim albumontleend As Integer = 0

        For Each album As clsAlbum In listalbums
            For b As Integer = 0 To listtelkensalbums.Count - 1
                ontleendalbumid = CInt(listtelkensalbums(b))
                If CDbl(album.AlbumId) = ontleendalbumid Then
                    albumontleend = 1
                End If
            Next
            If albumontleend = 0 Then
                listitem = New ListViewItem
                listitem.Text = album.AlbumNaam
                listitem.Tag = album
                lvwBeschikbaar.Items.Add(listitem)
            End If
            albumontleend = 0
        Next
    End Sub

    Private Sub cboKiesOntlener_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKiesOntlener.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen, and the change button is disabled then.
        If cboKiesOntlener.SelectedIndex <> -1 Then
            vulJuisteGegevensIn(CType(cboKiesOntlener.SelectedItem, clsOntlener))
            btnWijzigOntleningWijzig.Enabled = True
        Else
            btnWijzigOntleningWijzig.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the fields, then walks all loans of the borrower. The text box, dates and checkbox
    ''' are overwritten on each pass, so with several loans the last one returned wins, while each
    ''' loan's album is added to the borrowed list.
    ''' </summary>
    Private Sub vulJuisteGegevensIn(ByVal selectedOntlener As clsOntlener)
        chkInBezit.Checked() = False
        lvwVanOntlener.Items.Clear()
        dtpDatumIn.Text = ""
        dtpDatumUit.Text = ""

        Dim listOntlenenByID As ArrayList = clsOntleningDA.GetOntleningByOntlenerId(selectedOntlener.Id)

        For Each Ontlening As clsOntlening In listOntlenenByID
            txtToevoegId.Text = Ontlening.OntleningId
            dtpDatumIn.Text = CStr(Ontlening.DatumIn)
            dtpDatumUit.Text = CStr(Ontlening.DatumUit)
            ' Only the exact text "Ja" checks the box; any other value leaves it clear.
            If Ontlening.InBezit = "Ja" Then
                chkInBezit.Checked = True
            Else
                chkInBezit.Checked = False
            End If

            Dim litem As New ListViewItem
            Dim albumid As Integer
            albumid = CInt(Ontlening.AlbumId)
            Dim listAlbum As ArrayList = clsAlbumDA.GetAlbumByID(Convert.ToString(albumid))
            For Each album As clsAlbum In listAlbum
                litem.Text = album.AlbumNaam
                litem.Tag = album
                lvwVanOntlener.Items.Add(litem)
            Next
        Next
    End Sub

    Private Sub btnVoegAlbumToe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoegAlbumToe.Click
        ' Keeps the one-album rule: an available album may only be moved in while the borrowed
        ' list is empty.
        If lvwVanOntlener.Items.Count = 0 Then
            albumtoevoegen()
        Else
            MsgBox("Een ontlener mag maar 1 album tegelijk ontlenen." + vbCrLf + "Maak het ontleende album eerst terug beschikbaar", , "Maximum 1 album.")
        End If

    End Sub
    Private Sub btnVoegAlbumTerug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoegAlbumTerug.Click
        albumterugzetten()

    End Sub

    ''' <summary>
    ''' Moves the ListViewItem itself, Tag included, from one list to the other. Nothing is written
    ''' to the database until the change is confirmed.
    ''' </summary>
    Private Sub albumtoevoegen()
        Dim album As clsAlbum
        For Each item As ListViewItem In lvwBeschikbaar.SelectedItems
            album = CType(item.Tag, clsAlbum)
            lvwBeschikbaar.Items.Remove(item)
            lvwVanOntlener.Items.Add(item)
        Next
    End Sub
    Private Sub albumterugzetten()
        Dim album As clsAlbum
        For Each item As ListViewItem In lvwVanOntlener.SelectedItems
            album = CType(item.Tag, clsAlbum)
            lvwVanOntlener.Items.Remove(item)
            lvwBeschikbaar.Items.Add(item)
        Next
    End Sub

    Private Sub btnWijzigOntleningWijzig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWijzigOntleningWijzig.Click
        ' A typed text that is no borrower from the list chooses none.
        If cboKiesOntlener.Text <> "" And cboKiesOntlener.SelectedIndex <> -1 Then
            controletijd()
        Else
            MsgBox("Kies een ontlening aub!  ")
        End If

    End Sub

    Private Sub controletijd()
        ' Reads the pickers' text as dates. A return date before the loan date stops the chain
        ' here, and equal dates pass.
        If CDate(dtpDatumUit.Text) > CDate(dtpDatumIn.Text) Then
            MsgBox("De ontleningsdatums zijn ongeldig, gelieve die te wijzigen.", , "U kunt geen album terugbrengen (" + dtpDatumIn.Text + ") voordat u het hebt uitgeleend (" + dtpDatumUit.Text + ").")
        Else
            controleBestaand()
        End If
    End Sub

    Private Sub controleBestaand()
        Dim ontlener As clsOntlener = CType(cboKiesOntlener.SelectedItem, clsOntlener)
        Dim i, t, ontlenerid, ontleningof, albumid As Integer

        ontlenerid = CInt(ontlener.Id)
        Dim uitgeleend As String

        ' The whole check-and-save runs once when the borrowed list holds an album, also when it
        ' holds several, and an empty list saves nothing.
        For i = Math.Min(lvwVanOntlener.Items.Count, 1) To 1 Step -1
            ' After this loop, albumid holds the album of the last row. uitgeleend gets the
            ' checkbox state only when at least one loan is stored.
            For Each item As ListViewItem In lvwVanOntlener.Items
                Dim naam As String = item.Text
                Dim listalbumid As New ArrayList
                listalbumid.Add(item.Tag)
                For Each album As clsAlbum In listalbumid
                    ' The album is the one the row carries, also when several share its name.
                    albumid = CInt(album.AlbumId)
                Next
                Dim listontleningen As ArrayList = clsOntleningDA.GetOntleningen
                For Each ontlening As clsOntlening In listontleningen
                    If chkInBezit.Checked Then
                        uitgeleend = "Ja"
                    Else
                        uitgeleend = "Neen"
                    End If
                Next
            Next

            ' Built from the form only to compare against the stored loans; this object is not
            ' saved itself.
            Dim testontlen As New clsOntlening(txtToevoegId.Text, Convert.ToString(albumid), Convert.ToString(ontlenerid), CDate(dtpDatumUit.Text), CDate(dtpDatumIn.Text), uitgeleend)
            Dim listtestenontleningen As ArrayList = clsOntleningDA.GetOntleningen
            t = 0
            For Each ontling As clsOntlening In listtestenontleningen

                ' The loan id and borrower are not compared, so a loan is refused when its album,
                ' both dates and possession flag equal those of any stored loan. Saving without
                ' changing any of these matches the loan's own stored record.
                If testontlen.AlbumId = ontling.AlbumId And testontlen.DatumUit = ontling.DatumUit And testontlen.DatumIn = ontling.DatumIn And ontling.InBezit = testontlen.InBezit Then
                    MsgBox("De ontlening die u wilt toevoegen bestaat al!")
                    t = 1
                End If
            Next
            ' t stays 0 only when no stored loan matched.
            If t = 0 Then
                voeruitopdatabase()
            End If

        Next
    End Sub
    ''' <summary>
    ''' Copies the form values onto each loan found under the id in txtToevoegId and saves it
    ''' through WijzigOntlening, once per row in the borrowed list.
    ''' </summary>
    Private Sub voeruitopdatabase()
        ' The loan looked up is the one that choosing the borrower loaded into txtToevoegId.
        Dim ontleningid As String = txtToevoegId.Text
        Dim listontlening As ArrayList = clsOntleningDA.GetOntleningById(ontleningid)


        For Each ontlening As clsOntlening In listontlening
            Try
                Dim albumid As Integer
                Dim naam As String
                For Each item As ListViewItem In lvwVanOntlener.Items
                    naam = item.Text
                    Dim listalbumid As New ArrayList
                    listalbumid.Add(item.Tag)
                    For Each album As clsAlbum In listalbumid
                        albumid = CInt(album.AlbumId)
                        Dim ontlener As clsOntlener = CType(cboKiesOntlener.SelectedItem, clsOntlener)
                        ontlening.OntleningId = txtToevoegId.Text
                        ontlening.AlbumId = CStr(albumid)
                        ontlening.OntlenerId = ontlener.Id
                        ontlening.DatumIn = CDate(dtpDatumIn.Text)
                        ontlening.DatumUit = CDate(dtpDatumUit.Text)
                        If chkInBezit.Checked Then
                            ontlening.InBezit = "Ja"
                        Else
                            ontlening.InBezit = "Neen"
                        End If
                        clsOntleningDA.WijzigOntlening(ontlening)

                        RaiseEvent OntleningGewijzigd()
                    Next
                Next
                ledigform()

            Catch ex As Exception
                MessageBox.Show("Er trad een onverwachte fout op bij het wijzigen van de ontlening")
            End Try
        Next

    End Sub
    ''' <summary>
    ''' Clears the borrower text and sets both pickers to today; the two album lists keep their
    ''' rows.
    ''' </summary>
    Private Sub ledigform()
        cboKiesOntlener.Text = ""
        dtpDatumIn.Text = CStr(Date.Today)
        dtpDatumUit.Text = CStr(Date.Today)
    End Sub
End Class
