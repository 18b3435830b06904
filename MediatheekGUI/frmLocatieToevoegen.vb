Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class frmLocatieToevoegen

    ''' <summary>
    ''' Raised only after VoegLocatieToe returns without an exception.
    ''' </summary>
    Public Event LocatieToegevoegd()

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Form Load"
    Private Sub frmLocatieToevoegen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Alle gegevens van de database ophalen
        Call comboboxtoevoegsoortopvullen()
    End Sub

#End Region

    Private Sub comboboxtoevoegsoortopvullen()
        'ID automatisch ophalen
        Call toevoegidingeven()

        'Inhoud copboboxtoevoegtype legen
        cboNieuweLocatieSoort.Items.Clear()
        'Toevoegingen aan de cbotoevoegtype
        cboNieuweLocatieSoort.Items.Add("CD")
        cboNieuweLocatieSoort.Items.Add("DVD")
        cboNieuweLocatieSoort.SelectedItem = "CD"
    End Sub

    Private Sub txtToevoegRek_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call toevoegidingeven()
    End Sub


#Region "Locatie toevoegen"

    Private Sub btnLocatieToevoegenToevoegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocatieToevoegenToevoegen.Click
        ' The checks run as a chain: length, then numeric, then duplicate, then save; each step
        ' calls the next only when it passes.
        Call controlegegevensuitvoeren()
    End Sub

    Private Sub controlegegevensuitvoeren()
        Call controleaantalchars()
    End Sub

    Private Sub controleaantalchars()  'Controleert het aantal karakters bij vernieuwen
        Dim Rek As String
        Dim Vak As String
        Dim Schap As String
        Dim MaxAantal As String

        Rek = txtNieuweLocatieRek.Text
        Vak = txtNieuweLocatieVak.Text
        Schap = txtNieuweLocatieSchap.Text
        MaxAantal = txtNieuweLocatieMaxAantal.Text

        ' Each field may hold at most 3 characters, which caps the values at 999; an empty field
        ' passes here and is caught by the number check.
        If Rek.Length < 4 And Vak.Length < 4 And Schap.Length < 4 And MaxAantal.Length < 4 Then
            Call controlenumeriek()
        Else
            MsgBox("In te vullen getallen hebben een range van 1 tot 999, gelieve dit te respecteren!")
            Call txtboxledigen()
        End If
    End Sub

    Private Sub toevoegidingeven()
        Dim Locatie As clsLocatie
        Dim Locaties As ArrayList
        Dim AantalLocaties As Integer = 0

        'LocatieID
        Locaties = clsLocatieDA.GetLocaties
        For Each Locatie In Locaties
            AantalLocaties = AantalLocaties + 1
        Next
        ' The new ID is the number of stored locations plus one, so with 5 locations the box shows
        ' "6".
        AantalLocaties = AantalLocaties + 1
        txtToevoegId.Text = Convert.ToString(AantalLocaties)
    End Sub

    Private Sub controlenumeriek()
        ' Each value is a whole number from 1 to 999.
        If clsValidatie.checkGetal(txtNieuweLocatieRek.Text) And clsValidatie.checkGetal(txtNieuweLocatieVak.Text) And clsValidatie.checkGetal(txtNieuweLocatieSchap.Text) And clsValidatie.checkGetal(txtNieuweLocatieMaxAantal.Text) = True Then
            Call controlebestaand()
        Else
            MsgBox("Gelieve geldige waarden in te geven !")
        End If
    End Sub

    Private Sub controlebestaand() 'Kijkt na of de locatie die de gebruiker toevoegt al in de ArrayList staat.
        Dim Locaties As ArrayList
        Dim LocatieDrager As clsLocatie = New clsLocatie(txtToevoegId.Text, txtNieuweLocatieRek.Text, txtNieuweLocatieVak.Text, txtNieuweLocatieSchap.Text, cboNieuweLocatieSoort.Text, txtNieuweLocatieMaxAantal.Text)
        Locaties = clsLocatieDA.GetLocaties()

        Dim controle As Integer = 0
        'Alle locaties uit de samengebonden velden halen en controleren indien ze echter nog niet bestaan
        For Each Locatie As clsLocatie In Locaties
            ' Only rek, vak and schap are compared, so the same spot with a different soort still
            ' counts as existing.
            If LocatieDrager.Rek = Locatie.Rek And LocatieDrager.Vak = Locatie.Vak And LocatieDrager.Schap = Locatie.Schap Then
                MsgBox("De locatie die u wilt toevoegen bestaat al!")
                Call txtboxledigen()
                controle = 1
            End If
        Next
        ' Saving happens only when no stored location matched.
        If controle = 0 Then Call voeruitopdatabase()
    End Sub

    Private Sub voeruitopdatabase() 'De gegevens worden uitgevoerd in de database
        Try
            Dim Locatie As clsLocatie = New clsLocatie(txtToevoegId.Text, txtNieuweLocatieRek.Text, txtNieuweLocatieVak.Text, txtNieuweLocatieSchap.Text, cboNieuweLocatieSoort.Text, txtNieuweLocatieMaxAantal.Text)
            clsLocatieDA.VoegLocatieToe(Locatie)
            Call txtboxledigen() ' Maak de velden weer leeg zodat je niet kan terugdrukken
            RaiseEvent LocatieToegevoegd()
        Catch ex As Exception
            ' On any failure the fields keep their values and LocatieToegevoegd is not raised.
            System.Windows.Forms.MessageBox.Show("Er trad een onverwachte fout op bij het toevoegen van de locatie")
        End Try
    End Sub

    Sub txtboxledigen()
        txtNieuweLocatieRek.Text = ""
        txtNieuweLocatieVak.Text = ""
        txtNieuweLocatieSchap.Text = ""
        txtNieuweLocatieMaxAantal.Text = ""
        cboNieuweLocatieSoort.Text = "CD"
        ' The ID is recalculated so it follows the new number of locations.
        Call toevoegidingeven()
    End Sub

#End Region

End Class
