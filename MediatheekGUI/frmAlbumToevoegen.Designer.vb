Partial Class frmAlbumToevoegen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtToevoegId As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAlbumNaam As System.Windows.Forms.Label
    Friend WithEvents lblGenre As System.Windows.Forms.Label
    Friend WithEvents lblAlbumLocatie As System.Windows.Forms.Label
    Friend WithEvents clhTitel As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlLiedDuur As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbLiedjesBeheer As System.Windows.Forms.GroupBox
    Friend WithEvents lvwLiedjes As System.Windows.Forms.ListView
    Friend WithEvents gpbVoegAlbumToe As System.Windows.Forms.GroupBox
    Friend WithEvents cboNieuwAlbumGenre As System.Windows.Forms.ComboBox
    Friend WithEvents txtNieuwAlbumProductieHuis As System.Windows.Forms.TextBox
    Friend WithEvents txtNieuwAlbumProductieJaar As System.Windows.Forms.TextBox
    Friend WithEvents txtNieuwAlbumNaam As System.Windows.Forms.TextBox
    Friend WithEvents cboNieuwAlbumLocatie As System.Windows.Forms.ComboBox
    Friend WithEvents btnNieuwAlbum As System.Windows.Forms.Button
    Friend WithEvents btnVoegLiedToe As System.Windows.Forms.Button
    Friend WithEvents btnWijzigLied As System.Windows.Forms.Button
    Friend WithEvents btnVerwijderLied As System.Windows.Forms.Button
    Friend WithEvents txtTitelLied As System.Windows.Forms.TextBox
    Friend WithEvents txtDuurLied As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDuurLied As System.Windows.Forms.Label
    Friend WithEvents gpbGroep As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboGroepNaam As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAantalLeden As System.Windows.Forms.TextBox
    Friend WithEvents chbNieuweGroep As System.Windows.Forms.CheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

