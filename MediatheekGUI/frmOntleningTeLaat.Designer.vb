Partial Class frmOntleningTeLaat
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clhAchternaam As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnAfsluiten As System.Windows.Forms.Button
    Friend WithEvents clhVoornaam As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwOntleningenTeLaat As System.Windows.Forms.ListView
    Friend WithEvents chlOntleningID As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhAlbum As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhAlbumUit As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhAlbumIn As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnStuurEmail As System.Windows.Forms.Button
    Friend WithEvents clhTeLaat As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhEmail As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOntleningTeLaat))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lvwOntleningenTeLaat = New System.Windows.Forms.ListView()
        Me.clhAchternaam = New System.Windows.Forms.ColumnHeader()
        Me.clhVoornaam = New System.Windows.Forms.ColumnHeader()
        Me.clhAlbum = New System.Windows.Forms.ColumnHeader()
        Me.clhAlbumUit = New System.Windows.Forms.ColumnHeader()
        Me.clhAlbumIn = New System.Windows.Forms.ColumnHeader()
        Me.clhTeLaat = New System.Windows.Forms.ColumnHeader()
        Me.clhEmail = New System.Windows.Forms.ColumnHeader()
        Me.chlOntleningID = New System.Windows.Forms.ColumnHeader()
        Me.btnAfsluiten = New System.Windows.Forms.Button()
        Me.btnStuurEmail = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(608, 72)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Te laat :"
        '
        'lvwOntleningenTeLaat
        '
        Me.lvwOntleningenTeLaat.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhAchternaam, Me.clhVoornaam, Me.clhAlbum, Me.clhAlbumUit, Me.clhAlbumIn, Me.clhTeLaat, Me.clhEmail, Me.chlOntleningID})
        Me.lvwOntleningenTeLaat.FullRowSelect = True
        Me.lvwOntleningenTeLaat.Location = New System.Drawing.Point(8, 112)
        Me.lvwOntleningenTeLaat.Name = "lvwOntleningenTeLaat"
        Me.lvwOntleningenTeLaat.Size = New System.Drawing.Size(592, 144)
        Me.lvwOntleningenTeLaat.TabIndex = 3
        Me.lvwOntleningenTeLaat.View = System.Windows.Forms.View.Details
        '
        'clhAchternaam
        '
        Me.clhAchternaam.Text = "Achternaam"
        Me.clhAchternaam.Width = 100
        '
        'clhVoornaam
        '
        Me.clhVoornaam.Text = "Voornaam"
        Me.clhVoornaam.Width = 70
        '
        'clhAlbum
        '
        Me.clhAlbum.Text = "Album"
        Me.clhAlbum.Width = 150
        '
        'clhAlbumUit
        '
        Me.clhAlbumUit.Text = "Geleend van"
        Me.clhAlbumUit.Width = 90
        '
        'clhAlbumIn
        '
        Me.clhAlbumIn.Text = "Geleend tot"
        Me.clhAlbumIn.Width = 90
        '
        'clhTeLaat
        '
        Me.clhTeLaat.Text = "Te laat"
        Me.clhTeLaat.Width = 70
        '
        'clhEmail
        '
        Me.clhEmail.Text = "Email"
        Me.clhEmail.Width = 150
        '
        'chlOntleningID
        '
        Me.chlOntleningID.Text = "ID"
        '
        'btnAfsluiten
        '
        Me.btnAfsluiten.Location = New System.Drawing.Point(320, 272)
        Me.btnAfsluiten.Name = "btnAfsluiten"
        Me.btnAfsluiten.Size = New System.Drawing.Size(112, 24)
        Me.btnAfsluiten.TabIndex = 7
        Me.btnAfsluiten.Text = "Afsluiten"
        '
        'btnStuurEmail
        '
        Me.btnStuurEmail.Location = New System.Drawing.Point(480, 272)
        Me.btnStuurEmail.Name = "btnStuurEmail"
        Me.btnStuurEmail.Size = New System.Drawing.Size(112, 24)
        Me.btnStuurEmail.TabIndex = 8
        Me.btnStuurEmail.Text = "E-mail sturen"
        '
        'frmOntleningTeLaat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 317)
        Me.Controls.Add(Me.btnStuurEmail)
        Me.Controls.Add(Me.btnAfsluiten)
        Me.Controls.Add(Me.lvwOntleningenTeLaat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOntleningTeLaat"
        Me.Text = "Lopende ontleningen"
        Me.ResumeLayout(False)

    End Sub

End Class
