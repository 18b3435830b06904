' Lets the user pick a stored location through cascading rek, vak and schap combo boxes, shows its
' soort, max aantal and id, and writes a changed soort and max aantal back through clsLocatieDA.
' Loading fills the soort choices and the distinct reks. Choosing a rek refills the vak list,
' choosing a vak refills the schap list, and choosing a schap loads the matching record into the
' fields. The Wijzigen button checks the length, then the fields, then reads the matching records
' again and updates each one, raising LocatieGewijzigd after every successful write.
Option Explicit On 
Option Strict On

Imports System.Data.SqlClient
Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Imports System.Drawing.Printing

Partial Public Class frmLocatieWijzigen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        
    End Sub

    ''' <summary>
    ''' Raised once per record written, not once per click, so a selection matching two records
    ''' raises it twice.
    ''' </summary>
    Public Delegate Sub LocatieGewijzigdEventHandler()
    Public Event LocatieGewijzigd As LocatieGewijzigdEventHandler

    ''' <summary>
    ''' Only the typed text is cleared here; the item lists are rebuilt separately by the fill
    ''' methods.
    ''' </summary>
    Private Sub comboboxenledigen()
        cboWijzigVak.Text = ""
        cboWijzigSchap.Text = ""
    End Sub

    Private Sub frmLocatieWijzigen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        comboboxwijzigsoortopvullen()
        cbowijzigRekopvullen()

    End Sub
    Private Sub comboboxwijzigsoortopvullen()

        cboWijzigLocatieSoort.Items.Clear()
        cboWijzigLocatieSoort.Items.Add("CD")
        cboWijzigLocatieSoort.Items.Add("DVD")
        cboWijzigLocatieSoort.SelectedItem = "CD"

    End Sub
    ''' <summary>
    ''' GetLocaties returns one object per location, so the Contains check keeps each rek only once:
    ''' three locations in rek "A" give a single "A" entry.
    ''' </summary>
    Private Sub cbowijzigRekopvullen()

        Dim objectenLijst As ArrayList = clsLocatieDA.GetLocaties()
        Dim oLocatie As clsLocatie
        For Each oLocatie In objectenLijst
            If Not cboWijzigRek.Items.Contains(oLocatie.Rek) Then
                cboWijzigRek.Items.Add(oLocatie.Rek)
            End If
        Next

    End Sub


    Private Sub cboWijzigRek_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWijzigRek.SelectedIndexChanged
        ' Clearing first stops a vak or schap picked under the previous rek from staying visible
        ' after the rek changes.
        comboboxenledigen()
        cbowijzigvakopvullen()

    End Sub
    Private Sub cbowijzigvakopvullen()

        ' Clearing the items first means the list holds only the vakken of the rek now chosen.
        cboWijzigVak.Items.Clear()
        Dim rek As String = cboWijzigRek.Text
        Dim objectenLijst As ArrayList = clsLocatieDA.GetLocaties2(rek)
        Dim oLocatie As clsLocatie
        For Each oLocatie In objectenLijst
            If Not cboWijzigVak.Items.Contains(oLocatie.Vak) Then
                cboWijzigVak.Items.Add(oLocatie.Vak)
            End If
        Next
    End Sub

    Private Sub cboWijzigVak_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWijzigVak.SelectedIndexChanged
        ' Only the schap is reset, because the vak was just chosen and must stay.
        cboWijzigSchap.Text = ""
        cbowijzigschapopvullen()

    End Sub
    Private Sub cbowijzigschapopvullen()

        cboWijzigSchap.Items.Clear()
        Dim rek As String = cboWijzigRek.Text
        Dim vak As String = cboWijzigVak.Text
        Dim objectenLijst As ArrayList = clsLocatieDA.GetLocaties3(rek, vak)
        Dim oLocatie As clsLocatie
        For Each oLocatie In objectenLijst
            If Not cboWijzigSchap.Items.Contains(oLocatie.Schap) Then
                cboWijzigSchap.Items.Add(oLocatie.Schap)
            End If
        Next

    End Sub

    Private Sub btnLocatieWijzigenWijzigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocatieWijzigenWijzigen.Click
        Dim aantal As String = txtWijzigLocatieMaxAantal.Text

        ' Only the text length is tested here: up to three characters pass, so "999" goes on and
        ' "1000" is refused. Empty text also passes this test and is stopped by the number check.
        If aantal.Length < 4 Then

            controlegegevenswijzigen()

        Else
            MsgBox("Gelieve een getal tussen 1 en 999 in te vullen voor max aantal !")
        End If
    End Sub

    Private Sub controlegegevenswijzigen()

        ' All four fields must be filled, with a max aantal from 1 to 999, before anything is written.
        If clsValidatie.checkGetal(txtWijzigLocatieMaxAantal.Text) And (cboWijzigRek.Text <> "") And (cboWijzigVak.Text <> "") And _
          (cboWijzigSchap.Text <> "") Then

            voeruitopdatabase2()
        Else

            MsgBox("Gelieve geldige waarden in te geven !")

        End If

    End Sub

    Private Sub cboWijzigSchap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWijzigSchap.SelectedIndexChanged
        toonlaatste2gegevens()
    End Sub

    Private Sub toonlaatste2gegevens()

        Dim rek As String = cboWijzigRek.Text
        Dim vak As String = cboWijzigVak.Text
        Dim schap As String = cboWijzigSchap.Text
        Dim objectenLijst As ArrayList = clsLocatieDA.GetLocaties4(rek, vak, schap)
        Dim oLocatie As clsLocatie

        ' When several records match, the last one's values are the ones left shown; when none
        ' match, the fields keep their earlier values.
        For Each oLocatie In objectenLijst
            cboWijzigLocatieSoort.Text = oLocatie.Soort
            txtWijzigLocatieMaxAantal.Text = oLocatie.MaxAantal
            txtWijzigId.Text = oLocatie.Id

        Next

    End Sub


    Private Sub voeruitopdatabase2()

        Dim rek As String = cboWijzigRek.Text
        Dim vak As String = cboWijzigVak.Text
        Dim schap As String = cboWijzigSchap.Text
        ' The records are read again by rek, vak and schap, so the row to update is chosen by
        ' these three values and not by the id shown in txtWijzigId.
        Dim objectenLijst As ArrayList = clsLocatieDA.GetLocaties4(rek, vak, schap)
        Dim oLocatie As clsLocatie
        For Each oLocatie In objectenLijst
            ' The Try sits inside the loop, so a failed write shows a message, skips the event for
            ' that record and the loop carries on with the next one.
            Try
                oLocatie.Soort = cboWijzigLocatieSoort.Text
                oLocatie.MaxAantal = txtWijzigLocatieMaxAantal.Text
                clsLocatieDA.WijzigLocatie(oLocatie)
                RaiseEvent LocatieGewijzigd()

            Catch ex As Exception

                MessageBox.Show("Er trad een onverwachte fout op bij het wijzigen van de Locatie")

            Finally

            End Try
        Next

    End Sub

End Class
