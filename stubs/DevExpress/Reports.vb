' Stand-in for DevExpress: reports with bands, labels, pictures and QR codes, drawn onto a page
' and shown in a preview window. The QR code itself is drawn by the QRCoder package.
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.BarCode

Namespace DevExpress.XtraPrinting
    Public Enum TextAlignment
        MiddleCenter
    End Enum
    Public Enum ImageSizeMode
        ZoomImage
    End Enum

    Public Class PaddingInfo
        ''' <summary>
        ''' The four padding values and the dpi are dropped, whereas DevExpress's PaddingInfo keeps
        ''' them; no control in this stub applies padding when it is drawn.
        ''' </summary>
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer, dpi As Single)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraPrinting.BarCode
    Public Enum QRCodeCompactionMode
        [Byte]
    End Enum
    Public Enum QRCodeErrorCorrectionLevel
        M
        Q
    End Enum

    Public Class QRCodeGenerator
        Public Property CompactionMode As QRCodeCompactionMode
        Public Property ErrorCorrectionLevel As QRCodeErrorCorrectionLevel = QRCodeErrorCorrectionLevel.M
        ''' <summary>
        ''' The QR code of the text as a picture, drawn by QRCoder.
        ''' </summary>
        Friend Function Zeichne(text As String) As Image
            Using generator As New QRCoder.QRCodeGenerator()
                ' Only ErrorCorrectionLevel reaches QRCoder, matched by enum name (M, Q);
                ' CompactionMode is ignored here, while DevExpress uses it to choose how the text
                ' is encoded.
                Dim stufe = CType([Enum].Parse(GetType(QRCoder.QRCodeGenerator.ECCLevel), ErrorCorrectionLevel.ToString()), QRCoder.QRCodeGenerator.ECCLevel)
                Dim daten = generator.CreateQrCode(text, stufe)
                Dim png = New QRCoder.PngByteQRCode(daten).GetGraphic(10)
                Return Image.FromStream(New MemoryStream(png))
            End Using
        End Function
    End Class
End Namespace

Namespace DevExpress.XtraReports.UI
    Public Class ExpressionBinding
        Public Sub New(eventName As String, propertyName As String, expression As String)
            Me.PropertyName = propertyName
            Me.Expression = expression
        End Sub
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property Expression As String
    End Class

    Public Class StylePriority
        Public Property UseFont As Boolean = True
        Public Property UseTextAlignment As Boolean = True
    End Class

    Public Class XRControl
        Inherits Component
        Public Property Name As String
        Public Property LocationFloat As New PointFloat(0, 0)
        Public Property SizeF As SizeF
        Public Property Padding As PaddingInfo
        Public ReadOnly Property ExpressionBindings As New List(Of ExpressionBinding)
        Public ReadOnly Property StylePriority As New StylePriority
        Public Property TextAlignment As TextAlignment
        Public Property Font As Font
        Public Property Text As String = ""
        Protected ReadOnly Property Rechteck As RectangleF
            Get
                Return New RectangleF(LocationFloat.X, LocationFloat.Y, SizeF.Width, SizeF.Height)
            End Get
        End Property
        ''' <summary>
        ''' Sets each bound property from the data object's field named in brackets, e.g. "[Url]".
        ''' </summary>
        Friend Sub Binden(daten As Object)
            For Each bindung In ExpressionBindings
                ' Only a single field name in square brackets is understood, and eventName is
                ' never kept; DevExpress evaluates its full expression language, so here an
                ' expression such as "[A] + [B]" finds no property and is skipped.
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
        Public Property Multiline As Boolean
        Friend Overrides Sub Zeichne(g As Graphics, standardSchrift As Font)
            ' The text is always centred and wrapped inside the rectangle, whatever TextAlignment
            ' and Multiline say; DevExpress honours both.
            Using format As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(Text, If(Font, standardSchrift), Brushes.Black, Rechteck, format)
            End Using
        End Sub
    End Class

    Public Class XRBarCode
        Inherits XRControl
        Public Property AutoModule As Boolean
        Public Property ShowText As Boolean = True
        Public Property Symbology As QRCodeGenerator
        Friend Overrides Sub Zeichne(g As Graphics, standardSchrift As Font)
            ' ShowText and AutoModule are ignored: only the square QR image is drawn, with no text
            ' under it as DevExpress prints when ShowText is True.
            If String.IsNullOrEmpty(Text) OrElse Symbology Is Nothing Then Return
            Using bild = Symbology.Zeichne(Text)
                Dim r = Rechteck
                Dim seite = Math.Min(r.Width, r.Height)
                g.DrawImage(bild, r.X + (r.Width - seite) / 2, r.Y + (r.Height - seite) / 2, seite, seite)
            End Using
        End Sub
    End Class

    Public Class XRPictureBox
        Inherits XRControl
        Public Property Sizing As ImageSizeMode
        Public Property ImageSource As Byte()
        Friend Overrides Sub Zeichne(g As Graphics, standardSchrift As Font)
            If ImageSource Is Nothing Then Return
            Using bild = Image.FromStream(New MemoryStream(ImageSource))
                Dim r = Rechteck
                Dim faktor = Math.Min(r.Width / bild.Width, r.Height / bild.Height)
                Dim w = bild.Width * faktor, h = bild.Height * faktor
                g.DrawImage(bild, r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h)
            End Using
        End Sub
    End Class

    Public Class Band
        Inherits XRControl
        Public Property HeightF As Single = 100
        Public ReadOnly Property Controls As New List(Of XRControl)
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
        Public ReadOnly Property Bands As New List(Of Band)
        Public ReadOnly Property ComponentStorage As New List(Of IComponent)
        Public Property DataSource As Object
        Public Property Font As New Font("Arial", 9.75!)
        Public Property PageHeight As Integer = 1100
        Public Property PageWidth As Integer = 850
        Public Property PaperKind As Printing.PaperKind
        Public Property Version As String
        ''' <summary>
        ''' Binds every control to the data and draws the page, one pixel per hundredth of an inch.
        ''' </summary>
        Friend Function ErzeugeSeite() As Bitmap
            Dim daten = If(TypeOf DataSource Is Global.DevExpress.DataAccess.ObjectBinding.ObjectDataSource, CType(DataSource, Global.DevExpress.DataAccess.ObjectBinding.ObjectDataSource).DataSource, DataSource)
            If TypeOf daten Is Type Then daten = Nothing
            ' Only one page is made, and every band, the detail band too, is drawn once at a fixed
            ' left offset of 100; DevExpress repeats the detail band for each data record and
            ' breaks onto further pages.
            Dim seite As New Bitmap(PageWidth, PageHeight)
            Using g = Graphics.FromImage(seite)
                g.Clear(Color.White)
                Dim oben As Single = 0
                For Each band In Bands.OrderBy(Function(b) b.Reihenfolge)
                    Dim zustand = g.Save()
                    g.TranslateTransform(100, oben)
                    For Each c In band.Controls
                        c.Binden(daten)
                        c.Zeichne(g, Font)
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
        Public Sub New(report As XtraReport)
            Me.Report = report
            Text = "Vorschau"
            Size = New Size(900, 900)
            Dim flaeche As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.Gray}
            flaeche.Controls.Add(New PictureBox With {.Image = report.ErzeugeSeite(), .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(10, 10)})
            Controls.Add(flaeche)
            Dim leiste As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden}
            leiste.Items.Add("Schließen", Nothing, Sub() Close())
            Controls.Add(leiste)
        End Sub
        Public ReadOnly Property Report As XtraReport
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
