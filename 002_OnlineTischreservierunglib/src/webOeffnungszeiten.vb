''' <summary>
''' Holds the opening hours for one day, identified by Id and a Tag text, with Zeiten as a list of
''' time strings. Zeiten starts as an empty list, and the getter returns that same list, so callers
''' can add entries directly. Its setter replaces the list reference.
''' </summary>
Public Class webOeffnungszeiten
    Private _id As Integer
    Private _zeiten As New List(Of String)
    Private _tag As String

    Public Property Id As Integer
        Get

            Return _id
        End Get
        Set(value As Integer)
            If Not _id.Equals(value) Then
                _id = value
            End If
        End Set
    End Property

    Public Property Tag As String
        Get
            Return _tag
        End Get
        Set(value As String)
            If _tag <> value Then
                _tag = value
            End If
        End Set
    End Property

    Public Property Zeiten As List(Of String)
        Get

            Return _zeiten
        End Get
        Set(value As List(Of String))
            _zeiten = value
        End Set
    End Property

End Class
