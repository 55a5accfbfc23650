Namespace Models
''' <summary>
''' A plain holder with no change notification, unlike the ModelBase models: each setter only stores
''' the value it is given.
''' </summary>
Public Class AuthModel
    ''' <summary>
    ''' The values start at 1, so the zero default of _type matches no member, and a new AuthModel
    ''' reports Type 0 until Type is assigned.
    ''' </summary>
    Public Enum LoginType
        Windows = 1
        Token = 2
    End Enum

    Private _type As LoginType
    Private _name As String
    Private _subdomain As String
    Private _passwort As String

    Public Property Type As LoginType
        Get
            Return _type
        End Get
        Set(value As LoginType)
            _type = value
        End Set
    End Property

    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    Public Property Subdomain As String
        Get
            Return _subdomain
        End Get
        Set(value As String)
            _subdomain = value
        End Set
    End Property

    Public Property Passwort As String
        Get
            Return _passwort
        End Get
        Set(value As String)
            _passwort = value
        End Set
    End Property
End Class
End Namespace
