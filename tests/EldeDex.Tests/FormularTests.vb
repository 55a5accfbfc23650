''' <summary>
''' Drives the table, opening-hours and password dialogs against the local server that each
''' TestUmgebung starts, then checks where the result ends up: the server's own data, its output
''' lines, or the recorded message box texts. Holen logs in before the form is built, so the form's
''' requests carry a token, and then shows the form.
''' </summary>
Public Class FormularTests

    ''' <summary>
    ''' Anmelden runs before the factory, so Singleton.Instance already holds a token when the form
    ''' is created and shown.
    ''' </summary>
    Private Shared Function Holen(Of T As Form)(neu As Func(Of T)) As T
        StartFormTests.Anmelden()
        Dim f = neu()
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub TischeHinzufuegenUmbenennenLoeschenSindWasDerServerDannHat()
        Using u As New TestUmgebung
            Dim f = Holen(Function() New frmTische)
            Dim t = TestUmgebung.Tabelle(f.gcTische)
            ' The server's data holds four tables, so the row added by the next click gets index
            ' 4.
            TestUmgebung.Warte(Function() t.Rows.Count = 4, "Tische geladen")
            f.sbNeuerTisch.PerformClick()
            t.Rows(4).Cells(0).Value = "Terrasse"
            t.Rows(4).Cells(1).Value = 6
            ' Row 1 is the second existing table. It is renamed here and must reach the server
            ' under its new name.
            t.Rows(1).Cells(0).Value = "Fenstertisch"
            ' Column 3 of row 3 is clicked by reflection. The server's list afterwards has only
            ' the first three rows and the new one, so this click drops row 3.
            TestUmgebung.Ausloesen(t, "OnCellContentClick", New DataGridViewCellEventArgs(3, 3))
            f.sbSpeichern.PerformClick()
            TestUmgebung.Warte(Function() f.DialogResult = DialogResult.OK, "gespeichert")
            Assert.Contains("Die Tische wurden gespeichert.", u.Meldungen)
            Dim w As New HttpWrapper
            ' A fresh HttpWrapper reads the stored data straight from the server, so the assertion
            ' checks what was saved and not what the grid shows.
            Dim daten = JsonHelfer.ZuObjekt(Of WebsiteData)(StartFormTests.Antwort(w.GetAsync("windows/WebsiteData", True)).Content.ReadAsStringAsync().Result)
            ' Each entry reads name:seats:activated. The new table comes last, and the renamed one
            ' keeps its place.
            Assert.Equal({"Tisch 1:2:True", "Fenstertisch:4:True", "Tisch 3:6:True", "Terrasse:6:True"},
                         daten.Tische.Select(Function(x) $"{x.Bezeichnung}:{x.Sitzplaetze}:{x.Aktiviert}"))
        End Using
    End Sub

    <Fact>
    Public Sub OeffnungszeitenWerdenMitIhremDatumGespeichert()
        Using u As New TestUmgebung
            Dim f = Holen(Function() New frmÖffnungszeiten)
            ' The valid-from field starts at today's date.
            Assert.Equal(Date.Today, CDate(f.deGueltigAb.EditValue))
            ' A date 30 days ahead shows that the saved entries carry the chosen date and not
            ' today's.
            Dim ab = Date.Today.AddDays(30)
            f.deGueltigAb.EditValue = ab
            For Each tag In {"Mittwoch", "Donnerstag"}
                f.cbTag.Text = tag
                ' Both times are set on the chosen date, 12:00 and 20:00, for each of the two
                ' weekdays.
                f.teVon.EditValue = ab.AddHours(12)
                f.teBis.EditValue = ab.AddHours(20)
                f.sbHinzufuegen.PerformClick()
            Next
            Dim t = TestUmgebung.Tabelle(f.gcZeiten)
            Assert.Equal({"Mittwoch", "Donnerstag"}, t.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).FormattedValue))
            ' Column 3 of row 1 removes the Thursday row. Only one output line, for day 3, is
            ' expected from the server.
            TestUmgebung.Ausloesen(t, "OnCellContentClick", New DataGridViewCellEventArgs(3, 1))
            f.sbSpeichern.PerformClick()
            TestUmgebung.Warte(Function() f.DialogResult = DialogResult.OK, "gespeichert")
            Assert.Contains("Die Öffnungszeiten wurden gespeichert.", u.Meldungen)
            ' Wednesday is stored as day 3. The server prints the date as yyyy-MM-dd, and exactly
            ' one such line must appear.
            Assert.Equal({$"Öffnungszeit gespeichert: Tag 3 12:00-20:00 gültig ab {ab:yyyy-MM-dd}"},
                         u.Ausgabe().Where(Function(z) z.StartsWith("Öffnungszeit gespeichert")))
        End Using
    End Sub

    <Fact>
    Public Sub PasswortFalschEingegebenOderAbgelehnt()
        Using u As New TestUmgebung
            Dim f = Holen(Function() New frmPasswort)
            ' There are two bad inputs: a new password whose repeat differs, and a blank current
            ' password with a matching pair. Both are refused locally with the same message.
            For Each eingabe In {({"Sommer2024!x", "Herbst2025!y", "Herbst2025!z"}), ({" ", "Herbst2025!y", "Herbst2025!y"})}
                f.TextEdit1.Text = eingabe(0)
                f.TextEdit2.Text = eingabe(1)
                f.TextEdit3.Text = eingabe(2)
                f.SimpleButton1.PerformClick()
                Assert.Equal("Die Passwörter sind nicht korrekt eingegeben.", u.Meldungen.Last())
            Next
            ' No ChangePassword line in the server output shows that the local checks stopped both
            ' attempts before any request.
            Assert.Equal(0, StartFormTests.Zeilen(u, "ChangePassword"))
            ' The server refuses a wrong current password; the dialog stays open.
            f.TextEdit1.Text = "Winter2023!z"
            f.SimpleButton1.PerformClick()
            u.WarteAufMeldung("Passwort ändern war nicht erfolgreich.")
            Assert.True(f.Visible)
            ' The old password still logs in, so the refused attempt changed nothing.
            Assert.True(StartFormTests.Anmelden("Sommer2024!x"))
        End Using
    End Sub

End Class
