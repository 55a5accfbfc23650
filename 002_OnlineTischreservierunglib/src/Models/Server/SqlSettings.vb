' Holds the connection settings for a SQL server: host, port, credentials, user kind, and a
' subdomain from which the database name is derived. Every property is a plain field-backed value
' except Subdomain, whose setter also fills the read-only Datenbank, so the database name changes
' only by setting Subdomain.
Namespace Models.Server
Public Class SqlSettings


    Private _port As Integer
    ''' <summary>
    ''' The enum values start at 1, so an unset Benutzer field holds 0, which matches no named
    ''' member.
    ''' </summary>
    Public Enum BenutzerArt
        Web = 1
        Windows = 2
        Admin = 3
    End Enum
    Private _benutzer As BenutzerArt
    Private _subdomain As String
    Private _datenbank As String
    Private _passwort As String
    Private _user As String
    Private _server As String
    Public Property Server As String
        Set(value As String)
            _server = value
        End Set
        Get
            Return _server
        End Get
    End Property
    Public Property User As String
        Set(value As String)
            _user = value
        End Set
        Get
            Return _user
        End Get
    End Property
    Public Property Passwort As String
        Set(value As String)
            _passwort = value
        End Set
        Get
            Return _passwort
        End Get
    End Property
    Public Property Subdomain As String
        Set(value As String)
            _subdomain = value
            ' Example: setting Subdomain to "abc" makes Datenbank "or_abc".
            _datenbank = "or_" & value
        End Set
        Get
            Return _subdomain
        End Get
    End Property
    Public ReadOnly Property Datenbank As String
        Get
            Return _datenbank
        End Get
    End Property
    Public Property Benutzer As BenutzerArt
        Set(value As BenutzerArt)
            _benutzer = value
        End Set
        Get
            Return _benutzer
        End Get
    End Property

    Public Property Port As Integer
        Set(value As Integer)

            _port = value
        End Set
        Get
            Return _port
        End Get
    End Property
End Class
End Namespace
