''' <summary>
''' Holds a song's id, name and duration as strings, trimming the id and duration but not the name;
''' ToString yields only the song name.
''' </summary>
Public Class clsLied
        Private msLiedID As String
        Private msLiedNaam As String
        ''' <summary>
        ''' Duration is free text; no format or unit is enforced.
        ''' </summary>
        Private msLiedDuur As String

    Public Property LiedID() As String
        Get
            Return msLiedID
        End Get
        Set(ByVal Value As String)
            msLiedID = Value.Trim
        End Set
    End Property

    Public Property LiedNaam() As String
        Get
            Return msLiedNaam
        End Get
        Set(ByVal Value As String)
            msLiedNaam = Value
        End Set
    End Property

    Public Property LiedDuur() As String
        Get
            Return msLiedDuur
        End Get
        Set(ByVal Value As String)
            msLiedDuur = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' All three values pass through the setters, so the id and duration cannot be Nothing without
    ''' throwing.
    ''' </summary>
    Public Sub New(ByVal sLiedID As String, ByVal sLiedNaam As String, ByVal sLiedDuur As String)
        LiedID = sLiedID
        LiedNaam = sLiedNaam
        LiedDuur = sLiedDuur

    End Sub

    '### Methods ####
    Public Overrides Function ToString() As String
        Return msLiedNaam

    End Function

End Class
