Imports OnlineTischreservierunglib.Models

Namespace Models.Datenbank
''' <summary>
''' Holds one opening-hours row: Tag as a weekday number from 1 to 7, the times Von and Bis, and
''' GueltigAb. Nothing checks that Von lies before Bis.
''' </summary>
Public Class Oeffnungszeiten
    Inherits ModelBase

    Private _tag As Integer
    Private _von As Date
    Private _bis As Date
    Private _gueltigAb As Date

    Public Property Tag As Integer
        Get
            Return _tag
        End Get
        Set(ByVal value As Integer)
            If _tag <> value Then
                _tag = value
                RaisePropertyChanged("Tag")
                ' TagString is computed from _tag and has no setter of its own, so Tag must
                ' announce it here, or anything bound to the weekday name keeps showing the old
                ' day.
                RaisePropertyChanged("TagString")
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

    Public Property GueltigAb As Date
        Get
            Return _gueltigAb
        End Get
        Set(ByVal value As Date)
            If _gueltigAb <> value Then
                _gueltigAb = value
                RaisePropertyChanged("GueltigAb")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The German weekday name for Tag, 1 = Montag to 7 = Sonntag.
    ''' </summary>
    Public ReadOnly Property TagString As String
        Get
            ' A day out of range, including the default 0, gives "" instead of an index error.
            If _tag < 1 OrElse _tag > 7 Then Return ""
            ' Example: Tag 3 gives index 2, which is "Mittwoch", and Tag 7 gives "Sonntag".
            Return {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag"}(_tag - 1)
        End Get
    End Property

End Class
End Namespace
