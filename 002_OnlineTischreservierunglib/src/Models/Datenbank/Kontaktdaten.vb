Imports OnlineTischreservierunglib.Models

Namespace Models.Datenbank
''' <summary>
''' All the contact fields are strings, and every setter follows one order: compare with the stored
''' value, store, then raise RaisePropertyChanged with the matching name. Because the store comes
''' first, a listener reading the property during the notification sees the new value.
''' </summary>
Public Class Kontaktdaten
    Inherits ModelBase

    Private _anrede As String
    Private _vorname As String
    Private _nachname As String
    Private _firma As String
    Private _strasse As String
    Private _hausNr As String
    ''' <summary>
    ''' Plz, HausNr and Kundennummer are strings, so leading zeros and letters survive and no
    ''' numeric check happens here.
    ''' </summary>
    Private _plz As String
    Private _stadt As String
    Private _land As String
    Private _telefonnummer As String
    Private _kundennummer As String

    Public Property Anrede As String
        Get
            Return _anrede
        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as equal under VB's string <>, so assigning "" to an unset
            ' Anrede raises nothing and leaves Nothing in the field.
            If _anrede <> value Then
                _anrede = value
                ' The name passed must match the property name exactly; a misspelt name would
                ' leave anything bound to Anrede showing the old value.
                RaisePropertyChanged("Anrede")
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

    Public Property Firma As String
        Get
            Return _firma
        End Get
        Set(ByVal value As String)
            ' Firma may stay Nothing, and no field in this class is required.
            If _firma <> value Then
                _firma = value
                RaisePropertyChanged("Firma")
            End If
        End Set
    End Property

    Public Property Strasse As String
        Get
            Return _strasse
        End Get
        Set(ByVal value As String)
            ' Strasse and HausNr are kept apart, and nothing here joins them into one address
            ' line.
            If _strasse <> value Then
                _strasse = value
                RaisePropertyChanged("Strasse")
            End If
        End Set
    End Property

    Public Property HausNr As String
        Get
            Return _hausNr
        End Get
        Set(ByVal value As String)
            If _hausNr <> value Then
                _hausNr = value
                RaisePropertyChanged("HausNr")
            End If
        End Set
    End Property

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

    Public Property Stadt As String
        Get
            Return _stadt
        End Get
        Set(ByVal value As String)
            If _stadt <> value Then
                _stadt = value
                RaisePropertyChanged("Stadt")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Land is free text, with no country list or code check.
    ''' </summary>
    Public Property Land As String
        Get
            Return _land
        End Get
        Set(ByVal value As String)
            If _land <> value Then
                _land = value
                RaisePropertyChanged("Land")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This Telefonnummer and the one in Gast are separate fields, with no link between the two
    ''' classes.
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

    Public Property Kundennummer As String
        Get
            Return _kundennummer
        End Get
        Set(ByVal value As String)
            ' A change only counts when the text differs, so assigning the same number again sends
            ' no notification.
            If _kundennummer <> value Then
                _kundennummer = value
                RaisePropertyChanged("Kundennummer")
            End If
        End Set
    End Property


End Class
End Namespace
