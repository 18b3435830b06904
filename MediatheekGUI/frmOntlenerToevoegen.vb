Imports Mediatheek.DataAcces
Imports Mediatheek.Data

Public Class frmOntlenerToevoegen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private miKeyDown As Integer = 0

    ' **************************
    ' Formload
    ' **************************
    Private Sub frmOntlenerToevoegen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'voorvullen e-mail veld
        txtNieuweOntEmail.Text = "none"
        'vullen combobox met gemeentes
        comboboxgemeenteopvullen()
    End Sub

    ' **********************************************************************
    ' vullen van combobox met de gemeentes en stel nieuwe id voor
    ' **********************************************************************
    Private Sub comboboxgemeenteopvullen()
        Dim alGemeentes As ArrayList = clsGemeenteDA.GetGemeentes
        For Each oGemeente As clsGemeente In alGemeentes
            ' Only names go into the list. The postcode is looked up again from the chosen text.
            cboNieuweOntGemeente.Items.Add(oGemeente.Gemeente)
        Next
        'voorstellen van automatische id bij openen van de tab
        toevoegidingeven()
    End Sub

    ' **************************
    ' indienen postcode
    ' **************************
    Private Sub cboNieuweOntGemeente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNieuweOntGemeente.SelectedIndexChanged
        zoekovereenkomstigpostcode()
    End Sub

    ' *********************************************************************************
    ' toont postcode in textbox eveneens met de gekozen gemeente in de combobox
    ' *********************************************************************************
    Private Sub zoekovereenkomstigpostcode()
        Dim sDeelnaamGemeente As String = cboNieuweOntGemeente.Text
        Dim alGemeentes As ArrayList = clsGemeenteDA.GetPostcode2(sDeelnaamGemeente)

        ' When several municipalities match, the last one's postcode is shown. With no match, the
        ' box keeps its previous postcode.
        For Each oGemeente As clsGemeente In alGemeentes
            txtNieuweOntPostcode.Text = oGemeente.PostCode

        Next
    End Sub

    ' **************************
    ' toevoegen van de ontlener
    ' **************************
    Private Sub btnOntlenerToevoegenToevoegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntlenerToevoegenToevoegen.Click
        'Nagaan of er getypt is in de keuzelijst van gemeente: in dit geval niet toevoegen!
        If miKeyDown = 1 Then
            MsgBox("Gelieve geldige gegevens in te vullen ( o.a. door een geldige keuze te maken in keuzelijst van gemeente ) !  ")
            cboNieuweOntGemeente.Text = ""
            ' The flag is cleared only here, so after any key press the first click is refused,
            ' even if a list item was picked afterwards. Clearing the text forces a new pick.
            miKeyDown = 0
            Exit Sub
        End If

        'controle op lengte nieuwe invoerwaarden
        Dim sVoorNaam As String = txtNieuweOntVoorNaam.Text.Trim
        Dim sAchterNaam As String = txtNieuweOntAchterNaam.Text.Trim
        Dim sStraat As String = txtNieuweOntStraat.Text.Trim
        Dim sNummer As String = txtNieuweOntNr.Text.Trim
        Dim sGeboorteDag As String = txtNieuweOntGeboorteDag.Text.Trim
        Dim sGeboorteMaand As String = txtNieuweOntGeboorteMaand.Text.Trim
        Dim sGeboorteJaar As String = txtNieuweOntGeboorteJaar.Text.Trim
        Dim sTelefoon As String = txtNieuweOntTelefoon.Text.Trim
        Dim sEmail As String = txtNieuweOntEmail.Text.Trim

        'Controle op ingavelengte
        If (checkMaxChar(sVoorNaam, 30) And checkMaxChar(sAchterNaam, 30) And checkMaxChar(sStraat, 30) And _
        checkMaxChar(sNummer, 4) And checkMaxChar(sGeboorteDag, 2) And checkMaxChar(sGeboorteMaand, 2) And _
        checkMaxChar(sGeboorteJaar, 4) And checkMaxChar(sTelefoon, 10) And checkMaxChar(sEmail, 30)) = True Then

            controlegegevensuitvoeren()

        End If

    End Sub

    ' **************************
    ' checklengte
    ' **************************
    Private Function checkMaxChar(ByVal sString As String, ByVal iMax As Integer) As Boolean
        ' Lengths are measured on the trimmed text, while the saved values are read untrimmed from
        ' the boxes.
        If sString.Length > iMax Then
            MsgBox(sString & " is geen geldige ingave." & vbNewLine & _
                vbNewLine & "Gelieve niet meer dan " & iMax & " karakters in te vullen.", , "Ongeldige invoergegevens.")
            Return False
        End If
        Return True
    End Function

    ' **************************
    ' controle gegevens uitvoeren
    ' **************************
    Private Sub controlegegevensuitvoeren()
        'toevoegen van de ontlener uitvoeren
        'eerste check
        If txtNieuweOntVoorNaam.Text <> "" And txtNieuweOntAchterNaam.Text <> "" And txtNieuweOntStraat.Text <> "" And txtNieuweOntNr.Text <> "" And cboNieuweOntGemeente.Text <> "" And _
        IsNumeric(txtNieuweOntGeboorteDag.Text) = True And IsNumeric(txtNieuweOntGeboorteMaand.Text) = True And IsNumeric(txtNieuweOntGeboorteJaar.Text) = True And txtNieuweOntTelefoon.Text <> "" And txtNieuweOntEmail.Text <> "" Then

            'tweede controle op duplicaat ontleners
            controlebestaand()

        Else
            ' Reached when a required box is empty or a birth part isn't numeric. A box holding
            ' only spaces counts as filled, and day, month and year get no range check.
            MsgBox("Gelieve geldige waarden in te geven !")
        End If
    End Sub

    ' **************************
    ' vullen id automatisch
    ' **************************
    Private Sub toevoegidingeven()
        'tel het aantal ontleners op en voeg + 1 toe
        'hieruit haal je de id
        Dim id As Integer = 0
        Dim ontleners As ArrayList = clsOntlenerDA.GetOntleners()
        For Each ontlener As clsOntlener In ontleners
            id += 1
        Next
        ' The id is the number of borrowers plus one, not the highest existing id plus one. With
        ' 12 borrowers the proposal is 13.
        id += 1
        'toon in de txtbox deze id
        txtToevoegId.Text = Convert.ToString(id)
    End Sub

    ' **************************
    ' Nagaan of deze ontlener al bestaat.
    ' **************************
    Private Sub controlebestaand()
        'voeg de gegevens toe aan een ontlener-object
        Dim bBestaat As Boolean = False
        Dim ontleners As ArrayList = clsOntlenerDA.GetOntleners()

        ' Variabelen opstellen met ingevulde gegevens
        Dim sNieuweOntId As String = txtToevoegId.Text
        Dim sNieuweOntVoorNaam As String = txtNieuweOntVoorNaam.Text
        Dim sNieuweOntAchterNaam As String = txtNieuweOntAchterNaam.Text
        Dim sNieuweOntAdres As String = txtNieuweOntStraat.Text & " " & txtNieuweOntNr.Text
        Dim sNieuweOntPostcode As String = txtNieuweOntPostcode.Text
        Dim sNieuweOntGemeente As String = cboNieuweOntGemeente.Text
        Dim sNieuweOntTelefoon As String = txtNieuweOntTelefoon.Text
        Dim sNieuweOntEmail As String = txtNieuweOntEmail.Text

        ' Nieuw ontlener object maken
        Dim nieuweOntlener As clsOntlener = New clsOntlener(sNieuweOntId, sNieuweOntVoorNaam, sNieuweOntAchterNaam, _
            sNieuweOntAdres, sNieuweOntPostcode, sNieuweOntGemeente, txtNieuweOntGeboorteDag.Text & "/" & txtNieuweOntGeboorteMaand.Text & "/" & txtNieuweOntGeboorteJaar.Text, _
            sNieuweOntTelefoon, sNieuweOntEmail)

        ' Controle op unieke ontleners
        For Each lidverbestaat As clsOntlener In ontleners

            ' A borrower counts as a duplicate when every field but the proposed id matches exactly.
            ' The birth date is compared as the joined text, so "5/3/1990" and "05/03/1990" differ.
            If lidverbestaat.VoorNaam = nieuweOntlener.VoorNaam And _
                lidverbestaat.AchterNaam = nieuweOntlener.AchterNaam And lidverbestaat.Adres = nieuweOntlener.Adres And _
                lidverbestaat.PostCode = nieuweOntlener.PostCode And lidverbestaat.Gemeente = nieuweOntlener.Gemeente And _
                lidverbestaat.GeboorteDatum = nieuweOntlener.GeboorteDatum And _
                lidverbestaat.Telefoon = nieuweOntlener.Telefoon And _
                lidverbestaat.Email = nieuweOntlener.Email Then
                'Bestaat al ontlener
                MsgBox("De ontlener die u wilt toevoegen bestaat al!")
                ' Each matching borrower shows its own message. The boxes are cleared and a new id
                ' is proposed, but the municipality choice stays.
                txtboxledigen()
                bBestaat = True
            End If
        Next

        'Bestaat niet dan voeg toe, anders krijg je 2 gelijke ontleners
        If bBestaat = False Then
            voeruitopdatabase()
        End If
    End Sub

    ' **************************
    ' voeren uit op database
    ' **************************
    Private Sub voeruitopdatabase()
        Try
            ' Variabelen opstellen met ingevulde gegevens
            Dim sNieuweOntId As String = txtToevoegId.Text
            ' Build the borrower the same way as in controlebestaand, so the duplicate check
            ' compares exactly what gets saved.
            Dim sNieuweOntVoorNaam As String = txtNieuweOntVoorNaam.Text
            Dim sNieuweOntAchterNaam As String = txtNieuweOntAchterNaam.Text
            Dim sNieuweOntAdres As String = txtNieuweOntStraat.Text & " " & txtNieuweOntNr.Text
            Dim sNieuweOntPostcode As String = txtNieuweOntPostcode.Text
            Dim sNieuweOntGemeente As String = cboNieuweOntGemeente.Text
            Dim sNieuweOntTelefoon As String = txtNieuweOntTelefoon.Text
            Dim sNieuweOntEmail As String = txtNieuweOntEmail.Text

            ' Nieuw ontlener object maken
            Dim nieuweOntlener As clsOntlener = New clsOntlener(sNieuweOntId, sNieuweOntVoorNaam, sNieuweOntAchterNaam, _
                sNieuweOntAdres, sNieuweOntPostcode, sNieuweOntGemeente, txtNieuweOntGeboorteDag.Text & "/" & txtNieuweOntGeboorteMaand.Text & "/" & txtNieuweOntGeboorteJaar.Text, _
                sNieuweOntTelefoon, sNieuweOntEmail)

            ' Toevoegen van de ontlener
            clsOntlenerDA.VoegOntlener(nieuweOntlener)
            'alle txtboxes leegmaken eens toegevoegd
            txtboxledigen()

            ' Raised only after the save and the clearing both succeeded.
            RaiseEvent OntlenerToegevoegd()

        Catch ex As Exception
            ' Clearing comes after the save call, so after an error the entered values stay for a
            ' retry.
            MsgBox(ex.ToString, , "Er trad een onverwachte fout op bij het toevoegen van de ontlener")
        End Try
    End Sub

    ' **************************
    ' textboxes leegmaken
    ' **************************
    Public Sub txtboxledigen()
        txtNieuweOntVoorNaam.Text = ""
        txtNieuweOntAchterNaam.Text = ""
        txtNieuweOntStraat.Text = ""
        txtNieuweOntNr.Text = ""
        txtNieuweOntPostcode.Text = ""
        txtNieuweOntGeboorteDag.Text = ""
        txtNieuweOntGeboorteMaand.Text = ""
        txtNieuweOntGeboorteJaar.Text = ""
        txtNieuweOntTelefoon.Text = ""
        ' Unlike at form load, the e-mail box is left empty rather than "none", so an e-mail must
        ' be typed before the next add passes the required check.
        txtNieuweOntEmail.Text = ""
        ' Re-propose the id so it reflects the borrower just added.
        toevoegidingeven()
    End Sub

    ' **************************
    ' keydown
    ' **************************
    Private Sub cboNieuweOntGemeente_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboNieuweOntGemeente.KeyDown
        ' Any key press in the municipality box sets this flag, even one that only moves through
        ' the list.
        miKeyDown = 1
    End Sub

    ' *************************
    ' ontlener toegevoegd
    ' *************************
    Public Event OntlenerToegevoegd()

End Class
