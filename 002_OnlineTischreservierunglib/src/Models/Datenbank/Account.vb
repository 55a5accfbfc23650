Namespace Models.Datenbank
''' <summary>
''' Stores GUID, Subdomain and Passwort exactly as given, with no checks and no change notification;
''' each property is Nothing until it is set.
''' </summary>
Public Class Account
    Private _guid As String
    Private _subdomain As String
    Private _passwort As String

    ''' <summary>
    ''' GUID is kept as a String, so no format is enforced here.
    ''' </summary>
    Public Property GUID As String
        Get
            Return _guid
        End Get
        Set(value As String)
            _guid = value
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
