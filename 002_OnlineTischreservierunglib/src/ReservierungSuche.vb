''' <summary>
''' Search criteria for reservations: a customer text and a date, both stored as given, with no
''' matching logic here.
''' </summary>
Public Class ReservierungSuche
    Private _kunde As String
    Private _datum As Date

    Public Property Datum As Date
        Get
            Return _datum
        End Get
        Set(value As Date)
            _datum = value
        End Set
    End Property

    Public Property Kunde As String
        Set(value As String)
            _kunde = value
        End Set
        Get
            Return _kunde
        End Get
    End Property
End Class
