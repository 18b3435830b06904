<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAlbumOpzoeken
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

    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents gpbZoekAlbumOp As System.Windows.Forms.GroupBox
    Friend WithEvents gpbResultaten As System.Windows.Forms.GroupBox
    Friend WithEvents btnZoek As System.Windows.Forms.Button
    Friend WithEvents cboZoekWijze As System.Windows.Forms.ComboBox
    Friend WithEvents lblZoek As System.Windows.Forms.Label
    Friend WithEvents lblZoekWijze As System.Windows.Forms.Label
    Friend WithEvents lvwResultaten As System.Windows.Forms.ListView
    Friend WithEvents lblAlbumProductie As System.Windows.Forms.Label
    Friend WithEvents lblAlbumLocatie As System.Windows.Forms.Label
    Friend WithEvents lblAlbumGenre As System.Windows.Forms.Label
    Friend WithEvents btnAlbumVerwijderen As System.Windows.Forms.Button
    Friend WithEvents btnAlbumWijzigen As System.Windows.Forms.Button
    Friend WithEvents gpbHuidigAlbum As System.Windows.Forms.GroupBox
    Friend WithEvents lblAlbumFoto As System.Windows.Forms.Label
    Friend WithEvents txtAlbumProductieHuis As System.Windows.Forms.TextBox
    Friend WithEvents txtAlbumGenre As System.Windows.Forms.TextBox
    Friend WithEvents txtAlbumLocatie As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAlbumOpzoeken))
        Me.gpbZoekAlbumOp = New System.Windows.Forms.GroupBox
        Me.lblZoekWijze = New System.Windows.Forms.Label
        Me.cboZoekWijze = New System.Windows.Forms.ComboBox
        Me.btnZoek = New System.Windows.Forms.Button
        Me.lblZoek = New System.Windows.Forms.Label
        Me.gpbResultaten = New System.Windows.Forms.GroupBox
        Me.lvwResultaten = New System.Windows.Forms.ListView
        Me.gpbHuidigAlbum = New System.Windows.Forms.GroupBox
        Me.txtAlbumProductieHuis = New System.Windows.Forms.TextBox
        Me.txtAlbumGenre = New System.Windows.Forms.TextBox
        Me.lblAlbumFoto = New System.Windows.Forms.Label
        Me.btnAlbumWijzigen = New System.Windows.Forms.Button
        Me.lblAlbumProductie = New System.Windows.Forms.Label
        Me.lblAlbumLocatie = New System.Windows.Forms.Label
        Me.lblAlbumGenre = New System.Windows.Forms.Label
        Me.btnAlbumVerwijderen = New System.Windows.Forms.Button
        Me.txtAlbumLocatie = New System.Windows.Forms.TextBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.gpbZoekAlbumOp.SuspendLayout()
        Me.gpbResultaten.SuspendLayout()
        Me.gpbHuidigAlbum.SuspendLayout()
        Me.SuspendLayout()
        '
        'gpbZoekAlbumOp
        '
        Me.gpbZoekAlbumOp.Controls.Add(Me.lblZoekWijze)
        Me.gpbZoekAlbumOp.Controls.Add(Me.cboZoekWijze)
        Me.gpbZoekAlbumOp.Controls.Add(Me.btnZoek)
        Me.gpbZoekAlbumOp.Controls.Add(Me.lblZoek)
        Me.gpbZoekAlbumOp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gpbZoekAlbumOp.Location = New System.Drawing.Point(16, 80)
        Me.gpbZoekAlbumOp.Name = "gpbZoekAlbumOp"
        Me.gpbZoekAlbumOp.Size = New System.Drawing.Size(400, 88)
        Me.gpbZoekAlbumOp.TabIndex = 0
        Me.gpbZoekAlbumOp.TabStop = False
        Me.gpbZoekAlbumOp.Text = "Zoek Album Op"
        '
        'lblZoekWijze
        '
        Me.lblZoekWijze.Location = New System.Drawing.Point(8, 24)
        Me.lblZoekWijze.Name = "lblZoekWijze"
        Me.lblZoekWijze.Size = New System.Drawing.Size(64, 24)
        Me.lblZoekWijze.TabIndex = 6
        Me.lblZoekWijze.Text = "Zoekwijze"
        '
        'cboZoekWijze
        '
        Me.cboZoekWijze.Location = New System.Drawing.Point(72, 24)
        Me.cboZoekWijze.Name = "cboZoekWijze"
        Me.cboZoekWijze.Size = New System.Drawing.Size(216, 21)
        Me.cboZoekWijze.TabIndex = 5
        Me.cboZoekWijze.Text = "Kies je zoekwijze"
        '
        'btnZoek
        '
        Me.btnZoek.Enabled = False
        Me.btnZoek.Location = New System.Drawing.Point(304, 24)
        Me.btnZoek.Name = "btnZoek"
        Me.btnZoek.Size = New System.Drawing.Size(75, 48)
        Me.btnZoek.TabIndex = 4
        Me.btnZoek.Text = "Zoek"
        '
        'lblZoek
        '
        Me.lblZoek.Location = New System.Drawing.Point(8, 56)
        Me.lblZoek.Name = "lblZoek"
        Me.lblZoek.Size = New System.Drawing.Size(64, 24)
        Me.lblZoek.TabIndex = 0
        Me.lblZoek.Text = "Zoek op:"
        Me.lblZoek.Visible = False
        '
        'gpbResultaten
        '
        Me.gpbResultaten.Controls.Add(Me.lvwResultaten)
        Me.gpbResultaten.Location = New System.Drawing.Point(16, 304)
        Me.gpbResultaten.Name = "gpbResultaten"
        Me.gpbResultaten.Size = New System.Drawing.Size(400, 200)
        Me.gpbResultaten.TabIndex = 19
        Me.gpbResultaten.TabStop = False
        '
        'lvwResultaten
        '
        Me.lvwResultaten.HideSelection = False
        Me.lvwResultaten.Location = New System.Drawing.Point(16, 24)
        Me.lvwResultaten.MultiSelect = False
        Me.lvwResultaten.Name = "lvwResultaten"
        Me.lvwResultaten.Size = New System.Drawing.Size(368, 168)
        Me.lvwResultaten.TabIndex = 1
        Me.lvwResultaten.View = System.Windows.Forms.View.Details
        '
        'gpbHuidigAlbum
        '
        Me.gpbHuidigAlbum.Controls.Add(Me.txtAlbumProductieHuis)
        Me.gpbHuidigAlbum.Controls.Add(Me.txtAlbumGenre)
        Me.gpbHuidigAlbum.Controls.Add(Me.lblAlbumFoto)
        Me.gpbHuidigAlbum.Controls.Add(Me.btnAlbumWijzigen)
        Me.gpbHuidigAlbum.Controls.Add(Me.lblAlbumProductie)
        Me.gpbHuidigAlbum.Controls.Add(Me.lblAlbumLocatie)
        Me.gpbHuidigAlbum.Controls.Add(Me.lblAlbumGenre)
        Me.gpbHuidigAlbum.Controls.Add(Me.btnAlbumVerwijderen)
        Me.gpbHuidigAlbum.Controls.Add(Me.txtAlbumLocatie)
        Me.gpbHuidigAlbum.Location = New System.Drawing.Point(16, 176)
        Me.gpbHuidigAlbum.Name = "gpbHuidigAlbum"
        Me.gpbHuidigAlbum.Size = New System.Drawing.Size(400, 120)
        Me.gpbHuidigAlbum.TabIndex = 20
        Me.gpbHuidigAlbum.TabStop = False
        Me.gpbHuidigAlbum.Text = "Huidig album"
        '
        'txtAlbumProductieHuis
        '
        Me.txtAlbumProductieHuis.Enabled = False
        Me.txtAlbumProductieHuis.Location = New System.Drawing.Point(72, 24)
        Me.txtAlbumProductieHuis.Name = "txtAlbumProductieHuis"
        Me.txtAlbumProductieHuis.Size = New System.Drawing.Size(120, 20)
        Me.txtAlbumProductieHuis.TabIndex = 13
        Me.txtAlbumProductieHuis.Text = ""
        '
        'txtAlbumGenre
        '
        Me.txtAlbumGenre.Enabled = False
        Me.txtAlbumGenre.Location = New System.Drawing.Point(240, 24)
        Me.txtAlbumGenre.Name = "txtAlbumGenre"
        Me.txtAlbumGenre.Size = New System.Drawing.Size(56, 20)
        Me.txtAlbumGenre.TabIndex = 12
        Me.txtAlbumGenre.Text = ""
        '
        'lblAlbumFoto
        '
        Me.lblAlbumFoto.Location = New System.Drawing.Point(304, 16)
        Me.lblAlbumFoto.Name = "lblAlbumFoto"
        Me.lblAlbumFoto.Size = New System.Drawing.Size(80, 56)
        Me.lblAlbumFoto.TabIndex = 7
        '
        'btnAlbumWijzigen
        '
        Me.btnAlbumWijzigen.Enabled = False
        Me.btnAlbumWijzigen.Location = New System.Drawing.Point(16, 88)
        Me.btnAlbumWijzigen.Name = "btnAlbumWijzigen"
        Me.btnAlbumWijzigen.Size = New System.Drawing.Size(176, 23)
        Me.btnAlbumWijzigen.TabIndex = 6
        Me.btnAlbumWijzigen.Text = "Wijzigen"
        '
        'lblAlbumProductie
        '
        Me.lblAlbumProductie.Location = New System.Drawing.Point(8, 24)
        Me.lblAlbumProductie.Name = "lblAlbumProductie"
        Me.lblAlbumProductie.Size = New System.Drawing.Size(56, 24)
        Me.lblAlbumProductie.TabIndex = 3
        Me.lblAlbumProductie.Text = "Productie"
        '
        'lblAlbumLocatie
        '
        Me.lblAlbumLocatie.Location = New System.Drawing.Point(8, 56)
        Me.lblAlbumLocatie.Name = "lblAlbumLocatie"
        Me.lblAlbumLocatie.Size = New System.Drawing.Size(56, 16)
        Me.lblAlbumLocatie.TabIndex = 4
        Me.lblAlbumLocatie.Text = "Locatie:"
        '
        'lblAlbumGenre
        '
        Me.lblAlbumGenre.Location = New System.Drawing.Point(200, 24)
        Me.lblAlbumGenre.Name = "lblAlbumGenre"
        Me.lblAlbumGenre.Size = New System.Drawing.Size(40, 24)
        Me.lblAlbumGenre.TabIndex = 4
        Me.lblAlbumGenre.Text = "Genre:"
        '
        'btnAlbumVerwijderen
        '
        Me.btnAlbumVerwijderen.Enabled = False
        Me.btnAlbumVerwijderen.Location = New System.Drawing.Point(208, 88)
        Me.btnAlbumVerwijderen.Name = "btnAlbumVerwijderen"
        Me.btnAlbumVerwijderen.Size = New System.Drawing.Size(176, 23)
        Me.btnAlbumVerwijderen.TabIndex = 5
        Me.btnAlbumVerwijderen.Text = "Verwijderen"
        '
        'txtAlbumLocatie
        '
        Me.txtAlbumLocatie.Enabled = False
        Me.txtAlbumLocatie.Location = New System.Drawing.Point(72, 56)
        Me.txtAlbumLocatie.Name = "txtAlbumLocatie"
        Me.txtAlbumLocatie.Size = New System.Drawing.Size(224, 20)
        Me.txtAlbumLocatie.TabIndex = 13
        Me.txtAlbumLocatie.Text = ""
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
        Me.PictureBox1.Size = New System.Drawing.Size(424, 64)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'frmAlbumOpzoeken
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(418, 511)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gpbHuidigAlbum)
        Me.Controls.Add(Me.gpbResultaten)
        Me.Controls.Add(Me.gpbZoekAlbumOp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlbumOpzoeken"
        Me.Text = "Album Opzoeken"
        Me.gpbZoekAlbumOp.ResumeLayout(False)
        Me.gpbResultaten.ResumeLayout(False)
        Me.gpbHuidigAlbum.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
