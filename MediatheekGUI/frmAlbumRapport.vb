''' <summary>
''' Deze class laat toe om van de gegevens in de mediatheek een rapport te maken, naar een keuze van albums
''' </summary>
Public Class frmAlbumRapport

    ''' <summary>
    ''' The album named in the constructor. The report covers only this album unless
    ''' chbVoorAlleAlbums is checked.
    ''' </summary>
    Private mAlbum As Data.clsAlbum

    ''' <summary>
    ''' Standaard constructor met als parameter de AlbumID van het album dat gerapporteerd moet worden
    ''' </summary>
    Public Sub New(ByVal sAlbumID As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mAlbum = DataAcces.clsAlbumDA.GetAlbumByID(sAlbumID)(0)
        Me.Text = "Rapport voor " & mAlbum.AlbumNaam & " - " & clsFichegenerator.getGroepNaam(mAlbum)
    End Sub

    ''' <summary>
    ''' Dit verandert de title van het form naasrgelang wat gekozen is met de checkbox chbVoorAlleAlbums
    ''' </summary>
    Private Sub chbVoorAlleAlbums_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbVoorAlleAlbums.CheckedChanged
        If chbVoorAlleAlbums.Checked Then
            Me.Text = "Rapport voor alle albums"
        ElseIf Not chbVoorAlleAlbums.Checked Then
            ' This text must match the title built in the constructor, so unchecking restores the
            ' single-album title.
            Me.Text = "Rapport voor " & mAlbum.AlbumNaam & " - " & clsFichegenerator.getGroepNaam(mAlbum)
        End If
    End Sub
    ''' <summary>
    ''' Klikken op btnRapport start de generatie van het Word document
    ''' </summary>
    Private Sub btnRapport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRapport.Click
        Rapport()
    End Sub

    ''' <summary>
    ''' Deze procedure start de creatie van het Word document. Het roept daarvoor de procedure AlbumRapport van clsFichGenerator op
    ''' </summary>
    Private Sub Rapport()
        Dim oAlbums As ArrayList = DataAcces.clsAlbumDA.GetAlbums
        Dim oParam As Object
        If chbVoorAlleAlbums.Checked Then
            oParam = oAlbums
        ElseIf Not chbVoorAlleAlbums.Checked Then
            oParam = mAlbum
        End If

        ' oParam is either the ArrayList of all albums or the single mAlbum, so AlbumRapport must
        ' accept both. The save dialog is handed over rather than shown here.
        clsFichegenerator.AlbumRapport(oParam, Me.chbLocatie.Checked, Me.chbOntleenHistoriek.Checked, sfdAlbumRapport)
    End Sub
End Class
