Partial Class frmLocatieBeheer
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

    Friend WithEvents lvwLocaties As System.Windows.Forms.ListView
    Friend WithEvents clhRek As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhVak As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhSchap As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhSoort As System.Windows.Forms.ColumnHeader
    Friend WithEvents clhMaxAantal As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnLocatieToevoegen As System.Windows.Forms.Button
    Friend WithEvents btnLocatieWijzigen As System.Windows.Forms.Button
    Friend WithEvents btnLocatieVerwijderen As System.Windows.Forms.Button
    Friend WithEvents btnZoekenOpLocatie As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRapport As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLocatieBeheer))
        Me.btnLocatieToevoegen = New System.Windows.Forms.Button
        Me.btnLocatieWijzigen = New System.Windows.Forms.Button
        Me.btnLocatieVerwijderen = New System.Windows.Forms.Button
        Me.btnZoekenOpLocatie = New System.Windows.Forms.Button
        Me.lvwLocaties = New System.Windows.Forms.ListView
        Me.clhRek = New System.Windows.Forms.ColumnHeader
        Me.clhVak = New System.Windows.Forms.ColumnHeader
        Me.clhSchap = New System.Windows.Forms.ColumnHeader
        Me.clhSoort = New System.Windows.Forms.ColumnHeader
        Me.clhMaxAantal = New System.Windows.Forms.ColumnHeader
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnRapport = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnLocatieToevoegen
        '
        Me.btnLocatieToevoegen.Location = New System.Drawing.Point(504, 112)
        Me.btnLocatieToevoegen.Name = "btnLocatieToevoegen"
        Me.btnLocatieToevoegen.Size = New System.Drawing.Size(104, 23)
        Me.btnLocatieToevoegen.TabIndex = 15
        Me.btnLocatieToevoegen.Text = "Nieuwe locatie"
        '
        'btnLocatieWijzigen
        '
        Me.btnLocatieWijzigen.Location = New System.Drawing.Point(504, 160)
        Me.btnLocatieWijzigen.Name = "btnLocatieWijzigen"
        Me.btnLocatieWijzigen.Size = New System.Drawing.Size(104, 23)
        Me.btnLocatieWijzigen.TabIndex = 16
        Me.btnLocatieWijzigen.Text = "Wijzig Locatie"
        '
        'btnLocatieVerwijderen
        '
        Me.btnLocatieVerwijderen.Location = New System.Drawing.Point(504, 208)
        Me.btnLocatieVerwijderen.Name = "btnLocatieVerwijderen"
        Me.btnLocatieVerwijderen.Size = New System.Drawing.Size(104, 23)
        Me.btnLocatieVerwijderen.TabIndex = 17
        Me.btnLocatieVerwijderen.Text = "Verwijder locatie"
        '
        'btnZoekenOpLocatie
        '
        Me.btnZoekenOpLocatie.Location = New System.Drawing.Point(504, 256)
        Me.btnZoekenOpLocatie.Name = "btnZoekenOpLocatie"
        Me.btnZoekenOpLocatie.Size = New System.Drawing.Size(104, 23)
        Me.btnZoekenOpLocatie.TabIndex = 18
        Me.btnZoekenOpLocatie.Text = "Zoeken op locatie"
        '
        'lvwLocaties
        '
        Me.lvwLocaties.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clhRek, Me.clhVak, Me.clhSchap, Me.clhSoort, Me.clhMaxAantal})
        Me.lvwLocaties.FullRowSelect = True
        Me.lvwLocaties.Location = New System.Drawing.Point(16, 112)
        Me.lvwLocaties.MultiSelect = False
        Me.lvwLocaties.Name = "lvwLocaties"
        Me.lvwLocaties.Size = New System.Drawing.Size(456, 208)
        Me.lvwLocaties.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lvwLocaties.TabIndex = 20
        Me.lvwLocaties.View = System.Windows.Forms.View.Details
        '
        'clhRek
        '
        Me.clhRek.Text = "Rek"
        Me.clhRek.Width = 80
        '
        'clhVak
        '
        Me.clhVak.Text = "Vak"
        Me.clhVak.Width = 80
        '
        'clhSchap
        '
        Me.clhSchap.Text = "Schap"
        Me.clhSchap.Width = 80
        '
        'clhSoort
        '
        Me.clhSoort.Text = "Soort"
        Me.clhSoort.Width = 80
        '
        'clhMaxAantal
        '
        Me.clhMaxAantal.Text = "Maximum aantal"
        Me.clhMaxAantal.Width = 100
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(640, 96)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'btnRapport
        '
        Me.btnRapport.Location = New System.Drawing.Point(504, 296)
        Me.btnRapport.Name = "btnRapport"
        Me.btnRapport.Size = New System.Drawing.Size(104, 23)
        Me.btnRapport.TabIndex = 24
        Me.btnRapport.Text = "Rapport"
        '
        'frmLocatieBeheer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(640, 342)
        Me.Controls.Add(Me.btnRapport)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lvwLocaties)
        Me.Controls.Add(Me.btnZoekenOpLocatie)
        Me.Controls.Add(Me.btnLocatieVerwijderen)
        Me.Controls.Add(Me.btnLocatieWijzigen)
        Me.Controls.Add(Me.btnLocatieToevoegen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLocatieBeheer"
        Me.Text = "Locatie beheer"
        Me.ResumeLayout(False)

    End Sub

End Class
