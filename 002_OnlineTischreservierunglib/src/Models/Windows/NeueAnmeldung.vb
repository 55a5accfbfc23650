' Holds the input for a new registration: subdomain, email, the password entered twice, and a hash
' of the password. The class only stores these values. It neither computes PasswortHash nor
' compares Passwort with PasswortWiederholen.
Namespace Models.Windows
Public Class NeueAnmeldung
    Private _Subdomain As String
    Private _Email As String
    Private _Passwort As String
    Private _PasswortWiederholen As String
    Private _PasswortHash As String
    Public Property Subdomain As String
        Set(value As String)
            _Subdomain = value
        End Set
        Get
            Return _Subdomain
        End Get
    End Property
    Public Property Email As String
        Set(value As String)
            _Email = value
        End Set
        Get
            Return _Email
        End Get
    End Property
    Public Property Passwort As String
        Set(value As String)
            _Passwort = value
        End Set
        Get
            Return _Passwort
        End Get
    End Property

    Public Property PasswortWiederholen As String
        Set(value As String)
            _PasswortWiederholen = value
        End Set
        Get
            Return _PasswortWiederholen
        End Get
    End Property

    ''' <summary>
    ''' PasswortHash is set independently of Passwort, so the two can disagree unless a caller keeps
    ''' them in step.
    ''' </summary>
    Public Property PasswortHash As String
        Set(value As String)
            _PasswortHash = value
        End Set
        Get
            Return _PasswortHash
        End Get
    End Property
End Class
End Namespace
