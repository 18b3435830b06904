''' <summary>
''' Holds one album record as strings: an id, a name, a production year and house, a song count,
''' genre and location ids, and a picture path. Every value goes through its property setter,
''' including in the constructors. As a result, the id, year, count, genre and location values are
''' trimmed on entry, while the name, production house and picture path keep their spacing. No value
''' is parsed or checked, so a year or count may hold any text. ToString builds a labelled one-line
''' summary from the fields.
''' </summary>
Public Class clsAlbum

    '* Eigenschappen
    Private msAlbId As String
    Private msAlbNaam As String
    Private msProdJaar As String
    Private msProdHuis As String
    Private msAantalLiedjes As String
    Private msGenreId As String
    Private msLocId As String
    Private msFoto As String

    Public Property AlbumId() As String
        Get
            Return msAlbId
        End Get
        Set(ByVal Value As String)
            ' Trim removes surrounding spaces, so " A12 " is stored as "A12". Passing Nothing
            ' throws a NullReferenceException here and in every other trimming setter of this
            ' class.
            msAlbId = Value.Trim
        End Set
    End Property

    Public Property AlbumNaam() As String
        Get
            Return msAlbNaam
        End Get
        Set(ByVal Value As String)
            ' Stored exactly as given without trimming, so Nothing and leading or trailing spaces
            ' are both kept.
            msAlbNaam = Value
        End Set
    End Property

    Public Property ProductieJaar() As String
        Get
            Return msProdJaar
        End Get
        Set(ByVal Value As String)
            msProdJaar = Value.Trim
        End Set
    End Property

    Public Property Productiehuis() As String
        Get
            Return msProdHuis
        End Get
        Set(ByVal Value As String)
            msProdHuis = Value
        End Set
    End Property

    Public Property AantalLiedjes() As String
        Get
            Return msAantalLiedjes
        End Get
        Set(ByVal Value As String)
            msAantalLiedjes = Value.Trim
        End Set
    End Property

    Public Property GenreId() As String
        Get
            Return msGenreId
        End Get
        Set(ByVal Value As String)
            msGenreId = Value.Trim
        End Set
    End Property

    Public Property LocatieId() As String
        Get
            Return msLocId
        End Get
        Set(ByVal Value As String)
            msLocId = Value.Trim
        End Set
    End Property

    Public Property Foto() As String
        Get
            Return msFoto
        End Get
        Set(ByVal Value As String)
            msFoto = Value
        End Set
    End Property


    '* Constructors
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Sets only the id; every other field stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New(ByVal sAlbumId As String)
        AlbumId = sAlbumId
    End Sub

    Public Sub New(ByVal sAlbumId As String, ByVal sAlbumNaam As String, ByVal sProductieJaar As String, ByVal sProductieHuis As String, ByVal sAantalLiedjes As String, ByVal sGenreID As String, ByVal sLocatieId As String, ByVal sFoto As String)
        AlbumId = sAlbumId
        AlbumNaam = sAlbumNaam
        ProductieJaar = sProductieJaar
        Productiehuis = sProductieHuis
        AantalLiedjes = sAantalLiedjes
        GenreId = sGenreID
        LocatieId = sLocatieId
        Foto = sFoto

    End Sub


    '* Methods
    Public Overrides Function ToString() As String
        ' Reads the fields directly, and the song count is not part of the text. A field that was
        ' never set adds empty text, because concatenating Nothing with & yields an empty string.
        Return "ALBUM ID: " & msAlbId & "  ALBUM NAAM:  " & msAlbNaam & "  " & _
            "PRODUCTIE JAAR:  " & msProdJaar & "  PRODUCTIE HUIS:  " & msProdHuis & "  " & _
            "GENRE ID:  " & msGenreId & "  " & _
            "LOCATIE ID:  " & msLocId & "  " & _
            "FOTO PATH:  " & msFoto
    End Function

End Class
