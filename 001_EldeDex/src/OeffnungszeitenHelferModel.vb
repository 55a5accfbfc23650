' Holds a list of Oeffnungszeiten together with the date from which it applies.
Imports OnlineTischreservierunglib.Models.Datenbank

Public Class OeffnungszeitenHelferModel
    ''' <summary>
    ''' Starts as an empty list, so readers never get Nothing unless the setter assigns it.
    ''' </summary>
    Private _oeffnungszeiten As New List(Of Oeffnungszeiten)
    Private _gültigAb As Date
    Public Property GültigAb As Date
        Get
            Return _gültigAb
        End Get
        Set(value As Date)
            _gültigAb = value
        End Set
    End Property

    Public Property Oeffnungszeiten As List(Of Oeffnungszeiten)
        Get
            Return _oeffnungszeiten
        End Get
        Set(value As List(Of Oeffnungszeiten))
            _oeffnungszeiten = value
        End Set
    End Property
End Class
