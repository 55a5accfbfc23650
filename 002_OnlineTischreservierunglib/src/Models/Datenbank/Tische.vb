Imports OnlineTischreservierunglib.Models

Namespace Models.Datenbank
''' <summary>
''' Holds one table's name, seat count and on/off flag; each setter raises RaisePropertyChanged only
''' when the value changes.
''' </summary>
Public Class Tische
    Inherits ModelBase

    Private _bezeichnung As String
    Private _sitzplaetze As Integer
    Private _aktiviert As Boolean

    Public Property Bezeichnung As String
        Get
            Return _bezeichnung
        End Get
        Set(ByVal value As String)
            ' Nothing and "" compare equal here, so swapping one for the other sends no
            ' notification.
            If _bezeichnung <> value Then
                _bezeichnung = value
                RaisePropertyChanged("Bezeichnung")
            End If
        End Set
    End Property

    Public Property Sitzplaetze As Integer
        Get
            Return _sitzplaetze
        End Get
        Set(ByVal value As Integer)
            ' Sitzplaetze accepts any Integer, including zero and negative numbers.
            If _sitzplaetze <> value Then
                _sitzplaetze = value
                RaisePropertyChanged("Sitzplaetze")
            End If
        End Set
    End Property

    Public Property Aktiviert As Boolean
        Get
            Return _aktiviert
        End Get
        Set(ByVal value As Boolean)
            ' Aktiviert starts as False until it is set.
            If _aktiviert <> value Then
                _aktiviert = value
                RaisePropertyChanged("Aktiviert")
            End If
        End Set
    End Property


End Class
End Namespace
