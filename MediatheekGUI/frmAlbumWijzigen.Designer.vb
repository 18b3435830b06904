<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlbumWijzigen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAlbumNaam As System.Windows.Forms.Label
    Friend WithEvents lblGenre As System.Windows.Forms.Label
    Friend WithEvents lblAlbumLocatie As System.Windows.Forms.Label
    Friend WithEvents clhTitel As System.Windows.Forms.ColumnHeader
    Friend WithEvents chlLiedDuur As System.Windows.Forms.ColumnHeader
    Friend WithEvents gpbLiedjesBeheer As System.Windows.Forms.GroupBox
    Friend WithEvents lvwLiedjes As System.Windows.Forms.ListView
    Friend WithEvents btnVoegLiedToe As System.Windows.Forms.Button
    Friend WithEvents btnWijzigLied As System.Windows.Forms.Button
    Friend WithEvents btnVerwijderLied As System.Windows.Forms.Button
    Friend WithEvents txtDuurLied As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDuurLied As System.Windows.Forms.Label
    Friend WithEvents gpbGroep As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAantalLeden As System.Windows.Forms.TextBox
    Friend WithEvents chbNieuweGroep As System.Windows.Forms.CheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents cboWijzigAlbumGenre As System.Windows.Forms.ComboBox
    Friend WithEvents txtWijzigAlbumProductieHuis As System.Windows.Forms.TextBox
    Friend WithEvents txtWijzigAlbumProductieJaar As System.Windows.Forms.TextBox
    Friend WithEvents txtWijzigAlbumNaam As System.Windows.Forms.TextBox
    Friend WithEvents cboWijzigAlbumLocatie As System.Windows.Forms.ComboBox
    Friend WithEvents txtWijzigId As System.Windows.Forms.TextBox
    Friend WithEvents btnWijzigAlbum As System.Windows.Forms.Button
    Friend WithEvents chlLiedID As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboLiedNaam As System.Windows.Forms.ComboBox
    Friend WithEvents gpbWijzigAlbum As System.Windows.Forms.GroupBox
    Friend WithEvents chlUitvoeringID As System.Windows.Forms.ColumnHeader
    Friend WithEvents cboGroepNaam As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAlbumWijzigen))
        Me.gpbWijzigAlbum = New System.Windows.Forms.GroupBox
        Me.lblGenre = New System.Windows.Forms.Label
        Me.cboWijzigAlbumGenre = New System.Windows.Forms.ComboBox
        Me.txtWijzigAlbumProductieHuis = New System.Windows.Forms.TextBox
        Me.txtWijzigAlbumProductieJaar = New System.Windows.Forms.TextBox
        Me.txtWijzigAlbumNaam = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAlbumNaam = New System.Windows.Forms.Label
        Me.cboWijzigAlbumLocatie = New System.Windows.Forms.ComboBox
        Me.lblAlbumLocatie = New System.Windows.Forms.Label
        Me.btnWijzigAlbum = New System.Windows.Forms.Button
        Me.txtWijzigId = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDuurLied = New System.Windows.Forms.TextBox
        Me.gpbLiedjesBeheer = New System.Windows.Forms.GroupBox
        Me.cboLiedNaam = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnVoegLiedToe = New System.Windows.Forms.Button
        Me.lvwLiedjes = New System.Windows.Forms.ListView
        Me.clhTitel = New System.Windows.Forms.ColumnHeader
        Me.chlLiedDuur = New System.Windows.Forms.ColumnHeader
        Me.chlLiedID = New System.Windows.Forms.ColumnHeader
        Me.chlUitvoeringID = New System.Windows.Forms.ColumnHeader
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
        Me.gpbWijzigAlbum.SuspendLayout()
        Me.gpbLiedjesBeheer.SuspendLayout()
        Me.gpbGroep.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbWijzigAlbum
        '
        Me.gpbWijzigAlbum.Controls.Add(Me.lblGenre)
        Me.gpbWijzigAlbum.Controls.Add(Me.cboWijzigAlbumGenre)
        Me.gpbWijzigAlbum.Controls.Add(Me.txtWijzigAlbumProductieHuis)
        Me.gpbWijzigAlbum.Controls.Add(Me.txtWijzigAlbumProductieJaar)
        Me.gpbWijzigAlbum.Controls.Add(Me.txtWijzigAlbumNaam)
        Me.gpbWijzigAlbum.Controls.Add(Me.Label3)
        Me.gpbWijzigAlbum.Controls.Add(Me.Label2)
        Me.gpbWijzigAlbum.Controls.Add(Me.lblAlbumNaam)
        Me.gpbWijzigAlbum.Controls.Add(Me.cboWijzigAlbumLocatie)
        Me.gpbWijzigAlbum.Controls.Add(Me.lblAlbumLocatie)
        Me.gpbWijzigAlbum.Location = New System.Drawing.Point(16, 80)
        Me.gpbWijzigAlbum.Name = "gpbWijzigAlbum"
        Me.gpbWijzigAlbum.Size = New System.Drawing.Size(400, 120)
        Me.gpbWijzigAlbum.TabIndex = 0
        Me.gpbWijzigAlbum.TabStop = False
        Me.gpbWijzigAlbum.Text = "Wijzig een album"
        '
        'lblGenre
        '
        Me.lblGenre.Location = New System.Drawing.Point(200, 24)
        Me.lblGenre.Name = "lblGenre"
        Me.lblGenre.Size = New System.Drawing.Size(40, 23)
        Me.lblGenre.TabIndex = 7
        Me.lblGenre.Text = "Genre"
        '
        'cboWijzigAlbumGenre
        '
        Me.cboWijzigAlbumGenre.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboWijzigAlbumGenre.Location = New System.Drawing.Point(240, 24)
        Me.cboWijzigAlbumGenre.Name = "cboWijzigAlbumGenre"
        Me.cboWijzigAlbumGenre.Size = New System.Drawing.Size(64, 21)
        Me.cboWijzigAlbumGenre.TabIndex = 6
        '
        'txtWijzigAlbumProductieHuis
        '
        Me.txtWijzigAlbumProductieHuis.Location = New System.Drawing.Point(176, 56)
        Me.txtWijzigAlbumProductieHuis.Name = "txtWijzigAlbumProductieHuis"
        Me.txtWijzigAlbumProductieHuis.Size = New System.Drawing.Size(128, 20)
        Me.txtWijzigAlbumProductieHuis.TabIndex = 5
        Me.txtWijzigAlbumProductieHuis.Text = ""
        '
        'txtWijzigAlbumProductieJaar
        '
        Me.txtWijzigAlbumProductieJaar.Location = New System.Drawing.Point(72, 56)
        Me.txtWijzigAlbumProductieJaar.Name = "txtWijzigAlbumProductieJaar"
        Me.txtWijzigAlbumProductieJaar.Size = New System.Drawing.Size(40, 20)
        Me.txtWijzigAlbumProductieJaar.TabIndex = 4
        Me.txtWijzigAlbumProductieJaar.Text = ""
        '
        'txtWijzigAlbumNaam
        '
        Me.txtWijzigAlbumNaam.Location = New System.Drawing.Point(72, 24)
        Me.txtWijzigAlbumNaam.Name = "txtWijzigAlbumNaam"
        Me.txtWijzigAlbumNaam.Size = New System.Drawing.Size(120, 20)
        Me.txtWijzigAlbumNaam.TabIndex = 3
        Me.txtWijzigAlbumNaam.Text = ""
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
        'cboWijzigAlbumLocatie
        '
        Me.cboWijzigAlbumLocatie.Location = New System.Drawing.Point(72, 88)
        Me.cboWijzigAlbumLocatie.Name = "cboWijzigAlbumLocatie"
        Me.cboWijzigAlbumLocatie.Size = New System.Drawing.Size(232, 21)
        Me.cboWijzigAlbumLocatie.TabIndex = 6
        '
        'lblAlbumLocatie
        '
        Me.lblAlbumLocatie.Location = New System.Drawing.Point(16, 88)
        Me.lblAlbumLocatie.Name = "lblAlbumLocatie"
        Me.lblAlbumLocatie.Size = New System.Drawing.Size(48, 23)
        Me.lblAlbumLocatie.TabIndex = 7
        Me.lblAlbumLocatie.Text = "Locatie"
        '
        'btnWijzigAlbum
        '
        Me.btnWijzigAlbum.Location = New System.Drawing.Point(312, 480)
        Me.btnWijzigAlbum.Name = "btnWijzigAlbum"
        Me.btnWijzigAlbum.Size = New System.Drawing.Size(104, 23)
        Me.btnWijzigAlbum.TabIndex = 16
        Me.btnWijzigAlbum.Text = "Wijzigen"
        '
        'txtWijzigId
        '
        Me.txtWijzigId.Location = New System.Drawing.Point(56, 480)
        Me.txtWijzigId.Name = "txtWijzigId"
        Me.txtWijzigId.ReadOnly = True
        Me.txtWijzigId.Size = New System.Drawing.Size(48, 20)
        Me.txtWijzigId.TabIndex = 17
        Me.txtWijzigId.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 488)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 23)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "ID"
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
        Me.gpbLiedjesBeheer.Controls.Add(Me.cboLiedNaam)
        Me.gpbLiedjesBeheer.Controls.Add(Me.Label1)
        Me.gpbLiedjesBeheer.Controls.Add(Me.btnVoegLiedToe)
        Me.gpbLiedjesBeheer.Controls.Add(Me.lvwLiedjes)
        Me.gpbLiedjesBeheer.Controls.Add(Me.txtDuurLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.btnWijzigLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.btnVerwijderLied)
        Me.gpbLiedjesBeheer.Controls.Add(Me.lblDuurLied)
        Me.gpbLiedjesBeheer.Location = New System.Drawing.Point(16, 256)
        Me.gpbLiedjesBeheer.Name = "gpbLiedjesBeheer"
        Me.gpbLiedjesBeheer.Size = New System.Drawing.Size(400, 216)
        Me.gpbLiedjesBeheer.TabIndex = 19
        Me.gpbLiedjesBeheer.TabStop = False
        Me.gpbLiedjesBeheer.Text = "Wijzig de liedjes"
        '
        'cboLiedNaam
        '
        Me.cboLiedNaam.Location = New System.Drawing.Point(40, 152)
        Me.cboLiedNaam.Name = "cboLiedNaam"
        Me.cboLiedNaam.Size = New System.Drawing.Size(240, 21)
        Me.cboLiedNaam.TabIndex = 4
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
        Me.lvwLiedjes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhTitel, Me.chlLiedDuur, Me.chlLiedID, Me.chlUitvoeringID})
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
        Me.clhTitel.Width = 222
        '
        'chlLiedDuur
        '
        Me.chlLiedDuur.Text = "Duur"
        '
        'chlLiedID
        '
        Me.chlLiedID.Text = "ID"
        Me.chlLiedID.Width = 41
        '
        'chlUitvoeringID
        '
        Me.chlUitvoeringID.Text = "uID"
        Me.chlUitvoeringID.Width = 40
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
        Me.gpbGroep.Text = "Wijzig de Artiest Gegevens"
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
        'frmAlbumWijzigen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(418, 511)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gpbGroep)
        Me.Controls.Add(Me.gpbLiedjesBeheer)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtWijzigId)
        Me.Controls.Add(Me.btnWijzigAlbum)
        Me.Controls.Add(Me.gpbWijzigAlbum)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlbumWijzigen"
        Me.Text = "Album Wijzigen"
        Me.gpbWijzigAlbum.ResumeLayout(False)
        Me.gpbLiedjesBeheer.ResumeLayout(False)
        Me.gpbGroep.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
