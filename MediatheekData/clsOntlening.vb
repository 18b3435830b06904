''' <summary>
''' Records one loan, linking an album id to a borrower id with an out date, an in date and a
''' possession flag. The ids and the flag are trimmed strings, while both dates are Date values. The
''' single constructor requires every value up front, and ToString joins all six values with two
''' spaces between them.
''' </summary>
Public Class clsOntlening

    '* Eigenschappen
    Private msOntleningId As String
    Private msAlbumId As String
    Private msOntlenerId As String
    ''' <summary>
    ''' Date is a value type, so this field is never Nothing; passing Nothing for a Date argument
    ''' stores Date.MinValue.
    ''' </summary>
    Private mdDatumIn As Date
    Private mdDatumUit As Date
    ''' <summary>
    ''' Free text; the code gives it no fixed set of allowed values.
    ''' </summary>
    Private msInBezit As String


    Public Property OntleningId() As String
        Get
            Return msOntleningId
        End Get
        Set(ByVal Value As String)
            msOntleningId = Value.Trim
        End Set
    End Property

    Public Property AlbumId() As String
        Get
            Return msAlbumId
        End Get
        Set(ByVal Value As String)
            msAlbumId = Value.Trim
        End Set
    End Property

    Public Property OntlenerId() As String
        Get
            Return msOntlenerId
        End Get
        Set(ByVal Value As String)
            msOntlenerId = Value.Trim
        End Set
    End Property

    Public Property DatumUit() As Date
        Get
            Return mdDatumUit
        End Get
        Set(ByVal Value As Date)
            mdDatumUit = Value
        End Set
    End Property

    Public Property DatumIn() As Date
        Get
            Return mdDatumIn
        End Get
        Set(ByVal Value As Date)
            mdDatumIn = Value
        End Set
    End Property

    Public Property InBezit() As String
        Get
            Return msInBezit
        End Get
        Set(ByVal Value As String)
            msInBezit = Value.Trim
        End Set
    End Property


    '* Constructor
    Public Sub New(ByVal sOntleningId As String, ByVal sAlbumId As String, ByVal sOntlenerId As String, ByVal dDatumUit As Date, ByVal dDatumIn As Date, ByVal sInBezit As String)
        ' The dates are assigned untouched and not compared, so a DatumIn earlier than DatumUit is
        ' accepted.
        OntleningId = sOntleningId
        AlbumId = sAlbumId
        OntlenerId = sOntlenerId
        DatumUit = dDatumUit
        DatumIn = dDatumIn
        InBezit = sInBezit
    End Sub

    'Methods
    Public Overrides Function ToString() As String
        ' Uses the properties rather than the fields; the two Date values are converted to text
        ' before they are joined.
        Return OntleningId + "  " + AlbumId + "  " + OntlenerId + "  " + _
               DatumUit + "  " + DatumIn + "  " + InBezit
    End Function

End Class
