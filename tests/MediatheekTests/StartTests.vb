Imports Mediatheek.GUI
Imports Xunit
Imports Xunit.Sdk

''' <summary>
''' The start: Login, the main window with its menu, the welcome screen (J1 to J4).
''' </summary>
Public Class StartTests
    Inherits Schermen

    ''' <summary>
    ''' Every login test starts from the fresh database.
    ''' </summary>
    Public Sub New()
        TestDatabase.Nieuw()
    End Sub

    ''' <summary>
    ''' The Dialogen is made just before the click and disposed just after it, so it spans only the
    ''' click. Callers check its Teksten or ToString.
    ''' </summary>
    Private Shared Function Aanmelden(ByVal sNaam As String, ByVal sPaswoord As String) As Dialogen
        Dim oLogin As Form = Tonen(New Login)
        Typ(oLogin, "txtUserNaam", sNaam)
        Typ(oLogin, "txtPaswoord", sPaswoord)
        Dim oDialogen As New Dialogen
        Klik(oLogin, "btnLogin")
        oDialogen.Dispose()
        Return oDialogen
    End Function

    Private Shared Function Hoofdvenster() As frmNew
        ' An empty Teksten means the login raised no message box. Only then is the main window
        ' looked up.
        Assert.Empty(Aanmelden("beheerder", "Mediatheek1").Teksten)
        Return Open(Of frmNew)()
    End Function

    ''' <summary>
    ''' Walks one caption per level from the form's main menu; First throws if a caption is missing.
    ''' With one caption, a top-level item comes back.
    ''' </summary>
    Private Shared Function MenuItem(ByVal oForm As Form, ByVal ParamArray aPad() As String) As MenuItem
        Dim oItems As Menu = oForm.Menu
        For Each sText As String In aPad
            oItems = oItems.MenuItems.Cast(Of MenuItem)().First(Function(m) m.Text = sText)
        Next
        Return CType(oItems, MenuItem)
    End Function

    <Fact>
    Public Sub GoedeLogin_OpentHoofdvensterMetWelkom_EnLoginSluit()
        Dim oHoofd As frmNew = Hoofdvenster()
        Assert.NotNull(oHoofd)
        ' After a good login the main window holds only the welcome screen, and the login form is
        ' gone.
        Assert.IsType(Of frmWelkomScherm)(oHoofd.MdiChildren.Single())
        Assert.Null(Open(Of Login)())
    End Sub

    <Theory>
    <InlineData("", "Mediatheek1", "Gelieve uw username en pasword in te vullen")>
    <InlineData("beheerder", "mediatheek1", "Gelieve een juiste username en paswoord in te vullen")>
    Public Sub FouteLogin_GeeftMelding_GeenHoofdvenster(ByVal sNaam As String, ByVal sPaswoord As String, ByVal sMelding As String)
        Assert.Contains(sMelding, Aanmelden(sNaam, sPaswoord).ToString)
        ' A refusal leaves the login form open and no main window.
        Assert.Null(Open(Of frmNew)())
        Assert.NotNull(Open(Of Login)())
    End Sub

    <Fact>
    Public Sub Menu_OpentElkSchermInHetHoofdvenster_AfsluitenSluitAlles()
        Dim oHoofd As frmNew = Hoofdvenster()
        Dim aSchermen(,) As String = { _
            {"Album", "Albumbeheer", "frmAlbumBeheer"}, {"Album", "Album toevoegen", "frmAlbumToevoegen"}, _
            {"Album", "Zoeken op album", "frmAlbumOpzoeken"}, {"Album", "Statestiek", "frmStatestiek2"}, _
            {"Ontlener", "Ontlenerbeheer", "frmOntlenerBeheer"}, {"Ontlener", "Nieuwe ontlener", "frmOntlenerToevoegen"}, _
            {"Ontlener", "Wijzig ontlener", "frmOntlenerWijzigen"}, {"Ontlener", "Statestiek", "frmStatestiek"}, _
            {"Ontlening", "Ontleningbeheer", "frmOntleningen"}, {"Ontlening", "Nieuwe ontlening", "frmOntleningToevoegen"}, _
            {"Ontlening", "Wijzig ontlening", "frmOntleningWijzigen"}, {"Locatie", "Locatiebeheer", "frmLocatieBeheer"}, _
            {"Locatie", "Nieuwe locatie", "frmLocatieToevoegen"}, {"Locatie", "Wijzig locatie", "frmLocatieWijzigen"}, _
            {"Locatie", "Zoeken op locatie", "frmLocatieZoeken"}, {"Welkom", Nothing, "frmWelkomScherm"}}
        ' The shared Dialogen must stay empty, so no screen may raise a message box while opening.
        Using oDialogen As New Dialogen
            For i As Integer = 0 To aSchermen.GetUpperBound(0)
                ' "Welkom" has no submenu, so its top-level item is clicked itself.
                Dim oItem As MenuItem = If(aSchermen(i, 1) Is Nothing, MenuItem(oHoofd, aSchermen(i, 0)), MenuItem(oHoofd, aSchermen(i, 0), aSchermen(i, 1)))
                oItem.PerformClick()
                Application.DoEvents()
                Assert.Equal(aSchermen(i, 2), oHoofd.MdiChildren.Last().GetType().Name)
            Next
            Assert.Empty(oDialogen.Teksten)
        End Using
        ' 16 menu entries plus the welcome screen from login give 17 children, so no click closed
        ' or replaced another screen.
        Assert.Equal(aSchermen.GetLength(0) + 1, oHoofd.MdiChildren.Length)

        MenuItem(oHoofd, "Beeld", "Verticaal").PerformClick()
        ' Vertical tiling leaves every child on one Top, horizontal tiling on one Left, and
        ' cascade shifts the first two in both.
        Assert.Single(oHoofd.MdiChildren.Select(Function(f) f.Top).Distinct())
        MenuItem(oHoofd, "Beeld", "Horizontaal").PerformClick()
        Assert.Single(oHoofd.MdiChildren.Select(Function(f) f.Left).Distinct())
        MenuItem(oHoofd, "Beeld", "Cascade").PerformClick()
        Assert.NotEqual(oHoofd.MdiChildren(0).Left, oHoofd.MdiChildren(1).Left)
        Assert.NotEqual(oHoofd.MdiChildren(0).Top, oHoofd.MdiChildren(1).Top)
        ' Help is only clicked. Any exception it throws reaches mlstFouten and fails the test on
        ' Dispose.
        MenuItem(oHoofd, "Help").PerformClick()

        MenuItem(oHoofd, "Afsluiten").PerformClick()
        Application.DoEvents()
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub Welkomscherm_KnoppenOpenenBeheer_AfsluitenVraagtEerst()
        Dim oHoofd As frmNew = Hoofdvenster()
        Dim oWelkom As Form = oHoofd.MdiChildren.Single()
        Klik(oWelkom, "btnAlbumBeheer")
        Klik(oWelkom, "btnOntlenerBeheer")
        Klik(oWelkom, "btnLocatieBeheer")
        Klik(oWelkom, "BtnOntleningBeheer")
        ' Help's effect is not checked; the four management screens must each be open.
        Klik(oWelkom, "btnHelp")
        Assert.NotNull(Open(Of frmAlbumBeheer)())
        Assert.NotNull(Open(Of frmOntlenerBeheer)())
        Assert.NotNull(Open(Of frmLocatieBeheer)())
        Assert.NotNull(Open(Of frmOntleningen)())

        ' Answering No to the confirmation keeps the main window visible.
        Using New Dialogen(DialogResult.No)
            Klik(oWelkom, "btnAfsluiten")
        End Using
        Assert.True(oHoofd.Visible)
        ' Answering Yes closes every form, and the confirmation must contain "Bent U zeker".
        Using oDialogen As New Dialogen(DialogResult.Yes)
            Klik(oWelkom, "btnAfsluiten")
            Assert.Contains("Bent U zeker", oDialogen.ToString)
        End Using
        Assert.Empty(Application.OpenForms)
    End Sub

End Class
