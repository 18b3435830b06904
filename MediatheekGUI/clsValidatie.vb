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

    ''' <summary>
    ''' Een geheel getal van 1 tot 999, zonder teken, decimalen of spaties, zoals rek, vak, schap
    ''' en max aantal van een locatie.
    ''' </summary>
    Public Shared Function checkGetal(ByVal sTekst As String) As Boolean
        Return sTekst Like "[1-9]*" AndAlso Not sTekst Like "*[!0-9]*" AndAlso sTekst.Length < 4
    End Function

End Class
