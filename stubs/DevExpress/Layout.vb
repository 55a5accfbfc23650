' Stand-in for DevExpress: the layout control. Its controls stay where the designer placed them;
' each item's text stands as a caption left of its control, each group's text above the group.
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout.Utils
    Public Class Padding
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraLayout
    Public Enum SizeConstraintsType
        [Default]
        SupportHorzAlignment
        Custom
    End Enum
    Public Enum TextAlignModeItem
        UseParentOptions
        AutoSize
        CustomSize
    End Enum

    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize
        Private _name As String
        Private _location As Point
        Private _size As Size
        Private _text As String = ""
        Private _textVisible As Boolean = True
        Private _textSize As Size
        Private _minSize As Size
        Private _allowHotTrack As Boolean

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property
        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
            End Set
        End Property
        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
            End Set
        End Property
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
            End Set
        End Property
        Public Property TextVisible As Boolean
            Get
                Return _textVisible
            End Get
            Set(value As Boolean)
                _textVisible = value
            End Set
        End Property
        Public Property TextSize As Size
            Get
                Return _textSize
            End Get
            Set(value As Size)
                _textSize = value
            End Set
        End Property
        Public Property MinSize As Size
            Get
                Return _minSize
            End Get
            Set(value As Size)
                _minSize = value
            End Set
        End Property
        Public Property AllowHotTrack As Boolean
            Get
                Return _allowHotTrack
            End Get
            Set(value As Boolean)
                _allowHotTrack = value
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Private _control As Control
        Private _sizeConstraintsType As SizeConstraintsType
        Private _textAlignMode As TextAlignModeItem
        Private _textToControlDistance As Integer = 5
        Private _contentHorzAlignment As HorzAlignment

        Public Property Control As Control
            Get
                Return _control
            End Get
            Set(value As Control)
                _control = value
            End Set
        End Property
        Public Property SizeConstraintsType As SizeConstraintsType
            Get
                Return _sizeConstraintsType
            End Get
            Set(value As SizeConstraintsType)
                _sizeConstraintsType = value
            End Set
        End Property
        Public Property TextAlignMode As TextAlignModeItem
            Get
                Return _textAlignMode
            End Get
            Set(value As TextAlignModeItem)
                _textAlignMode = value
            End Set
        End Property
        Public Property TextToControlDistance As Integer
            Get
                Return _textToControlDistance
            End Get
            Set(value As Integer)
                _textToControlDistance = value
            End Set
        End Property
        Public Property ContentHorzAlignment As HorzAlignment
            Get
                Return _contentHorzAlignment
            End Get
            Set(value As HorzAlignment)
                _contentHorzAlignment = value
            End Set
        End Property
    End Class

    Public Class SimpleSeparator
        Inherits BaseLayoutItem
        Private _spacing As Utils.Padding
        Public Property Spacing As Utils.Padding
            Get
                Return _spacing
            End Get
            Set(value As Utils.Padding)
                _spacing = value
            End Set
        End Property
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Private _items As New List(Of BaseLayoutItem)
        Private _enableIndentsWithoutBorders As DefaultBoolean
        Private _groupBordersVisible As Boolean = True

        Public ReadOnly Property Items As List(Of BaseLayoutItem)
            Get
                Return _items
            End Get
        End Property
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
            Get
                Return _enableIndentsWithoutBorders
            End Get
            Set(value As DefaultBoolean)
                _enableIndentsWithoutBorders = value
            End Set
        End Property
        Public Property GroupBordersVisible As Boolean
            Get
                Return _groupBordersVisible
            End Get
            Set(value As Boolean)
                _groupBordersVisible = value
            End Set
        End Property
    End Class

    Public Class CustomizationFormOptions
        Private _designTimeCustomizationFormPositionAndSize As Rectangle
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
            Get
                Return _designTimeCustomizationFormPositionAndSize
            End Get
            Set(value As Rectangle)
                _designTimeCustomizationFormPositionAndSize = value
            End Set
        End Property
    End Class

    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize
        Private _root As LayoutControlGroup
        Private _optionsCustomizationForm As New CustomizationFormOptions

        Public Property Root As LayoutControlGroup
            Get
                Return _root
            End Get
            Set(value As LayoutControlGroup)
                _root = value
            End Set
        End Property
        Public ReadOnly Property OptionsCustomizationForm As CustomizationFormOptions
            Get
                Return _optionsCustomizationForm
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If _root IsNot Nothing Then Beschriften(_root, Point.Empty)
        End Sub
        Private Sub Beschriften(gruppe As LayoutControlGroup, ursprung As Point)
            Dim lage = ursprung + New Size(gruppe.Location)
            If gruppe.TextVisible AndAlso gruppe.Text <> "" AndAlso gruppe IsNot _root Then
                Controls.Add(New Label With {.Text = gruppe.Text, .AutoSize = True, .Location = lage + New Size(14, 16), .Font = New Font(Font, FontStyle.Bold)})
            End If
            For Each item In gruppe.Items
                If TypeOf item Is LayoutControlGroup Then
                    Beschriften(CType(item, LayoutControlGroup), lage)
                ElseIf TypeOf item Is LayoutControlItem Then
                    Dim eintrag = CType(item, LayoutControlItem)
                    If eintrag.Control Is Nothing OrElse Not eintrag.TextVisible OrElse eintrag.Text = "" Then Continue For
                    Dim c = eintrag.Control
                    Controls.Add(New Label With {.Text = eintrag.Text, .AutoSize = False, .Size = New Size(eintrag.TextSize.Width, c.Height),
                        .Location = New Point(c.Left - eintrag.TextSize.Width - eintrag.TextToControlDistance, c.Top), .TextAlign = ContentAlignment.MiddleLeft})
                End If
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraSplashScreen
    Public Interface IOverlaySplashScreenHandle
        Sub Close()
    End Interface

    ''' <summary>
    ''' The overlay is a plain busy state: the control takes no input and shows the wait cursor; closing
    ''' it leaves the control as enabled as it was, e.g. still blocked by a modal dialog.
    ''' </summary>
    Public NotInheritable Class SplashScreenManager
        Private Class OverlayHandle
            Implements IOverlaySplashScreenHandle
            Private _owner As Control
            Private _warAktiv As Boolean
            Public Sub New(owner As Control)
                _owner = owner
                _warAktiv = owner.Enabled
                _owner.UseWaitCursor = True
                _owner.Enabled = False
            End Sub
            Public Sub Close() Implements IOverlaySplashScreenHandle.Close
                _owner.Enabled = _warAktiv
                _owner.UseWaitCursor = False
            End Sub
        End Class

        Public Shared Function ShowOverlayForm(owner As Control) As IOverlaySplashScreenHandle
            Return New OverlayHandle(owner)
        End Function
        Public Shared Sub CloseOverlayForm(handle As IOverlaySplashScreenHandle)
            If handle IsNot Nothing Then handle.Close()
        End Sub
    End Class
End Namespace

Namespace DevExpress.DataAccess.ObjectBinding
    Public Class ObjectDataSource
        Inherits Component
        Implements ISupportInitialize
        Private _dataSource As Object
        Private _name As String
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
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
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
