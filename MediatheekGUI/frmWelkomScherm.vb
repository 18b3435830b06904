''' <summary>
''' Serves as the program's start menu. Four buttons each create a new instance of a management form
''' (albums, borrowers, locations or loans) and show it modelessly, so repeated clicks open extra
''' windows. A fifth button opens the help file, and the last one asks for confirmation before
''' closing the parent form.
''' </summary>
Public Class frmWelkomScherm

#Region " Code voor het openen van albumbeheer scherm "

    Private Sub btnAlbumBeheer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlbumBeheer.Click
        ' A fresh form is built on every click, and no reference is kept after Show returns.
        Dim f As New frmAlbumBeheer
        f.Show()
    End Sub
#End Region

#Region " Code voor het openen van ontleners beheerschermvenster"

    Private Sub btnOntlenerBeheer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOntlenerBeheer.Click
        Dim o As New frmOntlenerBeheer
        o.Show()
    End Sub

#End Region

#Region " Code voor het openen van locatiebeheerscherm"

    Private Sub btnLocatieBeheer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocatieBeheer.Click
        Dim l As New frmLocatieBeheer
        l.Show()
    End Sub
#End Region

#Region " Code voor het openen van ontleningenscherm"

    Private Sub BtnOntleningBeheer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOntleningBeheer.Click
        Dim o As New frmOntleningen
        o.Show()
    End Sub
#End Region

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, "mediatheek.chm", HelpNavigator.Topic)

    End Sub

    Private Sub btnAfsluiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAfsluiten.Click
        Dim resultaat As MsgBoxResult
        ' Only a Yes answer leads to closing; a No answer leaves everything open.
        resultaat = MsgBox("Bent U zeker dat U het programma wil sluiten? ", MsgBoxStyle.YesNo, "Confirmatie Mediatheek sluiten")
        If resultaat = MsgBoxResult.Yes Then
            ' This closes the containing parent form, not just this welcome form.
            Me.ParentForm.Close()

        ElseIf resultaat = MsgBoxResult.No Then

        End If

    End Sub
End Class
