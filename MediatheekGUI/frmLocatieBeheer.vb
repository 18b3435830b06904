Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class frmLocatieBeheer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmLocatieBeheer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        listviewopvullen()
    End Sub
    Private Sub listviewopvullen()
        'Opvullen van de listview, deze wordt geleegd en daarna opgevuld met alle locaties uit de database.
        lvwLocaties.Items.Clear()
        Dim lvwLocatie As ListViewItem
        Dim alLocaties As ArrayList = clsLocatieDA.GetLocaties()
        For Each locatie As clsLocatie In alLocaties
            lvwLocatie = New ListViewItem
            lvwLocatie.Text = locatie.Rek
            lvwLocatie.SubItems.Add(locatie.Vak)
            lvwLocatie.SubItems.Add(locatie.Schap)
            lvwLocatie.SubItems.Add(locatie.Soort)
            lvwLocatie.SubItems.Add(locatie.MaxAantal)
            ' The Id gets no column header, so it is not shown, but the delete button reads it
            ' back at index 5.
            lvwLocatie.SubItems.Add(locatie.Id)
            ' The row keeps the whole location object, and the delete routine takes the Id from
            ' it.
            lvwLocatie.Tag = locatie

            ' Sorting is Ascending, so rows appear by Rek text, not in the order they were read.
            lvwLocaties.Items.Add(lvwLocatie)
        Next
    End Sub
    Private Sub btnLocatieToevoegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocatieToevoegen.Click
        'Opent een scherm waar een locatie kan worden toegevoegd, wanneer het toevoegen is voltooid wordt de listview opnieuw opgevuld
        Dim frmLocatieToevoegen As New frmLocatieToevoegen
        ' The list is reloaded only when the child screen raises this event. Show does not wait,
        ' so this handler stays attached for as long as that screen exists.
        AddHandler frmLocatieToevoegen.LocatieToegevoegd, AddressOf listviewopvullen
        frmLocatieToevoegen.Show()
    End Sub
    Private Sub btnLocatieWijzigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocatieWijzigen.Click
        'Opent een scherm waar een locatie kan worden gewijzigd, wanneer het wijzigen is voltooid wordt de listview opnieuw opgevuld
        Dim frmLocatieWijzigen As New frmLocatieWijzigen
        AddHandler frmLocatieWijzigen.LocatieGewijzigd, AddressOf listviewopvullen
        frmLocatieWijzigen.Show()
    End Sub

    Private Sub btnZoekenOpLocatie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoekenOpLocatie.Click
        'Opent een scherm waarin alle albums kunnen worden opgezocht die zich op deze locatie bevinden
        Dim frmLocatieZoeken As New frmLocatieZoeken
        frmLocatieZoeken.Show()
    End Sub

    Private Sub btnRapport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRapport.Click
        'Opent een scherm waar een rapport van alle locaties kan worden opgemaakt of afgedrukt
        Dim frmLocatieRapport As New frmLocatieRapport
        frmLocatieRapport.Show()
    End Sub

    Private Sub btnLocatieVerwijderen_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocatieVerwijderen.Click
        'Eerst wordt gecontroleerd of deze locatie nog een of meerdere albums bevat.
        Dim locatie As clsLocatie
        Dim alAlbums As ArrayList
        ' With no row selected, nothing is checked or deleted and no message is shown.
        If lvwLocaties.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        ' SubItems(5) is the Id added as the sixth sub-item, after Rek, Vak, Schap, Soort and
        ' MaxAantal. Changing that order breaks this lookup. Only the first row of the result is
        ' used.
        locatie = clsLocatieDA.GetLocatieByID(lvwLocaties.SelectedItems(0).SubItems(5).Text)(0)
        alAlbums = New ArrayList
        Dim antwoord As MsgBoxResult
        alAlbums = clsAlbumDA.GetAlbumsByLocatieID(locatie.Id)
        'indien de locatie 0 albums bevat
        If alAlbums.Count = 0 Then
            'wordt de gebruiker gevraagd of hij de locatie echt wil verwijderen, daar hij dit nog kan annuleren
            antwoord = MsgBox("Deze locatie bevat geen albums, u kan deze verwijderen, bent u zeker dat u de locatie wil verwijderen? ", MsgBoxStyle.YesNo, "Confirmatie Locatie Verwijderen ")
            If antwoord = MsgBoxResult.Yes Then
                'Als de gebruiker alles wil verwijderen, wordt de verwijder procedure uitgevoerd
                voeruitopdatabaseverwijder()
            ElseIf antwoord = MsgBoxResult.No Then
            End If
        Else
            'Als er nog albums op de locatie zijn wordt de gebruiker verwezen naar een zoek scherm zodat hij de locatie van het/de album(s) kan veranderen
            MsgBox("Gelieve eerst alle albums van locatie te verwisselen! U wordt verwezen naar zoeken op locatie zodat u ziet welke albums deze locatie bevatten, u kan daar dan uw locatie van het album(s) veranderen !  ")
            Dim frmAlbumOpzoeken As New frmAlbumOpzoeken
            'we tonen het formulier
            frmAlbumOpzoeken.Show()
        End If

    End Sub
    Private Sub voeruitopdatabaseverwijder()
        'de geselecteerde locatie(s) worden uit de database verwijderd
        Try
            Dim lvwLocatie As ListViewItem
            Dim locatie As clsLocatie
            ' MultiSelect is False, so this loop only covers the row that was checked for albums
            ' above. Allowing several selected rows would delete rows that were never checked.
            For Each lvwLocatie In lvwLocaties.SelectedItems
                locatie = CType(lvwLocatie.Tag, clsLocatie)
                clsLocatieDA.VerwijderLocatie(CInt(locatie.Id))
            Next
            listviewopvullen()
        Catch ex As Exception
            MessageBox.Show("Er trad een onverwachte fout op bij het verwijderen van de rekening")
        End Try
    End Sub
End Class
