' Plain container for a password-change form: the old password plus the new one entered twice. The
' class itself performs no check that NewPassword and NewPassword2 match, and it does no other
' validation.
Namespace Models.Windows
Public Class ChangePassword
    Private _newPassword2 As String
    Private _newPassword As String
    Private _oldPassword As String

    Public Property OldPassword As String
        Get
            Return _oldPassword
        End Get
        Set(value As String)
            _oldPassword = value
        End Set
    End Property

    Public Property NewPassword As String
        Get
            Return _newPassword
        End Get
        Set(value As String)
            _newPassword = value
        End Set
    End Property

    Public Property NewPassword2 As String
        Get
            Return _newPassword2
        End Get
        Set(value As String)
            _newPassword2 = value
        End Set
    End Property
End Class
End Namespace
