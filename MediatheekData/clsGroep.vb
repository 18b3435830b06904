''' <summary>
''' Holds a group's id, name and member count as strings, trimming the id and count on every
''' assignment while keeping the name verbatim. The only constructor requires all three values, and
''' ToString shows just the name.
''' </summary>
Public Class clsGroep
    Private msGroepID As String
    Private msGroepNaam As String
    ''' <summary>
    ''' Kept as text, so nothing checks that the member count is numeric.
    ''' </summary>
    Private msAantalLeden As String

    Public Property GroepID() As String
        Get
            Return msGroepID
        End Get
        Set(ByVal Value As String)
            msGroepID = Value.Trim
        End Set
    End Property

    Public Property GroepNaam() As String
        Get
            Return msGroepNaam
        End Get
        Set(ByVal Value As String)
            msGroepNaam = Value
        End Set
    End Property

    Public Property AantalLeden() As String
        Get
            Return msAantalLeden
        End Get
        Set(ByVal Value As String)
            msAantalLeden = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Every value passes through its setter; Nothing for the id or the count throws when that
    ''' setter trims it.
    ''' </summary>
    Public Sub New(ByVal sGroepID As String, ByVal sGroepNaam As String, ByVal sAantalLeden As String)
        GroepID = sGroepID
        GroepNaam = sGroepNaam
        AantalLeden = sAantalLeden
    End Sub

    '### Methods ####
    Public Overrides Function ToString() As String
        ' Shows only the name, so two groups with the same name print alike even when their ids
        ' differ.
        Return msGroepNaam

    End Function

End Class
