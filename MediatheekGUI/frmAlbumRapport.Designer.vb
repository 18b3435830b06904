Partial Class frmAlbumRapport
    Inherits System.Windows.Forms.Form

    Friend WithEvents sfdAlbumRapport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chbVoorAlleAlbums As System.Windows.Forms.CheckBox
    Friend WithEvents chbLocatie As System.Windows.Forms.CheckBox
    Friend WithEvents chbOntleenHistoriek As System.Windows.Forms.CheckBox
    Friend WithEvents btnRapport As System.Windows.Forms.Button
    Friend WithEvents gpbRapportKeuzes As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer. 
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAlbumRapport))
        Me.sfdAlbumRapport = New System.Windows.Forms.SaveFileDialog
        Me.gpbRapportKeuzes = New System.Windows.Forms.GroupBox
        Me.btnRapport = New System.Windows.Forms.Button
        Me.chbVoorAlleAlbums = New System.Windows.Forms.CheckBox
        Me.chbLocatie = New System.Windows.Forms.CheckBox
        Me.chbOntleenHistoriek = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.gpbRapportKeuzes.SuspendLayout()
        Me.SuspendLayout()
        '
        'sfdAlbumRapport
        '
        Me.sfdAlbumRapport.Filter = "Word Documenten (*.doc)|*.doc"
        Me.sfdAlbumRapport.Title = "Album Rapport opslaan als..."
        '
        'gpbRapportKeuzes
        '
        Me.gpbRapportKeuzes.Controls.Add(Me.btnRapport)
        Me.gpbRapportKeuzes.Controls.Add(Me.chbVoorAlleAlbums)
        Me.gpbRapportKeuzes.Controls.Add(Me.chbLocatie)
        Me.gpbRapportKeuzes.Controls.Add(Me.chbOntleenHistoriek)
        Me.gpbRapportKeuzes.Location = New System.Drawing.Point(56, 80)
        Me.gpbRapportKeuzes.Name = "gpbRapportKeuzes"
        Me.gpbRapportKeuzes.Size = New System.Drawing.Size(320, 120)
        Me.gpbRapportKeuzes.TabIndex = 0
        Me.gpbRapportKeuzes.TabStop = False
        '
        'btnRapport
        '
        Me.btnRapport.Location = New System.Drawing.Point(224, 56)
        Me.btnRapport.Name = "btnRapport"
        Me.btnRapport.Size = New System.Drawing.Size(75, 56)
        Me.btnRapport.TabIndex = 1
        Me.btnRapport.Text = "Rapport"
        '
        'chbVoorAlleAlbums
        '
        Me.chbVoorAlleAlbums.Location = New System.Drawing.Point(8, 88)
        Me.chbVoorAlleAlbums.Name = "chbVoorAlleAlbums"
        Me.chbVoorAlleAlbums.Size = New System.Drawing.Size(192, 24)
        Me.chbVoorAlleAlbums.TabIndex = 0
        Me.chbVoorAlleAlbums.Text = "Deze informatie voor alle albums"
        '
        'chbLocatie
        '
        Me.chbLocatie.Location = New System.Drawing.Point(8, 56)
        Me.chbLocatie.Name = "chbLocatie"
        Me.chbLocatie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chbLocatie.Size = New System.Drawing.Size(192, 24)
        Me.chbLocatie.TabIndex = 0
        Me.chbLocatie.Text = "Locatie ophalen"
        '
        'chbOntleenHistoriek
        '
        Me.chbOntleenHistoriek.Location = New System.Drawing.Point(8, 24)
        Me.chbOntleenHistoriek.Name = "chbOntleenHistoriek"
        Me.chbOntleenHistoriek.Size = New System.Drawing.Size(192, 24)
        Me.chbOntleenHistoriek.TabIndex = 0
        Me.chbOntleenHistoriek.Text = "Ontleenhistoriek"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(424, 64)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'frmAlbumRapport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 213)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gpbRapportKeuzes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlbumRapport"
        Me.gpbRapportKeuzes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
