''' <summary>
''' Holds one process-wide instance, created lazily and thread-safely on first access, that carries
''' a token string.
''' </summary>
Public NotInheritable Class Singleton
    Private Shared ReadOnly lazy As Lazy(Of Singleton) = New Lazy(Of Singleton)(Function() New Singleton)

    Public Shared ReadOnly Property Instance As Singleton
        Get
            Return lazy.Value
        End Get
    End Property

    Public Property Token As String
 
    Private Sub New()
    End Sub

End Class
