' Shows all borrowers in a list view and lets the user add, change or delete them, or open the
' statistics form. The listviewopvullen method rebuilds the whole list from the data layer on
' load, after deletions, and whenever the add or change form raises its event. Each row keeps its
' borrower object in Tag, which the delete path reads back to get the Id.
Partial Public Class frmOntlenerBeheer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmOntlenerBeheer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        listviewopvullen()
    End Sub
    ''' <summary>
    ''' Clears the list before reloading so that repeated refreshes do not duplicate rows. The
    ''' surname becomes the item text and the other fields follow as subitems in a fixed order,
    ''' which must match the column order of the list view.
    ''' </summary>
    Private Sub listviewopvullen()
        lvwOntleners.Items.Clear()
        Dim arlOntleners As ArrayList = Mediatheek.DataAcces.clsOntlenerDA.GetOntleners()
        Dim lvwItem As System.Windows.Forms.ListViewItem
        For Each ontlener As Mediatheek.Data.clsOntlener In arlOntleners
            lvwItem = New System.Windows.Forms.ListViewItem()


            lvwItem.Text = ontlener.AchterNaam
            lvwItem.SubItems.Add(ontlener.VoorNaam)
            lvwItem.SubItems.Add(ontlener.Adres)
            lvwItem.SubItems.Add(ontlener.PostCode)
            lvwItem.SubItems.Add(ontlener.Gemeente)
            lvwItem.SubItems.Add(ontlener.GeboorteDatum)
            lvwItem.SubItems.Add(ontlener.Telefoon)
            lvwItem.SubItems.Add(ontlener.Email)
            ' Storing the object lets deletion get the Id without querying again.
            lvwItem.Tag = ontlener
            lvwOntleners.Items.Add(lvwItem)
        Next

    End Sub

    Private Sub btnOntlenerToevoegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntlenerToevoegen.Click
        Dim frmOntlenerToevoegen As New Mediatheek.GUI.frmOntlenerToevoegen
        ' The handler is attached to this form instance only, so the list refreshes only when this
        ' form raises OntlenerToegevoegd.
        AddHandler frmOntlenerToevoegen.OntlenerToegevoegd, AddressOf listviewopvullen
        frmOntlenerToevoegen.Show()
    End Sub

    Private Sub btnOntlenerwijzigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntlenerwijzigen.Click
        Dim frmOntlenerWijzigen As New Mediatheek.GUI.frmOntlenerWijzigen
        AddHandler frmOntlenerWijzigen.OntlenerGewijzigd, AddressOf listviewopvullen
        frmOntlenerWijzigen.Show()

    End Sub

    Private Sub btnStatestiekTonen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatestiekTonen.Click
        Dim frmStatestiek As New Mediatheek.GUI.frmStatestiek
        frmStatestiek.Show()
    End Sub

    Private Sub btnOntlenerVerwijderen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntlenerVerwijderen.Click
        Dim intAntwoord As MsgBoxResult
        ' Only a Yes answer leads to deletion. A No answer does nothing.
        intAntwoord = MsgBox("Bent U zeker dat U de ontlener wil verwijderen?  Alle ontleningen met deze ontlener worden mede verwijderd !  ", MsgBoxStyle.YesNo, "Confirmatie verwijder ontlener ")
        If intAntwoord = MsgBoxResult.Yes Then
            voeruitopdatabaseverwijder()
        ElseIf intAntwoord = MsgBoxResult.No Then
        End If
    End Sub
    ''' <summary>
    ''' Handles every selected borrower, and with no selection it only reloads the list.
    ''' </summary>
    Private Sub voeruitopdatabaseverwijder()

        Try
            For Each lvwItem As System.Windows.Forms.ListViewItem In lvwOntleners.SelectedItems
                Dim ontlener As Mediatheek.Data.clsOntlener = lvwItem.Tag

                ' The borrower's loans are deleted before the borrower, as the confirmation
                ' message warns.
                Mediatheek.DataAcces.clsOntlenerDA.VerwijderOntleningenByOntlenerID(ontlener.Id)
                Mediatheek.DataAcces.clsOntlenerDA.VerwijderOntlener(CInt(ontlener.Id))

            Next
            listviewopvullen()
        Catch ex As Exception
            MessageBox.Show("Er trad een onverwachte fout op bij het verwijderen van de ontlener")
        Finally
        End Try


    End Sub
End Class
