''' <summary>
''' Holds a borrower's record as strings: an id, first and last name, address, postal code,
''' municipality, birth date, phone and e-mail. Every setter here trims, including those for the
''' names and address, so stored values never carry surrounding spaces. The birth date stays text
''' and is not parsed. ToString gives a "last name, first name" form built from the stored fields.
''' </summary>
Public Class clsOntlener
    Private msOntlenerId As String
    Private msVoorNaam As String
    Private msAchterNaam As String
    Private msAdres As String
    Private msPostCode As String
    Private msGemeente As String
    ''' <summary>
    ''' Kept as a string, so any date format passes through unparsed and unchecked.
    ''' </summary>
    Private msGeboorteDatum As String
    Private msTelefoon As String
    Private msEmail As String

    Public Property Id() As String
        Get
            Return msOntlenerId
        End Get
        Set(ByVal Value As String)
            msOntlenerId = Value.Trim
        End Set
    End Property

    Public Property VoorNaam() As String
        Get
            Return msVoorNaam
        End Get
        Set(ByVal Value As String)
            msVoorNaam = Value.Trim
        End Set
    End Property

    Public Property AchterNaam() As String
        Get
            Return msAchterNaam
        End Get
        Set(ByVal Value As String)
            msAchterNaam = Value.Trim
        End Set
    End Property

    Public Property Adres() As String
        Get
            Return msAdres
        End Get
        Set(ByVal Value As String)
            msAdres = Value.Trim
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

    Public Property Gemeente() As String
        Get
            Return msGemeente
        End Get
        Set(ByVal Value As String)
            msGemeente = Value.Trim
        End Set
    End Property

    Public Property GeboorteDatum() As String
        Get
            Return msGeboorteDatum
        End Get
        Set(ByVal Value As String)
            msGeboorteDatum = Value.Trim
        End Set
    End Property

    Public Property Telefoon() As String
        Get
            Return msTelefoon
        End Get
        Set(ByVal Value As String)
            msTelefoon = Value.Trim
        End Set
    End Property

    Public Property Email() As String
        Get
            Return msEmail
        End Get
        Set(ByVal Value As String)
            msEmail = Value.Trim
        End Set
    End Property


    '* Constructors
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Each argument is trimmed by its setter, so none may be Nothing. The assignment order does
    ''' not matter, because no setter reads another field.
    ''' </summary>
    Public Sub New(ByVal sId As String, ByVal sVoorNaam As String, ByVal sAchterNaam As String, ByVal sAdres As String, ByVal sPostCode As String, ByVal sGemeente As String, ByVal sGeboorteDatum As String, ByVal sTelefoon As String, ByVal sEmail As String)

        Id = sId
        VoorNaam = sVoorNaam
        AchterNaam = sAchterNaam
        Adres = sAdres
        Gemeente = sGemeente
        PostCode = sPostCode
        GeboorteDatum = sGeboorteDatum
        Telefoon = sTelefoon
        Email = sEmail
    End Sub

    '* Methods
    Public Overrides Function ToString() As String
        ' Example: AchterNaam "B" and VoorNaam "A" give "B, A". An object from the empty
        ' constructor has both fields Nothing and returns ", ".
        Return msAchterNaam & ", " & msVoorNaam
    End Function

End Class
