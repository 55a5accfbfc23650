' Stand-in for DevExpress: shared helper types (appearance, formats, SVG images, masks).
Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum HorzAlignment
        Center
        Far
    End Enum

    Public Enum FormatType
        DateTime
    End Enum

    Public Enum ToolTipAnchor
        [Default]
    End Enum

    Public Class KeyShortcut
        ''' <summary>
        ''' The key is not kept, unlike DevExpress's KeyShortcut, which stores it.
        ''' </summary>
        Public Sub New(key As Keys)
        End Sub
    End Class

    Public Class PointFloat
        Public Sub New(x As Single, y As Single)
            Me.X = x
            Me.Y = y
        End Sub
        Public ReadOnly Property X As Single
        Public ReadOnly Property Y As Single
    End Class

    Public Class FormatInfo
        Public Property FormatString As String = ""
        Public Property FormatType As FormatType
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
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
        ''' <summary>
        ''' Setting Font or BackColor leaves these flags False, and ApplyTo ignores them; in
        ''' DevExpress, setting either one turns on UseFont or UseBackColor.
        ''' </summary>
        Public ReadOnly Property Options As New AppearanceOptions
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
        Public Property SvgImage As Svg.SvgImage
    End Class
End Namespace

Namespace DevExpress.Utils.Svg
    ''' <summary>
    ''' An SVG icon made from a resource stream; the stand-in draws nothing.
    ''' </summary>
    Public Class SvgImage
        Public Sub New(stream As Stream)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data.Mask
    Public Class RegExpMaskManager
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Class MaskSettings
        ''' <summary>
        ''' Mask settings are thrown away here, so no mask is enforced on input as DevExpress would
        ''' enforce it.
        ''' </summary>
        Public Sub [Set](name As String, value As Object)
        End Sub
    End Class

    Public Class MaskProperties
        Public Property EditMask As String
    End Class
End Namespace
