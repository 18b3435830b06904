''' <summary>
''' Holds a user id, name and password. The property setters trim the name and password, but the
''' three-value constructor writes the fields directly. Values passed there therefore keep their
''' spaces and may be Nothing without error. The one-value constructor leaves the name and password
''' Nothing.
''' </summary>
Public Class clsUser

    '* Eigenschappen
    Private miUserID As Integer
    Private msUserName As String
    Private msUserPassword As String

    ''' <summary>
    ''' An Integer, unlike the string ids of the other classes, so an id that is never set reads as
    ''' 0.
    ''' </summary>
    Public Property UserID() As Integer
        Get
            Return miUserID
        End Get
        Set(ByVal Value As Integer)
            miUserID = Value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return msUserName
        End Get
        Set(ByVal Value As String)
            msUserName = Value.Trim
        End Set
    End Property


    Public Property UserPassword() As String
        Get
            Return msUserPassword
        End Get
        Set(ByVal Value As String)
            msUserPassword = Value.Trim
        End Set
    End Property

    '* Constructors:
    Public Sub New(ByVal iUserID As Integer)
        UserID = iUserID
    End Sub


    Public Sub New(ByVal iUserID As Integer, ByVal sUserName As String, ByVal sUserPassword As String)
        ' Direct field writes skip trimming: " x " stays " x " here, whereas a later assignment of
        ' " x " through UserPassword stores "x".
        miUserID = iUserID
        msUserName = sUserName
        msUserPassword = sUserPassword
    End Sub

End Class