#Region "Windows Form Designer generated code"
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAlbumToevoegen))
        Me.gpbVoegAlbumToe = New System.Windows.Forms.GroupBox
        Me.lblGenre = New System.Windows.Forms.Label
        Me.cboNieuwAlbumGenre = New System.Windows.Forms.ComboBox
        Me.txtNieuwAlbumProductieHuis = New System.Windows.Forms.TextBox
        Me.txtNieuwAlbumProductieJaar = New System.Windows.Forms.TextBox
        Me.txtNieuwAlbumNaam = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAlbumNaam = New System.Windows.Forms.Label
        Me.cboNieuwAlbumLocatie = New System.Windows.Forms.ComboBox
        Me.lblAlbumLocatie = New System.Windows.Forms.Label
        Me.btnNieuwAlbum = New System.Windows.Forms.Button
        Me.txtToevoegId = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTitelLied = New System.Windows.Forms.TextBox
        Me.txtDuurLied = New System.Windows.Forms.TextBox
        Me.gpbLiedjesBeheer = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnVoegLiedToe = New System.Windows.Forms.Button
        Me.lvwLiedjes = New System.Windows.Forms.ListView
        Me.clhTitel = New System.Windows.Forms.ColumnHeader
        Me.chlLiedDuur = New System.Windows.Forms.ColumnHeader
        Me.btnWijzigLied = New System.Windows.Forms.Button
        Me.btnVerwijderLied = New System.Windows.Forms.Button
        Me.lblDuurLied = New System.Windows.Forms.Label
        Me.gpbGroep = New System.Windows.Forms.GroupBox
        Me.chbNieuweGroep = New System.Windows.Forms.CheckBox
        Me.txtAantalLeden = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboGroepNaam = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.gpbVoegAlbumToe.SuspendLayout()
        Me.gpbLiedjesBeheer.SuspendLayout()
        Me.gpbGroep.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbVoegAlbumToe
        '
        Me.gpbVoegAlbumToe.Controls.Add(Me.lblGenre)
        Me.gpbVoegAlbumToe.Controls.Add(Me.cboNieuwAlbumGenre)
        Me.gpbVoegAlbumToe.Controls.Add(Me.txtNieuwAlbumProductieHuis)
        Me.gpbVoegAlbumToe.Controls.Add(Me.txtNieuwAlbumProductieJaar)
        Me.gpbVoegAlbumToe.Controls.Add(Me.txtNieuwAlbumNaam)
        Me.gpbVoegAlbumToe.Controls.Add(Me.Label3)
        Me.gpbVoegAlbumToe.Controls.Add(Me.Label2)
        Me.gpbVoegAlbumToe.Controls.Add(Me.lblAlbumNaam)
        Me.gpbVoegAlbumToe.Controls.Add(Me.cboNieuwAlbumLocatie)
        Me.gpbVoegAlbumToe.Controls.Add(Me.lblAlbumLocatie)
        Me.gpbVoegAlbumToe.Location = New System.Drawing.Point(16, 80)
        Me.gpbVoegAlbumToe.Name = "gpbVoegAlbumToe"
        Me.gpbVoegAlbumToe.Size = New System.Drawing.Size(400, 120)
        Me.gpbVoegAlbumToe.TabIndex = 0
        Me.gpbVoegAlbumToe.TabStop = False
        Me.gpbVoegAlbumToe.Text = "Voeg een album toe"
        '
        'lblGenre
        '
        Me.lblGenre.Location = New System.Drawing.Point(200, 24)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.Size = New System.Drawing.Size(40, 23)
        Me.lblGenre.TabIndex = 7
        Me.lblGenre.Text = "Genre"
        '
        'cboNieuwAlbumGenre
        '
        Me.cboNieuwAlbumGenre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboNieuwAlbumGenre.Location = New System.Drawing.Point(240, 24)
        Me.cboNieuwAlbumGenre.Name = "cboNieuwAlbumGenre"
        Me.cboNieuwAlbumGenre.Size = New System.Drawing.Size(64, 21)
        Me.cboNieuwAlbumGenre.TabIndex = 6
        '
        'txtNieuwAlbumProductieHuis
        '
        Me.txtNieuwAlbumProductieHuis.Location = New System.Drawing.Point(176, 56)
        Me.txtNieuwAlbumProductieHuis.Name = "txtNieuwAlbumProductieHuis"
        Me.txtNieuwAlbumProductieHuis.Size = New System.Drawing.Size(128, 20)
        Me.txtNieuwAlbumProductieHuis.TabIndex = 5
        Me.txtNieuwAlbumProductieHuis.Text = ""
        '
        'txtNieuwAlbumProductieJaar
        '
        Me.txtNieuwAlbumProductieJaar.Location = New System.Drawing.Point(72, 56)
        Me.txtNieuwAlbumProductieJaar.Name = "txtNieuwAlbumProductieJaar"
        Me.txtNieuwAlbumProductieJaar.Size = New System.Drawing.Size(40, 20)
        Me.txtNieuwAlbumProductieJaar.TabIndex = 4
        Me.txtNieuwAlbumProductieJaar.Text = ""
        '
        'txtNieuwAlbumNaam
        '
        Me.txtNieuwAlbumNaam.Location = New System.Drawing.Point(72, 24)
        Me.txtNieuwAlbumNaam.Name = "txtNieuwAlbumNaam"
        Me.txtNieuwAlbumNaam.Size = New System.Drawing.Size(120, 20)
        Me.txtNieuwAlbumNaam.TabIndex = 3
        Me.txtNieuwAlbumNaam.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(120, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 24)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Productie"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Jaar"
        '
        'lblAlbumNaam
        '
        Me.lblAlbumNaam.Location = New System.Drawing.Point(16, 24)
        Me.lblAlbumNaam.Name = "lblAlbumNaam"
        Me.lblAlbumNaam.Size = New System.Drawing.Size(40, 24)
        Me.lblAlbumNaam.TabIndex = 0
        Me.lblAlbumNaam.Text = "Album"
        '
        'cboNieuwAlbumLocatie
        '
        Me.cboNieuwAlbumLocatie.Location = New System.Drawing.Point(72, 88)
        Me.cboNieuwAlbumLocatie.Name = "cboNieuwAlbumLocatie"
        Me.cboNieuwAlbumLocatie.Size = New System.Drawing.Size(232, 21)
        Me.cboNieuwAlbumLocatie.TabIndex = 6
        '
        'lblAlbumLocatie
        '
        Me.lblAlbumLocatie.Location = New System.Drawing.Point(16, 88)
        Me.lblAlbumLocatie.Name = "lblAlbumLocatie"
        Me.lblAlbumLocatie.Size = New System.Drawing.Size(48, 23)
        Me.lblAlbumLocatie.TabIndex = 7
        Me.lblAlbumLocatie.Text = "Locatie"
        '
        'btnNieuwAlbum
        '
        Me.btnNieuwAlbum.Enabled = False
        Me.btnNieuwAlbum.Location = New System.Drawing.Point(312, 480)
        Me.btnNieuwAlbum.Name = "btnNieuwAlbum"
        Me.btnNieuwAlbum.Size = New System.Drawing.Size(104, 23)
        Me.btnNieuwAlbum.TabIndex = 16
        Me.btnNieuwAlbum.Text = "Toevoegen"
        '
        'txtToevoegId
        '
        Me.txtToevoegId.Location = New System.Drawing.Point(56, 480)
        Me.txtToevoegId.Name = "txtToevoegId"
        Me.txtToevoegId.ReadOnly = True
        Me.txtToevoegId.Size = New System.Drawing.Size(48, 20)
        Me.txtToevoegId.TabIndex = 17
        Me.txtToevoegId.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 488)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 23)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "ID"
        '
        'txtTitelLied
        '
        Me.txtTitelLied.Location = New System.Drawing.Point(48, 152)
        Me.txtTitelLied.Name = "txtTitelLied"
        Me.txtTitelLied.Size = New System.Drawing.Size(232, 20)
        Me.txtTitelLied.TabIndex = 0
        Me.txtTitelLied.Text = ""
        '
        'txtDuurLied
        '
        Me.txtDuurLied.Location = New System.Drawing.Point(328, 152)
        Me.txtDuurLied.Name = "txtDuurLied"
        Me.txtDuurLied.Size = New System.Drawing.Size(56, 20)
        Me.txtDuurLied.TabIndex = 0
        Me.txtDuurLied.Text = ""
        '
        'gpbLiedjesBeheer
        '
        Me.gpbLiedjesBeheer.Controls.Add(Me.Label1)
        Me.gpbLiedjesBeheer.Controls.Add(Me.btnVoegLiedToe)
        Me.gpbLiedjesBeheer.Controls.Add(Me.lvwLiedjes)
        Me.gpbLiedjesBeheer.Controls.Add(Me.txtTitelLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.txtDuurLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.btnWijzigLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.btnVerwijderLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.lblDuurLied)
        Me.gpbLiedjesBeheer.Location = New System.Drawing.Point(16, 256)
        Me.gpbLiedjesBeheer.Name = "gpbLiedjesBeheer"
        Me.gpbLiedjesBeheer.Size = New System.Drawing.Size(400, 216)
        Me.gpbLiedjesBeheer.TabIndex = 19
        Me.gpbLiedjesBeheer.TabStop = False
        Me.gpbLiedjesBeheer.Text = "Voeg liedjes toe"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Titel"
        '
        'btnVoegLiedToe
        '
        Me.btnVoegLiedToe.Location = New System.Drawing.Point(16, 184)
        Me.btnVoegLiedToe.Name = "btnVoegLiedToe"
        Me.btnVoegLiedToe.Size = New System.Drawing.Size(104, 23)
        Me.btnVoegLiedToe.TabIndex = 2
        Me.btnVoegLiedToe.Text = "Voeg Toe"
        '
        'lvwLiedjes
        '
        Me.lvwLiedjes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhTitel, Me.chlLiedDuur})
        Me.lvwLiedjes.HideSelection = False
        Me.lvwLiedjes.Location = New System.Drawing.Point(16, 24)
        Me.lvwLiedjes.MultiSelect = False
        Me.lvwLiedjes.Name = "lvwLiedjes"
        Me.lvwLiedjes.Size = New System.Drawing.Size(368, 120)
        Me.lvwLiedjes.TabIndex = 1
        Me.lvwLiedjes.View = System.Windows.Forms.View.Details
        '
        'clhTitel
        '
        Me.clhTitel.Text = "Titel"
        Me.clhTitel.Width = 263
        '
        'chlLiedDuur
        '
        Me.chlLiedDuur.Text = "Duur"
        '
        'btnWijzigLied
        '
        Me.btnWijzigLied.Location = New System.Drawing.Point(152, 184)
        Me.btnWijzigLied.Name = "btnWijzigLied"
        Me.btnWijzigLied.Size = New System.Drawing.Size(104, 23)
        Me.btnWijzigLied.TabIndex = 2
        Me.btnWijzigLied.Text = "Wijzig"
        '
        'btnVerwijderLied
        '
        Me.btnVerwijderLied.Location = New System.Drawing.Point(280, 184)
        Me.btnVerwijderLied.Name = "btnVerwijderLied"
        Me.btnVerwijderLied.Size = New System.Drawing.Size(104, 23)
        Me.btnVerwijderLied.TabIndex = 2
        Me.btnVerwijderLied.Text = "Verwijder"
        '
        'lblDuurLied
        '
        Me.lblDuurLied.Location = New System.Drawing.Point(288, 152)
        Me.lblDuurLied.Name = "lblDuurLied"
        Me.lblDuurLied.Size = New System.Drawing.Size(32, 23)
        Me.lblDuurLied.TabIndex = 3
        Me.lblDuurLied.Text = "Duur"
        '
        'gpbGroep
        '
        Me.gpbGroep.Controls.Add(Me.chbNieuweGroep)
        Me.gpbGroep.Controls.Add(Me.txtAantalLeden)
        Me.gpbGroep.Controls.Add(Me.Label6)
        Me.gpbGroep.Controls.Add(Me.cboGroepNaam)
        Me.gpbGroep.Controls.Add(Me.Label4)
        Me.gpbGroep.Location = New System.Drawing.Point(16, 200)
        Me.gpbGroep.Name = "gpbGroep"
        Me.gpbGroep.Size = New System.Drawing.Size(400, 56)
        Me.gpbGroep.TabIndex = 20
        Me.gpbGroep.TabStop = False
        Me.gpbGroep.Text = "Voer hier Artiest Gegevens in"
        '
        'chbNieuweGroep
        '
        Me.chbNieuweGroep.Location = New System.Drawing.Point(9, 20)
        Me.chbNieuweGroep.Name = "chbNieuweGroep"
        Me.chbNieuweGroep.TabIndex = 4
        Me.chbNieuweGroep.Text = "Nieuwe Groep?"
        '
        'txtAantalLeden
        '
        Me.txtAantalLeden.Enabled = False
        Me.txtAantalLeden.Location = New System.Drawing.Point(368, 24)
        Me.txtAantalLeden.Name = "txtAantalLeden"
        Me.txtAantalLeden.Size = New System.Drawing.Size(24, 20)
        Me.txtAantalLeden.TabIndex = 3
        Me.txtAantalLeden.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(288, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 23)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Aantal Leden"
        '
        'cboGroepNaam
        '
        Me.cboGroepNaam.Location = New System.Drawing.Point(160, 24)
        Me.cboGroepNaam.Name = "cboGroepNaam"
        Me.cboGroepNaam.Size = New System.Drawing.Size(121, 21)
        Me.cboGroepNaam.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(120, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Naam:"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(424, 72)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'frmAlbumToevoegen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(418, 511)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gpbGroep)
        Me.Controls.Add(Me.gpbLiedjesBeheer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtToevoegId)
        Me.Controls.Add(Me.btnNieuwAlbum)
        Me.Controls.Add(Me.gpbVoegAlbumToe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlbumToevoegen"
        Me.Text = "Album Toevoegen"
        Me.gpbVoegAlbumToe.ResumeLayout(False)
        Me.gpbLiedjesBeheer.ResumeLayout(False)
        Me.gpbGroep.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
