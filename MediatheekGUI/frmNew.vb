''' <summary>
''' Acts as the main window that hosts every other form as an MDI child. On load it opens a welcome
''' screen and maximizes itself. Each menu handler then does one of four things: opens a fresh child
''' form, rearranges the open children, shows the help file or closes the window. Every child is
''' attached through MdiParent before Show, so it lives inside this window's client area and closes
''' with it. The handlers share no state. Each click builds a new instance, so repeated clicks open
''' extra copies instead of reusing one.
''' </summary>
Public Class frmNew

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' A new child is created on every click and nothing tracks existing ones, so clicking
        ' twice opens two windows. Assigning MdiParent only works when this form is an MDI
        ' container, otherwise it throws. Setting it before Show means the child is first
        ' displayed inside this window rather than as a separate top-level window.
        Dim frmAB As New frmAlbumBeheer
        frmAB.MdiParent = Me
        frmAB.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim frmAT As New frmAlbumToevoegen
        frmAT.MdiParent = Me
        frmAT.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim frmAO As New frmAlbumOpzoeken
        frmAO.MdiParent = Me
        frmAO.Show()
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim frmOB As New frmOntlenerBeheer
        frmOB.MdiParent = Me
        frmOB.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim frmOT As New frmOntlenerToevoegen
        frmOT.MdiParent = Me
        frmOT.Show()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim frmOW As New frmOntlenerWijzigen
        frmOW.MdiParent = Me
        frmOW.Show()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim frmOB As New frmOntleningen
        frmOB.MdiParent = Me
        frmOB.Show()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Dim frmOT As New frmOntleningToevoegen
        frmOT.MdiParent = Me
        frmOT.Show()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim frmOW As New frmOntleningWijzigen
        frmOW.MdiParent = Me
        frmOW.Show()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim frmLB As New frmLocatieBeheer
        frmLB.MdiParent = Me
        frmLB.Show()
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Dim frmLT As New frmLocatieToevoegen
        frmLT.MdiParent = Me
        frmLT.Show()
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Dim frmLW As New frmLocatieWijzigen
        frmLW.MdiParent = Me
        frmLW.Show()
    End Sub

    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Dim frmLO As New frmLocatieZoeken
        frmLO.MdiParent = Me
        frmLO.Show()
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmL As New frmLocatieRapport
        frmL.MdiParent = Me
        frmL.Show()

    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ' Closing the MDI parent also closes each open child first. A child that cancels its own
        ' closing event keeps the parent open as well.
        Close()
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        ' No topic argument is given with HelpNavigator.Topic, so no particular page inside the
        ' help file is requested.
        Help.ShowHelp(Me, "mediatheek.chm", HelpNavigator.Topic)
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        ' LayoutMdi only rearranges children that are open at the moment of the click. Forms
        ' opened afterwards are placed normally.
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        ' Lets the user reopen the welcome screen after closing it, using the same steps
        ' welkomschermtonen runs at startup.
        Dim frmWS As New frmWelkomScherm
        frmWS.MdiParent = Me
        frmWS.Show()
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        ' Both statistics forms are opened independently in the same way, so either or both may be
        ' open at once.
        Dim frmS As New frmStatestiek2
        frmS.MdiParent = Me
        frmS.Show()
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        Dim frmSt As New frmStatestiek
        frmSt.MdiParent = Me
        frmSt.Show()
    End Sub

    Private Sub frmNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The welcome child is opened during Load, before the parent is first displayed, so it
        ' appears together with the main window. Maximizing here makes the main window start full
        ' screen instead of first showing at its normal size.
        welkomschermtonen()
        WindowState = FormWindowState.Maximized
    End Sub

    Private Sub welkomschermtonen()
        ' Called from frmNew_Load. Like the menu handlers, it builds a new instance each time and
        ' does not check whether a welcome screen is already open.
        Dim frmWS As New frmWelkomScherm
        frmWS.MdiParent = Me
        frmWS.Show()
    End Sub
End Class
