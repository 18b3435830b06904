''' <summary>
''' Holds a genre id and name, trimming only the id. ToString returns just the name, so anything
''' showing this object as text displays the genre name.
''' </summary>
Public Class clsGenre

    Private msGenreID As String
    Private msGenreNaam As String

    Public Property GenreID() As String
        Get
            Return msGenreID
        End Get
        Set(ByVal Value As String)
            msGenreID = Value.Trim
        End Set
    End Property

    Public Property GenreNaam() As String
        Get
            Return msGenreNaam
        End Get
        Set(ByVal Value As String)
            msGenreNaam = Value
        End Set
    End Property

    '* Constructors
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Assigns through the properties, so a Nothing id throws while a Nothing name is stored as is.
    ''' </summary>
    Public Sub New(ByVal sGenreID As String, ByVal sGenreNaam As String)
        GenreID = sGenreID
        GenreNaam = sGenreNaam
    End Sub

    '### Methods ####
    Public Overrides Function ToString() As String
        ' A genre built with the empty constructor has no name yet and returns Nothing here.
        Return msGenreNaam
    End Function

End Class
