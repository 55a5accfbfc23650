' Finishing the wizard works in two rounds: the first Finish registers a new account and triggers
' a confirmation e-mail, and a later Finish with the same e-mail logs in and uploads the account,
' tables, opening hours, website data and contact data. The four save functions each serialize one
' binding source through _wrapper and post it to the server. The account GUID returned by
' registration is kept on the bsAccount object and later used by the contact-data request.
Imports EldeDex.Helfer
Imports DevExpress.DataAccess.ConnectionParameters
Imports DevExpress.Utils
Imports DevExpress.Utils.DragDrop
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraWizard
Imports Newtonsoft.Json
Imports OnlineTischreservierunglib.Models
Imports OnlineTischreservierunglib.Models.Attributes
Imports OnlineTischreservierunglib.Models.Datenbank
Imports OnlineTischreservierunglib.Models.Windows
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Http

Partial Public Class Config
    Inherits XtraForm

    Private Async Sub WizardControl1_FinishClick(sender As Object, e As CancelEventArgs) Handles WizardControl1.FinishClick
        ' Cancelling up front keeps the wizard open on every early exit; only the full-success
        ' path closes it through DialogResult and Close.
        e.Cancel = True
        Dim Anmeldung = CType(bsNeueAnmeldung.DataSource, NeueAnmeldung)
        If Not CheckKontaktdaten() Then
            XtraMessageBox.Show(Me, "Alle mit * markierten Felder müssen ausgefüllt werden.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        _handle = SplashScreenManager.ShowOverlayForm(Me)
        ' EMailGesendet is only set after a successful registration, so the first Finish always
        ' registers; changing the e-mail afterwards starts a new registration instead of logging
        ' in.
        If EMailGesendet = Anmeldung.Email Then
            If Await SetToken(Anmeldung.Subdomain, Anmeldung.Passwort, AuthModel.LoginType.Token) Then
                Dim NeuerAccount = CType(bsAccount.DataSource, Account)
                NeuerAccount.Subdomain = Anmeldung.Subdomain
                ' The account is sent with the password hash, while the login above used the plain
                ' password.
                NeuerAccount.Passwort = Anmeldung.PasswortHash
                Dim newContent = _wrapper.ErstelleContent(bsAccount.DataSource)
                Dim Ergebnis = Await _wrapper.PostAsync("windows/AccountErstellen", newContent, True)
                ' A 401 here is read as an unconfirmed e-mail, so no further data is uploaded.
                If Ergebnis.StatusCode = HttpStatusCode.Unauthorized Then
                    SplashScreenManager.CloseOverlayForm(_handle)
                    XtraMessageBox.Show(Me, $"Die E-Mail wurde noch nicht bestätigt.{Environment.NewLine}Klicken Sie bitte auf den Bestätigungslink in der E-Mail", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                    Exit Sub
                End If
                ' The four saves run one after another, even when account creation failed with a
                ' status other than 401; success is judged only in the combined check below.
                Dim ErgebnisTische As HttpResponseMessage = Await TischeSpeichern()
                Dim ErgebnisOeffnungszeiten As HttpResponseMessage = Await OeffnungszeitenSpeichern()
                Dim ErgebnisWebsiteDaten As HttpResponseMessage = Await WebsiteDatenSpeichern()
                Dim ErgebnisKontaktdaten As HttpResponseMessage = Await KontaktdatenSpeichern()

                SplashScreenManager.CloseOverlayForm(_handle)
                If Ergebnis.IsSuccessStatusCode AndAlso ErgebnisTische.IsSuccessStatusCode AndAlso ErgebnisOeffnungszeiten.IsSuccessStatusCode AndAlso ErgebnisWebsiteDaten.IsSuccessStatusCode AndAlso ErgebnisKontaktdaten.IsSuccessStatusCode Then
                    XtraMessageBox.Show(Me, "Erfolgreich", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    My.Settings.Email = Anmeldung.Email
                    My.Settings.Subdomain = Anmeldung.Subdomain
                    My.Settings.Save()
                    Process.Start($"https://www.{Anmeldung.Subdomain.ToLower}.tischbuchung.example")
                    DialogResult = DialogResult.Yes
                    Close()
                Else
                    XtraMessageBox.Show(Me, "Es ist ein Fehler aufgetreten.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                SplashScreenManager.CloseOverlayForm(_handle)
                XtraMessageBox.Show("Anmeldung nicht erfolgreich.")
            End If
        Else
            Dim content = _wrapper.ErstelleContent(Anmeldung)
            Dim Ergebnis = Await _wrapper.PostAsync("windows/neueraccount", content, True)
            SplashScreenManager.CloseOverlayForm(_handle)
            If Ergebnis.IsSuccessStatusCode Then
                Dim NeuerAccount = CType(bsAccount.DataSource, Account)
                ' The raw response body is stored as the GUID; KontaktdatenSpeichern later puts it
                ' in its request path.
                NeuerAccount.GUID = Await Ergebnis.Content.ReadAsStringAsync
                EMailGesendet = Anmeldung.Email
                EMailGesendetFuerSubdomain = Anmeldung.Subdomain
                XtraMessageBox.Show($"Wir haben eine E-Mail an '{EMailGesendet}' gesendet. {Environment.NewLine}Bitte öffnen Sie diese und klicken Sie auf den Bestätigungslink. Sollten Sie die E-Mail nicht finden, prüfen Sie Ihren Spam Ordner.", "Bestätigungsmail versendet")

            Else
                ' On failure the server's response text is shown to the user unchanged.
                Dim message As String = Await Ergebnis.Content.ReadAsStringAsync

                XtraMessageBox.Show(message, "Hinweis")
            End If
            ' The wizard stays open so the user can confirm the e-mail and press Finish again.
            e.Cancel = True
        End If
    End Sub
    Private Async Function TischeSpeichern() As Task(Of HttpResponseMessage)
        Dim newContent = _wrapper.ErstelleContent(CType(bsWebsiteData.DataSource, WebsiteData).Tische)
        Return Await _wrapper.PostAsync("windows/tische", newContent, True)
    End Function
    Private Async Function OeffnungszeitenSpeichern() As Task(Of HttpResponseMessage)
        Dim neueListe As New List(Of Oeffnungszeiten)
        ' This flattens the grouped opening hours into one list, stamping each entry with its
        ' group's valid-from date with the time cut off. A group with three entries adds three
        ' items, and the entries themselves are changed in place.
        For Each Item In CType(OeffnungszeitenBindingSource.DataSource, List(Of OeffnungszeitenHelferModel))
            For Each Zeit In Item.Oeffnungszeiten
                Zeit.GueltigAb = Item.GültigAb.Date
                neueListe.Add(Zeit)
            Next
        Next
        Dim newContent = _wrapper.ErstelleContent(neueListe)
        Return Await _wrapper.PostAsync("windows/Oeffnungszeiten", newContent, True)
    End Function
    Private Async Function WebsiteDatenSpeichern() As Task(Of HttpResponseMessage)
        Dim newContent = _wrapper.ErstelleContent(bsWebsiteData.DataSource)
        Return Await _wrapper.PostAsync("windows/websitedata", newContent, True)
    End Function
    Private Async Function KontaktdatenSpeichern() As Task(Of HttpResponseMessage)
        Dim newContent = _wrapper.ErstelleContent(bsKontaktdaten.DataSource)
        ' The contact data is tied to the account through the GUID in the URL, not through the
        ' request body.
        Return Await _wrapper.PostAsync($"windows/kontaktdaten/{CType(bsAccount.DataSource, Account).GUID}", newContent, True)
    End Function
End Class
