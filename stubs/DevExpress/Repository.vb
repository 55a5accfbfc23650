' Stand-in for DevExpress: editor settings (repository items) and editor button types.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Glyph
        Combo
        Ellipsis
    End Enum
    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum
    Public Enum BorderStyles
        [Default]
        NoBorder
    End Enum
    Public Enum ShowDropDown
        SingleClick
        DoubleClick
        Never
    End Enum
    Public Enum PictureSizeMode
        Clip
        Stretch
        Zoom
        Squeeze
    End Enum
    Public Enum CameraMenuItemVisibility
        Auto
        Always
        Never
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    Public Class EditorButton
        Private _kind As ButtonPredefines
        Private _caption As String = ""
        Private _imageOptions As New EditorButtonImageOptions
        Public Sub New(kind As ButtonPredefines)
            _kind = kind
        End Sub
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As AppearanceObject, appearanceHovered As AppearanceObject,
                       appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject, toolTip As String, tag As Object, superTip As Object, toolTipAnchor As ToolTipAnchor)
            _kind = kind
            _caption = caption
            _imageOptions = imageOptions
        End Sub
        Public ReadOnly Property Kind As ButtonPredefines
            Get
                Return _kind
            End Get
        End Property
        Public ReadOnly Property Caption As String
            Get
                Return _caption
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    Public Class RadioGroupItem
        Private _value As Object
        Private _description As String
        Public Sub New(value As Object, description As String)
            _value = value
            _description = description
        End Sub
        Public ReadOnly Property Value As Object
            Get
                Return _value
            End Get
        End Property
        Public ReadOnly Property Description As String
            Get
                Return _description
            End Get
        End Property
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Private _button As EditorButton
        Public Sub New(button As EditorButton)
            _button = button
        End Sub
        Public ReadOnly Property Button As EditorButton
            Get
                Return _button
            End Get
        End Property
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Enum TimeEditStyle
        SpinButtons
        TouchUI
    End Enum
    Public Enum CalendarView
        [Default]
        Classic
        Fluent
    End Enum

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private _name As String
        Private _autoHeight As Boolean = True
        Private _readOnly As Boolean
        Private _borderStyle As BorderStyles
        Private _appearance As New AppearanceObject
        Friend Event Changed As EventHandler

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property
        Public Property AutoHeight As Boolean
            Get
                Return _autoHeight
            End Get
            Set(value As Boolean)
                _autoHeight = value
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                OnChanged()
            End Set
        End Property
        Public Property BorderStyle As BorderStyles
            Get
                Return _borderStyle
            End Get
            Set(value As BorderStyles)
                _borderStyle = value
            End Set
        End Property
        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Private _useSystemPasswordChar As Boolean
        Private _beepOnError As Boolean
        Private _nullText As String = ""
        Private _nullValuePrompt As String = ""
        Private _allowNullInput As DefaultBoolean = DefaultBoolean.Default
        Private _maskSettings As New MaskSettings
        Private _mask As New MaskProperties

        Public Property UseSystemPasswordChar As Boolean
            Get
                Return _useSystemPasswordChar
            End Get
            Set(value As Boolean)
                _useSystemPasswordChar = value
                OnChanged()
            End Set
        End Property
        Public Property BeepOnError As Boolean
            Get
                Return _beepOnError
            End Get
            Set(value As Boolean)
                _beepOnError = value
            End Set
        End Property
        Public Property NullText As String
            Get
                Return _nullText
            End Get
            Set(value As String)
                _nullText = value
                OnChanged()
            End Set
        End Property
        Public Property NullValuePrompt As String
            Get
                Return _nullValuePrompt
            End Get
            Set(value As String)
                _nullValuePrompt = value
                OnChanged()
            End Set
        End Property
        Public Property AllowNullInput As DefaultBoolean
            Get
                Return _allowNullInput
            End Get
            Set(value As DefaultBoolean)
                _allowNullInput = value
            End Set
        End Property
        Public ReadOnly Property MaskSettings As MaskSettings
            Get
                Return _maskSettings
            End Get
        End Property
        Public ReadOnly Property Mask As MaskProperties
            Get
                Return _mask
            End Get
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _buttons As New EditorButtonCollection
        Private _textEditStyle As TextEditStyles
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public ReadOnly Property Buttons As EditorButtonCollection
            Get
                Return _buttons
            End Get
        End Property
        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(value As TextEditStyles)
                _textEditStyle = value
                OnChanged()
            End Set
        End Property
        ''' <summary>
        ''' A press of the editor's first button: ButtonPressed, then ButtonClick.
        ''' </summary>
        Friend Sub DrueckeKnopf(sender As Object)
            Dim e As New ButtonPressedEventArgs(If(_buttons.Count > 0, _buttons(0), Nothing))
            RaiseEvent ButtonPressed(sender, e)
            RaiseEvent ButtonClick(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        Private _items As ComboBox.ObjectCollection
        Friend Sub New(owner As ComboBox)
            _items = owner.Items
        End Sub
        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _items
            End Get
        End Property
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Private _timeEditStyle As TimeEditStyle
        Public Property TimeEditStyle As TimeEditStyle
            Get
                Return _timeEditStyle
            End Get
            Set(value As TimeEditStyle)
                _timeEditStyle = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Private _calendarTimeProperties As New RepositoryItemTimeEdit
        Private _calendarView As CalendarView
        Private _vistaDisplayMode As DefaultBoolean
        Private _showDropDown As ShowDropDown
        Private _allowDropDownWhenReadOnly As DefaultBoolean
        Public ReadOnly Property CalendarTimeProperties As RepositoryItemTimeEdit
            Get
                Return _calendarTimeProperties
            End Get
        End Property
        Public Property CalendarView As CalendarView
            Get
                Return _calendarView
            End Get
            Set(value As CalendarView)
                _calendarView = value
            End Set
        End Property
        Public Property VistaDisplayMode As DefaultBoolean
            Get
                Return _vistaDisplayMode
            End Get
            Set(value As DefaultBoolean)
                _vistaDisplayMode = value
            End Set
        End Property
        Public Property ShowDropDown As ShowDropDown
            Get
                Return _showDropDown
            End Get
            Set(value As ShowDropDown)
                _showDropDown = value
            End Set
        End Property
        Public Property AllowDropDownWhenReadOnly As DefaultBoolean
            Get
                Return _allowDropDownWhenReadOnly
            End Get
            Set(value As DefaultBoolean)
                _allowDropDownWhenReadOnly = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Private _isFloatValue As Boolean = True
        Public Property IsFloatValue As Boolean
            Get
                Return _isFloatValue
            End Get
            Set(value As Boolean)
                _isFloatValue = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
        Private _caption As String
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
            End Set
        End Property
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
        Private _caption As String = ""
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Private _showCameraMenuItem As CameraMenuItemVisibility
        Private _sizeMode As PictureSizeMode
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
            Get
                Return _showCameraMenuItem
            End Get
            Set(value As CameraMenuItemVisibility)
                _showCameraMenuItem = value
            End Set
        End Property
        Public Property SizeMode As PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As PictureSizeMode)
                _sizeMode = value
                OnChanged()
            End Set
        End Property
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Private _items As New RadioGroupItemCollection
        Private _columns As Integer
        Public ReadOnly Property Items As RadioGroupItemCollection
            Get
                Return _items
            End Get
        End Property
        Public Property Columns As Integer
            Get
                Return _columns
            End Get
            Set(value As Integer)
                _columns = value
            End Set
        End Property
    End Class

    Public Class RadioGroupItemCollection
        Inherits List(Of RadioGroupItem)
        Friend Event Changed As EventHandler
        Public Shadows Sub AddRange(items As RadioGroupItem())
            MyBase.AddRange(items)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemCollection
        Inherits List(Of RepositoryItem)
    End Class
End Namespace
