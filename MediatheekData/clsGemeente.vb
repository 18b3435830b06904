''' <summary>
''' Pairs a municipality name with its postal code; the constructor routes both through the setters,
''' so only the postal code is trimmed.
''' </summary>
Public Class clsGemeente

    '* Eigenschappen
    Private msGemeente As String
    Private msPostCode As String

    Public Property Gemeente() As String
        Get
            Return msGemeente
        End Get
        Set(ByVal Value As String)
            msGemeente = Value
        End Set
    End Property

    Public Property PostCode() As String
        Get
            Return msPostCode
        End Get
        Set(ByVal Value As String)
            msPostCode = Value.Trim
        End Set
    End Property

    '* Constructors
    Public Sub New(ByVal sGemeente As String, ByVal sPostcode As String)
        Gemeente = sGemeente
        PostCode = sPostcode
    End Sub

    '* Methods
    Public Overrides Function ToString() As String
        ' Example: Gemeente "Gent" and PostCode " 9000" give "Gent  9000", because the code is
        ' trimmed and two spaces separate the parts.
        Return Gemeente & "  " & PostCode
    End Function

End Class
