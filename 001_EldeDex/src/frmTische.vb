Imports DevExpress.XtraEditors
Imports OnlineTischreservierunglib.Models.Datenbank

Public Class frmTische

    ''' <summary>
    ''' Each form keeps its own wrapper. The constructor gives it the session token before any
    ''' request is sent.
    ''' </summary>
    Private _wrapper As HttpWrapper

    Public Sub New()

        InitializeComponent()
        _wrapper = New HttpWrapper
        ' This is the token that UserLogin in Config stores in Singleton.Instance after a
        ' successful login. Requests from this form carry that token.
        _wrapper.SetzeToken(Singleton.Instance.Token)
        ' An empty list keeps the grid bound until the load finishes. If the load fails, this
        ' empty list stays bound.
        bsTische.DataSource = New List(Of Tische)

    End Sub

    Private Async Sub frmTische_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim response = Await _wrapper.GetAsync("windows/WebsiteData", True)
        If response.IsSuccessStatusCode Then
            Dim daten = JsonHelfer.ZuObjekt(Of WebsiteData)(Await response.Content.ReadAsStringAsync)
            ' The server's table list replaces the placeholder list.
            bsTische.DataSource = daten.Tische
        Else
            XtraMessageBox.Show("Ein Problem bei der Kommunikation mit dem Server", "Hinweis")
        End If
    End Sub

    Private Sub sbNeuerTisch_Click(sender As Object, e As EventArgs) Handles sbNeuerTisch.Click
        ' New rows get the same defaults as in Config: active, with one seat.
        Dim n As Tische = bsTische.AddNew
        n.Aktiviert = True
        n.Sitzplaetze = 1
        gvTische.MoveLast()
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        bsTische.RemoveCurrent()
    End Sub

    Private Async Sub sbSpeichern_Click(sender As Object, e As EventArgs) Handles sbSpeichern.Click
        ' EndEdit commits a cell that is still being edited, so its value is in the list that gets
        ' serialized.
        bsTische.EndEdit()
        Dim content = _wrapper.ErstelleContent(bsTische.DataSource)
        ' The whole list is posted to the same endpoint that TischeSpeichern in Config uses.
        Dim response = Await _wrapper.PostAsync("windows/tische", content, True)
        If response.IsSuccessStatusCode Then
            XtraMessageBox.Show("Die Tische wurden gespeichert.", "Erfolgreich")
            DialogResult = DialogResult.OK
            Close()
        Else
            XtraMessageBox.Show("Speichern der Tische war nicht erfolgreich.")
        End If
    End Sub

End Class
