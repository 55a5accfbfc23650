' Stand-in for DevExpress: tool and status bars, built on a Windows Forms ToolStrip and StatusStrip.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars
    Public Enum BarItemPaintStyle
        CaptionGlyph
    End Enum
    Public Enum BarItemLinkAlignment
        Right
    End Enum
    Public Enum BarLinkUserDefines
        Width
    End Enum
    Public Enum BarDockStyle
        Top
        Bottom
    End Enum
    Public Enum BarCanDockStyle
        Bottom
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemAppearance
        Public ReadOnly Property Normal As New AppearanceObject
    End Class

    Public MustInherit Class BarItem
        Inherits Component
        Private _caption As String = ""
        Private _eintrag As ToolStripItem
        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                If _eintrag IsNot Nothing AndAlso TypeOf _eintrag IsNot ToolStripControlHost Then _eintrag.Text = value
            End Set
        End Property
        ''' <summary>
        ''' Id, Name, PaintStyle and Alignment are only stored here, and nothing reads them when the
        ''' strip item is built. A right-aligned item therefore still sits in order, unlike
        ''' DevExpress, which places it at the far end.
        ''' </summary>
        Public Property Id As Integer
        Public Property Name As String
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Property PaintStyle As BarItemPaintStyle
        Public Property Alignment As BarItemLinkAlignment
        Public ReadOnly Property ItemAppearance As New BarItemAppearance
        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs)
        End Sub
        Friend Function ErzeugeEintrag(breite As Integer) As ToolStripItem
            _eintrag = NeuerEintrag(breite)
            If Not TypeOf _eintrag Is ToolStripControlHost Then _eintrag.Text = _caption
            If ItemAppearance.Normal.Font IsNot Nothing Then _eintrag.Font = ItemAppearance.Normal.Font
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
        Private _editValue As Object
        Private WithEvents _datum As DateTimePicker

        Public Property Edit As RepositoryItem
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
            If TypeOf Edit Is RepositoryItemDateEdit Then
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
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        ''' <summary>
        ''' Only the item and the width are kept. keyTip, beginGroup, visible and mostRecentlyUsed
        ''' are ignored, so no group separator appears and hidden links still show, unlike
        ''' DevExpress, which honours them.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, keyTip As String, beginGroup As Boolean, visible As Boolean, mostRecentlyUsed As Boolean, width As Integer)
            Me.Item = item
            Me.Width = width
        End Sub
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Width As Integer
    End Class

    Public Class LinkPersistInfoCollection
        Inherits List(Of LinkPersistInfo)
    End Class

    ''' <summary>
    ''' These options are only stored and no strip reads them, unlike DevExpress, where they change
    ''' how the bar looks and behaves.
    ''' </summary>
    Public Class BarOptions
        Public Property AllowQuickCustomization As Boolean = True
        Public Property DrawDragBorder As Boolean = True
        Public Property UseWholeRow As Boolean
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawBorder As Boolean = True
        Public Property MultiLine As Boolean
    End Class

    Public Class Bar
        Public Property BarName As String
        Public Property CanDockStyle As BarCanDockStyle
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public ReadOnly Property LinksPersistInfo As New LinkPersistInfoCollection
        Public ReadOnly Property OptionsBar As New BarOptions
        Public Property Text As String
        ''' <summary>
        ''' The linked items in order, as a tool strip (or a status strip for the bottom bar).
        ''' </summary>
        Friend Function ErzeugeLeiste() As ToolStrip
            Dim leiste As ToolStrip = If(Me.DockStyle = BarDockStyle.Bottom, New StatusStrip, New ToolStrip)
            leiste.Dock = Windows.Forms.DockStyle.Fill
            leiste.GripStyle = ToolStripGripStyle.Hidden
            For Each link In LinksPersistInfo
                leiste.Items.Add(link.Item.ErzeugeEintrag(link.Width))
            Next
            Return leiste
        End Function
    End Class

    Public Class BarDockControl
        Inherits Panel
        Public Property Manager As BarManager
    End Class

    ''' <summary>
    ''' Puts each bar into the dock control on its side when initialisation ends.
    ''' </summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public ReadOnly Property Bars As New List(Of Bar)
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        Public ReadOnly Property Items As New List(Of BarItem)
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public Property Form As Control
        Public Property MainMenu As Bar
        Public Property StatusBar As Bar
        Public Property MaxItemId As Integer
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ''' <summary>
        ''' Bars are built only here. A bar whose side has no dock control is dropped without
        ''' notice, and DockCol, DockRow and OptionsBar are never read, unlike DevExpress, which
        ''' lays bars out by them.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each bar In Bars
                Dim seite = If(bar.DockStyle = BarDockStyle.Bottom, DockStyle.Bottom, DockStyle.Top)
                Dim ziel = DockControls.FirstOrDefault(Function(d) d.Dock = seite)
                If ziel Is Nothing Then Continue For
                Dim leiste = bar.ErzeugeLeiste()
                ziel.Controls.Add(leiste)
                ziel.Height = Math.Max(ziel.Height, leiste.PreferredSize.Height)
            Next
        End Sub
    End Class
End Namespace
