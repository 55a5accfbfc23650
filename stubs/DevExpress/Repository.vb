' Stand-in for DevExpress: editor settings (repository items) and editor button types.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Glyph
        Combo
    End Enum
    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum
    Public Enum BorderStyles
        NoBorder
    End Enum
    Public Enum ShowDropDown
        Never
    End Enum
    Public Enum PictureSizeMode
        Squeeze
    End Enum
    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    Public Class EditorButtonImageOptions
        Inherits ImageOptions
    End Class

    Public Class EditorButton
        ''' <summary>
        ''' Every argument of both constructors is dropped, so a button here has no kind, caption or
        ''' image; DevExpress stores them on the EditorButton.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines)
        End Sub
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut, appearance As AppearanceObject, appearanceHovered As AppearanceObject,
                       appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject, toolTip As String, tag As Object, superTip As Object, toolTipAnchor As ToolTipAnchor)
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits List(Of EditorButton)
    End Class

    Public Class RadioGroupItem
        Public Sub New(value As Object, description As String)
            Me.Value = value
            Me.Description = description
        End Sub
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Description As String
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)
End Namespace

Namespace DevExpress.XtraEditors.Repository
    Public Enum TimeEditStyle
        TouchUI
    End Enum
    Public Enum CalendarView
        Fluent
    End Enum

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize
        Private _readOnly As Boolean
        Friend Event Changed As EventHandler

        Public Property Name As String
        Public Property AutoHeight As Boolean = True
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
        Public ReadOnly Property Appearance As New AppearanceObject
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
        Private _nullValuePrompt As String = ""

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
        Public Property NullText As String = ""
        Public Property NullValuePrompt As String
            Get
                Return _nullValuePrompt
            End Get
            Set(value As String)
                _nullValuePrompt = value
                OnChanged()
            End Set
        End Property
        Public Property AllowNullInput As DefaultBoolean = DefaultBoolean.Default
        Public ReadOnly Property MaskSettings As New MaskSettings
        Public ReadOnly Property Mask As New MaskProperties
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _textEditStyle As TextEditStyles
        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Public ReadOnly Property Buttons As New EditorButtonCollection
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
            ' These event arguments carry no button, unlike DevExpress, whose
            ' ButtonPressedEventArgs names the button that was pressed.
            Dim e As New ButtonPressedEventArgs
            RaiseEvent ButtonPressed(sender, e)
            RaiseEvent ButtonClick(sender, e)
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit
        ''' <summary>
        ''' Items is the owning WinForms ComboBox's own list, so this item needs that owner;
        ''' DevExpress's RepositoryItemComboBox has a parameterless constructor and its own item
        ''' collection.
        ''' </summary>
        Friend Sub New(owner As ComboBox)
            Items = owner.Items
        End Sub
        Public ReadOnly Property Items As ComboBox.ObjectCollection
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
        Public Property TimeEditStyle As TimeEditStyle
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemTimeEdit
        Public Property CalendarView As CalendarView
        Public Property VistaDisplayMode As DefaultBoolean
        Public Property ShowDropDown As ShowDropDown
        Public Property AllowDropDownWhenReadOnly As DefaultBoolean
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit
        Public Property IsFloatValue As Boolean = True
    End Class

    Public Class RepositoryItemHyperLinkEdit
        Inherits RepositoryItemButtonEdit
        Public Property Caption As String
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
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
        Public Property SizeMode As PictureSizeMode
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem
        Public ReadOnly Property Items As New RadioGroupItemCollection
        Public Property Columns As Integer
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
