' Stand-in for DevExpress: reports with bands, labels, pictures and QR codes, drawn onto a page
' and shown in a preview window. The QR code itself is drawn by the QRCoder package.
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode

Namespace DevExpress.XtraPrinting
    Public Enum TextAlignment
        TopLeft
        MiddleLeft
        MiddleCenter
        MiddleRight
    End Enum
    Public Enum ImageSizeMode
        Normal
        StretchImage
        ZoomImage
    End Enum

    Public Class PaddingInfo
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraPrinting.BarCode
    Public Enum QRCodeCompactionMode
        AlphaNumeric
        Numeric
        [Byte]
    End Enum
    Public Enum QRCodeErrorCorrectionLevel
        L
        M
        Q
        H
    End Enum

    Public Class QRCodeGenerator
        Private _compactionMode As QRCodeCompactionMode
        Private _errorCorrectionLevel As QRCodeErrorCorrectionLevel = QRCodeErrorCorrectionLevel.M
        Public Property CompactionMode As QRCodeCompactionMode
            Get
                Return _compactionMode
            End Get
            Set(value As QRCodeCompactionMode)
                _compactionMode = value
            End Set
        End Property
        Public Property ErrorCorrectionLevel As QRCodeErrorCorrectionLevel
            Get
                Return _errorCorrectionLevel
            End Get
            Set(value As QRCodeErrorCorrectionLevel)
                _errorCorrectionLevel = value
            End Set
        End Property
        ''' <summary>
        ''' The QR code of the text as a picture, drawn by QRCoder.
        ''' </summary>
        Friend Function Zeichne(text As String) As Image
            Using generator As New QRCoder.QRCodeGenerator()
                Dim stufe = CType([Enum].Parse(GetType(QRCoder.QRCodeGenerator.ECCLevel), _errorCorrectionLevel.ToString()), QRCoder.QRCodeGenerator.ECCLevel)
                Dim daten = generator.CreateQrCode(text, stufe)
                Dim png = New QRCoder.PngByteQRCode(daten).GetGraphic(10)
                Return Image.FromStream(New MemoryStream(png))
            End Using
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Class ExpressionBinding
        Private _eventName As String
        Private _propertyName As String
        Private _expression As String
        Public Sub New(eventName As String, propertyName As String, expression As String)
            _eventName = eventName
            _propertyName = propertyName
            _expression = expression
        End Sub
        Public ReadOnly Property PropertyName As String
            Get
                Return _propertyName
            End Get
        End Property
        Public ReadOnly Property Expression As String
            Get
                Return _expression
            End Get
        End Property
    End Class

    Public Class StylePriority
        Private _useFont As Boolean = True
        Private _useTextAlignment As Boolean = True
        Public Property UseFont As Boolean
            Get
                Return _useFont
            End Get
            Set(value As Boolean)
                _useFont = value
            End Set
        End Property
        Public Property UseTextAlignment As Boolean
            Get
                Return _useTextAlignment
            End Get
            Set(value As Boolean)
                _useTextAlignment = value
            End Set
        End Property
    End Class

    Public Class XRControl
        Inherits Component
        Private _name As String
        Private _locationFloat As New PointFloat(0, 0)
        Private _sizeF As SizeF
        Private _padding As PaddingInfo
        Private _expressionBindings As New List(Of ExpressionBinding)
        Private _stylePriority As New StylePriority
        Private _textAlignment As TextAlignment
        Private _font As Font
        Private _text As String = ""

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property
        Public Property LocationFloat As PointFloat
            Get
                Return _locationFloat
            End Get
            Set(value As PointFloat)
                _locationFloat = value
            End Set
        End Property
        Public Property SizeF As SizeF
            Get
                Return _sizeF
            End Get
            Set(value As SizeF)
                _sizeF = value
            End Set
        End Property
        Public Property Padding As PaddingInfo
            Get
                Return _padding
            End Get
            Set(value As PaddingInfo)
                _padding = value
            End Set
        End Property
        Public ReadOnly Property ExpressionBindings As List(Of ExpressionBinding)
            Get
                Return _expressionBindings
            End Get
        End Property
        Public ReadOnly Property StylePriority As StylePriority
            Get
                Return _stylePriority
            End Get
        End Property
        Public Property TextAlignment As TextAlignment
            Get
                Return _textAlignment
            End Get
            Set(value As TextAlignment)
                _textAlignment = value
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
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
        Protected ReadOnly Property Rechteck As RectangleF
            Get
                Return New RectangleF(_locationFloat.X, _locationFloat.Y, _sizeF.Width, _sizeF.Height)
            End Get
        End Property
        ''' <summary>
        ''' Sets each bound property from the data object's field named in brackets, e.g. "[Url]".
        ''' </summary>
        Friend Sub Binden(daten As Object)
            For Each bindung In _expressionBindings
                Dim feld = bindung.Expression.Trim("["c, "]"c)
                Dim eigenschaft = If(daten Is Nothing, Nothing, TypeDescriptor.GetProperties(daten)(feld))
                If eigenschaft Is Nothing Then Continue For
                Dim ziel = Me.GetType().GetProperty(bindung.PropertyName)
                Dim wert = eigenschaft.GetValue(daten)
                If ziel.PropertyType Is GetType(String) Then wert = If(wert Is Nothing, "", wert.ToString())
                ziel.SetValue(Me, wert)
            Next
        End Sub
        Friend Overridable Sub Zeichne(g As Graphics, standardSchrift As Font)
        End Sub
    End Class

    Public Class XRLabel
        Inherits XRControl
        Private _multiline As Boolean
        Public Property Multiline As Boolean
            Get
                Return _multiline
            End Get
            Set(value As Boolean)
                _multiline = value
            End Set
        End Property
        Friend Overrides Sub Zeichne(g As Graphics, standardSchrift As Font)
            Using format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(Text, If(Font, standardSchrift), Brushes.Black, Rechteck, format)
            End Using
        End Sub
    End Class

    Public Class XRBarCode
        Inherits XRControl
        Private _autoModule As Boolean
        Private _showText As Boolean = True
        Private _symbology As QRCodeGenerator
        Public Property AutoModule As Boolean
            Get
                Return _autoModule
            End Get
            Set(value As Boolean)
                _autoModule = value
            End Set
        End Property
        Public Property ShowText As Boolean
            Get
                Return _showText
            End Get
            Set(value As Boolean)
                _showText = value
            End Set
        End Property
        Public Property Symbology As QRCodeGenerator
            Get
                Return _symbology
            End Get
            Set(value As QRCodeGenerator)
                _symbology = value
            End Set
        End Property
        Friend Overrides Sub Zeichne(g As Graphics, standardSchrift As Font)
            If String.IsNullOrEmpty(Text) OrElse _symbology Is Nothing Then Return
            Using bild = _symbology.Zeichne(Text)
                Dim r = Rechteck
                Dim seite = Math.Min(r.Width, r.Height)
                g.DrawImage(bild, r.X + (r.Width - seite) / 2, r.Y + (r.Height - seite) / 2, seite, seite)
            End Using
        End Sub
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Private _sizing As ImageSizeMode
        Private _imageSource As Byte()
        Public Property Sizing As ImageSizeMode
            Get
                Return _sizing
            End Get
            Set(value As ImageSizeMode)
                _sizing = value
            End Set
        End Property
        Public Property ImageSource As Byte()
            Get
                Return _imageSource
            End Get
            Set(value As Byte())
                _imageSource = value
            End Set
        End Property
        Friend Overrides Sub Zeichne(g As Graphics, standardSchrift As Font)
            If _imageSource Is Nothing Then Return
            Using bild = Image.FromStream(New MemoryStream(_imageSource))
                Dim r = Rechteck
                Dim faktor = Math.Min(r.Width / bild.Width, r.Height / bild.Height)
                Dim w = bild.Width * faktor, h = bild.Height * faktor
                g.DrawImage(bild, r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h)
            End Using
        End Sub
    End Class

    Public Class Band
        Inherits XRControl
        Private _heightF As Single = 100
        Private _controls As New List(Of XRControl)
        Public Property HeightF As Single
            Get
                Return _heightF
            End Get
            Set(value As Single)
                _heightF = value
            End Set
        End Property
        Public ReadOnly Property Controls As List(Of XRControl)
            Get
                Return _controls
            End Get
        End Property
        Friend Overridable ReadOnly Property Reihenfolge As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

    Public Class TopMarginBand
        Inherits Band
    End Class
    Public Class ReportHeaderBand
        Inherits Band
        Friend Overrides ReadOnly Property Reihenfolge As Integer
            Get
                Return 1
            End Get
        End Property
    End Class
    Public Class DetailBand
        Inherits Band
        Friend Overrides ReadOnly Property Reihenfolge As Integer
            Get
                Return 2
            End Get
        End Property
    End Class
    Public Class BottomMarginBand
        Inherits Band
        Friend Overrides ReadOnly Property Reihenfolge As Integer
            Get
                Return 3
            End Get
        End Property
    End Class

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize
        Private _bands As New List(Of Band)
        Private _componentStorage As New List(Of IComponent)
        Private _dataSource As Object
        Private _font As New Font("Arial", 9.75!)
        Private _pageHeight As Integer = 1100
        Private _pageWidth As Integer = 850
        Private _paperKind As Printing.PaperKind
        Private _version As String

        Public ReadOnly Property Bands As List(Of Band)
            Get
                Return _bands
            End Get
        End Property
        Public ReadOnly Property ComponentStorage As List(Of IComponent)
            Get
                Return _componentStorage
            End Get
        End Property
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value
            End Set
        End Property
        Public Property PageHeight As Integer
            Get
                Return _pageHeight
            End Get
            Set(value As Integer)
                _pageHeight = value
            End Set
        End Property
        Public Property PageWidth As Integer
            Get
                Return _pageWidth
            End Get
            Set(value As Integer)
                _pageWidth = value
            End Set
        End Property
        Public Property PaperKind As Printing.PaperKind
            Get
                Return _paperKind
            End Get
            Set(value As Printing.PaperKind)
                _paperKind = value
            End Set
        End Property
        Public Property Version As String
            Get
                Return _version
            End Get
            Set(value As String)
                _version = value
            End Set
        End Property
        ''' <summary>
        ''' Binds every control to the data and draws the page, one pixel per hundredth of an inch.
        ''' </summary>
        Friend Function ErzeugeSeite() As Bitmap
            Dim daten = If(TypeOf _dataSource Is Global.DevExpress.DataAccess.ObjectBinding.ObjectDataSource, CType(_dataSource, Global.DevExpress.DataAccess.ObjectBinding.ObjectDataSource).DataSource, _dataSource)
            If TypeOf daten Is Type Then daten = Nothing
            Dim seite As New Bitmap(_pageWidth, _pageHeight)
            Using g = Graphics.FromImage(seite)
                g.Clear(Color.White)
                Dim oben As Single = 0
                For Each band In _bands.OrderBy(Function(b) b.Reihenfolge)
                    Dim zustand = g.Save()
                    g.TranslateTransform(100, oben)
                    For Each c In band.Controls
                        c.Binden(daten)
                        c.Zeichne(g, _font)
                    Next
                    g.Restore(zustand)
                    oben += band.HeightF
                Next
            End Using
            Return seite
        End Function
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The preview window: the report's page as drawn, under a bar with a button that closes it.
    ''' </summary>
    Public Class Vorschau
        Inherits Form
        Private _report As XtraReport
        Private _seite As Bitmap
        Public Sub New(report As XtraReport)
            _report = report
            _seite = report.ErzeugeSeite()
            Text = "Vorschau"
            Size = New Size(900, 900)
            Dim flaeche As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
            flaeche.Controls.Add(New PictureBox With {.Image = _seite, .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(10, 10)})
            Controls.Add(flaeche)
            Dim leiste As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            leiste.Items.Add("Schließen", Nothing, Sub() Close())
            Controls.Add(leiste)
        End Sub
        Public ReadOnly Property Report As XtraReport
            Get
                Return _report
            End Get
        End Property
        Public ReadOnly Property Seite As Bitmap
            Get
                Return _seite
            End Get
        End Property
    End Class

    Public Class ReportPrintTool
        Private _report As XtraReport
        Public Sub New(report As XtraReport, createDocument As Boolean)
            _report = report
        End Sub
        Public Sub ShowPreviewDialog()
            Using fenster As New Vorschau(_report)
                fenster.ShowDialog()
            End Using
        End Sub
    End Class
End Namespace
