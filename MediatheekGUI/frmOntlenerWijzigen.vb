''' <summary>
''' Lets the user pick an existing borrower by last name and then first name, shows that borrower's
''' details, and writes the edited values back through the data access classes. On load, the
''' last-name list is filled without duplicates and the municipality list is filled. Choosing a last
''' name refills the first names, and choosing a first name fills the fields, including the Id in
''' txtWijzigId. Saving checks lengths and then required fields, reloads the record by that Id,
''' overwrites it, stores it, clears the form and raises OntlenerGewijzigd.
''' </summary>
Public Class frmOntlenerWijzigen
    Inherits System.Windows.Forms.Form

    Private Sub frmOntlenerWijzigen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cboAchternaamOpvullen()
        cboGemeentesOpvullen()
        dtpGeboorteDatum.Text = ""
    End Sub

    Private Sub cboGemeentesOpvullen()
        Dim gemeentelijst As ArrayList = DataAcces.clsGemeenteDA.GetGemeentes()
        Dim gemeente As Data.clsGemeente
        For Each gemeente In gemeentelijst
            Me.cboWijzigOntGemeente.Items.Add(gemeente.Gemeente)
        Next
    End Sub

    Private Sub cboAchternaamOpvullen()
        Dim ontlenerlijst As ArrayList = DataAcces.clsOntlenerDA.GetOntleners()
        Dim ontlener As Data.clsOntlener
        For Each ontlener In ontlenerlijst
            ' Borrowers who share a last name add only one item, so two borrowers named Peeters
            ' give a single entry.
            If Not Me.cboWijzigOntAchterNaam.Items.Contains(ontlener.AchterNaam) Then
                Me.cboWijzigOntAchterNaam.Items.Add(ontlener.AchterNaam)
            End If
        Next
    End Sub

    Private Sub cboWijzigOntAchterNaam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWijzigOntAchterNaam.SelectedIndexChanged
        'cboWijzigOntVoornaam z'n items wissen "clear"
        Me.cboWijzigOntVoorNaam.Items.Clear()
        ' Clearing the text as well as the items keeps a first name chosen for the previous last
        ' name from staying visible.
        Me.cboWijzigOntVoorNaam.Text = ""
        'cboWijzigOntVoornaam opvullen 
        Dim ontlenerlijst As ArrayList
        Dim ontlener As Data.clsOntlener

        Dim AchterNaam As String = Me.cboWijzigOntAchterNaam.Text
        ontlenerlijst = DataAcces.clsOntlenerDA.GetOntleners2(AchterNaam)
        For Each ontlener In ontlenerlijst
            Me.cboWijzigOntVoorNaam.Items.Add(ontlener.VoorNaam)
        Next

    End Sub

    Private Sub cboWijzigOntVoorNaam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWijzigOntVoorNaam.SelectedIndexChanged
        infoOpvullen()
        ' The "None" placeholder is later saved as the email unless the user changes it.
        If Me.txtWijzigOntEmail.Text = "" Then Me.txtWijzigOntEmail.Text = "None"
    End Sub

    Private Sub infoOpvullen()
        Dim AchterNaam As String = Me.cboWijzigOntAchterNaam.Text
        Dim VoorNaam As String = Me.cboWijzigOntVoorNaam.Text
        Dim OntlenerLijst As ArrayList = DataAcces.clsOntlenerDA.GetOntleners3(AchterNaam, VoorNaam)
        Dim Ontlener As Data.clsOntlener
        ' Each matching borrower overwrites the fields, so if several match, the last one is
        ' shown; if none match, the fields keep their previous values.
        For Each Ontlener In OntlenerLijst
            Me.cboWijzigOntGemeente.Text = Ontlener.Gemeente
            Me.txtWijzigOntPostcode.Text = Ontlener.PostCode
            Me.txtWijzigOntTelefoon.Text = Ontlener.Telefoon
            Me.txtWijzigOntEmail.Text = Ontlener.Email
            Me.txtWijzigId.Text = Ontlener.Id
            Dim Adres As String = Ontlener.Adres
            ' The address is split at its last space, so "Grote Markt 5" gives street "Grote
            ' Markt" and number "5". Without a space, the last two characters are taken as the
            ' number, so "Dorp15" gives "Dorp" and "15".
            Dim spatie As Integer = Adres.LastIndexOf(" ")
            If spatie >= 0 Then
                Me.txtWijzigOntStraat.Text = Adres.Substring(0, spatie)
                Me.txtWijzigOntNr.Text = Adres.Substring(spatie + 1)
            Else
                Me.txtWijzigOntStraat.Text = Adres.Substring(0, Adres.Length - 2)
                Me.txtWijzigOntNr.Text = Adres.Substring(Adres.Length - 2, 2)
            End If
            Me.dtpGeboorteDatum.Value = CDate(Ontlener.GeboorteDatum)
        Next
    End Sub

    Private Sub btnOntlenerWijzigenWijzigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntlenerWijzigenWijzigen.Click
        'Controle op de ingevulde waarden
        'Tegenlopen op het aantal karakters
        Dim straat, nummer, telefoon, mail As String
        straat = Me.txtWijzigOntStraat.Text.Trim
        nummer = Me.txtWijzigOntNr.Text.Trim
        telefoon = Me.txtWijzigOntTelefoon.Text.Trim
        mail = Me.txtWijzigOntEmail.Text.Trim
        ' After trimming, the limits are: street at most 29 characters, number at most 3, phone at
        ' most 19 and email at most 29. The message names 30 regardless of which field exceeds its
        ' limit.
        If straat.Length < 30 And nummer.Length < 4 And telefoon.Length < 20 And mail.Length < 30 Then
            controlegegevenswijzigen()
        Else
            MsgBox("Het max aantal in te voegen karakters is 30 per invoegvak.  ")
        End If
    End Sub

    Private Sub controlegegevenswijzigen()
        ' Only street, number, municipality, birth date and phone are required; postcode and email
        ' may be empty.
        If Me.txtWijzigOntStraat.Text.Trim.Equals("") = False And Me.txtWijzigOntNr.Text.Trim.Equals("") = False And Me.cboWijzigOntGemeente.Text.Trim.Equals("") = False And Me.dtpGeboorteDatum.Text.Equals("") = False And Me.txtWijzigOntTelefoon.Text.Trim.Equals("") = False Then
            voeruitopdatabase()
        Else : MsgBox("Gelieve geldige waarden in te geven !")
        End If

    End Sub

    ''' <summary>
    ''' Raised after each successful save, so a listener can refresh its own borrower data.
    ''' </summary>
    Public Event OntlenerGewijzigd()

    Private Sub voeruitopdatabase()
        Dim VoorNaam As String = Me.cboWijzigOntVoorNaam.Text
        Dim AchterNaam As String = Me.cboWijzigOntAchterNaam.Text
        ' The borrower shown, found by its Id, is written with the form's values.
        Dim OntlenerLijst As ArrayList = DataAcces.clsOntlenerDA.GetOntlenersById(Me.txtWijzigId.Text)
        Dim Ontlener As Data.clsOntlener
        For Each Ontlener In OntlenerLijst
            ' If the save throws, only the message is shown; the form keeps its values and the
            ' event is not raised.
            Try
                'Ontleners.id mee overgeven
                Ontlener.Email = Me.txtWijzigOntEmail.Text
                Ontlener.Telefoon = Me.txtWijzigOntTelefoon.Text
                Ontlener.GeboorteDatum = Me.dtpGeboorteDatum.Text
                Ontlener.Gemeente = Me.cboWijzigOntGemeente.Text
                Ontlener.PostCode = Me.txtWijzigOntPostcode.Text
                Ontlener.VoorNaam = Me.cboWijzigOntVoorNaam.Text
                Ontlener.AchterNaam = Me.cboWijzigOntAchterNaam.Text
                ' Joining with a single space lets the last-space split when loading give back the
                ' same street and number.
                Ontlener.Adres = Me.txtWijzigOntStraat.Text & " " & Me.txtWijzigOntNr.Text
                Ontlener.Id = Me.txtWijzigId.Text
                DataAcces.clsOntlenerDA.WijzigOntlener(Ontlener)
                ledigform()
                RaiseEvent OntlenerGewijzigd()
            Catch ex As Exception
                MessageBox.Show("Er trad een onverwachte fout op bij het wijzigen van de ontlener")
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Only the text is reset; the combo item lists and the Id field keep their contents.
    ''' </summary>
    Private Sub ledigform()
        Me.cboWijzigOntAchterNaam.Text = ""
        Me.cboWijzigOntVoorNaam.Text = ""
        Me.txtWijzigOntStraat.Text = ""
        Me.txtWijzigOntNr.Text = ""
        Me.cboWijzigOntGemeente.Text = ""
        Me.txtWijzigOntPostcode.Text = ""
        Me.dtpGeboorteDatum.Text = ""
        Me.txtWijzigOntTelefoon.Text = ""
        Me.txtWijzigOntEmail.Text = ""
    End Sub

End Class
