' Lists the loans whose item is still out and lets the user send a reminder e-mail for an overdue
' one. On load, listviewontleningenopvullen joins each loan with its borrower and album into a
' list row, and the send button starts disabled. Selecting a row enables the button only when that
' row is marked overdue. Clicking the button reloads the loan by the id stored in the row and
' mails it through clsOutlook. The handlers read the row's sub-items by position, so the column
' order set while filling must not change.
Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class frmOntleningTeLaat
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmOntleningTeLaat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        listviewontleningenopvullen()
        btnStuurEmail.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds each row in this order: surname as Text (sub-item 0), then first name (1), album (2),
    ''' date out (3), date in (4), overdue flag (5), e-mail (6) and loan id (7).
    ''' </summary>
    Private Sub listviewontleningenopvullen()
        Dim oOntleningen As ArrayList
        Dim oOntleners As ArrayList
        Dim oOntlener As clsOntlener
        Dim oAlbum As clsAlbum
        Dim oAlbums As ArrayList
        Dim oLvwItem As ListViewItem
        Dim oOntlening As clsOntlening
        Dim sAlbumID As String
        Dim sOntlenerID As String
        lvwOntleningenTeLaat.Items.Clear()

        oOntleningen = clsOntleningDA.GetOntleningen()

        For Each oOntlening In oOntleningen
            sOntlenerID = oOntlening.OntlenerId
            sAlbumID = oOntlening.AlbumId
            ' The nested borrower and album loops all write into this single item created for the
            ' loan.
            oLvwItem = New ListViewItem

            oOntleners = clsOntlenerDA.GetOntlenersById(sOntlenerID)
            oAlbums = clsAlbumDA.GetAlbumByID(sAlbumID)
            For Each oOntlener In oOntleners
                For Each oAlbum In oAlbums
                    oLvwItem.Text = oOntlener.AchterNaam
                    oLvwItem.SubItems.Add(oOntlener.VoorNaam)
                    oLvwItem.SubItems.Add(oAlbum.AlbumNaam)
                    oLvwItem.SubItems.Add(oOntlening.DatumUit)
                    oLvwItem.SubItems.Add(oOntlening.DatumIn)
                    ' The comparison is strict. A due date of yesterday gives "Ja", but a due date
                    ' of today still gives "Neen".
                    If oOntlening.DatumIn < Date.Today() Then
                        oLvwItem.SubItems.Add("Ja")
                    Else
                        oLvwItem.SubItems.Add("Neen")
                    End If
                    oLvwItem.SubItems.Add(oOntlener.Email)

                    ' The loan id below still ends up on a displayed row, because the row shown in
                    ' the list is this same item object.
                    If oOntlening.InBezit = "Neen" Then
                        Me.lvwOntleningenTeLaat.Items.Add(oLvwItem)
                    End If
                    oLvwItem.SubItems.Add(oOntlening.OntleningId)

                    oLvwItem.Tag = oOntlening


                Next

            Next

        Next
    End Sub
    Private Sub btnStuurEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStuurEmail.Click
        Dim oOntlening As clsOntlening

        If lvwOntleningenTeLaat.SelectedItems.Count = 0 Then
            MsgBox("Kies een ontlening waarvoor u een herinnerings e-mail naar zenden", , "Geen ontlening geselecteerd.")
        Else
            ' Sub-item 7 holds the loan id. The loan is fetched again by that id, and the first
            ' element of the result is used.
            oOntlening = CType(clsOntleningDA.GetOntleningById(lvwOntleningenTeLaat.SelectedItems(0).SubItems(7).Text)(0), clsOntlening)
            gegevensgeselecteerdinvoeren(oOntlening)
        End If

    End Sub

    Private Sub gegevensgeselecteerdinvoeren(ByVal oOntlening As Data.clsOntlening)
        ' Sub-item 6 is the borrower's e-mail column.
        If (lvwOntleningenTeLaat.SelectedItems(0).SubItems(6).Text.Length = 0) Then
            MsgBox("De ontlener bezit geen emailadres", , "Kan geen e-mail zenden")
        Else
            clsOutlook.zendMail(oOntlening)
        End If
    End Sub

    Private Sub lvwOntleningenTeLaat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwOntleningenTeLaat.SelectedIndexChanged
        If lvwOntleningenTeLaat.SelectedItems.Count <> 0 Then

            ' Sub-item 5 is the overdue flag written while filling the list.
            If lvwOntleningenTeLaat.SelectedItems(0).SubItems(5).Text = "Ja" Then
                btnStuurEmail.Enabled = True
            Else
                btnStuurEmail.Enabled = False
            End If
        Else
            btnStuurEmail.Enabled = False
        End If

    End Sub

    Private Sub btnAfsluiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAfsluiten.Click
        Me.Close()
    End Sub

End Class
