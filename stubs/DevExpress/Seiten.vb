' Stand-in for DevExpress: tab control and wizard, built on Windows Forms panels.
Imports DevExpress.Utils

Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits Panel
        Public ReadOnly Property Appearance As New XtraTabPageAppearance
    End Class

    Public Class XtraTabPageAppearance
        Public ReadOnly Property PageClient As New AppearanceObject
    End Class

    Public Class XtraTabPageCollection
        Inherits List(Of XtraTabPage)
        Friend Event Changed As EventHandler
        Public Shadows Sub AddRange(pages As XtraTabPage())
            MyBase.AddRange(pages)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' Shows one of its pages; the header row holds a button per page unless ShowTabHeader is False.
    ''' </summary>
    Public Class XtraTabControl
        Inherits Panel
        Implements ISupportInitialize
        Private WithEvents _tabPages As New XtraTabPageCollection
        Private _kopf As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30}
        Private _inhalt As New Panel With {.Dock = DockStyle.Fill}
        Private _selectedIndex As Integer = -1
        Private _gewaehlt As XtraTabPage
        Private _showTabHeader As DefaultBoolean = DefaultBoolean.Default

        Public Sub New()
            Controls.Add(_inhalt)
            Controls.Add(_kopf)
        End Sub
        Public ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _tabPages
            End Get
        End Property
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ShowTabHeader As DefaultBoolean
            Get
                Return _showTabHeader
            End Get
            Set(value As DefaultBoolean)
                _showTabHeader = value
                _kopf.Visible = (value <> DefaultBoolean.False)
            End Set
        End Property
        Public Property SelectedTabPageIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                _selectedIndex = value
                For i = 0 To _tabPages.Count - 1
                    _tabPages(i).Visible = (i = value)
                Next
            End Set
        End Property
        Public Property SelectedTabPage As XtraTabPage
            Get
                If _selectedIndex < 0 OrElse _selectedIndex >= _tabPages.Count Then Return Nothing
                Return _tabPages(_selectedIndex)
            End Get
            Set(value As XtraTabPage)
                _gewaehlt = value
                If _tabPages.Contains(value) Then SelectedTabPageIndex = _tabPages.IndexOf(value)
            End Set
        End Property
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            PerformLayout()
        End Sub
        Private Sub SeitenGeaendert(sender As Object, e As EventArgs) Handles _tabPages.Changed
            _kopf.Controls.Clear()
            For i = 0 To _tabPages.Count - 1
                Dim seite = _tabPages(i)
                seite.Dock = DockStyle.Fill
                _inhalt.Controls.Add(seite)
                Dim index = i
                ' Each page gets a plain WinForms button in the header row, labelled with the
                ' page's Text, instead of the tabs DevExpress draws; neither the control's nor the
                ' pages' Appearance is applied.
                Dim knopf As New Button With {.Text = seite.Text, .AutoSize = True}
                AddHandler knopf.Click, Sub() SelectedTabPageIndex = index
                _kopf.Controls.Add(knopf)
            Next
            SelectedTabPageIndex = Math.Max(0, _tabPages.IndexOf(_gewaehlt))
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraWizard
    Public Enum WizardStyle
        WizardAero
    End Enum

    Public Enum Direction
        Forward
        Backward
    End Enum

    Public Class BaseWizardPage
        Inherits Panel
    End Class

    Public Class WizardPage
        Inherits BaseWizardPage
    End Class

    Public Class WelcomeWizardPage
        Inherits BaseWizardPage
    End Class

    Public Class CompletionWizardPage
        Inherits BaseWizardPage
        ''' <summary>
        ''' FinishText is only stored; DevExpress shows it on the completion page, while this stub
        ''' draws nothing for it.
        ''' </summary>
        Public Property FinishText As String
    End Class

    Public Class WizardPageCollection
        Inherits List(Of BaseWizardPage)
        Friend Event Changed As EventHandler
        Public Shadows Sub AddRange(pages As BaseWizardPage())
            MyBase.AddRange(pages)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class WizardPageChangingEventArgs
        Inherits CancelEventArgs
        Public Sub New(prevPage As BaseWizardPage, page As BaseWizardPage, direction As Direction)
            Me.PrevPage = prevPage
            Me.Page = page
            Me.Direction = direction
        End Sub
        Public ReadOnly Property PrevPage As BaseWizardPage
        Public ReadOnly Property Page As BaseWizardPage
        Public ReadOnly Property Direction As Direction
    End Class

    Public Delegate Sub WizardPageChangingEventHandler(sender As Object, e As WizardPageChangingEventArgs)

    ''' <summary>
    ''' Shows one page of Pages at a time, with its title above and Back, Next, Finish and Cancel below.
    ''' </summary>
    Public Class WizardControl
        Inherits Control
        Implements ISupportInitialize
        Private WithEvents _pages As New WizardPageCollection
        Private _selectedPage As BaseWizardPage
        Private _titel As New Label With {.Dock = DockStyle.Top, .Height = 40, .UseMnemonic = False, .Font = New Font(FontFamily.GenericSansSerif, 13.0!, FontStyle.Bold), .Padding = New Padding(10, 8, 0, 0)}
        Private _inhalt As New Panel With {.Dock = DockStyle.Fill}
        Private _leiste As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 44, .FlowDirection = FlowDirection.RightToLeft, .Padding = New Padding(6)}
        Private WithEvents _abbrechen As New Button With {.Text = "Abbrechen", .AutoSize = True}
        Private WithEvents _fertig As New Button With {.Text = "Fertigstellen", .AutoSize = True}
        Private WithEvents _weiter As New Button With {.Text = "Weiter >", .AutoSize = True}
        Private WithEvents _zurueck As New Button With {.Text = "< Zurück", .AutoSize = True}
        Public Event SelectedPageChanging As WizardPageChangingEventHandler
        Public Event FinishClick As CancelEventHandler

        Public Sub New()
            _leiste.Controls.AddRange(New Control() {_abbrechen, _fertig, _weiter, _zurueck})
            Controls.Add(_inhalt)
            Controls.Add(_leiste)
            Controls.Add(_titel)
        End Sub
        Public ReadOnly Property Pages As WizardPageCollection
            Get
                Return _pages
            End Get
        End Property
        ''' <summary>
        ''' ImageWidth and WizardStyle are only stored; the layout here is always a title label, the
        ''' page area and a right-aligned button row, whatever style is set.
        ''' </summary>
        Public Property ImageWidth As Integer
        Public Property WizardStyle As WizardStyle
        ''' <summary>
        ''' Setting it raises SelectedPageChanging and moves only when no handler cancelled.
        ''' </summary>
        Public Property SelectedPage As BaseWizardPage
            Get
                Return _selectedPage
            End Get
            Set(value As BaseWizardPage)
                If value Is _selectedPage Then Return
                Dim richtung = If(_pages.IndexOf(value) < _pages.IndexOf(_selectedPage), Direction.Backward, Direction.Forward)
                Dim e As New WizardPageChangingEventArgs(_selectedPage, value, richtung)
                RaiseEvent SelectedPageChanging(Me, e)
                If Not e.Cancel Then Zeige(value)
            End Set
        End Property
        Private Sub Zeige(seite As BaseWizardPage)
            _selectedPage = seite
            For Each p In _pages
                p.Visible = (p Is seite)
            Next
            Dim index = _pages.IndexOf(seite)
            Dim letzte = (index = _pages.Count - 1)
            _titel.Text = seite.Text
            _zurueck.Enabled = index > 0
            _weiter.Visible = Not letzte
            _fertig.Visible = letzte
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            PerformLayout()
        End Sub
        Protected Overrides Function CreateControlsInstance() As ControlCollection
            Return New SeitenSammlung(Me)
        End Function
        ''' <summary>
        ''' Pages added to the wizard's controls go into its content area.
        ''' </summary>
        Private Class SeitenSammlung
            Inherits ControlCollection
            Private _wizard As WizardControl
            Public Sub New(wizard As WizardControl)
                MyBase.New(wizard)
                _wizard = wizard
            End Sub
            Public Overrides Sub Add(value As Control)
                If TypeOf value Is BaseWizardPage Then
                    value.Dock = DockStyle.Fill
                    _wizard._inhalt.Controls.Add(value)
                Else
                    MyBase.Add(value)
                End If
            End Sub
        End Class
        Private Sub SeitenGeaendert(sender As Object, e As EventArgs) Handles _pages.Changed
            If _pages.Count > 0 Then Zeige(_pages(0))
        End Sub
        Private Sub Weiter(sender As Object, e As EventArgs) Handles _weiter.Click
            Dim index = _pages.IndexOf(_selectedPage)
            If index < _pages.Count - 1 Then SelectedPage = _pages(index + 1)
        End Sub
        Private Sub Zurueck(sender As Object, e As EventArgs) Handles _zurueck.Click
            Dim index = _pages.IndexOf(_selectedPage)
            If index > 0 Then SelectedPage = _pages(index - 1)
        End Sub
        Private Sub Fertig(sender As Object, e As EventArgs) Handles _fertig.Click
            RaiseEvent FinishClick(Me, New CancelEventArgs)
        End Sub
        Private Sub Abbrechen(sender As Object, e As EventArgs) Handles _abbrechen.Click
            Dim form = FindForm()
            If form IsNot Nothing Then form.DialogResult = DialogResult.Cancel
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _selectedPage IsNot Nothing Then Zeige(_selectedPage)
        End Sub
    End Class
End Namespace
