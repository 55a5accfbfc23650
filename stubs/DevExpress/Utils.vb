' Stand-in for DevExpress: shared helper types (appearance, formats, SVG images, masks).
Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Enum ToolTipAnchor
        [Default]
        [Object]
        Cursor
    End Enum

    Public Class KeyShortcut
        Private _key As Keys
        Public Sub New(key As Keys)
            _key = key
        End Sub
    End Class

    Public Class PointFloat
        Private _x As Single
        Private _y As Single
        Public Sub New(x As Single, y As Single)
            _x = x
            _y = y
        End Sub
        Public ReadOnly Property X As Single
            Get
                Return _x
            End Get
        End Property
        Public ReadOnly Property Y As Single
            Get
                Return _y
            End Get
        End Property
    End Class

    Public Class FormatInfo
        Private _formatString As String = ""
        Private _formatType As FormatType
        Public Property FormatString As String
            Get
                Return _formatString
            End Get
            Set(value As String)
                _formatString = value
            End Set
        End Property
        Public Property FormatType As FormatType
            Get
                Return _formatType
            End Get
            Set(value As FormatType)
                _formatType = value
            End Set
        End Property
    End Class

    Public Class AppearanceOptions
        Private _useFont As Boolean
        Private _useBackColor As Boolean
        Private _useTextOptions As Boolean
        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
            End Set
        End Property
        Public Property UseBackColor As Boolean
            Get
                Return _useBackColor
            End Get
            Set(value As Boolean)
                _useBackColor = value
            End Set
        End Property
        Public Property UseTextOptions As Boolean
            Get
                Return _useTextOptions
            End Get
            Set(value As Boolean)
                _useTextOptions = value
            End Set
        End Property
    End Class

    Public Class TextOptions
        Private _hAlignment As HorzAlignment
        Friend Event Changed As EventHandler
        Public Property HAlignment As HorzAlignment
            Get
                Return _hAlignment
            End Get
            Set(value As HorzAlignment)
                _hAlignment = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Colours, font and alignment. A control that owns it applies each change to itself.
    ''' </summary>
    Public Class AppearanceObject
        Private _backColor As Color
        Private _font As Font
        Private _options As New AppearanceOptions
        Private WithEvents _textOptions As New TextOptions
        Public Event Changed As EventHandler

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public ReadOnly Property Options As AppearanceOptions
            Get
                Return _options
            End Get
        End Property
        Public ReadOnly Property TextOptions As TextOptions
            Get
                Return _textOptions
            End Get
        End Property
        Private Sub TextOptionsChanged(sender As Object, e As EventArgs) Handles _textOptions.Changed
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Puts the set font and background colour on a control; an empty colour gives the normal one.
        ''' </summary>
        Friend Sub ApplyTo(c As Control)
            If _font IsNot Nothing Then c.Font = _font
            If _backColor.IsEmpty Then
                c.ResetBackColor()
                If TypeOf c Is ButtonBase Then CType(c, ButtonBase).UseVisualStyleBackColor = True
            Else
                c.BackColor = _backColor
            End If
        End Sub
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class ImageOptions
        Private _svgImage As Svg.SvgImage
        Public Property SvgImage As Svg.SvgImage
            Get
                Return _svgImage
            End Get
            Set(value As Svg.SvgImage)
                _svgImage = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.Utils.Svg
    ''' <summary>
    ''' An SVG icon as read from a resource stream; the stand-in keeps its text and draws nothing.
    ''' </summary>
    Public Class SvgImage
        Private _inhalt As String
        Public Sub New(stream As Stream)
            Using reader As New StreamReader(stream)
                _inhalt = reader.ReadToEnd()
            End Using
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data.Mask
    Public Class RegExpMaskManager
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Class MaskSettings
        Private _werte As New Dictionary(Of String, Object)
        Public Sub [Set](name As String, value As Object)
            _werte(name) = value
        End Sub
    End Class

    Public Class MaskProperties
        Private _editMask As String
        Public Property EditMask As String
            Get
                Return _editMask
            End Get
            Set(value As String)
                _editMask = value
            End Set
        End Property
    End Class
End Namespace
