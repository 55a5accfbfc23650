''' <summary>
''' Tests the main window against the local server. Every test except the missing-token one runs
''' inside MitStartForm, which logs in, shows the form, waits for today's three reservations and the
''' booking address, and disposes the form's refresh timer at the end. Helpers pick a grid row,
''' reload a given day through the date field and the reload button, read the bound reservation
''' objects, and count server output lines that contain a text. Results are checked in grid cells,
''' button colors, recorded message boxes and the server's log.
''' </summary>
Public Class StartFormTests

    ''' <summary>
    ''' Colors are compared through ToArgb throughout, because Color equality also compares name
    ''' state, so a named color and an ARGB-built one with the same value are not equal.
    ''' </summary>
    Friend Shared ReadOnly Hellgruen As Drawing.Color = Drawing.Color.FromArgb(192, 255, 192)
    Private Const Adresse = "https://www.zumhirsch.tischbuchung.example"

    ''' <summary>
    ''' The message loop keeps running while the test waits, so continuations posted to the
    ''' WindowsFormsSynchronizationContext that TestUmgebung installs can still run. Result is read
    ''' only once the task is complete.
    ''' </summary>
    Friend Shared Function Antwort(anfrage As Task(Of HttpResponseMessage)) As HttpResponseMessage
        TestUmgebung.Warte(Function() anfrage.IsCompleted, "Antwort des Servers")
        Return anfrage.Result
    End Function

    ''' <summary>
    ''' Logs in as Config does (windows/login with the encrypted password) and keeps the token.
    ''' </summary>
    Friend Shared Function Anmelden(Optional passwort As String = "Sommer2024!x") As Boolean
        Dim w As New HttpWrapper
        ' The password is sent through Crypto.Verschlüsseln as the program sends it. The e-mail
        ' and subdomain must match an account in the server's data.
        Dim daten As New NeueAnmeldung With {.Email = "wirt@beispiel.example", .Subdomain = "zumhirsch", .PasswortHash = Crypto.Verschlüsseln(passwort)}
        Dim r = Antwort(w.PostAsync("windows/login", w.ErstelleContent(daten), False))
        ' The token is stored only on success, so a failed login leaves the previous token in
        ' place. The password tests rely on this to check a wrong password without losing the
        ' session.
        If r.IsSuccessStatusCode Then Singleton.Instance.Token = Newtonsoft.Json.Linq.JObject.Parse(r.Content.ReadAsStringAsync().Result)("token").ToString()
        Return r.IsSuccessStatusCode
    End Function

    ''' <summary>
    ''' Counts lines in a snapshot of the server output that contain the text. For example,
    ''' "windows/login -&gt; 200" counts successful logins.
    ''' </summary>
    Friend Shared Function Zeilen(u As TestUmgebung, teil As String) As Integer
        Return Enumerable.Count(u.Ausgabe(), Function(z) z.Contains(teil))
    End Function

    ''' <summary>
    ''' Reads the private _RefreshTimer field by reflection, so tests can shorten its Interval and
    ''' dispose it. A System.Timers.Timer raises Elapsed on a pool thread unless it has a
    ''' synchronizing object.
    ''' </summary>
    Private Shared Function Uhr(f As StartForm) As Timers.Timer
        Return CType(GetType(StartForm).GetField("_RefreshTimer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), Timers.Timer)
    End Function

    ''' <summary>
    ''' Logs in, shows StartForm with today's list and the booking address, and stops its refresh
    ''' timer at the end (it would outlive the form).
    ''' </summary>
    Private Shared Sub MitStartForm(aktion As Action(Of StartForm, TestUmgebung))
        ' The environment comes first, so the server and the settings exist before the login. Its
        ' Dispose then closes every open form after the Finally block has stopped the timer.
        Using u As New TestUmgebung
            Anmelden()
            Dim f As New StartForm
            Try
                f.Show()
                ' The wait checks both the three rows of today's data and the address text, so the
                ' action only sees a fully loaded form.
                TestUmgebung.Warte(Function() TestUmgebung.Tabelle(f.gcReservierungen).Rows.Count = 3 AndAlso f.hlcURL.Text = Adresse, "Liste und Adresse")
                aktion(f, u)
            Finally
                ' This also runs when an assertion in the action fails, so a failing test leaves
                ' no timer firing into later tests.
                Uhr(f).Dispose()
            End Try
        End Using
    End Sub

    Private Shared Sub Waehle(f As StartForm, zeile As Integer)
        Dim t = TestUmgebung.Tabelle(f.gcReservierungen)
        ' Setting CurrentCell moves the selection as a click would, and the details and buttons
        ' follow it.
        t.CurrentCell = t.Rows(zeile).Cells(0)
    End Sub

    ''' <summary>
    ''' The day is given as an offset from today: 0 is today, 1 tomorrow, 2 the day after. The wait
    ''' on Enabled treats the form as disabled until the reload is done.
    ''' </summary>
    Private Shared Sub Aktualisieren(f As StartForm, Optional tag As Integer = 0)
        f.BarEditItem1.EditValue = Date.Today.AddDays(tag)
        f.BarButtonItem4.PerformClick()
        TestUmgebung.Warte(Function() f.Enabled, "Neu geladen")
    End Sub

    Private Shared Function Reservierung(f As StartForm, zeile As Integer) As Reservierungen
        ' The check reads from the binding source rather than the grid, so it sees the flags of
        ' the freshly loaded objects.
        Return CType(f.bsReservierungen(zeile), Reservierungen)
    End Function

    <Fact>
    Public Sub ListeZeigtDenTagUndFaerbtVorOrtBestaetigteHellgruen()
        MitStartForm(Sub(f, u)
                         ' The window title carries the program version as (V followed by the
                         ' version).
                         Assert.Contains($"(V{Program.Version})", f.Text)
                         Dim t = TestUmgebung.Tabelle(f.gcReservierungen)
                         Assert.Equal({"Bestaetigt", "Von", "Personen", "Name", "Tisch"}, t.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText))
                         ' Row 0 starts at noon today, seats two and is confirmed. Its time uses
                         ' the current culture's short time pattern "t".
                         Assert.Equal({True, Date.Today.AddHours(12).ToString("t"), "2", "Anna Schmidt", "Tisch 1"}, t.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.FormattedValue))
                         Dim farben As New Dictionary(Of Integer, Drawing.Color)
                         ' Records the back color that each row handle gets while the grid paints.
                         ' Refresh forces that paint, so the dictionary is filled before the
                         ' assertions.
                         AddHandler f.gvReservierungen.RowCellStyle, Sub(s, e) farben(e.RowHandle) = e.Appearance.BackColor
                         t.Refresh()
                         ' Only row 0 is confirmed on site, so the other two keep an empty color.
                         Assert.Equal(Hellgruen.ToArgb(), farben(0).ToArgb())
                         Assert.True(farben(1).IsEmpty AndAlso farben(2).IsEmpty)
                         ' The last row is current; the next day has fewer rows.
                         Waehle(f, 2)
                         ' Row 2 is selected, and tomorrow has only two rows. The selection then
                         ' falls on the last remaining row, and the detail label shows that row's
                         ' name.
                         Aktualisieren(f, 1)
                         Assert.Equal({"Klaus Becker", "Sophie Wagner"}, f.bsReservierungen.Cast(Of Reservierungen)().Select(Function(r) r.ReserviertName))
                         Assert.Equal("Sophie Wagner", f.LabelControl1.Text)
                         ' An empty date field loads today's list.
                         f.BarEditItem1.EditValue = Nothing
                         f.BarButtonItem4.PerformClick()
                         ' Three rows tell today's list apart from tomorrow's two. Enabled makes
                         ' sure the reload has finished.
                         TestUmgebung.Warte(Function() f.Enabled AndAlso f.bsReservierungen.Count = 3, "Heute")
                     End Sub)
    End Sub

    <Fact>
    Public Sub OhneTokenMeldetNichtAngemeldetUndEndet()
        Using u As New TestUmgebung
            Singleton.Instance.Token = ""
            Dim f As New StartForm
            ' Application.Exit disposes the form while it is being shown; Mono's Show then throws.
            Record.Exception(Sub() f.Show())
            u.WarteAufMeldung("Nicht angemeldet, Programm wird beendet.")
            ' Application.Exit disposed the form, but its timer field still exists. It is disposed
            ' by hand because MitStartForm is not used here.
            Assert.True(f.IsDisposed)
            Uhr(f).Dispose()
            ' No ReservierungenHeute request reached the server, so nothing was loaded before the
            ' exit.
            Assert.Equal(0, Zeilen(u, "ReservierungenHeute"))
        End Using
    End Sub

    <Fact>
    Public Sub CountdownLaedtBeiNullNeuUndAuswahlStartetIhnNeu()
        MitStartForm(Sub(f, u)
                         Dim anzeigen As New List(Of String)
                         ' The countdown text is the first item of the ToolStrip docked in the
                         ' form's bottom bar.
                         Dim eintrag = CType(f.barDockControlBottom.Controls(0), ToolStrip).Items(0)
                         ' The test thread counts as the UI thread. Any TextChanged raised on
                         ' another thread sets fremd, which the last assertion checks.
                         Dim ui = Threading.Thread.CurrentThread, fremd = False
                         AddHandler eintrag.TextChanged, Sub()
                                                             anzeigen.Add(eintrag.Text)
                                                             fremd = fremd OrElse Threading.Thread.CurrentThread IsNot ui
                                                         End Sub
                         Dim geladen = Zeilen(u, "ReservierungenHeute")
                         ' The countdown takes one step per tick and runs from 59 to 0. At 20 ms a
                         ' tick it reaches 0 after about 60 ticks, roughly 1.2 seconds instead of
                         ' a minute.
                         Uhr(f).Interval = 20
                         ' Reaching 0 must also cause a new ReservierungenHeute request, seen as
                         ' an extra line in the server output.
                         TestUmgebung.Warte(Function() Zeilen(u, "ReservierungenHeute") > geladen AndAlso anzeigen.Contains("Refresh in 0 Sekunden"), "Neu laden bei 0")
                         ' The countdown runs downward, so 59 is shown before 1.
                         Assert.True(anzeigen.IndexOf("Refresh in 59 Sekunden") < anzeigen.IndexOf("Refresh in 1 Sekunden"))
                         ' After the reload the countdown starts over. Waiting for 30 leaves it
                         ' halfway through a cycle.
                         TestUmgebung.Warte(Function() anzeigen.Contains("Refresh in 30 Sekunden"), "halb abgelaufen")
                         geladen = Zeilen(u, "ReservierungenHeute")
                         anzeigen.Clear()
                         ' Choosing a row restarts the countdown at 59 without a reload, so the
                         ' request count stays at the value taken at 30.
                         Waehle(f, 1)
                         TestUmgebung.Warte(Function() anzeigen.Contains("Refresh in 59 Sekunden"), "neu gestartet")
                         Assert.Equal(geladen, Zeilen(u, "ReservierungenHeute"))
                         Assert.False(fremd, "Der Countdown schreibt außerhalb des UI-Threads.")
                     End Sub)
    End Sub

    <Fact>
    Public Sub AuswahlZeigtDetailsUndKnoepfeNurMitZeile()
        MitStartForm(Sub(f, u)
                         Waehle(f, 1)
                         Assert.Equal({"Familie Weber", "Tisch 2"}, {f.LabelControl1.Text, f.LabelControl4.Text})
                         ' Row 1 starts at 18:30 today and ends at 20:30.
                         Assert.Equal(Date.Today.AddHours(18.5), CDate(f.DateEdit1.EditValue))
                         Assert.Equal({"18:30", "20:30"}, {f.TimeEdit1.Time.ToString("HH:mm"), f.TimeEdit2.Time.ToString("HH:mm")})
                         Assert.True(f.sbVorOrtBestaetigen.Enabled AndAlso f.sbDatenScheinenKorrekt.Enabled)
                         ' Row 1 is neither confirmed on site nor marked correct, so neither
                         ' button is green. Selecting row 0 turns both green.
                         Assert.NotEqual(Hellgruen.ToArgb(), f.sbVorOrtBestaetigen.BackColor.ToArgb())
                         Assert.NotEqual(Hellgruen.ToArgb(), f.sbDatenScheinenKorrekt.BackColor.ToArgb())
                         Waehle(f, 0)
                         Assert.Equal(Hellgruen.ToArgb(), f.sbVorOrtBestaetigen.BackColor.ToArgb())
                         Assert.Equal(Hellgruen.ToArgb(), f.sbDatenScheinenKorrekt.BackColor.ToArgb())
                         ' A day without reservations leaves no row to act on.
                         Aktualisieren(f, 2)
                         ' The server data has no reservations two days ahead, so both buttons are
                         ' disabled.
                         Assert.Equal(0, TestUmgebung.Tabelle(f.gcReservierungen).Rows.Count)
                         Assert.False(f.sbVorOrtBestaetigen.Enabled OrElse f.sbDatenScheinenKorrekt.Enabled)
                     End Sub)
    End Sub

    <Fact>
    Public Sub VorOrtBestaetigenFaerbtKnopfUndZeigtGaeste()
        MitStartForm(Sub(f, u)
                         Waehle(f, 1)
                         f.sbVorOrtBestaetigen.PerformClick()
                         ' The color is polled through the message loop because it does not change
                         ' at once after the click.
                         TestUmgebung.Warte(Function() f.sbVorOrtBestaetigen.BackColor.ToArgb() = Hellgruen.ToArgb(), "grün")
                         ' After the confirmation the user panel holds exactly one card. Its
                         ' controls show the guest's name, e-mail, phone number and remark from
                         ' the server.
                         Dim karte = Assert.Single(f.gcUser.Controls.OfType(Of FlowLayoutPanel)().Single().Controls.Cast(Of Control)())
                         Assert.Equal({"Name: Jonas Weber", "E-Mail: jonas.weber@beispiel.example", "Telefonnummer: 0160 3333333", "Bemerkung: Kinderstuhl"},
                                      karte.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                         ' Reloading today and reading the bound object shows the flag was stored
                         ' on the server, not only shown on the button.
                         Aktualisieren(f)
                         Assert.True(Reservierung(f, 1).VorOrtBestaetigt)
                     End Sub)
    End Sub

    <Fact>
    Public Sub DatenErscheinenKorrektFaerbtKnopf()
        MitStartForm(Sub(f, u)
                         ' Row 2 goes through the same pattern for the data-correct flag: click,
                         ' wait for green, reload, check the stored flag.
                         Waehle(f, 2)
                         f.sbDatenScheinenKorrekt.PerformClick()
                         TestUmgebung.Warte(Function() f.sbDatenScheinenKorrekt.BackColor.ToArgb() = Hellgruen.ToArgb(), "grün")
                         Aktualisieren(f)
                         Assert.True(Reservierung(f, 2).DatenErscheinenKorrekt)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LoeschenFragtMitNamenUndLoeschtNurBeiJa()
        MitStartForm(Sub(f, u)
                         Waehle(f, 2)
                         ' The first click is answered No. The question names the guest of row 2,
                         ' and nothing is deleted.
                         u.Antwort = DialogResult.No
                         f.bbiLoeschen.PerformClick()
                         Assert.Equal("Wollen Sie die Reservierung für 'Lena Fischer' wirklich löschen?", u.Meldungen.Last())
                         u.Antwort = DialogResult.Yes
                         f.bbiLoeschen.PerformClick()
                         ' A Yes answer leads to a delete request and a reload. Two rows and an
                         ' enabled form mark the end of both.
                         TestUmgebung.Warte(Function() TestUmgebung.Tabelle(f.gcReservierungen).Rows.Count = 2 AndAlso f.Enabled, "gelöscht und neu geladen")
                         ' Exactly one delete request reached the server with status 200, so the
                         ' No answer sent none.
                         Assert.Equal(1, Zeilen(u, "ReservierungLoeschen -> 200"))
                         Assert.DoesNotContain("Lena Fischer", f.bsReservierungen.Cast(Of Reservierungen)().Select(Function(r) r.ReserviertName))
                     End Sub)
    End Sub

    <Fact>
    Public Sub PasswortAendernUeberDenDialog()
        MitStartForm(Sub(f, u)
                         ' The handler is registered before the click. The click returns only
                         ' after the modal dialog closes, so BeiFenster's timer fills in and
                         ' submits the dialog from inside that modal loop.
                         TestUmgebung.BeiFenster(Of frmPasswort)(Sub(p)
                                                                    p.TextEdit1.Text = "Sommer2024!x"
                                                                    p.TextEdit2.Text = "Herbst2025!y"
                                                                    p.TextEdit3.Text = "Herbst2025!y"
                                                                    p.SimpleButton1.PerformClick()
                                                                End Sub)
                         f.BarButtonItem3.PerformClick()
                         Assert.Contains("Passwort wurde efolgreich geändert.", u.Meldungen)
                         ' After the change the old password no longer logs in and the new one
                         ' does. Anmelden keeps the last good token when a login fails.
                         Assert.False(Anmelden("Sommer2024!x"))
                         Assert.True(Anmelden("Herbst2025!y"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub QrCodeVorschauMitAdresseBildUndCode()
        MitStartForm(Sub(f, u)
                         Dim w As New HttpWrapper
                         ' The site data is loaded, given a 60×40 red PNG as its picture and
                         ' stored again, so the preview has a known image to find.
                         Dim daten = JsonHelfer.ZuObjekt(Of WebsiteData)(Antwort(w.GetAsync("windows/WebsiteData", True)).Content.ReadAsStringAsync().Result)
                         Using bild As New Drawing.Bitmap(60, 40), strom As New IO.MemoryStream
                             Drawing.Graphics.FromImage(bild).Clear(Drawing.Color.Red)
                             bild.Save(strom, Drawing.Imaging.ImageFormat.Png)
                             daten.Bild = strom.ToArray()
                         End Using
                         Assert.True(Antwort(w.PostAsync("windows/WebsiteData", w.ErstelleContent(daten), True)).IsSuccessStatusCode)
                         Dim bericht As Kontakt = Nothing, seite As Drawing.Bitmap = Nothing
                         ' Before the click, this arranges to capture the report and a copy of the
                         ' rendered page from the preview window, then close it. The clone keeps
                         ' the pixels after the window is gone.
                         TestUmgebung.BeiFenster(Of DevExpress.XtraReports.UI.Vorschau)(Sub(v)
                                                                                            bericht = CType(v.Report, Kontakt)
                                                                                            seite = CType(TestUmgebung.Alle(v).OfType(Of PictureBox)().Single().Image.Clone(), Drawing.Bitmap)
                                                                                            v.Close()
                                                                                        End Sub)
                         f.BarButtonItem6.PerformClick()
                         TestUmgebung.Warte(Function() seite IsNot Nothing, "Vorschau")
                         ' The label and the barcode both carry the booking address.
                         Assert.Equal({Adresse, Adresse}, {bericht.XrLabel1.Text, bericht.XrBarCode1.Text})
                         ' Page: picture in the header band (y 100-400), QR code in the detail band below.
                         Assert.Equal(Drawing.Color.Red.ToArgb(), seite.GetPixel(412, 250).ToArgb())
                         ' Every 5th pixel of the area below is sampled: 115 columns by 113 rows,
                         ' 12995 points. Between 2000 and 8000 dark points means a QR pattern is
                         ' there, neither blank nor solid.
                         Dim dunkel = 0
                         For x = 130 To 700 Step 5
                             For y = 420 To 980 Step 5
                                 If seite.GetPixel(x, y).GetBrightness() < 0.5 Then dunkel += 1
                             Next
                         Next
                         Assert.InRange(dunkel, 2000, 8000)
                         ' With a token the server rejects, the same button ends in the
                         ' communication error message.
                         Singleton.Instance.Token = "abgelaufen"
                         f.BarButtonItem6.PerformClick()
                         u.WarteAufMeldung("Ein Problem bei der Kommunikation mit dem Server")
                     End Sub)
    End Sub

    <Fact>
    Public Sub TischeUndOeffnungszeitenNachAnmeldung()
        MitStartForm(Sub(f, u)
                         Dim tische = 0, tag = ""
                         ' Opening table or opening-hours editing first shows the Config wizard
                         ' for a fresh login. This handler fills in the subdomain, e-mail and
                         ' password and moves the wizard on.
                         Dim anmeldung = Sub(c As Config)
                                             c.RadioGroup1.SelectedIndex = 1
                                             c.TextEdit17.Text = "zumhirsch"
                                             c.TextEdit12.Text = "wirt@beispiel.example"
                                             c.TextEdit11.Text = "Sommer2024!x"
                                             TestUmgebung.Klicke(c.WizardControl1, "Weiter >")
                                         End Sub
                         ' Handlers are queued in the order the windows appear: Config first, then
                         ' the table form.
                         TestUmgebung.BeiFenster(Of Config)(anmeldung)
                         TestUmgebung.BeiFenster(Of frmTische)(Sub(t)
                                                                  TestUmgebung.Warte(Function() TestUmgebung.Tabelle(t.gcTische).Rows.Count > 0, "Tische")
                                                                  tische = TestUmgebung.Tabelle(t.gcTische).Rows.Count
                                                                  t.Close()
                                                              End Sub)
                         f.bbiTischBearbeitung.PerformClick()
                         Assert.Equal(4, tische)
                         TestUmgebung.BeiFenster(Of Config)(anmeldung)
                         TestUmgebung.BeiFenster(Of frmÖffnungszeiten)(Sub(o)
                                                                          tag = o.cbTag.Text
                                                                          o.Close()
                                                                      End Sub)
                         f.bbiOeffnungszeiten.PerformClick()
                         ' The opening-hours form opens with Monday as its selected weekday.
                         Assert.Equal("Montag", tag)
                         ' There are three successful logins: one from MitStartForm and one for
                         ' each wizard.
                         Assert.Equal(3, Zeilen(u, "windows/login -> 200"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub NeueReservierungUndLinkRufenDieBuchungsadresseAuf()
        ' Both hand the booking address to Process.Start, which Mono 6.8 cannot open: it throws.
        MitStartForm(Sub(f, u)
                         Assert.Throws(Of ComponentModel.Win32Exception)(Sub() f.bbiNeueReservierung.PerformClick())
                         ' Ausloesen invokes the method by reflection, so the exception arrives
                         ' wrapped in TargetInvocationException. The inner one is the same
                         ' Win32Exception the menu item throws.
                         Dim fehler = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() TestUmgebung.Ausloesen(f.hlcURL, "OnClick", EventArgs.Empty))
                         Assert.IsType(Of ComponentModel.Win32Exception)(fehler.InnerException)
                     End Sub)
    End Sub

End Class
