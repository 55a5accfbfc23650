Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports DevExpress.XtraEditors

''' <summary>
''' One stand-in server per test on a free loopback port, with the program pointed at it, and the
''' message boxes answered and recorded instead of shown.
''' </summary>
Public Class TestUmgebung
    Implements IDisposable

    Private _server As Process
    Private _ausgabe As New List(Of String)
    Private _meldungen As New List(Of String)
    Private _antwort As DialogResult = DialogResult.Yes

    Public Sub New()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Dim frei As New TcpListener(Net.IPAddress.Loopback, 0)
        frei.Start()
        Dim port = CType(frei.LocalEndpoint, Net.IPEndPoint).Port
        frei.Stop()
        Dim wurzel = New FileInfo(GetType(TestUmgebung).Assembly.Location).Directory
        Dim konfiguration = wurzel.Parent.Name
        While Not File.Exists(Path.Combine(wurzel.FullName, "EldeDex.sln"))
            wurzel = wurzel.Parent
        End While
        Dim stubs = Path.Combine(wurzel.FullName, "stubs", "ReservierungServer")
        Dim info As New ProcessStartInfo("mono", $"""{Path.Combine(stubs, "bin", konfiguration, "net48", "ReservierungServer.exe")}"" {port} ""{Path.Combine(stubs, "beispieldaten.json")}""") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        _server = Process.Start(info)
        Dim bereit As New ManualResetEventSlim
        AddHandler _server.OutputDataReceived, Sub(s, e)
                                                   If e.Data Is Nothing Then Return
                                                   SyncLock _ausgabe
                                                       _ausgabe.Add(e.Data)
                                                   End SyncLock
                                                   If e.Data.StartsWith("Bereit auf") Then bereit.Set()
                                               End Sub
        _server.BeginOutputReadLine()
        Assert.True(bereit.Wait(20000), "Der Server startet nicht.")

        Global.EldeDex.My.MySettings.Default("ServerUrl") = $"http://127.0.0.1:{port}/api/"
        Global.EldeDex.My.MySettings.Default.Email = ""
        Global.EldeDex.My.MySettings.Default.Subdomain = ""
        Singleton.Instance.Token = Nothing
        XtraMessageBox.TestAntwort = Function(text, caption, knoepfe)
                                         _meldungen.Add(text)
                                         Return If(knoepfe = MessageBoxButtons.OK, DialogResult.OK, _antwort)
                                     End Function
    End Sub

    ''' <summary>
    ''' The message boxes shown so far, each by its text.
    ''' </summary>
    Public ReadOnly Property Meldungen As List(Of String)
        Get
            Return _meldungen
        End Get
    End Property

    ''' <summary>
    ''' What the person answers to a question (Yes unless set).
    ''' </summary>
    Public Property Antwort As DialogResult
        Get
            Return _antwort
        End Get
        Set(value As DialogResult)
            _antwort = value
        End Set
    End Property

    ''' <summary>
    ''' The server's output lines, among them the e-mails it "sends".
    ''' </summary>
    Public Function Ausgabe() As List(Of String)
        SyncLock _ausgabe
            Return New List(Of String)(_ausgabe)
        End SyncLock
    End Function

    ''' <summary>
    ''' Stops the server, as a lost connection would.
    ''' </summary>
    Public Sub ServerBeenden()
        _server.Kill()
        _server.WaitForExit()
    End Sub

    ''' <summary>
    ''' Runs the message loop until the condition holds; fails after 15 seconds.
    ''' </summary>
    Public Shared Sub Warte(bedingung As Func(Of Boolean), Optional was As String = "")
        Dim ende = Date.Now.AddSeconds(15)
        While Not bedingung() AndAlso Date.Now < ende
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(bedingung(), "Zeit abgelaufen: " & was)
    End Sub

    ''' <summary>
    ''' Waits until a message with this text was shown.
    ''' </summary>
    Public Sub WarteAufMeldung(teil As String)
        Warte(Function() _meldungen.Any(Function(m) m.Contains(teil)), teil)
    End Sub

    ''' <summary>
    ''' Runs the action on the first open form of type T once it shows, also inside a modal dialog.
    ''' </summary>
    Public Shared Sub BeiFenster(Of T As Form)(aktion As Action(Of T))
        Dim uhr As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                 If f Is Nothing OrElse Not f.Visible Then Return
                                 uhr.Stop()
                                 aktion(f)
                             End Sub
        uhr.Start()
    End Sub

    ''' <summary>
    ''' Clicks a button of the wizard ("Weiter >", "< Zurück", "Fertigstellen", "Abbrechen").
    ''' </summary>
    Public Shared Sub Klicke(wizard As Control, text As String)
        Dim knopf = Alle(wizard).OfType(Of Button)().First(Function(b) b.Text = text)
        knopf.PerformClick()
    End Sub

    ''' <summary>
    ''' The table that a grid shows.
    ''' </summary>
    Public Shared Function Tabelle(grid As Control) As DataGridView
        Return grid.Controls.OfType(Of DataGridView)().Single()
    End Function

    ''' <summary>
    ''' Runs a protected On... method of a control, as the person's click would.
    ''' </summary>
    Public Shared Sub Ausloesen(c As Control, methode As String, e As EventArgs)
        c.GetType().GetMethod(methode, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    Public Shared Function Alle(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        XtraMessageBox.TestAntwort = Nothing
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        If Not _server.HasExited Then _server.Kill()
        _server.Dispose()
    End Sub
End Class
