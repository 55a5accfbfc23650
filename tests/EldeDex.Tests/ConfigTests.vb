''' <summary>
''' UI tests that drive the Config setup wizard through its controls while a reservation server runs
''' inside a TestUmgebung. Each test checks three things: the message boxes collected in
''' u.Meldungen, the lines from u.Ausgabe(), and the saved settings. The lines matched have the
''' shapes the server writes to its console: "METHOD path -&gt; status" for every request and "MAIL
''' an ..." for every mail it would send. Anmeldung fills the login page, WaehleDatei answers a file
''' dialog before it opens, Hole sends authenticated GETs, and Kontaktdaten fills the contact page.
''' </summary>
Public Class ConfigTests

    ''' <summary>
    ''' Selects the second entry of RadioGroup1, fills subdomain and e-mail, and clicks Next. The
    ''' password is filled only when it isn't Nothing, which lets a test leave that field empty.
    ''' Returns the same form so the caller can keep inspecting it.
    ''' </summary>
    Private Shared Function Anmeldung(c As Config, subdomain As String, email As String, passwort As String) As Config
        c.Show()
        c.RadioGroup1.SelectedIndex = 1
        c.TextEdit17.Text = subdomain
        c.TextEdit12.Text = email
        If passwort IsNot Nothing Then c.TextEdit11.Text = passwort
        TestUmgebung.Klicke(c.WizardControl1, "Weiter >")
        Return c
    End Function

    ''' <summary>
    ''' Once the open-file dialog shows, types the path into its file name and clicks Open.
    ''' </summary>
    Private Shared Sub WaehleDatei(pfad As String)
        ' Must be started before the click that opens the dialog, because that click stays in
        ' ShowDialog until the dialog closes. The WinForms timer still ticks there, because the
        ' modal loop dispatches its messages; every 50 ms it looks for a visible modal form.
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 Dim f = Application.OpenForms.Cast(Of Form)().ToList().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                 If f Is Nothing Then Return
                                 ' Stopped before acting, so a later tick cannot type into another
                                 ' modal form.
                                 uhr.Stop()
                                 Dim alle = TestUmgebung.Alle(f).ToList()
                                 ' The exact-type check skips derived combo boxes; the editable
                                 ' plain ComboBox is taken as the file name box, and First throws
                                 ' if none exists.
                                 alle.OfType(Of ComboBox)().First(Function(k) k.GetType() Is GetType(ComboBox) AndAlso k.DropDownStyle = ComboBoxStyle.DropDown).Text = pfad
                                 alle.OfType(Of Button)().First(Function(k) k.Text = "Open").PerformClick()
                             End Sub
        uhr.Start()
    End Sub

    ''' <summary>
    ''' Strips "api/" from ServerUrl so routes are relative to the server root:
    ''' "bestaetigen/&lt;guid&gt;" opens the confirmation link, while "api/windows/websitedata" adds
    ''' the prefix back. This works only after something has put a token into Singleton. Result
    ''' blocks, and a non-success status surfaces as an exception.
    ''' </summary>
    Private Shared Function Hole(route As String) As String
        Using h As New HttpClient
            h.DefaultRequestHeaders.Add("Authorization", "Bearer " & Singleton.Instance.Token)
            Return h.GetStringAsync(Global.EldeDex.My.MySettings.Default.ServerUrl.Replace("api/", "") & route).Result
        End Using
    End Function

    ''' <summary>
    ''' anrede is the salutation index, and -1 leaves it unselected to provoke the required-fields
    ''' message.
    ''' </summary>
    Private Shared Sub Kontaktdaten(c As Config, anrede As Integer)
        c.TextEdit5.SelectedIndex = anrede
        c.TextEdit6.Text = "Erika"
        c.TextEdit7.Text = "Adler"
        c.teFirma.Text = "Gasthaus Zum Adler GmbH"
        c.TextEdit8.Text = "Hauptstr."
        c.TextEdit15.Text = "5"
        c.TextEdit16.Text = "12345"
        c.TextEdit9.Text = "Musterstadt"
        ' Runs validation on all filled controls so their values are taken before the next wizard
        ' click.
        c.ValidateChildren()
    End Sub

    <Fact>
    Public Sub AnmeldenSpeichertTokenUndEinstellungen()
        Using u As New TestUmgebung
            ' Passes only if the loaded server data holds a finished account with this subdomain,
            ' e-mail and password.
            Dim c = Anmeldung(New Config, "zumhirsch", "wirt@beispiel.example", "Sommer2024!x")
            TestUmgebung.Warte(Function() c.DialogResult = DialogResult.Yes, "Login")
            Assert.False(String.IsNullOrEmpty(Singleton.Instance.Token))
            Assert.Equal("zumhirsch", Global.EldeDex.My.MySettings.Default.Subdomain)
            ' A new start opens on the login page with both values filled in.
            Dim neu As New Config
            neu.Show()
            ' A second form is created after the first, so this checks what the saved settings
            ' restore on a fresh start.
            Assert.Equal(1, neu.XtraTabControl1.SelectedTabPageIndex)
            Assert.Equal("wirt@beispiel.example", neu.TextEdit12.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnmeldenOhnePasswortFragtNurDanach()
        Using u As New TestUmgebung
            Dim c = Anmeldung(New Config, "zumhirsch", "wirt@beispiel.example", Nothing)
            ' The whole list is compared, so this was the only message shown.
            Assert.Equal({"Bitte geben Sie Ihr Passwort ein."}, u.Meldungen)
            Assert.Same(c.wwAccount, c.WizardControl1.SelectedPage)
            Assert.False(c.hlcPasswortVergessen.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub PasswortZuruecksetzenNachFalschemPasswort()
        Using u As New TestUmgebung
            ' Same account as the login test but with a different password, so the login is
            ' refused.
            Dim c = Anmeldung(New Config, "zumhirsch", "wirt@beispiel.example", "Winter2024!x")
            u.WarteAufMeldung("Login nicht möglich")
            Assert.True(c.hlcPasswortVergessen.Visible)
            Assert.NotEqual(DialogResult.Yes, c.DialogResult)
            ' No sends nothing; Yes posts the reset and shows the answer.
            u.Antwort = DialogResult.No
            TestUmgebung.Ausloesen(c.hlcPasswortVergessen, "OnClick", EventArgs.Empty)
            u.Antwort = DialogResult.Yes
            TestUmgebung.Ausloesen(c.hlcPasswortVergessen, "OnClick", EventArgs.Empty)
            u.WarteAufMeldung("Passwort erflogreich zurückgesetzt")
            ' The server writes the new password as a MAIL line, so waiting for it shows that the
            ' reset was processed.
            TestUmgebung.Warte(Function() u.Ausgabe().Any(Function(z) z.StartsWith("MAIL an wirt@beispiel.example: Ihr neues Passwort")), "Mail")
            ' Both clicks asked for confirmation, including the one answered with No.
            Assert.Equal(2, u.Meldungen.Where(Function(m) m.EndsWith("Fortfahren?")).Count())
            ' Single proves that the No answer sent no request; StartsWith is case-sensitive, so
            ' the path casing the program sends is pinned too.
            Assert.Single(u.Ausgabe(), Function(z) z.StartsWith("POST /api/windows/ResetPassword"))
            ' Without a server the answer is a failure too, and the form takes input again.
            u.ServerBeenden()
            TestUmgebung.Ausloesen(c.hlcPasswortVergessen, "OnClick", EventArgs.Empty)
            u.WarteAufMeldung("Nicht erfolgreich.")
            Assert.True(c.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ErsteSeitePrueftEingabenUndZeigtDenSatzDesServers()
        Using u As New TestUmgebung
            Dim c As New Config
            c.Show()
            ' Fills all four registration fields, tries Next, and requires the wizard to stay on
            ' the account page with the given message.
            Dim versuche = Sub(subdomain As String, email As String, passwort As String, wiederholt As String, meldung As String)
                               c.TextEdit1.Text = subdomain
                               c.TextEdit14.Text = email
                               c.TextEdit2.Text = passwort
                               c.TextEdit3.Text = wiederholt
                               ' Cleared so a message left over from the previous attempt can't
                               ' satisfy the wait.
                               u.Meldungen.Clear()
                               TestUmgebung.Klicke(c.WizardControl1, "Weiter >")
                               u.WarteAufMeldung(meldung)
                               Assert.Same(c.wwAccount, c.WizardControl1.SelectedPage)
                           End Sub
            ' An address without "@" is rejected before anything else is checked.
            versuche("zumadler", "adler-at-example", "Adler2026!x", "Adler2026!x", "Die E-Mailadresse ist nicht valide")
            ' Eight characters are too few, a space is not allowed, both entries must match.
            versuche("zumadler", "wirt@zumadler.example", "Adler202", "Adler202", "länger als 8 Zeichen")
            versuche("zumadler", "wirt@zumadler.example", "Adler 2026x", "Adler 2026x", "länger als 8 Zeichen")
            versuche("zumadler", "wirt@zumadler.example", "Adler2026!x", "Adler2026!y", "länger als 8 Zeichen")
            ' A two-letter subdomain gets the same message as one with a hyphen.
            versuche("za", "wirt@zumadler.example", "Adler2026!x", "Adler2026!x", "Die Subdomain darf nur aus Zahlen und Buchstaben bestehen")
            versuche("zum-adler", "wirt@zumadler.example", "Adler2026!x", "Adler2026!x", "Die Subdomain darf nur aus Zahlen und Buchstaben bestehen")
            ' Only this attempt passes every local check, and the shown text is the server's 409
            ' message.
            versuche("zumhirsch", "wirt@zumadler.example", "Adler2026!x", "Adler2026!x", "Die Subdomain 'zumhirsch' ist bereits vergeben.")
            ' Waited for first, so a console line that is still on its way is not missed.
            TestUmgebung.Warte(Function() u.Ausgabe().Any(Function(z) z.StartsWith("GET /api/windows/verfuegbar/")), "verfuegbar")
            ' Exactly one availability request across all seven attempts shows that every earlier
            ' refusal was decided without the server.
            Assert.Single(u.Ausgabe(), Function(z) z.StartsWith("GET /api/windows/verfuegbar/"))
        End Using
    End Sub

    <Fact>
    Public Sub RegistrierenUeberAlleSeitenUndZweimalFertigstellen()
        Using u As New TestUmgebung
            Dim c As New Config
            c.Show()
            Dim w = c.WizardControl1
            c.TextEdit1.Text = "zumadler"
            c.TextEdit14.Text = "wirt@zumadler.example"
            ' Nine characters are just enough.
            c.TextEdit2.Text = "Adler26!x"
            c.TextEdit3.Text = "Adler26!x"
            TestUmgebung.Klicke(w, "Weiter >")
            ' Next waits for the server's availability answer, so the page change is awaited
            ' rather than asserted at once.
            TestUmgebung.Warte(Function() w.SelectedPage Is c.wpWebsiteData, "Website")

            ' The built-in placeholder until a PNG is chosen, which shows at once.
            Assert.Equal(64, CType(c.PictureEdit1.Controls(0), PictureBox).Image.Width)
            c.TextEdit4.Text = "Gasthaus Zum Adler"
            c.MemoEdit1.Text = "Hauptstr. 5, Musterstadt"
            Dim png = IO.Path.Combine(IO.Path.GetTempPath(), "zumadler.png")
            Using b As New Drawing.Bitmap(120, 80)
                b.Save(png, Drawing.Imaging.ImageFormat.Png)
            End Using
            ' Armed before SimpleButton2 opens the dialog.
            WaehleDatei(png)
            c.SimpleButton2.PerformClick()
            ' Width 120 instead of 64 shows the chosen file replaced the placeholder.
            Assert.Equal(120, CType(c.PictureEdit1.Controls(0), PictureBox).Image.Width)
            TestUmgebung.Klicke(w, "Weiter >")

            ' Next is refused while the group has no time; Back is not checked.
            TestUmgebung.Klicke(w, "Weiter >")
            Assert.Equal("Bitte geben Sie Öffnungszeiten an.", u.Meldungen.Last())
            Assert.Same(c.wpOeffnungszeiten, w.SelectedPage)
            TestUmgebung.Klicke(w, "< Zurück")
            Assert.Same(c.wpWebsiteData, w.SelectedPage)
            TestUmgebung.Klicke(w, "Weiter >")
            ' Tuesday is added with the default times and removed again below.
            c.ComboBoxEdit1.Text = "Dienstag"
            c.SimpleButton4.PerformClick()
            c.ComboBoxEdit1.Text = "Samstag"
            c.teVon.Time = #11:30:00 AM#
            c.teBis.Time = #10:00:00 PM#
            c.SimpleButton4.PerformClick()
            ' Column 3 of row 0 deletes the Tuesday entry, leaving only Saturday, which is stored
            ' as day 6.
            TestUmgebung.Ausloesen(TestUmgebung.Tabelle(c.gcZeiten), "OnCellContentClick", New DataGridViewCellEventArgs(3, 0))
            Dim zeiten = CType(c.OeffnungszeitenBindingSource.DataSource, List(Of OeffnungszeitenHelferModel))(0).Oeffnungszeiten
            Assert.Equal({"6 11:30-22:00"}, zeiten.Select(Function(z) $"{z.Tag} {z.Von:HH:mm}-{z.Bis:HH:mm}"))
            Assert.Equal(1, TestUmgebung.Tabelle(c.gcZeiten).Rows.Count)
            TestUmgebung.Klicke(w, "Weiter >")

            ' One table, three generated, the first renamed in its cell, the second generated deleted.
            c.SimpleButton3.PerformClick()
            ' {COUNT} numbers only the generated batch, starting at 1. The rows become Stammtisch
            ' (the plain table, 1 seat), Tisch 1, Tisch 2 and Tisch 3, and deleting row 2 removes
            ' Tisch 2, which gives the list checked at the end.
            c.teGenBez.Text = "Tisch {COUNT}"
            c.teGenAnzahlPerson.Text = "4"
            c.teGenAnzahlGen.Text = "3"
            c.SimpleButton5.PerformClick()
            Dim t = TestUmgebung.Tabelle(c.gcRessourcen)
            t.CurrentCell = t.Rows(0).Cells(0)
            t.BeginEdit(True)
            t.EditingControl.Text = "Stammtisch"
            t.EndEdit()
            ' Row index 2 is the second generated table; the plain table sits at index 0.
            TestUmgebung.Ausloesen(t, "OnCellContentClick", New DataGridViewCellEventArgs(3, 2))
            Assert.Equal(3, t.Rows.Count)
            TestUmgebung.Klicke(w, "Weiter >")

            ' 1:30 is read back as a reservation length of 90 minutes, 6 as the online maximum of
            ' persons, and the unchecked box as WohnortMitAngeben False.
            c.TimeEdit1.Time = #1:30:00 AM#
            c.TextEdit18.Text = "6"
            c.ceMitAdresse.Checked = False
            c.ValidateChildren()
            TestUmgebung.Klicke(w, "Weiter >")

            ' All starred fields are needed; the salutation is missing at first.
            Kontaktdaten(c, -1)
            TestUmgebung.Klicke(w, "Fertigstellen")
            Assert.Equal("Alle mit * markierten Felder müssen ausgefüllt werden.", u.Meldungen.Last())
            Kontaktdaten(c, 1)
            TestUmgebung.Klicke(w, "Fertigstellen")
            u.WarteAufMeldung("Wir haben eine E-Mail an 'wirt@zumadler.example' gesendet.")

            ' Finish before the link is opened, then after.
            TestUmgebung.Klicke(w, "Fertigstellen")
            u.WarteAufMeldung("Die E-Mail wurde noch nicht bestätigt.")
            ' The link is the last space-separated word of the only registration mail.
            Dim link = u.Ausgabe().Single(Function(z) z.StartsWith("MAIL an wirt@zumadler.example")).Split(" "c).Last()
            ' Cuts the host and port off the link so Hole can rebuild it from ServerUrl; opening
            ' it marks the e-mail as confirmed.
            Hole(link.Substring(link.IndexOf("bestaetigen/")))
            TestUmgebung.Klicke(w, "Fertigstellen")
            u.WarteAufMeldung("Erfolgreich")
            Assert.Equal("zumadler", Global.EldeDex.My.MySettings.Default.Subdomain)
            ' Hole sends Singleton's token, so this read also shows that finishing left a working
            ' token.
            Dim daten = JsonHelfer.ZuObjekt(Of WebsiteData)(Hole("api/windows/websitedata"))
            Assert.Equal("Gasthaus Zum Adler", daten.Titel)
            Assert.Equal({"Stammtisch 1", "Tisch 1 4", "Tisch 3 4"}, daten.Tische.Select(Function(x) $"{x.Bezeichnung} {x.Sitzplaetze}"))
            Assert.Equal({6, 90}, {daten.MaximalPersonanzahlReservierenOnline, CInt(daten.Reservierungsdauer.TimeOfDay.TotalMinutes)})
            Assert.False(daten.WohnortMitAngeben)
            Assert.Equal(120, Drawing.Image.FromStream(New IO.MemoryStream(daten.Bild)).Width)
            ' "kontaktdaten/" keeps the slash because the account GUID follows it, and
            ' "Oeffnungszeiten" keeps the casing the program sends.
            For Each route In {"tische", "Oeffnungszeiten", "kontaktdaten/"}
                TestUmgebung.Warte(Function() u.Ausgabe().Any(Function(z) z.StartsWith("POST /api/windows/" & route) AndAlso z.EndsWith("-> 200")), route)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NeueSubdomainLoeschtDieOffeneRegistrierung()
        Using u As New TestUmgebung
            Dim c As New Config
            c.Show()
            Dim w = c.WizardControl1
            c.TextEdit1.Text = "zumadler"
            c.TextEdit14.Text = "wirt@zumadler.example"
            c.TextEdit2.Text = "Adler2026!x"
            c.TextEdit3.Text = "Adler2026!x"
            TestUmgebung.Klicke(w, "Weiter >")
            TestUmgebung.Warte(Function() w.SelectedPage Is c.wpWebsiteData, "Website")
            ' Jumps straight to the contact page, so the pages in between are left unfilled.
            w.SelectedPage = c.cwpKontaktdaten
            Kontaktdaten(c, 0)
            TestUmgebung.Klicke(w, "Fertigstellen")
            u.WarteAufMeldung("Wir haben eine E-Mail")
            w.SelectedPage = c.wwAccount
            c.TextEdit1.Text = "zumadler2"
            ' Changing the subdomain and going on makes the program delete the pending
            ' registration.
            TestUmgebung.Klicke(w, "Weiter >")
            TestUmgebung.Warte(Function() w.SelectedPage Is c.wpWebsiteData, "Website")
            ' The exact line pins the trailing slash and the 200 status.
            TestUmgebung.Warte(Function() u.Ausgabe().Contains("POST /api/windows/UnbestaetigtenAccountLoeschen/ -> 200"), "gelöscht")
            ' The next finish registers again instead of logging in to the deleted account.
            w.SelectedPage = c.cwpKontaktdaten
            u.Meldungen.Clear()
            TestUmgebung.Klicke(w, "Fertigstellen")
            u.WarteAufMeldung("Wir haben eine E-Mail an 'wirt@zumadler.example' gesendet.")
            ' The second registration mail goes to the same address, which the shown server would
            ' report as taken had the first registration still existed.
            Assert.Equal(2, u.Ausgabe().Where(Function(z) z.StartsWith("MAIL an wirt@zumadler.example")).Count())
        End Using
    End Sub

End Class
