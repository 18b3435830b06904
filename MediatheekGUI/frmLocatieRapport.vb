' A form that lets the user pick one storage location (Rek, Vak, Schap) or all locations and then
' calls clsFichegenerator.LocatieRapport for it, optionally with albums per location. The
' constructor with an ID preloads that location from clsLocatieDA, and the parameterless one
' starts with a prompt and disabled controls. Load binds all locations to the combo, a selection
' stores its clsLocatie in mLocatie, and Rapport picks what to send.
Imports Mediatheek.Data
Imports Mediatheek.DataAcces
Public Class frmLocatieRapport

    Public Sub New(ByVal sLocatieID As String)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Initialisaties ********
        mLocatie = clsLocatieDA.GetLocatieByID(sLocatieID)(0)
        ' Only the first element returned for the ID is used.
        msCboTekst = mLocatie.ToString
        'Initialisaties eind ***

        MyClass.Text = "Rapport voor Rek: " & mLocatie.Rek & " Vak: " & mLocatie.Vak & " Schap: " & mLocatie.Schap
    End Sub


    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Initialisaties ********
        msCboTekst = "Kies een locatie."
        '******
        chbVoorAlleLocaties.Enabled = False
        ' These stay off until a real selection in cboLocaties turns them on.
        btnRapport.Enabled = False
        MyClass.Text = "Rapport voor locaties"
    End Sub

#Region " Windows Form Designer generated code "

#End Region

#Region " <Eigenschappen van form> "
    Private mLocatie As clsLocatie
    ''' <summary>
    ''' Counts SelectedIndexChanged events so the first one, raised while Load binds the DataSource,
    ''' is not taken as the user's choice.
    ''' </summary>
    Private miAantalKeerChanged As Integer
    Private msCboTekst As String
#End Region

#Region " run-time code "

    Private Sub chbVoorAlleLocaties_CheckedChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles chbVoorAlleLocaties.CheckedChanged
        If chbVoorAlleLocaties.Checked = True Then
            MyClass.Text = "Rapport voor alle locaties"
        ElseIf chbVoorAlleLocaties.Checked = False Then
            ' mLocatie is set here because in the parameterless form the checkbox stays disabled
            ' until a selection fills it.
            MyClass.Text = "Rapport voor " & mLocatie.ToString
        End If
    End Sub

    Private Sub cboLocaties_SelectedIndexChanged(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cboLocaties.SelectedIndexChanged
        If miAantalKeerChanged > 0 Then
            chbVoorAlleLocaties.Enabled = True
            btnRapport.Enabled = True
            mLocatie = cboLocaties.SelectedItem
            MyClass.Text = "Rapport voor Rek: " & mLocatie.Rek & " Vak: " & _
                            mLocatie.Vak & " Schap: " & mLocatie.Schap
        End If
        miAantalKeerChanged += 1
    End Sub

    Private Sub frmLocatieRapport_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        Dim arrcolLocaties As ArrayList
        arrcolLocaties = clsLocatieDA.GetLocaties

        cboLocaties.DataSource = arrcolLocaties
        ' Set after binding so the prompt or the preloaded location shows instead of the first
        ' bound item.
        cboLocaties.Text = msCboTekst
    End Sub

    Private Sub btnRapport_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnRapport.Click
        Rapport()
    End Sub

    Private Sub Rapport()
        Dim arrcolLocaties As ArrayList
        arrcolLocaties = clsLocatieDA.GetLocaties
        Dim vmyData As Object
        If chbVoorAlleLocaties.Checked = True Then
            vmyData = arrcolLocaties
        ElseIf chbVoorAlleLocaties.Checked = False Then
            vmyData = mLocatie
        End If

        ' Passes either the whole ArrayList or one clsLocatie as Object.
        clsFichegenerator.LocatieRapport(vmyData, chbAlbumsPerLocatie.Checked)
    End Sub
#End Region

End Class
