Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class frmLocatieZoeken

#Region "Private Event "

    Private Sub frmLocatieZoeken_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ------------------------------------------
        ' De listview opvullen met alle locaties uit de DB
        ' ------------------------------------------

        listviewopvullen()

    End Sub

    Private Sub lvwLocatiesZoeken_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwLocatiesZoeken.SelectedIndexChanged

        ' ------------------------------------------
        ' Als er een locatie geselecteerd in de listview gebeurt er een zoekopdracht in de DB- naar albums toegewezen aan 
        ' die bepaalde locatie .
        ' ------------------------------------------

        albumszoeken()

    End Sub

#End Region

#Region "Private Function and Sub"

    Private Sub listviewopvullen()
        ' ------------------------------------------
        ' De listview wordt opgevuld met alle mogelijk aanwezige locaties - er wordt een zoekopdracht in DB
        ' gemaakt naar mogelijke locaties - als een locatie gevonden wordt - wordt deze toegevoegd aan de listview.
        ' ------------------------------------------

        ' Alle items uit hte listview verwijderen 
        lvwLocatiesZoeken.Items.Clear()

        ' Een zoek opdracht uitvoeren - uit DB alle locaties opzoeken.
        Dim myals As ArrayList = clsLocatieDA.GetLocaties()

        Dim myLoc As clsLocatie
        Dim myItem As ListViewItem

        For Each myLoc In myals

            'Opvullen lvwLocatiesZoeken
            myItem = New ListViewItem()

            myItem.Text = myLoc.Rek
            myItem.SubItems.Add(myLoc.Vak)
            myItem.SubItems.Add(myLoc.Schap)
            myItem.SubItems.Add(myLoc.Soort)
            myItem.SubItems.Add(myLoc.MaxAantal)
            myItem.Tag = myLoc

            lvwLocatiesZoeken.Items.Add(myItem)


        Next
    End Sub

    Private Sub albumszoeken()
        ' ------------------------------------------
        ' Als er een locatie geselecteerd in de listview gebeurt er een zoekopdracht in de DB- naar albums toegewezen aan 
        ' die bepaalde locatie .
        ' ------------------------------------------

        Dim myItem As ListViewItem
        Dim locationid As Integer

        For Each myItem In lvwLocatiesZoeken.SelectedItems()

            ' de locatie __ID staat niet in de kolommen (rek-vak-schap-soort-max aantal), wel in Tag
            locationid = CInt(CType(myItem.Tag, clsLocatie).Id)

            ' alle albums zoeken die aan de geselecteerde locatie werden toegewezen
            Dim myLocs As ArrayList = clsLocatieDA.GetId(CStr(locationid))

        Next myItem

        'eerst alle items uit de listview(gevondenalbums)  verwijderen 
        lvwGevondenAlbums.Items.Clear()


        Dim myals As ArrayList = clsAlbumDA.GetAlbums()

        Dim myAlb As clsAlbum
        Dim MyAlbItem As ListViewItem

        For Each myAlb In myals

            If myAlb.LocatieId = locationid Then

                'Opvullen lvwGevondenAlbums
                MyAlbItem = New ListViewItem()

                MyAlbItem.Text = myAlb.AlbumNaam()
                MyAlbItem.SubItems.Add(myAlb.ProductieJaar())

                lvwGevondenAlbums.Items.Add(MyAlbItem)
            End If
        Next
    End Sub

#End Region

End Class
