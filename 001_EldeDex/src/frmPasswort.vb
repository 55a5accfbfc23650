' Dialog for changing the logged-in user's password. The constructor gives its own HttpWrapper the
' session token from Singleton.Instance. The button handler validates the three entries, encrypts
' each with Crypto.Verschlüsseln and posts them to "windows/ChangePassword". On success the dialog
' closes with DialogResult.OK.
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports OnlineTischreservierunglib.Models.Windows

Public Class frmPasswort

    Private _wrapper As HttpWrapper

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        _wrapper = New HttpWrapper
        ' The token is read once here, so requests use the value present when the dialog was
        ' created.
        _wrapper.SetzeToken(Singleton.Instance.Token)

    End Sub

    Private Async Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Only the old password must be non-blank. The new entries just have to match exactly,
        ' case-sensitively, so two empty new entries also pass.
        If String.IsNullOrWhiteSpace(TextEdit1.Text) = False AndAlso TextEdit2.Text = TextEdit3.Text Then
            Dim model As New ChangePassword With {
                .OldPassword = Crypto.Verschlüsseln(TextEdit1.Text),
                .NewPassword = Crypto.Verschlüsseln(TextEdit2.Text),
                .NewPassword2 = Crypto.Verschlüsseln(TextEdit3.Text)
            }
            Dim content = _wrapper.ErstelleContent(model)
            Dim response = Await _wrapper.PostAsync("windows/ChangePassword", content, True)
            If response.IsSuccessStatusCode Then
                XtraMessageBox.Show("Passwort wurde efolgreich geändert.", "Erfolgreich")
                ' Setting DialogResult before Close makes ShowDialog return OK. On failure the
                ' dialog stays open for another attempt.
                DialogResult = DialogResult.OK
                Close()
            Else
                XtraMessageBox.Show("Passwort ändern war nicht erfolgreich.")
            End If
        Else
            XtraMessageBox.Show("Die Passwörter sind nicht korrekt eingegeben.")
        End If
    End Sub

End Class
