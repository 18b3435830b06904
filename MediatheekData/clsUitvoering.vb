''' <summary>
''' Links one performance to a group, a song, a genre and an album by their ids, so each field is a
''' key into another record rather than data of its own. All five ids are trimmed strings. They are
''' set through the only constructor. ToString lists every id with a label.
''' </summary>
Public Class clsUitvoering
    Private msUitvoeringID As String
    Private msGroepID As String
    Private msLiedID As String
    Private msGenreID As String
    Private msAlbumID As String

    Public Property UitvoeringID() As String
        Get
            Return msUitvoeringID
        End Get
        Set(ByVal Value As String)
            msUitvoeringID = Value.Trim
        End Set
    End Property

    Public Property GroepID() As String
        Get
            Return msGroepID
        End Get
        Set(ByVal Value As String)
            msGroepID = Value.Trim
        End Set
    End Property

    Public Property LiedID() As String
        Get
            Return msLiedID
        End Get
        Set(ByVal Value As String)
            msLiedID = Value.Trim
        End Set
    End Property

    Public Property GenreID() As String
        Get
            Return msGenreID
        End Get
        Set(ByVal Value As String)
            msGenreID = Value.Trim
        End Set
    End Property

    Public Property AlbumID() As String
        Get
            Return msAlbumID
        End Get
        Set(ByVal Value As String)
            msAlbumID = Value.Trim
        End Set
    End Property

   
    ''' <summary>
    ''' No check is made that the ids refer to existing records; Nothing for any id throws in its
    ''' trimming setter.
    ''' </summary>
    Public Sub New(ByVal sUitvoeringID As String, ByVal sGroepID As String, ByVal sLiedID As String, ByVal sGenreID As String, ByVal sAlbumID As String)
        UitvoeringID = sUitvoeringID
        GroepID = sGroepID
        LiedID = sLiedID
        GenreID = sGenreID
        AlbumID = sAlbumID

    End Sub

    Public Overrides Function ToString() As String

        ' Example: ids "1", "2", "3", "4" and "5" give "UitvoeringsID: 1 GroepID: 2 LiedID: 3
        ' GenreID: 4 AlbumID: 5".
        Return "UitvoeringsID: " & msUitvoeringID & " GroepID: " & _
                msGroepID & " LiedID: " & msLiedID & " GenreID: " & _
                msGenreID & " AlbumID: " & msAlbumID

    End Function
End Class
