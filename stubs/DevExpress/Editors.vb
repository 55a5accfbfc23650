' Stand-in for DevExpress: the editors, built on Windows Forms controls.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode
        [Default]
        Horizontal
    End Enum

    Public Class FormIconOptions
        Inherits ImageOptions
    End Class

    Public Class XtraForm
        Inherits Form
        Public Sub New()
            Font = New Font(FontFamily.GenericSansSerif, 9.0!)
        End Sub
        Public ReadOnly Property IconOptions As New FormIconOptions
        Public Property EnableAcrylicAccent As Boolean
        ''' <summary>
        ''' The designers measured their layout in pixels; the stand-in keeps those pixels unscaled.
        ''' </summary>
        Public Shadows Property AutoScaleMode As AutoScaleMode
            Get
                Return MyBase.AutoScaleMode
            End Get
            Set(value As AutoScaleMode)
                ' Any assigned mode is replaced by None, unlike Form, where the assigned mode
                ' takes effect.
                MyBase.AutoScaleMode = AutoScaleMode.None
            End Set
        End Property
    End Class

    Public NotInheritable Class XtraMessageBox

        ''' <summary>
        ''' Set only by tests: answers in place of a person and sees text, caption and buttons.
        ''' Unset, the real message box shows.
        ''' </summary>
        Public Shared Property TestAntwort As Func(Of String, String, MessageBoxButtons, DialogResult)

        Public Shared Function Show(text As String) As DialogResult
            Return Show(Nothing, text, "", MessageBoxButtons.OK, MessageBoxIcon.None)
        End Function
        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return Show(Nothing, text, caption, MessageBoxButtons.OK, MessageBoxIcon.None)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return Show(Nothing, text, caption, buttons, MessageBoxIcon.None)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return Show(Nothing, text, caption, buttons, icon)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            If TestAntwort IsNot Nothing Then Return TestAntwort(text, caption, buttons)
            If owner Is Nothing Then Return MessageBox.Show(text, caption, buttons, icon)
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    Public Class XtraOpenFileDialog
        Implements IDisposable
        Private _dialog As New OpenFileDialog

        Public Property Filter As String
            Get
                Return _dialog.Filter
            End Get
            Set(value As String)
                _dialog.Filter = value
            End Set
        End Property
        Public Property FileName As String
            Get
                Return _dialog.FileName
            End Get
            Set(value As String)
                _dialog.FileName = value
            End Set
        End Property
        Public Function ShowDialog() As DialogResult
            Return _dialog.ShowDialog()
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            _dialog.Dispose()
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Private WithEvents _appearance As New AppearanceObject
        Private _autoSizeMode As LabelAutoSizeMode

        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _autoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                _autoSizeMode = value
                AutoSize = (value = LabelAutoSizeMode.Default OrElse value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property
        Public Property StyleController As Object
        Private Sub ErscheinungGeaendert(sender As Object, e As EventArgs) Handles _appearance.Changed
            If _appearance.Font IsNot Nothing Then Font = _appearance.Font
            Select Case _appearance.TextOptions.HAlignment
                Case HorzAlignment.Far
                    TextAlign = ContentAlignment.MiddleRight
                Case HorzAlignment.Center
                    TextAlign = ContentAlignment.MiddleCenter
                Case Else
                    TextAlign = ContentAlignment.MiddleLeft
            End Select
        End Sub
    End Class

    Public Class HyperlinkLabelControl
        Inherits LabelControl
        Public Sub New()
            ForeColor = Color.Blue
            Cursor = Cursors.Hand
            Font = New Font(Font, FontStyle.Underline)
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Private WithEvents _appearance As New AppearanceObject

        Public ReadOnly Property ImageOptions As New ImageOptions
        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
        Public Property StyleController As Object
        Private Sub ErscheinungGeaendert(sender As Object, e As EventArgs) Handles _appearance.Changed
            _appearance.ApplyTo(Me)
        End Sub
    End Class

    Public Class GroupControl
        Inherits GroupBox
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TextEdit
        Inherits TextBox
        Private WithEvents _properties As RepositoryItemTextEdit
        Private WithEvents _appearance As AppearanceObject
        Private WithEvents _hinweis As New Label With {.Dock = DockStyle.Fill, .ForeColor = SystemColors.GrayText, .BackColor = SystemColors.Window, .Visible = False}
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Me.New(New RepositoryItemTextEdit)
        End Sub
        Protected Sub New(properties As RepositoryItemTextEdit)
            _properties = properties
            _appearance = properties.Appearance
            Controls.Add(_hinweis)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _properties
            End Get
        End Property
        ''' <summary>
        ''' EditValue is always the Text string here, so a number or date assigned to it comes back
        ''' as its ToString text, unlike DevExpress, where EditValue keeps the assigned object.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
        Public Property MenuManager As Object
        Public Property StyleController As Object
        ''' <summary>
        ''' Setting the same text changes nothing, so a binding does not write an untouched field back.
        ''' </summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If value = MyBase.Text Then Return
                MyBase.Text = value
            End Set
        End Property
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            HinweisZeigen()
            RaiseEvent EditValueChanged(Me, e)
        End Sub
        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            HinweisZeigen()
        End Sub
        Protected Overrides Sub OnLostFocus(e As EventArgs)
            MyBase.OnLostFocus(e)
            HinweisZeigen()
        End Sub
        ''' <summary>
        ''' NullValuePrompt shows in grey while the editor is empty and not focused.
        ''' </summary>
        Private Sub HinweisZeigen()
            _hinweis.Text = _properties.NullValuePrompt
            _hinweis.Visible = Text = "" AndAlso Not Focused AndAlso _properties.NullValuePrompt <> ""
        End Sub
        Private Sub HinweisGeklickt(sender As Object, e As EventArgs) Handles _hinweis.Click
            Focus()
        End Sub
        Private Sub PropertiesChanged(sender As Object, e As EventArgs) Handles _properties.Changed
            ' A fixed '*' stands in for the system password character that DevExpress uses.
            PasswordChar = If(_properties.UseSystemPasswordChar, "*"c, ControlChars.NullChar)
            [ReadOnly] = _properties.ReadOnly
            HinweisZeigen()
        End Sub
        Private Sub ErscheinungGeaendert(sender As Object, e As EventArgs) Handles _appearance.Changed
            If _appearance.Font IsNot Nothing Then Font = _appearance.Font
        End Sub
    End Class

    Public Class MemoEdit
        Inherits TextEdit
        Public Sub New()
            Multiline = True
            ScrollBars = ScrollBars.Vertical
        End Sub
    End Class

    Public Class ComboBoxEdit
        Inherits ComboBox
        Private WithEvents _properties As RepositoryItemComboBox

        Public Sub New()
            _properties = New RepositoryItemComboBox(Me)
        End Sub
        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property
        ''' <summary>
        ''' As in TextEdit here, the value is reduced to Text, so a selected object comes back as a
        ''' string, unlike DevExpress, which returns the item itself.
        ''' </summary>
        Public Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property
        Private Sub PropertiesChanged(sender As Object, e As EventArgs) Handles _properties.Changed
            Dim wert = Text
            DropDownStyle = If(_properties.TextEditStyle = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            If Text <> wert Then Text = wert
        End Sub
    End Class

    ''' <summary>
    ''' Date and time editors on a DateTimePicker. The value is kept whole, so dates the picker
    ''' cannot show (such as year 1) survive; a time editor changes only the time of day.
    ''' </summary>
    Public MustInherit Class DatumZeitEditBase
        Inherits DateTimePicker
        Private _wert As Date
        Private _aendertSelbst As Boolean
        Public Event EditValueChanged As EventHandler
        Public Event TimeChanged As EventHandler

        Protected MustOverride ReadOnly Property NurUhrzeit As Boolean

        Public Property EditValue As Object
            Get
                Return _wert
            End Get
            Set(value As Object)
                ' Nothing and DBNull are ignored and the old value stays, unlike DevExpress, where
                ' they clear the editor.
                If value Is Nothing OrElse TypeOf value Is DBNull Then Return
                _wert = CDate(value)
                _aendertSelbst = True
                Dim anzeige = If(NurUhrzeit, Date.Today.Add(_wert.TimeOfDay), _wert)
                If anzeige >= MinDate AndAlso anzeige <= MaxDate Then Me.Value = anzeige
                _aendertSelbst = False
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
                RaiseEvent TimeChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property Time As Date
            Get
                Return _wert
            End Get
            Set(value As Date)
                EditValue = value
            End Set
        End Property
        Public Property MenuManager As Object
        Public Property StyleController As Object
        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            If _aendertSelbst Then Return
            _wert = If(NurUhrzeit, _wert.Date.Add(Value.TimeOfDay), Value)
            RaiseEvent EditValueChanged(Me, e)
            RaiseEvent TimeChanged(Me, e)
        End Sub
        Protected Sub ReadOnlyAnwenden(nurLesen As Boolean)
            ' ReadOnly disables the whole picker, unlike DevExpress, where a read-only editor
            ' stays enabled and focusable but refuses edits.
            Enabled = Not nurLesen
        End Sub
    End Class

    Public Class TimeEdit
        Inherits DatumZeitEditBase
        Private WithEvents _properties As New RepositoryItemTimeEdit
        Public Sub New()
            Format = DateTimePickerFormat.Custom
            CustomFormat = "HH:mm"
            ShowUpDown = True
        End Sub
        Protected Overrides ReadOnly Property NurUhrzeit As Boolean
            Get
                Return True
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemTimeEdit
            Get
                Return _properties
            End Get
        End Property
        Private Sub PropertiesChanged(sender As Object, e As EventArgs) Handles _properties.Changed
            ReadOnlyAnwenden(_properties.ReadOnly)
        End Sub
    End Class

    Public Class DateEdit
        Inherits DatumZeitEditBase
        Private WithEvents _properties As New RepositoryItemDateEdit
        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub
        Protected Overrides ReadOnly Property NurUhrzeit As Boolean
            Get
                Return False
            End Get
        End Property
        Public ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return _properties
            End Get
        End Property
        Private Sub PropertiesChanged(sender As Object, e As EventArgs) Handles _properties.Changed
            ReadOnlyAnwenden(_properties.ReadOnly)
        End Sub
    End Class

    Public Class CheckEdit
        Inherits CheckBox
        Private WithEvents _properties As New RepositoryItemCheckEdit
        Private WithEvents _appearance As AppearanceObject

        Public Sub New()
            _appearance = _properties.Appearance
        End Sub
        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property
        Private Sub PropertiesChanged(sender As Object, e As EventArgs) Handles _properties.Changed
            Text = _properties.Caption
        End Sub
        Private Sub ErscheinungGeaendert(sender As Object, e As EventArgs) Handles _appearance.Changed
            If _appearance.Font IsNot Nothing Then Font = _appearance.Font
        End Sub
    End Class

    ''' <summary>
    ''' Shows a picture given as an Image or as the bytes of an image file.
    ''' </summary>
    Public Class PictureEdit
        Inherits Control
        Private _bild As New PictureBox
        Private _image As Object

        Public Sub New()
            _bild.Dock = DockStyle.Fill
            _bild.SizeMode = PictureBoxSizeMode.Zoom
            _bild.BorderStyle = BorderStyle.FixedSingle
            Controls.Add(_bild)
            AddHandler DataBindings.CollectionChanged, AddressOf BindungGeaendert
        End Sub
        Public ReadOnly Property Properties As New RepositoryItemPictureEdit
        ''' <summary>
        ''' Image also accepts a byte array and decodes it, which the DevExpress Image property,
        ''' typed as Image, does not.
        ''' </summary>
        Public Property Image As Object
            Get
                Return _image
            End Get
            Set(value As Object)
                _image = value
                If TypeOf value Is Byte() Then
                    _bild.Image = Drawing.Image.FromStream(New MemoryStream(CType(value, Byte())))
                Else
                    _bild.Image = TryCast(value, Drawing.Image)
                End If
            End Set
        End Property
        ''' <summary>
        ''' A picture set on the bound item in code shows at once (Mono's bindings miss ItemChanged).
        ''' </summary>
        Private Sub BindungGeaendert(sender As Object, e As CollectionChangeEventArgs)
            Dim bindung = TryCast(e.Element, Binding)
            Dim liste = If(bindung Is Nothing, Nothing, TryCast(bindung.DataSource, IBindingList))
            If e.Action <> CollectionChangeAction.Add OrElse liste Is Nothing Then Return
            AddHandler liste.ListChanged, Sub(s, a)
                                              If a.ListChangedType = ListChangedType.ItemChanged AndAlso
                                                 (a.PropertyDescriptor Is Nothing OrElse a.PropertyDescriptor.Name = bindung.BindingMemberInfo.BindingField) Then bindung.ReadValue()
                                          End Sub
        End Sub
    End Class

    Public Class RadioGroup
        Inherits Panel
        Private WithEvents _items As RadioGroupItemCollection
        Private _knoepfe As New List(Of RadioButton)
        Private _selectedIndex As Integer = -1
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            _items = Properties.Items
        End Sub
        Public ReadOnly Property Properties As New RepositoryItemRadioGroup
        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(value As Integer)
                If _selectedIndex = value Then Return
                _selectedIndex = value
                For i = 0 To _knoepfe.Count - 1
                    _knoepfe(i).Checked = (i = value)
                Next
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End Set
        End Property
        Private Sub ItemsChanged(sender As Object, e As EventArgs) Handles _items.Changed
            For Each k In _knoepfe
                Controls.Remove(k)
            Next
            _knoepfe.Clear()
            ' Columns below 1 count as 1, and items sit at fixed steps of 300 by 30 pixels
            ' whatever the control's size, unlike DevExpress, which spreads them over the control.
            Dim spalten = Math.Max(1, Properties.Columns)
            For i = 0 To _items.Count - 1
                Dim k As New RadioButton With {.Text = _items(i).Description, .AutoSize = True, .Tag = i,
                    .Location = New Point(10 + (i Mod spalten) * 300, 10 + (i \ spalten) * 30)}
                AddHandler k.CheckedChanged, AddressOf KnopfGewaehlt
                _knoepfe.Add(k)
                Controls.Add(k)
            Next
            ' The editor's value starts as Nothing, so the first item with that value is the chosen one.
            If _selectedIndex < 0 Then SelectedIndex = _items.FindIndex(Function(i) i.Value Is Nothing)
        End Sub
        Private Sub KnopfGewaehlt(sender As Object, e As EventArgs)
            Dim k = CType(sender, RadioButton)
            If k.Checked Then SelectedIndex = CInt(k.Tag)
        End Sub
    End Class
End Namespace
