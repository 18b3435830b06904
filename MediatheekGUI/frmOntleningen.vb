' Shows every loan in a list view and lets the user add, edit or delete loans. On load, and
' whenever the add or edit form raises its event, the list is rebuilt from the data layer, joining
' each loan to its borrower and album by id. Each row keeps its loan object in Tag, which delete
' reads to get the id to remove before rebuilding. The add, edit and late-loans forms open
' modelessly, so this form stays usable meanwhile.
Option Strict On
Option Explicit On 

Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Partial Public Class frmOntleningen
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmOntleningen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        listviewontleningenopvullen()


    End Sub


    ''' <summary>
    ''' Clears and refills the whole list, so repeated calls never stack up duplicate rows. A loan
    ''' whose borrower or album lookup returns nothing gets no row.
    ''' </summary>
    Private Sub listviewontleningenopvullen()
        Me.lvwOntleningen.Items.Clear()
        Dim al_ontleningen As ArrayList = clsOntleningDA.GetOntleningen()
        Dim al_ontleners, al_album As ArrayList
        Dim str_albumId As String
        Dim lvi_ontleningen As ListViewItem
        For Each ontlening As clsOntlening In al_ontleningen
            Dim str_ontlenerId As String = ontlening.OntlenerId
            str_albumId = ontlening.AlbumId

            lvi_ontleningen = New ListViewItem
            al_ontleners = clsOntlenerDA.GetOntlenersById(str_ontlenerId)
            al_album = clsAlbumDA.GetAlbumByID(str_albumId)
            For Each ontlener As clsOntlener In al_ontleners
                For Each album As clsAlbum In al_album
                    ' Columns go surname, first name, album name, date out, date in; the surname
                    ' is the item's own text and so fills the first column.
                    lvi_ontleningen.Text = ontlener.AchterNaam
                    lvi_ontleningen.SubItems.Add(ontlener.VoorNaam)
                    lvi_ontleningen.SubItems.Add(album.AlbumNaam)
                    lvi_ontleningen.SubItems.Add(CType(ontlening.DatumUit, String))
                    lvi_ontleningen.SubItems.Add(CType(ontlening.DatumIn, String))
                    ' Tag holds the loan itself so delete can read its id without another lookup.
                    lvi_ontleningen.Tag = ontlening
                    Me.lvwOntleningen.Items.Add(lvi_ontleningen)

                Next
            Next


        Next
    End Sub


    Private Sub btnNieuweOntlening_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNieuweOntlening.Click
        Dim frmOntleningToevoegen_ As New frmOntleningToevoegen
        ' The refill method takes no arguments, and VB's relaxed delegate conversion lets it
        ' handle this event.
        AddHandler frmOntleningToevoegen_.OntleningToegevoegd, AddressOf listviewontleningenopvullen
        frmOntleningToevoegen_.Show()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frmOntleningTeLaat_ As New frmOntleningTeLaat
        ' No refresh handler is attached here, so nothing done in that form rebuilds this list.
        frmOntleningTeLaat_.Show()


    End Sub

    Private Sub btnVerwijderOntlening_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerwijderOntlening.Click
        Dim Keuze As MsgBoxResult = MsgBox("Bent U zeker dat U het de ontlening wil verwijderen? ", MsgBoxStyle.YesNo, "Confirmatie Ontlener verwijderen")
        ' Only Yes deletes anything.
        If (Keuze = MsgBoxResult.Yes) Then
            voeruitopdatabaseverwijder()
        ElseIf (Keuze = MsgBoxResult.No) Then

        End If

    End Sub

    Private Sub voeruitopdatabaseverwijder()
        Try
            ' Deletes each selected loan, none if nothing is selected, then rebuilds once. If a
            ' delete throws, earlier deletions stand, the rest are skipped, the list is not
            ' refreshed and only the generic message is shown.
            For Each lvi_ontleningen As ListViewItem In Me.lvwOntleningen.SelectedItems
                Dim ont_ontlening As clsOntlening = CType(lvi_ontleningen.Tag, clsOntlening)
                clsOntleningDA.VerwijderOntlening(CType(ont_ontlening.OntleningId, Integer))

            Next
            listviewontleningenopvullen()

        Catch ex As Exception

            MessageBox.Show("Er trad een onverwachte fout op bij het verwijderen van de ontlening")

        Finally

        End Try

    End Sub

    Private Sub btnWijzigOntlening_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWijzigOntlening.Click
        Dim frmOntleningWijzigen_ As New frmOntleningWijzigen
        ' Same refresh wiring as for adding, through the edit form's event.
        AddHandler frmOntleningWijzigen_.OntleningGewijzigd, AddressOf listviewontleningenopvullen
        frmOntleningWijzigen_.Show()

    End Sub
End Class
