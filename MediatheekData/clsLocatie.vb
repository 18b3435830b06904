''' <summary>
''' Describes a storage location through six string fields, all of them trimmed by their setters.
''' Because the constructor assigns through those setters, every argument must be non-Nothing.
''' ToString builds a readable position text that leaves out the id and appends "s" to Soort.
''' </summary>
Public Class clsLocatie
    Private msId As String
        Private msRek As String
        Private msVak As String
        Private msSchap As String
        Private msSoort As String
    ''' <summary>
    ''' Stored as text; no numeric check is made on it.
    ''' </summary>
    Private msMaxAantal As String

    Public Property Id() As String
        Get
            Return msId
        End Get
        Set(ByVal Value As String)
            msId = Value.Trim
        End Set
    End Property
    Public Property Rek() As String
        Get
            Return msRek
        End Get
        Set(ByVal Value As String)
            msRek = Value.Trim
        End Set
    End Property
    Public Property Vak() As String
        Get
            Return msVak
        End Get
        Set(ByVal Value As String)
            msVak = Value.Trim
        End Set
    End Property
    Public Property Schap() As String
        Get
            Return msSchap
        End Get
        Set(ByVal Value As String)
            msSchap = Value.Trim
        End Set
    End Property
    Public Property Soort() As String
        Get
            Return msSoort
        End Get
        Set(ByVal Value As String)
            msSoort = Value.Trim
        End Set
    End Property
    Public Property MaxAantal() As String
        Get
            Return msMaxAantal
        End Get
        Set(ByVal Value As String)
            msMaxAantal = Value.Trim
        End Set
    End Property

    ''' <summary>
    ''' Each argument goes through its trimming setter, so passing Nothing for any of them throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal sId As String, ByVal sRek As String, ByVal sVak As String, ByVal sSchap As String, ByVal sSoort As String, ByVal sMaxAantal As String)
        Id = sId
        Rek = sRek
        Vak = sVak
        Schap = sSchap
        Soort = sSoort
        MaxAantal = sMaxAantal
    End Sub

    Public Overrides Function ToString() As String
        ' Example: Rek "A", Vak "2", Schap "3", MaxAantal "20" and Soort "CD" give "Rek: A Vak: 2
        ' Schap: 3 Max: 20 CDs"; the Id field never appears.
        Return "Rek: " & msRek & " Vak: " & msVak & " Schap: " & msSchap & " Max: " & msMaxAantal & " " & msSoort & "s"
    End Function

End Class
