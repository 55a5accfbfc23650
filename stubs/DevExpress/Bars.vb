' Stand-in for DevExpress: tool and status bars, built on a Windows Forms ToolStrip and StatusStrip.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars
    Public Enum BarItemPaintStyle
        [Standard]
        Caption
        CaptionInMenu
        CaptionGlyph
    End Enum
    Public Enum BarItemLinkAlignment
        [Default]
        Left
        Right
    End Enum
    Public Enum BarLinkUserDefines
        None
        Width
    End Enum
    Public Enum BarDockStyle
        None
        Left
        Top
        Right
        Bottom
    End Enum
    Public Enum BarCanDockStyle
        All
        Top
        Bottom
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Private _item As BarItem
        Public Sub New(item As BarItem)
            _item = item
        End Sub
        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property
        Public ReadOnly Property Link As Object
            Get
                Return _item
            End Get
        End Property
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemAppearance
        Private _normal As New AppearanceObject
        Public ReadOnly Property Normal As AppearanceObject
            Get
                Return _normal
            End Get
        End Property
    End Class

    Public MustInherit Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private _id As Integer
        Private _name As String
        Private _imageOptions As New ImageOptions
        Private _paintStyle As BarItemPaintStyle
        Private _alignment As BarItemLinkAlignment
        Private _itemAppearance As New BarItemAppearance
        Private _eintrag As ToolStripItem
        Public Event ItemClick As ItemClickEventHandler

        ''' <summary>
        ''' Setting it from another thread is passed to the bar's thread.
        ''' </summary>
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If _eintrag Is Nothing OrElse TypeOf _eintrag Is ToolStripControlHost Then Return
                Dim leiste = _eintrag.Owner
                If leiste IsNot Nothing AndAlso leiste.IsHandleCreated AndAlso leiste.InvokeRequired Then
                    leiste.BeginInvoke(New Action(Sub() _eintrag.Text = value))
                Else
                    _eintrag.Text = value
                End If
            End Set
        End Property
        Public Property Id As Integer
            Get
                Return _id
            End Get
            Set(value As Integer)
                _id = value
            End Set
        End Property
        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property
        Public ReadOnly Property ImageOptions As ImageOptions
            Get
                Return _imageOptions
            End Get
        End Property
        Public Property PaintStyle As BarItemPaintStyle
            Get
                Return _paintStyle
            End Get
            Set(value As BarItemPaintStyle)
                _paintStyle = value
            End Set
        End Property
        Public Property Alignment As BarItemLinkAlignment
            Get
                Return _alignment
            End Get
            Set(value As BarItemLinkAlignment)
                _alignment = value
            End Set
        End Property
        Public ReadOnly Property ItemAppearance As BarItemAppearance
            Get
                Return _itemAppearance
            End Get
        End Property
        ''' <summary>
        ''' The bar entry that shows this item.
        ''' </summary>
        Public ReadOnly Property Eintrag As ToolStripItem
            Get
                Return _eintrag
            End Get
        End Property
        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
        Friend Function ErzeugeEintrag(breite As Integer) As ToolStripItem
            _eintrag = NeuerEintrag(breite)
            If Not TypeOf _eintrag Is ToolStripControlHost Then _eintrag.Text = _caption
            If _itemAppearance.Normal.Font IsNot Nothing Then _eintrag.Font = _itemAppearance.Normal.Font
            AddHandler _eintrag.Click, Sub() PerformClick()
            Return _eintrag
        End Function
        Protected MustOverride Function NeuerEintrag(breite As Integer) As ToolStripItem
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Protected Overrides Function NeuerEintrag(breite As Integer) As ToolStripItem
            Return New ToolStripButton
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem
        Protected Overrides Function NeuerEintrag(breite As Integer) As ToolStripItem
            Return New ToolStripStatusLabel
        End Function
    End Class

    ''' <summary>
    ''' An editor in a bar; with a date editor, EditValue is the chosen date.
    ''' </summary>
    Public Class BarEditItem
        Inherits BarItem
        Private _edit As RepositoryItem
        Private _editValue As Object
        Private WithEvents _datum As DateTimePicker

        Public Property Edit As RepositoryItem
            Get
                Return _edit
            End Get
            Set(value As RepositoryItem)
                _edit = value
            End Set
        End Property
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                _editValue = value
                If _datum IsNot Nothing AndAlso TypeOf value Is Date Then _datum.Value = CDate(value)
            End Set
        End Property
        Protected Overrides Function NeuerEintrag(breite As Integer) As ToolStripItem
            If TypeOf _edit Is RepositoryItemDateEdit Then
                _datum = New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = Math.Max(breite, 130)}
                If TypeOf _editValue Is Date Then _datum.Value = CDate(_editValue)
                Return New ToolStripControlHost(_datum)
            End If
            Return New ToolStripLabel
        End Function
        Private Sub DatumGewaehlt(sender As Object, e As EventArgs) Handles _datum.ValueChanged
            _editValue = _datum.Value
        End Sub
    End Class

    Public Class LinkPersistInfo
        Private _item As BarItem
        Private _width As Integer
        Public Sub New(item As BarItem)
            _item = item
        End Sub
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer)
            _item = item
            _width = width
        End Sub
        Public ReadOnly Property Item As BarItem
            Get
                Return _item
            End Get
        End Property
        Public ReadOnly Property Width As Integer
            Get
                Return _width
            End Get
        End Property
    End Class

    Public Class LinkPersistInfoCollection
        Inherits List(Of LinkPersistInfo)
    End Class

    Public Class BarOptions
        Private _allowQuickCustomization As Boolean = True
        Private _drawDragBorder As Boolean = True
        Private _useWholeRow As Boolean
        Private _disableClose As Boolean
        Private _disableCustomization As Boolean
        Private _drawBorder As Boolean = True
        Private _multiLine As Boolean
        Public Property AllowQuickCustomization As Boolean
            Get
                Return _allowQuickCustomization
            End Get
            Set(value As Boolean)
                _allowQuickCustomization = value
            End Set
        End Property
        Public Property DrawDragBorder As Boolean
            Get
                Return _drawDragBorder
            End Get
            Set(value As Boolean)
                _drawDragBorder = value
            End Set
        End Property
        Public Property UseWholeRow As Boolean
            Get
                Return _useWholeRow
            End Get
            Set(value As Boolean)
                _useWholeRow = value
            End Set
        End Property
        Public Property DisableClose As Boolean
            Get
                Return _disableClose
            End Get
            Set(value As Boolean)
                _disableClose = value
            End Set
        End Property
        Public Property DisableCustomization As Boolean
            Get
                Return _disableCustomization
            End Get
            Set(value As Boolean)
                _disableCustomization = value
            End Set
        End Property
        Public Property DrawBorder As Boolean
            Get
                Return _drawBorder
            End Get
            Set(value As Boolean)
                _drawBorder = value
            End Set
        End Property
        Public Property MultiLine As Boolean
            Get
                Return _multiLine
            End Get
            Set(value As Boolean)
                _multiLine = value
            End Set
        End Property
    End Class

    Public Class Bar
        Private _barName As String
        Private _canDockStyle As BarCanDockStyle
        Private _dockCol As Integer
        Private _dockRow As Integer
        Private _dockStyle As BarDockStyle
        Private _linksPersistInfo As New LinkPersistInfoCollection
        Private _optionsBar As New BarOptions
        Private _text As String

        Public Property BarName As String
            Get
                Return _barName
            End Get
            Set(value As String)
                _barName = value
            End Set
        End Property
        Public Property CanDockStyle As BarCanDockStyle
            Get
                Return _canDockStyle
            End Get
            Set(value As BarCanDockStyle)
                _canDockStyle = value
            End Set
        End Property
        Public Property DockCol As Integer
            Get
                Return _dockCol
            End Get
            Set(value As Integer)
                _dockCol = value
            End Set
        End Property
        Public Property DockRow As Integer
            Get
                Return _dockRow
            End Get
            Set(value As Integer)
                _dockRow = value
            End Set
        End Property
        Public Property DockStyle As BarDockStyle
            Get
                Return _dockStyle
            End Get
            Set(value As BarDockStyle)
                _dockStyle = value
            End Set
        End Property
        Public ReadOnly Property LinksPersistInfo As LinkPersistInfoCollection
            Get
                Return _linksPersistInfo
            End Get
        End Property
        Public ReadOnly Property OptionsBar As BarOptions
            Get
                Return _optionsBar
            End Get
        End Property
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property
        ''' <summary>
        ''' The linked items in order, as a tool strip (or a status strip for the bottom bar).
        ''' </summary>
        Friend Function ErzeugeLeiste() As ToolStrip
            Dim leiste As ToolStrip = If(_dockStyle = BarDockStyle.Bottom, New StatusStrip, New ToolStrip)
            leiste.Dock = Windows.Forms.DockStyle.Fill
            leiste.GripStyle = ToolStripGripStyle.Hidden
            For Each link In _linksPersistInfo
                leiste.Items.Add(link.Item.ErzeugeEintrag(link.Width))
            Next
            Return leiste
        End Function
    End Class

    Public Class BarDockControl
        Inherits Panel
        Private _manager As BarManager
        Public Property Manager As BarManager
            Get
                Return _manager
            End Get
            Set(value As BarManager)
                _manager = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Puts each bar into the dock control on its side when initialisation ends.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Private _bars As New List(Of Bar)
        Private _dockControls As New List(Of BarDockControl)
        Private _items As New List(Of BarItem)
        Private _repositoryItems As New RepositoryItemCollection
        Private _form As Control
        Private _mainMenu As Bar
        Private _statusBar As Bar
        Private _maxItemId As Integer

        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property Bars As List(Of Bar)
            Get
                Return _bars
            End Get
        End Property
        Public ReadOnly Property DockControls As List(Of BarDockControl)
            Get
                Return _dockControls
            End Get
        End Property
        Public ReadOnly Property Items As List(Of BarItem)
            Get
                Return _items
            End Get
        End Property
        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property
        Public Property Form As Control
            Get
                Return _form
            End Get
            Set(value As Control)
                _form = value
            End Set
        End Property
        Public Property MainMenu As Bar
            Get
                Return _mainMenu
            End Get
            Set(value As Bar)
                _mainMenu = value
            End Set
        End Property
        Public Property StatusBar As Bar
            Get
                Return _statusBar
            End Get
            Set(value As Bar)
                _statusBar = value
            End Set
        End Property
        Public Property MaxItemId As Integer
            Get
                Return _maxItemId
            End Get
            Set(value As Integer)
                _maxItemId = value
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each bar In _bars
                Dim seite = If(bar.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)
                Dim ziel = _dockControls.FirstOrDefault(Function(d) d.Dock = seite)
                If ziel Is Nothing Then Continue For
                Dim leiste = bar.ErzeugeLeiste()
                ziel.Controls.Add(leiste)
                ziel.Height = Math.Max(ziel.Height, leiste.PreferredSize.Height)
            Next
        End Sub
    End Class
End Namespace
