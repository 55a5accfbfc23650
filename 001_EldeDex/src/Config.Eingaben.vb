' Collects the setup data for online table reservation: sign-up login, account, website settings
' with a picture, contact data, opening hours and tables. Each is held as the DataSource object of
' its own binding source, which the handlers cast and change in place. The constructor seeds
' defaults. When an email and a subdomain are saved in settings, it preloads them and jumps to the
' second tab page. With tab headers hidden, the radio group picks the visible page. The check
' functions return False at the first rule that fails and do not report which rule it was.
Imports System.ComponentModel.DataAnnotations
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout.Utils
Imports DevExpress.XtraSplashScreen
Imports Newtonsoft.Json
Imports OnlineTischreservierunglib.Models.Datenbank
Imports OnlineTischreservierunglib.Models.Windows

Partial Public Class Config
    Inherits XtraForm

    Public Property Token As String
        Get
            Return _token
        End Get
        Private Set(value As String)
            _token = value
        End Set
    End Property


    Private _darfPageWechseln As Boolean = False


    Private EMailGesendet As String = ""
    Private EMailGesendetFuerSubdomain As String = ""

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.


        bsNeueAnmeldung.DataSource = New NeueAnmeldung
        bsAccount.DataSource = New Account

        ' Reservierungsdauer counts from DateTime's zero value, so its time of day (00:30) holds
        ' the 30-minute default length as a duration.
        bsWebsiteData.DataSource = New WebsiteData() With {
            .MaximalPersonanzahlReservierenOnline = 1,
            .Reservierungsdauer = New DateTime().AddMinutes(30),
            .KontaktdatenProGast = True,
            .WohnortMitAngeben = True
        }

        ' Copies the built-in calendar image into Bild in its own stored format, so the website
        ' data starts with a picture before the user chooses one.
        Using s = New MemoryStream
            My.Resources.calendar_selection_day.Save(s, My.Resources.calendar_selection_day.RawFormat)
            CType(bsWebsiteData.DataSource, WebsiteData).Bild = s.ToArray
        End Using

        bsKontaktdaten.DataSource = New Kontaktdaten With {
            .Land = "Deutschland"
        }

        ' Starts the opening-hours list with one entry valid from today. SimpleButton4 refuses to
        ' add times while this source has no current entry.
        Dim liste = New List(Of OeffnungszeitenHelferModel)
        liste.Add(New OeffnungszeitenHelferModel() With {.GültigAb = (Now.Date)})

        OeffnungszeitenBindingSource.DataSource = liste

        _wrapper = New HttpWrapper()


        ' Both saved values must be non-blank. Otherwise the form opens on the first page with
        ' empty sign-up data.
        If String.IsNullOrWhiteSpace(My.Settings.Email) = False AndAlso String.IsNullOrWhiteSpace(My.Settings.Subdomain) = False Then

            CType(bsNeueAnmeldung.DataSource, NeueAnmeldung).Email = My.Settings.Email
            CType(bsNeueAnmeldung.DataSource, NeueAnmeldung).Subdomain = My.Settings.Subdomain

            ' Tab and radio indexes are set together because the radio handler copies its index to
            ' the tab control. This keeps both at page 1.
            XtraTabControl1.SelectedTabPageIndex = 1
            RadioGroup1.SelectedIndex = 1

        End If

        ' With headers hidden, pages can only be switched by the radio group or by code.
        XtraTabControl1.ShowTabHeader = DefaultBoolean.False

        Me.Text = Me.Text & String.Format(" (V{0})", Program.Version)
    End Sub


    ''' <summary>
    ''' Every listed field must be non-blank, Firma included. Land passes by default because the
    ''' constructor fills it with "Deutschland".
    ''' </summary>
    Private Function CheckKontaktdaten() As Boolean

        With CType(bsKontaktdaten.DataSource, Kontaktdaten)
            If String.IsNullOrWhiteSpace(.Anrede) = True Then Return False
            If String.IsNullOrWhiteSpace(.Vorname) = True Then Return False
            If String.IsNullOrWhiteSpace(.Nachname) = True Then Return False
            If String.IsNullOrWhiteSpace(.Firma) = True Then Return False
            If String.IsNullOrWhiteSpace(.Strasse) = True Then Return False
            If String.IsNullOrWhiteSpace(.HausNr) = True Then Return False
            If String.IsNullOrWhiteSpace(.Plz) = True Then Return False
            If String.IsNullOrWhiteSpace(.Stadt) = True Then Return False
            If String.IsNullOrWhiteSpace(.Land) = True Then Return False
        End With

        Return True

    End Function

    ''' <summary>
    ''' Needs at least 9 characters ("abcdefgh" fails, "abcdefgh1" passes), identical entries, and
    ''' only characters from the set below. A space or an umlaut fails.
    ''' </summary>
    Private Function CheckPassword() As Boolean

        Dim erlaubtAlles = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789,.-_#!?"


        With CType(bsNeueAnmeldung.DataSource, NeueAnmeldung)
            If String.IsNullOrWhiteSpace(.Passwort) = True Then Return False
            If String.IsNullOrWhiteSpace(.PasswortWiederholen) = True Then Return False

            If .Passwort.Length <= 8 Then Return False
            If .Passwort <> .PasswortWiederholen Then Return False

            For Each c In .Passwort
                If erlaubtAlles.IndexOf(c) = -1 Then Return False
            Next
        End With

        Return True

    End Function
    ''' <summary>
    ''' Accepts only 3 or more ASCII letters or digits: "ab" fails, "ab-c" fails on the hyphen,
    ''' "abc" passes.
    ''' </summary>
    Private Function SubdomainNameOK() As Boolean

        Dim erlaubtAlles = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789"


        With CType(bsNeueAnmeldung.DataSource, NeueAnmeldung)
            If String.IsNullOrWhiteSpace(.Subdomain) = True Then Return False

            If .Subdomain.Length <= 2 Then Return False

            For Each c In .Subdomain
                If erlaubtAlles.IndexOf(c) = -1 Then Return False
            Next
        End With

        Return True
    End Function

    Private Function CheckEmail() As Boolean

        Dim Anmeldung = CType(bsNeueAnmeldung.DataSource, NeueAnmeldung)

        Try

            Dim emailAttribute As New EmailAddressAttribute()
            ' Any exception thrown while validating becomes False rather than reaching the caller.
            Return emailAttribute.IsValid(Anmeldung.Email)

        Catch ex As Exception

            Return False

        End Try

    End Function


    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        Using ofd As New XtraOpenFileDialog
            ofd.Filter = "PNG-Bilder (*.png)|*.png"

            If ofd.ShowDialog = DialogResult.OK Then

                Using s = New MemoryStream
                    ' The image is decoded, then re-saved in its raw format into memory, so Bild
                    ' holds a copy of the bytes once the file is released.
                    Using img = Image.FromFile(ofd.FileName)
                        img.Save(s, img.RawFormat)
                        CType(bsWebsiteData.DataSource, WebsiteData).Bild = s.ToArray
                    End Using
                End Using
            End If
        End Using

    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click

        gcRessourcen.BeginUpdate()

        ' The table is added straight to the Tische list and not through the binding source, so
        ' the grid needs RefreshDataSource to show it. Begin/EndUpdate batch the repaint.
        CType(bsWebsiteData.DataSource, WebsiteData).Tische.Add(New Tische() With {
                     .Aktiviert = True,
                     .Sitzplaetze = 1
                                                                                       })

        gcRessourcen.RefreshDataSource()
        gcRessourcen.EndUpdate()

        ' Moves both source and view to the new last row so it is selected for editing.
        bsWebsiteData.MoveLast()
        gvResourcen.MoveLast()

    End Sub

    ''' <summary>
    ''' Maps German weekday names to 1 (Montag) through 7 (Sonntag). Any other text, empty included,
    ''' also gives 1, so a mistyped day is stored as Monday.
    ''' </summary>
    Friend Shared Function IntVonTag(Tag As String) As Integer

        Select Case Tag
            Case "Montag"
                Return 1
            Case "Dienstag"
                Return 2
            Case "Mittwoch"
                Return 3
            Case "Donnerstag"
                Return 4
            Case "Freitag"
                Return 5
            Case "Samstag"
                Return 6
            Case "Sonntag"
                Return 7
            Case Else
                Return 1
        End Select

    End Function

    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged

        ' Radio index is used directly as tab page index, so both must stay in the same order.
        XtraTabControl1.SelectedTabPageIndex = RadioGroup1.SelectedIndex

    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click

        If OeffnungszeitenBindingSource.Current Is Nothing Then Exit Sub

        gcZeiten.BeginUpdate()

        Dim n As Oeffnungszeiten = OeffnungszeitenBindingSource1.AddNew
        ' The weekday comes from the combo box text through IntVonTag. Von and Bis are taken from
        ' the time editors without checking that Von is before Bis.
        n.Tag = IntVonTag(ComboBoxEdit1.Text)
        n.Von = teVon.Time
        n.Bis = teBis.Time

        gcZeiten.RefreshDataSource()
        gcZeiten.EndUpdate()

        OeffnungszeitenBindingSource1.MoveLast()
        gvZeiten.MoveLast()

    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        ' Removes whichever opening-hours row is current, no matter which button of the editor was
        ' pressed.
        OeffnungszeitenBindingSource1.RemoveCurrent()
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click

        Try

            Dim name As String = teGenBez.Text
            ' Non-numeric seat or count text throws here or in the loop header before any table is
            ' added, so a failed batch adds nothing and only shows a hint.
            Dim sPerson As Integer = CInt(teGenAnzahlPerson.Text)

            ' Each table's name comes from the template with {COUNT} replaced by the 1-based
            ' index, e.g. "Tisch {COUNT}" with count 3 gives Tisch 1, Tisch 2, Tisch 3. Without
            ' the placeholder all share one name, and a count of 0 or less adds nothing.
            For i As Integer = 1 To CInt(teGenAnzahlGen.Text)

                Dim n As Tische = TischeBindingSource.AddNew

                n.Bezeichnung = name.Replace("{COUNT}", i.ToString)
                n.Aktiviert = True
                n.Sitzplaetze = sPerson
            Next

        Catch ex As Exception
            XtraMessageBox.Show("Anzahl pro Ressource und Anzahl generieren müssen Zahlen sein.", "Hinweis")
        End Try

    End Sub

    Private Sub RepositoryItemButtonEdit2_ButtonPressed(sender As Object, e As ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonPressed

        ' Deletes the table row that is current in the binding source.
        TischeBindingSource.RemoveCurrent()

    End Sub

End Class
