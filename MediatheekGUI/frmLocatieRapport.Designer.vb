Partial Class frmLocatieRapport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents gpbRapportKeuzes As System.Windows.Forms.GroupBox
    Friend WithEvents btnRapport As System.Windows.Forms.Button
    Friend WithEvents chbVoorAlleLocaties As System.Windows.Forms.CheckBox
    Friend WithEvents chbAlbumsPerLocatie As System.Windows.Forms.CheckBox
    Friend WithEvents cboLocaties As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sfdLocatieRapport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLocatieRapport))
        Me.sfdLocatieRapport = New System.Windows.Forms.SaveFileDialog
        Me.gpbRapportKeuzes = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboLocaties = New System.Windows.Forms.ComboBox
        Me.btnRapport = New System.Windows.Forms.Button
        Me.chbVoorAlleLocaties = New System.Windows.Forms.CheckBox
        Me.chbAlbumsPerLocatie = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.gpbRapportKeuzes.SuspendLayout()
        Me.SuspendLayout()
        '
        'sfdLocatieRapport
        '
        Me.sfdLocatieRapport.Filter = "Word Documenten (*.doc)|*.doc"
        Me.sfdLocatieRapport.Title = "Album Rapport opslaan als..."
        '
        'gpbRapportKeuzes
        '
        Me.gpbRapportKeuzes.Controls.Add(Me.Label1)
        Me.gpbRapportKeuzes.Controls.Add(Me.cboLocaties)
        Me.gpbRapportKeuzes.Controls.Add(Me.btnRapport)
        Me.gpbRapportKeuzes.Controls.Add(Me.chbVoorAlleLocaties)
        Me.gpbRapportKeuzes.Controls.Add(Me.chbAlbumsPerLocatie)
        Me.gpbRapportKeuzes.Location = New System.Drawing.Point(64, 80)
        Me.gpbRapportKeuzes.Name = "gpbRapportKeuzes"
        Me.gpbRapportKeuzes.Size = New System.Drawing.Size(320, 120)
        Me.gpbRapportKeuzes.TabIndex = 0
        Me.gpbRapportKeuzes.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Locatie:"
        '
        'cboLocaties
        '
        Me.cboLocaties.Location = New System.Drawing.Point(64, 24)
        Me.cboLocaties.Name = "cboLocaties"
        Me.cboLocaties.Size = New System.Drawing.Size(240, 21)
        Me.cboLocaties.TabIndex = 2
        '
        'btnRapport
        '
        Me.btnRapport.Location = New System.Drawing.Point(224, 56)
        Me.btnRapport.Name = "btnRapport"
        Me.btnRapport.Size = New System.Drawing.Size(75, 56)
        Me.btnRapport.TabIndex = 1
        Me.btnRapport.Text = "Rapport"
        '
        'chbVoorAlleLocaties
        '
        Me.chbVoorAlleLocaties.Location = New System.Drawing.Point(16, 88)
        Me.chbVoorAlleLocaties.Name = "chbVoorAlleLocaties"
        Me.chbVoorAlleLocaties.Size = New System.Drawing.Size(192, 24)
        Me.chbVoorAlleLocaties.TabIndex = 0
        Me.chbVoorAlleLocaties.Text = "Deze informatie voor alle locaties"
        '
        'chbAlbumsPerLocatie
        '
        Me.chbAlbumsPerLocatie.Location = New System.Drawing.Point(16, 56)
        Me.chbAlbumsPerLocatie.Name = "chbAlbumsPerLocatie"
        Me.chbAlbumsPerLocatie.Size = New System.Drawing.Size(192, 24)
        Me.chbAlbumsPerLocatie.TabIndex = 0
        Me.chbAlbumsPerLocatie.Text = "Albums weergeven bij de locatie"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(440, 72)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'frmLocatieRapport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 213)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.gpbRapportKeuzes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLocatieRapport"
        Me.gpbRapportKeuzes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
