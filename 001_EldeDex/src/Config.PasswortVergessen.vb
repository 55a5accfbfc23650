' Handles the forgot-password link on the Config form. After a Yes/No confirmation, it takes the
' NeueAnmeldung model bound to bsNeueAnmeldung, posts it to "windows/ResetPassword" and reports
' the outcome in a message box. A modal overlay covers the form during the request, and its handle
' is kept in the shared _handle field so it can be closed afterwards.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports Newtonsoft.Json
Imports OnlineTischreservierunglib.Models.Windows
Imports System.Net.Http
Imports OnlineTischreservierunglib.Models

Partial Public Class Config
    Inherits DevExpress.XtraEditors.XtraForm

    Private Async Sub hlcPasswortVergessen_Click(sender As Object, e As EventArgs) Handles hlcPasswortVergessen.Click
        If XtraMessageBox.Show("Ihr Kennwort wird zurückgesetzt und erhalten ein neues per E-Mail. Fortfahren?", "Passwort zurücksetzen", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Return
        ' The overlay appears only after the user confirms, so answering No leaves the form
        ' untouched.
        _handle = SplashScreenManager.ShowOverlayForm(Me)
        ' CType throws InvalidCastException if the binding source holds anything other than a
        ' NeueAnmeldung.
        Dim model = CType(bsNeueAnmeldung.DataSource, NeueAnmeldung)
        Dim content = _wrapper.ErstelleContent(model)
        Dim response = Await _wrapper.PostAsync("windows/ResetPassword", content, False)

        ' Any non-success status is reported as a domain/e-mail mismatch.
        If response.IsSuccessStatusCode Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Passwort erflogreich zurückgesetzt, überprüfen Sie Ihre E-Mails.")
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Nicht erfolgreich. Domain und E-Mail stimmen vermutlich nicht überein.")
        End If
        SplashScreenManager.CloseOverlayForm(_handle)
    End Sub

End Class
