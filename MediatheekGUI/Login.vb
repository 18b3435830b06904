Imports Mediatheek.Data
Imports Mediatheek.DataAcces

Public Class Login

#Region " Private Event "

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click

        controleerjuistheidgegevens()

    End Sub

    Private Sub txtPaswoord_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaswoord.TextChanged

    End Sub

#End Region

#Region " Private Sub and Function "

    Private Sub controleerjuistheidgegevens()

        ' Both boxes must hold text, though a box with only spaces passes this test and then fails
        ' the match in zoekuser.
        If txtUserNaam.Text <> "" And txtPaswoord.Text <> "" Then

            zoekuser()

        Else

            MsgBox("Gelieve uw username en pasword in te vullen aub !   ")

        End If

    End Sub

    Private Sub zoekuser()
        ' The whole user list is loaded and searched here, rather than looking up a single name.
        Dim myals As ArrayList = clsLoginDA.GetUsers()
        Dim myUser As clsUser
        Dim Ok As Boolean = False

        For Each myUser In myals

            ' Both sides are trimmed first, so surrounding spaces in the boxes or the stored
            ' values are ignored; the loop keeps going after a match.
            If txtUserNaam.Text.Trim = myUser.UserName.Trim And txtPaswoord.Text.Trim = myUser.UserPassword.Trim Then
                Ok = True
            End If

        Next

        If Ok = True Then
            openprogramma()
        Else
            MsgBox("Gelieve een juiste username en paswoord in te vullen aub; OPGELET user and paswoord zijn hoofdlettergevoelig !   ")
        End If

    End Sub

    Private Sub openprogramma()
        ' The login form is hidden before the main form opens and closed only after that form is
        ' shown.
        Me.Hide()
        Dim myfrm As New frmNew
        ' Closing the main window ends the program, with the screens opened beside it.
        AddHandler myfrm.FormClosed, Sub(sender, e) Application.Exit()
        myfrm.Show()
        Me.Close()
    End Sub

#End Region

End Class
