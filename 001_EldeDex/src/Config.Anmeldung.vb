' Drives the account step of a setup wizard: moving forward from a page either validates that page
' or, for any radio option other than the first, logs an existing user in. For a new registration,
' the account page checks the e-mail, password and subdomain, fetches a service token through
' SetToken, removes an earlier unconfirmed account and asks the server whether the e-mail and
' subdomain are free. Because the handler is Async Sub, it cancels the change before its first
' Await and later moves the wizard itself. It sets _darfPageWechseln for that moment so the
' re-raised event passes through. The login path ends by storing the session token and closing the
' form with DialogResult.Yes.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraWizard
Imports Newtonsoft.Json.Linq
Imports OnlineTischreservierunglib.Models
Imports OnlineTischreservierunglib.Models.Datenbank
Imports OnlineTischreservierunglib.Models.Windows
Imports System.Net.Http

Partial Public Class Config
    Inherits XtraForm

    Private Async Sub WizardControl1_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles WizardControl1.SelectedPageChanging
        ' Backward moves and page changes made by the code itself (flag True) skip all checks.
        If _darfPageWechseln = False AndAlso e.Direction <> Direction.Backward Then
            Select Case RadioGroup1.SelectedIndex
                Case 0
                    If e.PrevPage.Name = wwAccount.Name Then
                        ' Inside this branch the flag is False, so this always cancels. It must
                        ' happen before the first Await, because the wizard reads Cancel as soon
                        ' as the handler yields.
                        e.Cancel = Not _darfPageWechseln
                        Dim Anmeldung As NeueAnmeldung = bsNeueAnmeldung.DataSource
                        If CheckEmail() Then
                            If CheckPassword() Then
                                If SubdomainNameOK() Then
                                    _handle = SplashScreenManager.ShowOverlayForm(Me)
                                    ' The trimmed password is run through Crypto.Verschlüsseln and
                                    ' stored in PasswortHash on the same bound object.
                                    Anmeldung.PasswortHash = Crypto.Verschlüsseln(Anmeldung.Passwort.Trim)
                                    ' If the e-mail and subdomain both equal the pair a
                                    ' confirmation e-mail was already sent for, the token, cleanup
                                    ' and availability steps are skipped and the wizard simply
                                    ' advances.
                                    If Me.EMailGesendet <> Anmeldung.Email Or Me.EMailGesendetFuerSubdomain <> Anmeldung.Subdomain Then
                                        If Await Me.SetToken("<CLIENT_USER>", "<CLIENT_PASSWORD>", AuthModel.LoginType.Windows) Then
                                            Dim unbestaetigterAccount As Account = bsAccount.DataSource
                                            ' A non-empty GUID marks an earlier unconfirmed
                                            ' account. That account is deleted, and the e-mail
                                            ' sent for it forgotten, before the availability
                                            ' check runs, so the next finish registers again.
                                            If unbestaetigterAccount.GUID <> "" Then
                                                Dim cont = _wrapper.ErstelleContent(unbestaetigterAccount)
                                                Await _wrapper.PostAsync("windows/UnbestaetigtenAccountLoeschen/", cont, True)
                                                EMailGesendet = ""
                                            End If
                                            ' Availability is judged by status code alone; on
                                            ' failure the response body is shown to the user as
                                            ' plain text.
                                            Dim response = Await _wrapper.GetAsync(
                                            $"windows/verfuegbar/{Anmeldung.Email}/{Anmeldung.Subdomain}", True)
                                            SplashScreenManager.CloseOverlayForm(_handle)
                                            If response.IsSuccessStatusCode Then
                                                _darfPageWechseln = True
                                                ' Setting the page re-raises SelectedPageChanging,
                                                ' which the True flag lets through unchecked.
                                                ' Resetting the flag afterwards restores checking
                                                ' for the next move.
                                                WizardControl1.SelectedPage = e.Page
                                                _darfPageWechseln = False
                                            Else
                                                Dim nachricht = Await response.Content.ReadAsStringAsync
                                                XtraMessageBox.Show(nachricht, "Hinweis")
                                            End If
                                        Else
                                            ' SetToken returns False for any non-success
                                            ' authentication status, so that case is reported as
                                            ' an unreachable server.
                                            SplashScreenManager.CloseOverlayForm(_handle)
                                            XtraMessageBox.Show("Der Server ist nicht erreichbar.")
                                        End If
                                    Else
                                        SplashScreenManager.CloseOverlayForm(_handle)
                                        _darfPageWechseln = True
                                        WizardControl1.SelectedPage = e.Page
                                        _darfPageWechseln = False
                                    End If
                                Else
                                    XtraMessageBox.Show("Die Subdomain darf nur aus Zahlen und Buchstaben bestehen", "Subdomain nicht okay")
                                End If
                            Else
                                XtraMessageBox.Show("Das Passwort muss länger als 8 Zeichen sein!", "Passwort unsicher")
                            End If
                        Else
                            XtraMessageBox.Show("Die E-Mailadresse ist nicht valide, bitte korregieren Sie diese.", "E-Mail nicht valide")
                        End If
                    ElseIf e.PrevPage.Name = wpWebsiteData.Name Then
                        Dim Website As WebsiteData = bsWebsiteData.DataSource
                        ' The website page cannot be left forward without a chosen image.
                        If Website.Bild Is Nothing Then
                            XtraMessageBox.Show("Bitte wählen Sie ein Bild aus.", "Hinweis")
                            e.Cancel = True
                        End If
                    ElseIf e.PrevPage.Name = wpOeffnungszeiten.Name Then
                        Dim Daten As List(Of OeffnungszeitenHelferModel) = OeffnungszeitenBindingSource.DataSource
                        ' An empty list blocks the move, and so does any entry whose own
                        ' Oeffnungszeiten list is empty. Exit For keeps it to one message.
                        If Daten.Count = 0 Then
                            XtraMessageBox.Show("Bitte geben Sie Öffnungszeiten an.", "Hinweis")
                            e.Cancel = True
                        Else
                            For Each Eintrag In Daten
                                If Eintrag.Oeffnungszeiten.Count = 0 Then
                                    XtraMessageBox.Show("Bitte geben Sie Öffnungszeiten an.", "Hinweis")
                                    e.Cancel = True
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                Case Else
                    ' UserLogin sets Cancel before its own first Await, so the wizard stays on the
                    ' page whatever the login result; success closes the form instead.
                    e = Await UserLogin(e)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Logs an existing user in with the e-mail, subdomain and password bound to bsNeueAnmeldung,
    ''' and returns the same argument object it was given.
    ''' </summary>
    Private Async Function UserLogin(e As WizardPageChangingEventArgs) As Task(Of WizardPageChangingEventArgs)
        e.Cancel = Not _darfPageWechseln
        ' EndEdit commits any pending editor value into NeueAnmeldung, so the password just typed
        ' is included.
        bsNeueAnmeldung.EndEdit()
        Dim Anmeldung As NeueAnmeldung = bsNeueAnmeldung.DataSource
        If Anmeldung.Passwort Is Nothing Then
            XtraMessageBox.Show("Bitte geben Sie Ihr Passwort ein.")
        Else
            Anmeldung.PasswortHash = Crypto.Verschlüsseln(Anmeldung.Passwort.Trim)
            ' The plain password is cleared before the object is serialised, so the request
            ' carries an empty Passwort next to PasswortHash.
            Anmeldung.Passwort = String.Empty
            Dim cont = _wrapper.ErstelleContent(Anmeldung)
            _handle = SplashScreenManager.ShowOverlayForm(Me)
            Dim response = Await _wrapper.PostAsync("windows/login", cont, False)
            SplashScreenManager.CloseOverlayForm(_handle)
            If response.IsSuccessStatusCode Then
                With Singleton.Instance
                    ' The token property of the response JSON becomes the application-wide token
                    ' held by Singleton.Instance.
                    .Token = JsonHelfer.ZuObjekt(Of JObject)(Await response.Content.ReadAsStringAsync)("token").ToString
                End With
                ' Only the e-mail and subdomain are persisted in user settings, so they can be
                ' prefilled later; the password is not saved.
                My.Settings.Email = Anmeldung.Email
                My.Settings.Subdomain = Anmeldung.Subdomain
                My.Settings.Save()
                Me.DialogResult = DialogResult.Yes
                Me.Close()
            Else
                XtraMessageBox.Show($"Login nicht möglich.{Environment.NewLine}Bitte überprüfen Sie Ihre Eingaben.", "Login nicht möglich", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                ' A failed login reveals the forgotten-password link, which stays visible
                ' afterwards.
                hlcPasswortVergessen.Visible = True
            End If
        End If
        Return e
    End Function

    ''' <summary>
    ''' Authenticates for the subdomain currently entered, using the given name, the encrypted
    ''' password and the login type. On success it hands the returned token to _wrapper for the
    ''' requests that follow. It returns whether the status code was successful.
    ''' </summary>
    Public Async Function SetToken(User As String, passwort As String, Type As AuthModel.LoginType) As Task(Of Boolean)
        Dim vorgang As New AuthModel With {
                            .Type = Type,
                            .Name = User,
                            .Subdomain = CType(bsNeueAnmeldung.DataSource, OnlineTischreservierunglib.Models.Windows.NeueAnmeldung).Subdomain,
                            .Passwort = Crypto.Verschlüsseln(passwort)
                        }
        Dim cont = _wrapper.ErstelleContent(vorgang)
        Dim response = Await _wrapper.AuthentifiziereAsync(cont)
        If response.IsSuccessStatusCode Then
            Dim Inhalt = Await response.Content.ReadAsStringAsync
            ' The token is taken from the token property of the JSON body; SetzeToken stores it
            ' only in _wrapper, not in Singleton.Instance.
            _wrapper.SetzeToken(JsonHelfer.ZuObjekt(Of Newtonsoft.Json.Linq.JObject)(Inhalt)("token").ToString)
            Return True
        Else
            Return False
        End If
    End Function
End Class
