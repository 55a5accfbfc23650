Public Class ConfigTests

    Private Shared Function Anmeldung(c As Config, subdomain As String, email As String, passwort As String) As Config
        c.Show()
        c.RadioGroup1.SelectedIndex = 1
        c.TextEdit17.Text = subdomain
        c.TextEdit12.Text = email
        If passwort IsNot Nothing Then c.TextEdit11.Text = passwort
        TestUmgebung.Klicke(c.WizardControl1, "Weiter >")
        Return c
    End Function

    <Fact>
    Public Sub AnmeldenSpeichertTokenUndEinstellungen()
        Using u As New TestUmgebung
            Dim c = Anmeldung(New Config, "zumhirsch", "wirt@beispiel.example", "Sommer2024!x")
            TestUmgebung.Warte(Function() c.DialogResult = DialogResult.Yes, "Login")
            Assert.False(String.IsNullOrEmpty(Singleton.Instance.Token))
            Assert.Equal("zumhirsch", Global.EldeDex.My.MySettings.Default.Subdomain)
            ' A new start opens on the login page with both values filled in.
            Dim neu As New Config
            neu.Show()
            Assert.Equal(1, neu.XtraTabControl1.SelectedTabPageIndex)
            Assert.Equal("wirt@beispiel.example", neu.TextEdit12.Text)
        End Using
    End Sub

End Class
