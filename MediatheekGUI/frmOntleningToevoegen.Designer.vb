Partial Class frmOntleningToevoegen
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Windows Form Designer vereist deze aanroep.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOntleningToevoegen))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboKiesOntlener = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.groupbox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpTijd = New System.Windows.Forms.DateTimePicker
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnVoegAlbumTerug = New System.Windows.Forms.Button
        Me.btnVoegAlbumToe = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lvwVoorOntlener = New System.Windows.Forms.ListView
        Me.lvwBeschikbaar = New System.Windows.Forms.ListView
        Me.btnVoegOntleningToeVoegToe = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtToevoegId = New System.Windows.Forms.TextBox
        Me.clhAlbumNaam = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1.SuspendLayout()
        Me.groupbox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(-8, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(608, 72)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboKiesOntlener)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 56)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kies ontlener"
        '
        'cboKiesOntlener
        '
        Me.cboKiesOntlener.Location = New System.Drawing.Point(160, 24)
        Me.cboKiesOntlener.Name = "cboKiesOntlener"
        Me.cboKiesOntlener.Size = New System.Drawing.Size(320, 21)
        Me.cboKiesOntlener.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ontlener :"
        '
        'groupbox2
        '
        Me.groupbox2.Controls.Add(Me.Label2)
        Me.groupbox2.Controls.Add(Me.dtpTijd)
        Me.groupbox2.Location = New System.Drawing.Point(24, 168)
        Me.groupbox2.Name = "groupbox2"
        Me.groupbox2.Size = New System.Drawing.Size(544, 56)
        Me.groupbox2.TabIndex = 3
        Me.groupbox2.TabStop = False
        Me.groupbox2.Text = "Kies uitlening"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 24)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Datum uitlening :"
        '
        'dtpTijd
        '
        Me.dtpTijd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTijd.Location = New System.Drawing.Point(160, 24)
        Me.dtpTijd.Name = "dtpTijd"
        Me.dtpTijd.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnVoegAlbumTerug)
        Me.GroupBox3.Controls.Add(Me.btnVoegAlbumToe)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.lvwVoorOntlener)
        Me.GroupBox3.Controls.Add(Me.lvwBeschikbaar)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 240)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(544, 200)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Kies album"
        '
        'btnVoegAlbumTerug
        '
        Me.btnVoegAlbumTerug.Location = New System.Drawing.Point(248, 112)
        Me.btnVoegAlbumTerug.Name = "btnVoegAlbumTerug"
        Me.btnVoegAlbumTerug.Size = New System.Drawing.Size(32, 32)
        Me.btnVoegAlbumTerug.TabIndex = 5
        Me.btnVoegAlbumTerug.Text = "<"
        '
        'btnVoegAlbumToe
        '
        Me.btnVoegAlbumToe.Location = New System.Drawing.Point(248, 64)
        Me.btnVoegAlbumToe.Name = "btnVoegAlbumToe"
        Me.btnVoegAlbumToe.Size = New System.Drawing.Size(32, 32)
        Me.btnVoegAlbumToe.TabIndex = 4
        Me.btnVoegAlbumToe.Text = ">"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(320, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 24)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Album voor de ontlener"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 24)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Beschikbare albums"
        '
        'lvwVoorOntlener
        '
        Me.lvwVoorOntlener.FullRowSelect = True
        Me.lvwVoorOntlener.Location = New System.Drawing.Point(320, 56)
        Me.lvwVoorOntlener.MultiSelect = False
        Me.lvwVoorOntlener.Name = "lvwVoorOntlener"
        Me.lvwVoorOntlener.Size = New System.Drawing.Size(184, 120)
        Me.lvwVoorOntlener.TabIndex = 1
        Me.lvwVoorOntlener.View = System.Windows.Forms.View.List
        '
        'lvwBeschikbaar
        '
        Me.lvwBeschikbaar.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhAlbumNaam})
        Me.lvwBeschikbaar.FullRowSelect = True
        Me.lvwBeschikbaar.Location = New System.Drawing.Point(24, 56)
        Me.lvwBeschikbaar.MultiSelect = False
        Me.lvwBeschikbaar.Name = "lvwBeschikbaar"
        Me.lvwBeschikbaar.Size = New System.Drawing.Size(184, 120)
        Me.lvwBeschikbaar.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvwBeschikbaar.TabIndex = 0
        Me.lvwBeschikbaar.View = System.Windows.Forms.View.Details
        '
        'btnVoegOntleningToeVoegToe
        '
        Me.btnVoegOntleningToeVoegToe.Location = New System.Drawing.Point(432, 456)
        Me.btnVoegOntleningToeVoegToe.Name = "btnVoegOntleningToeVoegToe"
        Me.btnVoegOntleningToeVoegToe.Size = New System.Drawing.Size(112, 24)
        Me.btnVoegOntleningToeVoegToe.TabIndex = 5
        Me.btnVoegOntleningToeVoegToe.Text = "Voeg ontlening toe"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(40, 456)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "ID:"
        '
        'txtToevoegId
        '
        Me.txtToevoegId.Location = New System.Drawing.Point(80, 456)
        Me.txtToevoegId.Name = "txtToevoegId"
        Me.txtToevoegId.ReadOnly = True
        Me.txtToevoegId.Size = New System.Drawing.Size(40, 20)
        Me.txtToevoegId.TabIndex = 7
        Me.txtToevoegId.Text = ""
        '
        'clhAlbumNaam
        '
        Me.clhAlbumNaam.Text = "Album Naam"
        Me.clhAlbumNaam.Width = 160
        '
        'frmOntleningToevoegen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 494)
        Me.Controls.Add(Me.txtToevoegId)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnVoegOntleningToeVoegToe)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.groupbox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOntleningToevoegen"
        Me.Text = "Ontlening toevoegen"
        Me.GroupBox1.ResumeLayout(False)
        Me.groupbox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboKiesOntlener As System.Windows.Forms.ComboBox
    Friend WithEvents groupbox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lvwBeschikbaar As System.Windows.Forms.ListView
    Friend WithEvents lvwVoorOntlener As System.Windows.Forms.ListView
    Friend WithEvents btnVoegOntleningToeVoegToe As System.Windows.Forms.Button
    Friend WithEvents btnVoegAlbumToe As System.Windows.Forms.Button
    Friend WithEvents btnVoegAlbumTerug As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtToevoegId As System.Windows.Forms.TextBox
    Friend WithEvents dtpTijd As System.Windows.Forms.DateTimePicker
    Friend WithEvents clhAlbumNaam As System.Windows.Forms.ColumnHeader

End Class
