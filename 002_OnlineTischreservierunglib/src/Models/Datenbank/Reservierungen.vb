Imports OnlineTischreservierunglib.Models

Namespace Models.Datenbank
''' <summary>
''' Holds one reservation: the span Von to Bis, the party size, the reserving name, the table name,
''' three confirmation flags and the guest list Userdata. Each setter notifies only when the value
''' actually changes.
''' </summary>
Public Class Reservierungen
    Inherits ModelBase

    Private _id As Integer
    Private _von As Date
    Private _bis As Date
    Private _personenanzahl As Integer
    Private _reserviertName As String
    Private _tischName As String
    Private _bestaetigt As Boolean
    Private _vorOrtBestaetigt As Boolean
    Private _datenErscheinenKorrekt As Boolean
    ''' <summary>
    ''' The list starts empty, so Userdata is not Nothing unless a caller assigns Nothing.
    ''' </summary>
    Private _userdata As List(Of Gast) = New List(Of Gast)

    Public Property Id As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            ' Id defaults to 0 until it is assigned, and nothing here enforces uniqueness.
            If _id <> value Then
                _id = value
                RaisePropertyChanged("Id")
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
            ' Bis is not compared with Von, so a span that ends before it starts is accepted.
            If _bis <> value Then
                _bis = value
                RaisePropertyChanged("Bis")
            End If
        End Set
    End Property

    Public Property Personenanzahl As Integer
        Get
            Return _personenanzahl
        End Get
        Set(ByVal value As Integer)
            ' There is no range check: a party size of zero or less is stored and announced like
            ' any other value.
            If _personenanzahl <> value Then
                _personenanzahl = value
                RaisePropertyChanged("Personenanzahl")
            End If
        End Set
    End Property

    Public Property ReserviertName As String
        Get
            Return _reserviertName
        End Get
        Set(ByVal value As String)
            If _reserviertName <> value Then
                _reserviertName = value
                RaisePropertyChanged("ReserviertName")
            End If
        End Set
    End Property

    Public Property TischName As String
        Get
            Return _tischName
        End Get
        Set(ByVal value As String)
            ' TischName holds a table's name as text rather than a Tische object, so renaming a
            ' table does not update reservations that already exist.
            If _tischName <> value Then
                _tischName = value
                RaisePropertyChanged("TischName")
            End If
        End Set
    End Property

    Public Property Bestaetigt As Boolean
        Get
            Return _bestaetigt
        End Get
        Set(ByVal value As Boolean)
            ' The three Boolean flags are independent, and setting one does not change the others.
            If _bestaetigt <> value Then
                _bestaetigt = value
                RaisePropertyChanged("Bestaetigt")
            End If
        End Set
    End Property

    Public Property VorOrtBestaetigt As Boolean
        Get
            Return _vorOrtBestaetigt
        End Get
        Set(ByVal value As Boolean)
            If _vorOrtBestaetigt <> value Then
                _vorOrtBestaetigt = value
                RaisePropertyChanged("VorOrtBestaetigt")
            End If
        End Set
    End Property

    Public Property DatenErscheinenKorrekt As Boolean
        Get
            Return _datenErscheinenKorrekt
        End Get
        Set(ByVal value As Boolean)
            If _datenErscheinenKorrekt <> value Then
                _datenErscheinenKorrekt = value
                RaisePropertyChanged("DatenErscheinenKorrekt")
            End If
        End Set
    End Property

    Public Property Userdata As List(Of Gast)
        Get
            Return _userdata
        End Get
        Set(ByVal value As List(Of Gast))
            ' List does not override Equals, so this compares references. A new list holding the
            ' same guests still notifies, while adding to or removing from the current list raises
            ' no notification at all.
            If Not Object.Equals(_userdata, value) Then
                ' The list is stored, not copied, so later changes the caller makes to it show
                ' through Userdata.
                _userdata = value
                RaisePropertyChanged("Userdata")
            End If
        End Set
    End Property


End Class
End Namespace
