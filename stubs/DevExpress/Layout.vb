' Stand-in for DevExpress: the layout control. Its controls stay where the designer placed them;
' each item's text stands as a caption left of its control, each group's text above the group.
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout.Utils
    Public Class Padding
        ''' <summary>
        ''' The four values are discarded, unlike the real Padding, which keeps them.
        ''' </summary>
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraLayout
    Public Enum SizeConstraintsType
        Custom
    End Enum
    Public Enum TextAlignModeItem
        CustomSize
    End Enum

    Public Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize
        Public Property Name As String
        Public Property Location As Point
        Public Property Size As Size
        Public Property Text As String = ""
        Public Property TextVisible As Boolean = True
        Public Property TextSize As Size
        Public Property MinSize As Size
        Public Property AllowHotTrack As Boolean
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Public Property Control As Control
        Public Property SizeConstraintsType As SizeConstraintsType
        Public Property TextAlignMode As TextAlignModeItem
        Public Property TextToControlDistance As Integer = 5
        Public Property ContentHorzAlignment As HorzAlignment
    End Class

    Public Class SimpleSeparator
        Inherits BaseLayoutItem
        Public Property Spacing As Utils.Padding
    End Class

    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Public ReadOnly Property Items As New List(Of BaseLayoutItem)
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
        Public Property GroupBordersVisible As Boolean = True
    End Class

    Public Class CustomizationFormOptions
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle
    End Class

    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize
        Public Property Root As LayoutControlGroup
        Public ReadOnly Property OptionsCustomizationForm As New CustomizationFormOptions
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' Captions are laid out once, here. Items changed after EndInit are not labelled
            ' again, while the real control arranges itself anew.
            If Root IsNot Nothing Then Beschriften(Root, Point.Empty)
        End Sub
        Private Sub Beschriften(gruppe As LayoutControlGroup, ursprung As Point)
            Dim lage = ursprung + New Size(gruppe.Location)
            ' No frame is drawn around a group, even where GroupBordersVisible is True, which
            ' gives a bordered box in the real control.
            If gruppe.TextVisible AndAlso gruppe.Text <> "" AndAlso gruppe IsNot Root Then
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
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property DataSource As Object
        Public Property Name As String
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
