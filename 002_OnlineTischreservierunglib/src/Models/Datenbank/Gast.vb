Imports OnlineTischreservierunglib.Models

Namespace Models.Datenbank
''' <summary>
''' Each setter compares the new value with the stored one, and only when they differ does it store
''' it and raise RaisePropertyChanged with the property's own name. Assigning the same value again
''' therefore sends no notification.
''' </summary>
Public Class Gast
    Inherits ModelBase

    Private _vollerName As String
    Private _email As String
    Private _telefonnummer As String
    Private _bemerkung As String

    Public Property VollerName As String
        Get
            Return _vollerName
        End Get
        Set(ByVal value As String)
            ' VB's string <> treats Nothing and "" as equal, so setting "" while the field is
            ' still Nothing neither notifies nor changes the field, which stays Nothing.
            If _vollerName <> value Then
                _vollerName = value
                RaisePropertyChanged("VollerName")
            End If
        End Set
    End Property

    Public Property Email As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            If _email <> value Then
                _email = value
                RaisePropertyChanged("Email")
            End If
        End Set
    End Property

    Public Property Telefonnummer As String
        Get
            Return _telefonnummer
        End Get
        Set(ByVal value As String)
            If _telefonnummer <> value Then
                _telefonnummer = value
                RaisePropertyChanged("Telefonnummer")
            End If
        End Set
    End Property

    Public Property Bemerkung As String
        Get
            Return _bemerkung
        End Get
        Set(ByVal value As String)
            ' Bemerkung follows the same rule, and nothing limits its length or content.
            If _bemerkung <> value Then
                _bemerkung = value
                RaisePropertyChanged("Bemerkung")
            End If
        End Set
    End Property


End Class
End Namespace
