' Holds a reservation record for export and data binding: guest contact data, the reservation date
' and a time span. Each setter compares the new value with the stored one and raises
' PropertyChanged through ModelBase only when they differ. The property name is passed as an
' explicit string, so renaming a property requires updating that string too.
Imports OnlineTischreservierunglib.Models

Namespace Models.Windows
Public Class Datenexport
    Inherits ModelBase

    Private _ort As String
    Private _plz As String
    Private _strasse As String
    Private _telefonnummer As String
    Private _nachname As String
    Private _vorname As String
    Private _bemerkung As String
    ''' <summary>
    ''' Von and Bis are full Date values; the class does not enforce that Von precedes Bis or that
    ''' either falls on Reservierungsdatum.
    ''' </summary>
    Private _bis As Date
    Private _von As Date
    Private _reservierungsdatum As Date

    Public Property Reservierungsdatum As Date
        Get
            Return _reservierungsdatum
        End Get
        Set(ByVal value As Date)
            ' Comparing with <> covers both the date and the time of day, so changing only the
            ' time still raises the event.
            If _reservierungsdatum <> value Then
                _reservierungsdatum = value
                ' The explicit name must match the property exactly, because listeners use it to
                ' decide which binding to refresh.
                RaisePropertyChanged("Reservierungsdatum")
            End If
        End Set
    End Property

    Public Property Von As Date
        Get
            Return _von
        End Get
        Set(ByVal value As Date)
            If _von <> value Then
                _von = value
                RaisePropertyChanged("Von")
            End If
        End Set
    End Property

    Public Property Bis As Date
        Get
            Return _bis
        End Get
        Set(ByVal value As Date)
            If _bis <> value Then
                _bis = value
                RaisePropertyChanged("Bis")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bemerkung is free text with no length limit in this class.
    ''' </summary>
    Public Property Bemerkung As String
        Get
            Return _bemerkung
        End Get
        Set(ByVal value As String)
            If _bemerkung <> value Then
                _bemerkung = value
                RaisePropertyChanged("Bemerkung")
            End If
        End Set
    End Property

    Public Property Vorname As String
        Get
            Return _vorname
        End Get
        Set(ByVal value As String)
            If _vorname <> value Then
                _vorname = value
                RaisePropertyChanged("Vorname")
            End If
        End Set
    End Property
    Public Property Nachname As String
        Get
            Return _nachname
        End Get
        Set(ByVal value As String)
            If _nachname <> value Then
                _nachname = value
                RaisePropertyChanged("Nachname")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Telefonnummer is stored as text, so separators and a leading plus sign are kept as entered.
    ''' </summary>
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

    Public Property Strasse As String
        Get
            Return _strasse
        End Get
        Set(ByVal value As String)
            If _strasse <> value Then
                _strasse = value
                RaisePropertyChanged("Strasse")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plz is stored as text rather than a number, so leading zeros in postal codes survive.
    ''' </summary>
    Public Property Plz As String
        Get
            Return _plz
        End Get
        Set(ByVal value As String)
            If _plz <> value Then
                _plz = value
                RaisePropertyChanged("Plz")
            End If
        End Set
    End Property

    Public Property Ort As String
        Get
            Return _ort
        End Get
        Set(ByVal value As String)
            If _ort <> value Then
                _ort = value
                RaisePropertyChanged("Ort")
            End If
        End Set
    End Property


End Class
End Namespace
