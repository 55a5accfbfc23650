Imports DevExpress.XtraEditors
Imports OnlineTischreservierunglib.Models.Datenbank

Public Class frmÖffnungszeiten

    Private _wrapper As HttpWrapper

    Public Sub New()

        InitializeComponent()
        _wrapper = New HttpWrapper
        _wrapper.SetzeToken(Singleton.Instance.Token)
        bsZeiten.DataSource = New List(Of Oeffnungszeiten)
        ' The picker starts at today's date at midnight, like the first entry in Config.
        deGueltigAb.EditValue = Now.Date

    End Sub

    Private Sub sbHinzufuegen_Click(sender As Object, e As EventArgs) Handles sbHinzufuegen.Click
        Dim n As Oeffnungszeiten = bsZeiten.AddNew
        ' IntVonTag maps the German weekday name to 1–7, with Monday as 1. Any other text gives 1.
        n.Tag = Config.IntVonTag(cbTag.Text)
        n.Von = teVon.Time
        n.Bis = teBis.Time
        ' The grid is told to reload, so the new row shows.
        gcZeiten.RefreshDataSource()
        gvZeiten.MoveLast()
    End Sub

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        bsZeiten.RemoveCurrent()
    End Sub

    Private Async Sub sbSpeichern_Click(sender As Object, e As EventArgs) Handles sbSpeichern.Click
        Dim liste = CType(bsZeiten.DataSource, List(Of Oeffnungszeiten))
        ' Every time gets the same start date from the picker, with the time of day dropped.
        ' Config instead takes the start date from each group.
        For Each Zeit In liste
            Zeit.GueltigAb = CDate(deGueltigAb.EditValue).Date
        Next
        Dim content = _wrapper.ErstelleContent(liste)
        ' The list is posted to the same endpoint as OeffnungszeitenSpeichern in Config.
        Dim response = Await _wrapper.PostAsync("windows/Oeffnungszeiten", content, True)
        If response.IsSuccessStatusCode Then
            XtraMessageBox.Show("Die Öffnungszeiten wurden gespeichert.", "Erfolgreich")
            ' DialogResult.OK tells the caller that saving succeeded.
            DialogResult = DialogResult.OK
            Close()
        Else
            XtraMessageBox.Show("Speichern der Öffnungszeiten war nicht erfolgreich.")
        End If
    End Sub

End Class
