' Carries data for a contact report: an image as raw bytes and a URL string. Bild keeps the
' caller's array reference without copying it.
Namespace Models.Windows
Public Class KontaktReportDaten

    Private _url As String
    Private _bild As Byte()


    Public Property Bild As Byte()
        Get
            Return _bild
        End Get
        Set(value As Byte())
            _bild = value
        End Set
    End Property

    Public Property Url As String
        Set(value As String)
            _url = value
        End Set
        Get
            Return _url
        End Get
    End Property
End Class
End Namespace
