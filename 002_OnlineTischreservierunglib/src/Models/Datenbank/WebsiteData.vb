Imports OnlineTischreservierunglib.Models

Namespace Models.Datenbank
''' <summary>
''' Holds Titel and Kontaktdaten text, an image as raw bytes, an online party-size limit, a
''' Reservierungsdauer stored as a Date, two Boolean switches and the table list. Each is announced
''' through RaisePropertyChanged when it changes.
''' </summary>
Public Class WebsiteData
    Inherits ModelBase

    Private _titel As String
    ''' <summary>
    ''' This Kontaktdaten is a String, not the Kontaktdaten class of this namespace, so the property
    ''' of that name returns plain text.
    ''' </summary>
    Private _kontaktdaten As String
    ''' <summary>
    ''' Bild holds raw bytes, and nothing here decodes or validates them.
    ''' </summary>
    Private _bild As Byte()
    Private _maximalPersonanzahlReservierenOnline As Integer
    Private _reservierungsdauer As Date
    Private _kontaktdatenProGast As Boolean
    Private _wohnortMitAngeben As Boolean
    ''' <summary>
    ''' The list starts empty, like Userdata in Reservierungen, so Tische is not Nothing unless a
    ''' caller assigns Nothing.
    ''' </summary>
    Private _tische As List(Of Tische) = New List(Of Tische)

    Public Property Titel As String
        Get
            Return _titel
        End Get
        Set(ByVal value As String)
            If _titel <> value Then
                _titel = value
                RaisePropertyChanged("Titel")
            End If
        End Set
    End Property

    Public Property Kontaktdaten As String
        Get
            Return _kontaktdaten
        End Get
        Set(ByVal value As String)
            If _kontaktdaten <> value Then
                _kontaktdaten = value
                RaisePropertyChanged("Kontaktdaten")
            End If
        End Set
    End Property

    Public Property Bild As Byte()
        Get
            Return _bild
        End Get
        Set(ByVal value As Byte())
            ' Arrays do not override Equals, so this compares references. A new array with
            ' identical bytes still notifies, while changing bytes inside the current array
            ' notifies nothing.
            If Not Object.Equals(_bild, value) Then
                _bild = value
                RaisePropertyChanged("Bild")
            End If
        End Set
    End Property

    Public Property MaximalPersonanzahlReservierenOnline As Integer
        Get
            Return _maximalPersonanzahlReservierenOnline
        End Get
        Set(ByVal value As Integer)
            ' Nothing ties this limit to the Sitzplaetze of the tables, and any Integer is stored.
            If _maximalPersonanzahlReservierenOnline <> value Then
                _maximalPersonanzahlReservierenOnline = value
                RaisePropertyChanged("MaximalPersonanzahlReservierenOnline")
            End If
        End Set
    End Property

    Public Property Reservierungsdauer As Date
        Get
            Return _reservierungsdauer
        End Get
        Set(ByVal value As Date)
            ' The whole Date is compared, so a change in the date part counts as well as a change
            ' in the time of day.
            If _reservierungsdauer <> value Then
                _reservierungsdauer = value
                RaisePropertyChanged("Reservierungsdauer")
            End If
        End Set
    End Property

    Public Property KontaktdatenProGast As Boolean
        Get
            Return _kontaktdatenProGast
        End Get
        Set(ByVal value As Boolean)
            If _kontaktdatenProGast <> value Then
                _kontaktdatenProGast = value
                RaisePropertyChanged("KontaktdatenProGast")
            End If
        End Set
    End Property

    Public Property WohnortMitAngeben As Boolean
        Get
            Return _wohnortMitAngeben
        End Get
        Set(ByVal value As Boolean)
            If _wohnortMitAngeben <> value Then
                _wohnortMitAngeben = value
                RaisePropertyChanged("WohnortMitAngeben")
            End If
        End Set
    End Property

    Public Property Tische As List(Of Tische)
        Get
            Return _tische
        End Get
        Set(ByVal value As List(Of Tische))
            ' This is the same reference test as for Bild, so adding a table to the existing list
            ' raises no notification for Tische.
            If Not Object.Equals(_tische, value) Then
                _tische = value
                RaisePropertyChanged("Tische")
            End If
        End Set
    End Property


End Class
End Namespace
