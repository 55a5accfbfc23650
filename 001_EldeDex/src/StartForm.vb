' Main window for a table-reservation front end: it loads the reservations for a chosen day from a
' server through HttpWrapper, shows them in a grid bound to bsReservierungen, and lets staff mark
' the current one as confirmed on site or as having correct data, or delete it. A Timers.Timer
' drives a 60-tick countdown held in Count60. ResetTimer zeroes that countdown, and the action
' handlers and a completed load call it, so the automatic reload only happens after a minute
' without these events. ReservierungenLaden is the one load path, used at startup, by the refresh
' button, after a deletion and by the timer.
Imports DevExpress.Utils.Drawing
Imports System.ComponentModel.DataAnnotations
Imports DevExpress.XtraEditors
Imports System.Timers
Imports Newtonsoft.Json.Linq
Imports OnlineTischreservierunglib.Models.Datenbank
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports OnlineTischreservierunglib.Models.Windows
Imports DevExpress.DataAccess.ObjectBinding

Public Class StartForm
    Private _wrapper As HttpWrapper
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' The wrapper takes the token from Singleton at construction, so the login must have set
        ' it before this form is created; ReservierungenLaden later checks the same token.
        _wrapper = New HttpWrapper()
        _wrapper.SetzeToken(Singleton.Instance.Token)
        ' The date picker starts at today, which is the date ReservierungenLaden sends on the
        ' first load.
        BarEditItem1.EditValue = DateTime.Now
        RefreshTimer.Interval = 1000
        RefreshTimer.AutoReset = True
        ' With the form as SynchronizingObject, Elapsed is marshalled to the UI thread, so the
        ' handler can touch controls and the binding source directly.
        RefreshTimer.SynchronizingObject = Me
        RefreshTimer.Enabled = True
        Me.Text += $" (V{ Program.Version })"
    End Sub

    Private Sub bbiTischBearbeitung_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiTischBearbeitung.ItemClick
        ' The table editor opens only when the Config dialog returns DialogResult.Yes; any other
        ' result, such as closing it, skips frmTische.
        Using form1 As New Config()
            If form1.ShowDialog() = DialogResult.Yes Then
                Using form2 As New frmTische()
                    form2.ShowDialog(Me)
                End Using
            End If
        End Using
    End Sub

    Private Sub bbiOeffnungszeiten_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiOeffnungszeiten.ItemClick
        Using form1 As New Config()
            If form1.ShowDialog() = DialogResult.Yes Then
                Using form2 As New frmÖffnungszeiten()
                    form2.ShowDialog(Me)
                End Using
            End If
        End Using
    End Sub

    Private Sub bsReservierungen_CurrentChanged(sender As Object, e As System.EventArgs) Handles bsReservierungen.CurrentChanged
        ' Each change of the current row clears the user-data grid and the highlights, then
        ' recolours them from the new row's flags, so no state carries over from the previous row.
        gcUser.DataSource = Nothing
        sbVorOrtBestaetigen.Appearance.BackColor = Nothing
        sbDatenScheinenKorrekt.Appearance.BackColor = Nothing
        If bsReservierungen.Current IsNot Nothing Then
            Dim reservierung = CType(bsReservierungen.Current, Reservierungen)
            If reservierung.VorOrtBestaetigt Then
                sbVorOrtBestaetigen.Appearance.BackColor = Drawing.Color.FromArgb(192, 255, 192)
            End If

            If reservierung.DatenErscheinenKorrekt Then
                sbDatenScheinenKorrekt.Appearance.BackColor = Drawing.Color.FromArgb(192, 255, 192)
            End If

            sbVorOrtBestaetigen.Enabled = True
            sbDatenScheinenKorrekt.Enabled = True
        Else
            ' With no current row, both confirm buttons are disabled; their click handlers cast
            ' Current without a null check and rely on this.
            sbVorOrtBestaetigen.Enabled = False
            sbDatenScheinenKorrekt.Enabled = False
        End If
        ResetTimer()
    End Sub

    Private Sub hlcURL_Click(sender As Object, e As EventArgs) Handles hlcURL.Click
        ' hlcURL.Text holds whatever GetURL returned at load; if that request failed, the
        ' designer's default text is what gets started.
        Process.Start(hlcURL.Text)
    End Sub

    Private Sub bbiNeueReservierung_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiNeueReservierung.ItemClick
        Process.Start(hlcURL.Text)
    End Sub

    Private Sub gvReservierungen_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvReservierungen.RowCellStyle
        Dim gv = TryCast(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Rows confirmed on site get the light green background; the value is read by column name,
        ' so the field must stay named VorOrtBestaetigt.
        If CBool(gv.GetRowCellValue(e.RowHandle, "VorOrtBestaetigt")) Then
            e.Appearance.BackColor = Drawing.Color.FromArgb(192, 255, 192)
        End If

        ' RowCellStyle is raised for every painted cell, so any repaint of the grid restarts the
        ' 60-second countdown.
        ResetTimer()
    End Sub

    Private Sub BarButtonItem3_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem3.ItemClick
        Using form1 As New frmPasswort()
            form1.ShowDialog()
        End Using
    End Sub

#Region "Reservierungen laden"
    Private Sub ResetTimer()
        ' Stopping before zeroing keeps a tick from landing between the reset and the restart.
        RefreshTimer.Stop()
        Count60 = 0
        RefreshTimer.Start()
    End Sub
    Private Async Sub StartForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The reservations load before the URL request, so the grid fills even if GetURL is slow
        ' or fails.
        Await ReservierungenLaden()

        Dim response = Await _wrapper.GetAsync("windows/GetURL", True)
        If response.IsSuccessStatusCode Then
            hlcURL.Text = Await response.Content.ReadAsStringAsync
        End If
    End Sub
#End Region
#Region "Reservierungen laden"
    Dim _handle As DevExpress.XtraSplashScreen.IOverlaySplashScreenHandle = Nothing

    Private Async Function ReservierungenLaden() As Task
        ' The timer stays stopped for the whole load and is only restarted by ResetTimer at the
        ' end, so a tick cannot start a second load meanwhile.
        RefreshTimer.Stop()
        If Singleton.Instance.Token = "" Then
            XtraMessageBox.Show("Nicht angemeldet, Programm wird beendet.", "Nicht angemeldet")
            ' On this path the timer is left stopped and no overlay was shown, so nothing needs
            ' closing.
            Application.Exit()
            Exit Function
        End If
        _handle = DevExpress.XtraSplashScreen.SplashScreenManager.ShowOverlayForm(Me)

        Dim dt As DateTime
        ' An empty picker gives Nothing from the null-conditional ToString, TryParse fails, and
        ' the search falls back to the current date and time.
        If Not DateTime.TryParse(BarEditItem1.EditValue?.ToString, dt) Then
            dt = DateTime.Now()
        End If
        Dim model = New OnlineTischreservierunglib.ReservierungSuche With {.Datum = dt}
        Dim content = _wrapper.ErstelleContent(model)
        Dim response = Await _wrapper.PostAsync("windows/ReservierungenHeute", content, True)
        If response.IsSuccessStatusCode Then
            Dim res = Await response.Content.ReadAsStringAsync
            Dim jobj = JsonHelfer.ZuObjekt(Of JArray)(res)
            ' On a failed response the binding source keeps its previous list, so the grid shows
            ' stale data rather than an empty one.
            bsReservierungen.DataSource = jobj.ToObject(Of List(Of Reservierungen))
        End If
        ' The overlay closes whether or not the request succeeded.
        DevExpress.XtraSplashScreen.SplashScreenManager.CloseOverlayForm(_handle)
        ResetTimer()
    End Function
#End Region
#Region "Buttons"
    Private Async Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem4.ItemClick

        Await ReservierungenLaden()
    End Sub
    Private Async Sub sbVorOrtBestaetigen_Click(sender As Object, e As EventArgs) Handles sbVorOrtBestaetigen.Click
        Dim reservierung = CType(bsReservierungen.Current, Reservierungen)
        Dim content = _wrapper.ErstelleContent(reservierung)
        ' The whole current reservation is posted; on success the button turns green and the
        ' reservation's Userdata is shown in gcUser.
        Dim response = Await _wrapper.PostAsync("windows/VorOrtBestaetigen", content, True)

        If response.IsSuccessStatusCode Then
            sbVorOrtBestaetigen.Appearance.BackColor = Drawing.Color.FromArgb(192, 255, 192)
            gcUser.DataSource = reservierung.Userdata
        End If
        ResetTimer()
    End Sub

    Private Async Sub sbDatenScheinenKorrekt_Click(sender As Object, e As EventArgs) Handles sbDatenScheinenKorrekt.Click
        Dim reservierung = CType(bsReservierungen.Current, Reservierungen)
        Dim content = _wrapper.ErstelleContent(reservierung)
        Dim response = Await _wrapper.PostAsync("windows/DatenErscheinenKorrekt", content, True)

        If response.IsSuccessStatusCode Then
            sbDatenScheinenKorrekt.Appearance.BackColor = Drawing.Color.FromArgb(192, 255, 192)
        End If
        ResetTimer()
    End Sub

#End Region

    ''' <summary>
    ''' Timers.Timer raises Elapsed once a second, on the UI thread through the form as its
    ''' SynchronizingObject. Count60 counts those ticks, so the list reloads after 60 ticks, e.g.
    ''' the status caption goes from 59 down to 0.
    ''' </summary>
    Private Async Sub RefreshTimer_Elapsed(sender As Object, e As ElapsedEventArgs) Handles RefreshTimer.Elapsed
        Count60 += 1
        bsiRefresh.Caption = $"Refresh in { 60 - Count60 } Sekunden"
        If Count60 = 60 Then
            ' The reload runs through the form's Invoke and its returned Task is awaited, so
            ' Count60 is only zeroed after ReservierungenLaden has finished; that load also calls
            ' ResetTimer, which zeroes it already.
            Await CType(Invoke(Async Function()
                                   Await ReservierungenLaden()
                               End Function), Task)
            Count60 = 0
        End If
    End Sub

    Private Async Sub bbiLoeschen_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiLoeschen.ItemClick
        Dim row As Reservierungen = CType(bsReservierungen.Current, Reservierungen)
        ' The confirmation names the reservation, and nothing is sent unless a row is current and
        ' the user answers Yes.
        If Not row Is Nothing AndAlso XtraMessageBox.Show($"Wollen Sie die Reservierung für '{ row.ReserviertName }' wirklich löschen?", "Wirklich löschen?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim content = _wrapper.ErstelleContent(row)
            Dim response = Await _wrapper.PostAsync("windows/ReservierungLoeschen", content, True)

            If response.IsSuccessStatusCode Then
                'den grid aktualisieren
                Await ReservierungenLaden()
            End If
        End If
    End Sub

    Private WithEvents RefreshTimer As New Timers.Timer
    ''' <summary>
    ''' Count60 is shared by the Elapsed handler and ResetTimer, and both run on the UI thread.
    ''' </summary>
    Dim Count60 As Integer = 0

    Private Async Sub BarButtonItem6_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem6.ItemClick
        Dim responseUrl = Await _wrapper.GetAsync("windows/GetURL", True)
        ' Both requests run one after the other; the report is built only if both succeed,
        ' otherwise a single message covers either failure.
        Dim responseWebsite = Await _wrapper.GetAsync("windows/WebsiteData", True)

        If responseUrl.IsSuccessStatusCode AndAlso responseWebsite.IsSuccessStatusCode Then
            Dim url = Await responseUrl.Content.ReadAsStringAsync
            Dim res = Await responseWebsite.Content.ReadAsStringAsync
            Dim website As WebsiteData = JsonHelfer.ZuObjekt(Of WebsiteData)(res)

            Dim data As New KontaktReportDaten
            ' The URL is escaped before it goes into the report data.
            data.Url = Uri.EscapeUriString(url)
            data.Bild = website.Bild

            Dim report = New Kontakt()
            Dim objdatasource = New ObjectDataSource()
            objdatasource.DataSource = data
            ' The report binds to an ObjectDataSource wrapping the single KontaktReportDaten
            ' instance, so its fields resolve against Url and Bild.
            report.DataSource = objdatasource

            Dim printTool As New ReportPrintTool(report, False)
            printTool.ShowPreviewDialog()
        Else
            XtraMessageBox.Show("Ein Problem bei der Kommunikation mit dem Server", "Hinweis")
        End If
    End Sub
End Class
