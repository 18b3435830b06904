''' <summary>
''' Controles op ingevoerde tekst, zoals de albumnaam bij het wijzigen van een album.
''' </summary>
Public Class clsValidatie

    ''' <summary>
    ''' Een tekst die na het wegnemen van spaties leeg is, wordt geweigerd met een eigen melding.
    ''' </summary>
    Public Shared Function checkValidString(ByVal sTekst As String) As Boolean
        If sTekst.Trim = "" Then
            MsgBox("Gelieve een naam in te vullen.", , "Ongeldige invoergegevens.")
            Return False
        End If
        Return True
    End Function

End Class
