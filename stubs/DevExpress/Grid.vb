' Stand-in for DevExpress: the data grid, built on a Windows Forms DataGridView (GridView) and
' panels of cards (CardView).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid
    Public Class ControlNavigator
        Private _margin As Padding
        Public Property Margin As Padding
            Get
                Return _margin
            End Get
            Set(value As Padding)
                _margin = value
            End Set
        End Property
    End Class

    Public Class ViewCollection
        Inherits List(Of BaseView)
    End Class

    ''' <summary>
    ''' Shows its DataSource (a BindingSource or a list) through MainView.
    ''' </summary>
    Public Class GridControl
        Inherits Panel
        Implements ISupportInitialize
        Private _dataSource As Object
        Private _mainView As BaseView
        Private _viewCollection As New ViewCollection
        Private _repositoryItems As New RepositoryItemCollection
        Private _embeddedNavigator As New ControlNavigator
        Private _menuManager As Object
        Private _inInit As Boolean
        Private _mitglied As String
        Private WithEvents _verwalter As CurrencyManager

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Dim kind = TryCast(value, BindingSource)
                If kind IsNot Nothing Then
                    _mitglied = kind.DataMember
                    AddHandler kind.DataMemberChanged, Sub() If kind.DataMember <> "" Then _mitglied = kind.DataMember
                    AddHandler kind.DataSourceChanged, Sub() ElternVerfolgen(kind)
                    ElternVerfolgen(kind)
                End If
                Dim anbieter = TryCast(value, ICurrencyManagerProvider)
                _verwalter = If(anbieter Is Nothing, Nothing, anbieter.CurrencyManager)
                Anzeigen()
            End Set
        End Property
        Private Sub ElternVerfolgen(kind As BindingSource)
            Dim eltern = TryCast(kind.DataSource, BindingSource)
            If eltern IsNot Nothing Then AddHandler eltern.DataSourceChanged, Sub() Nachziehen(kind, eltern)
        End Sub
        ''' <summary>
        ''' A BindingSource over a member of another one follows that one's data: Mono drops the member
        ''' while the parent has no data yet and never reads it again, so the grid sets it anew.
        ''' </summary>
        Private Sub Nachziehen(kind As BindingSource, eltern As BindingSource)
            If String.IsNullOrEmpty(_mitglied) OrElse eltern.Count = 0 Then Return
            Dim mitglied = _mitglied
            kind.DataMember = ""
            kind.DataMember = mitglied
            Anzeigen()
        End Sub
        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(value As BaseView)
                _mainView = value
                Anzeigen()
            End Set
        End Property
        Public ReadOnly Property ViewCollection As ViewCollection
            Get
                Return _viewCollection
            End Get
        End Property
        Public ReadOnly Property RepositoryItems As RepositoryItemCollection
            Get
                Return _repositoryItems
            End Get
        End Property
        Public ReadOnly Property EmbeddedNavigator As ControlNavigator
            Get
                Return _embeddedNavigator
            End Get
        End Property
        Public Property MenuManager As Object
            Get
                Return _menuManager
            End Get
            Set(value As Object)
                _menuManager = value
            End Set
        End Property
        Public Sub BeginUpdate()
            SuspendLayout()
        End Sub
        Public Sub EndUpdate()
            ResumeLayout()
        End Sub
        ''' <summary>
        ''' Reads the rows again, for a list that changed without telling.
        ''' </summary>
        Public Sub RefreshDataSource()
            If TypeOf _dataSource Is BindingSource Then
                CType(_dataSource, BindingSource).ResetBindings(False)
            Else
                Anzeigen()
            End If
        End Sub
        ''' <summary>
        ''' Mono keeps the old position when a shorter list replaces the one behind a BindingSource, so the
        ''' table and the bindings read past its end, and an empty list reports no change of the current
        ''' row. The real grid focuses the last row, or none.
        ''' </summary>
        Private Sub ListeGeaendert(sender As Object, e As ListChangedEventArgs) Handles _verwalter.ListChanged
            If _verwalter.Position < _verwalter.Count Then Return
            Dim intern = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            GetType(CurrencyManager).GetField("listposition", intern).SetValue(_verwalter, _verwalter.Count - 1)
            If _verwalter.Count = 0 Then GetType(BindingManagerBase).GetMethod("OnCurrentChanged", intern).Invoke(_verwalter, {EventArgs.Empty})
        End Sub
        Friend Sub Anzeigen()
            If _inInit OrElse _mainView Is Nothing Then Return
            _mainView.Anzeigen(Me, _dataSource)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _inInit = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _inInit = False
            Anzeigen()
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Columns
    Public Class OptionsColumn
        Private _readOnly As Boolean
        Private _showCaption As Boolean = True
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
            End Set
        End Property
        Public Property ShowCaption As Boolean
            Get
                Return _showCaption
            End Get
            Set(value As Boolean)
                _showCaption = value
            End Set
        End Property
    End Class

    Public Class GridColumn
        Private _caption As String = ""
        Private _fieldName As String = ""
        Private _fieldNameSortGroup As String
        Private _minWidth As Integer
        Private _maxWidth As Integer
        Private _name As String
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75
        Private _columnEdit As RepositoryItem
        Private _optionsColumn As New OptionsColumn
        Private _showButtonMode As ShowButtonModeEnum
        Private _displayFormat As New FormatInfo

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
            End Set
        End Property
        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(value As String)
                _fieldName = value
            End Set
        End Property
        Public Property FieldNameSortGroup As String
            Get
                Return _fieldNameSortGroup
            End Get
            Set(value As String)
                _fieldNameSortGroup = value
            End Set
        End Property
        Public Property MinWidth As Integer
            Get
                Return _minWidth
            End Get
            Set(value As Integer)
                _minWidth = value
            End Set
        End Property
        Public Property MaxWidth As Integer
            Get
                Return _maxWidth
            End Get
            Set(value As Integer)
                _maxWidth = value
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
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
            End Set
        End Property
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
            End Set
        End Property
        Public Property ColumnEdit As RepositoryItem
            Get
                Return _columnEdit
            End Get
            Set(value As RepositoryItem)
                _columnEdit = value
            End Set
        End Property
        Public ReadOnly Property OptionsColumn As OptionsColumn
            Get
                Return _optionsColumn
            End Get
        End Property
        Public Property ShowButtonMode As ShowButtonModeEnum
            Get
                Return _showButtonMode
            End Get
            Set(value As ShowButtonModeEnum)
                _showButtonMode = value
            End Set
        End Property
        Public ReadOnly Property DisplayFormat As FormatInfo
            Get
                Return _displayFormat
            End Get
        End Property
        ''' <summary>
        ''' The header text: the caption, or the field name where no caption is set.
        ''' </summary>
        Friend ReadOnly Property Kopf As String
            Get
                If Not _optionsColumn.ShowCaption Then Return ""
                Return If(String.IsNullOrEmpty(_caption), _fieldName, _caption)
            End Get
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)
        Friend Event Changed As EventHandler
        Public Shadows Sub AddRange(columns As GridColumn())
            MyBase.AddRange(columns)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowButtonModeEnum
        [Default]
        ShowAlways
        ShowOnlyInEditor
    End Enum
    Public Enum ShowFilterPanelMode
        [Default]
        ShowAlways
        Never
    End Enum
    Public Enum ScrollVisibility
        Never
        Always
        Auto
    End Enum

    ''' <summary>
    ''' The view settings the designers set; Editable, ReadOnly and ShowIndicator shape the display.
    ''' </summary>
    Public Class ViewOptions
        Private _editable As Boolean = True
        Private _readOnly As Boolean
        Private _allowAddRows As DefaultBoolean = DefaultBoolean.Default
        Private _autoHorzWidth As Boolean
        Private _enableAppearanceFocusedCell As Boolean = True
        Private _showGroupPanel As Boolean = True
        Private _showIndicator As Boolean = True
        Private _showFilterPanelMode As ShowFilterPanelMode
        Private _showQuickCustomizeButton As Boolean = True
        Private _enableMasterViewMode As Boolean = True
        Private _alwaysVisible As Boolean
        Private _showPrintExportProgress As Boolean = True

        Public Property Editable As Boolean
            Get
                Return _editable
            End Get
            Set(value As Boolean)
                _editable = value
            End Set
        End Property
        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
            End Set
        End Property
        Public Property AllowAddRows As DefaultBoolean
            Get
                Return _allowAddRows
            End Get
            Set(value As DefaultBoolean)
                _allowAddRows = value
            End Set
        End Property
        Public Property AutoHorzWidth As Boolean
            Get
                Return _autoHorzWidth
            End Get
            Set(value As Boolean)
                _autoHorzWidth = value
            End Set
        End Property
        Public Property EnableAppearanceFocusedCell As Boolean
            Get
                Return _enableAppearanceFocusedCell
            End Get
            Set(value As Boolean)
                _enableAppearanceFocusedCell = value
            End Set
        End Property
        Public Property ShowGroupPanel As Boolean
            Get
                Return _showGroupPanel
            End Get
            Set(value As Boolean)
                _showGroupPanel = value
            End Set
        End Property
        Public Property ShowIndicator As Boolean
            Get
                Return _showIndicator
            End Get
            Set(value As Boolean)
                _showIndicator = value
            End Set
        End Property
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
            Get
                Return _showFilterPanelMode
            End Get
            Set(value As ShowFilterPanelMode)
                _showFilterPanelMode = value
            End Set
        End Property
        Public Property ShowQuickCustomizeButton As Boolean
            Get
                Return _showQuickCustomizeButton
            End Get
            Set(value As Boolean)
                _showQuickCustomizeButton = value
            End Set
        End Property
        Public Property EnableMasterViewMode As Boolean
            Get
                Return _enableMasterViewMode
            End Get
            Set(value As Boolean)
                _enableMasterViewMode = value
            End Set
        End Property
        Public Property AlwaysVisible As Boolean
            Get
                Return _alwaysVisible
            End Get
            Set(value As Boolean)
                _alwaysVisible = value
            End Set
        End Property
        Public Property ShowPrintExportProgress As Boolean
            Get
                Return _showPrintExportProgress
            End Get
            Set(value As Boolean)
                _showPrintExportProgress = value
            End Set
        End Property
    End Class

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private _gridControl As GridControl
        Private _name As String
        Private _detailHeight As Integer
        Private _optionsBehavior As New ViewOptions
        Private _optionsSelection As New ViewOptions
        Private _optionsView As New ViewOptions
        Private _optionsDetail As New ViewOptions
        Private _optionsFind As New ViewOptions
        Private _optionsPrint As New ViewOptions
        Private WithEvents _columns As New GridColumnCollection
        Private _quelle As Object

        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(value As GridControl)
                _gridControl = value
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
        Public Property DetailHeight As Integer
            Get
                Return _detailHeight
            End Get
            Set(value As Integer)
                _detailHeight = value
            End Set
        End Property
        Public ReadOnly Property OptionsBehavior As ViewOptions
            Get
                Return _optionsBehavior
            End Get
        End Property
        Public ReadOnly Property OptionsSelection As ViewOptions
            Get
                Return _optionsSelection
            End Get
        End Property
        Public ReadOnly Property OptionsView As ViewOptions
            Get
                Return _optionsView
            End Get
        End Property
        Public ReadOnly Property OptionsDetail As ViewOptions
            Get
                Return _optionsDetail
            End Get
        End Property
        Public ReadOnly Property OptionsFind As ViewOptions
            Get
                Return _optionsFind
            End Get
        End Property
        Public ReadOnly Property OptionsPrint As ViewOptions
            Get
                Return _optionsPrint
            End Get
        End Property
        Public ReadOnly Property Columns As GridColumnCollection
            Get
                Return _columns
            End Get
        End Property
        ''' <summary>
        ''' The visible columns in the order of their VisibleIndex.
        ''' </summary>
        Protected ReadOnly Property SichtbareSpalten As List(Of GridColumn)
            Get
                Return _columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
            End Get
        End Property
        Protected ReadOnly Property Quelle As Object
            Get
                Return _quelle
            End Get
        End Property
        Protected ReadOnly Property Zeilen As IList
            Get
                If _quelle Is Nothing Then Return New List(Of Object)
                Return CType(ListBindingHelper.GetList(_quelle), IList)
            End Get
        End Property
        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim zeilen = Me.Zeilen
            If rowHandle < 0 OrElse rowHandle >= zeilen.Count Then Return Nothing
            Dim zeile = zeilen(rowHandle)
            Dim eigenschaft = TypeDescriptor.GetProperties(zeile)(fieldName)
            Return If(eigenschaft Is Nothing, Nothing, eigenschaft.GetValue(zeile))
        End Function
        Friend Sub Anzeigen(grid As GridControl, quelle As Object)
            _gridControl = grid
            _quelle = quelle
            Aufbauen(grid)
        End Sub
        Protected MustOverride Sub Aufbauen(grid As GridControl)
        Private Sub SpaltenGeaendert(sender As Object, e As EventArgs) Handles _columns.Changed
            If _gridControl IsNot Nothing Then _gridControl.Anzeigen()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public MustInherit Class ColumnView
        Inherits BaseView
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Private _rowHandle As Integer
        Private _column As GridColumn
        Private _appearance As New AppearanceObject
        Public Sub New(rowHandle As Integer, column As GridColumn)
            _rowHandle = rowHandle
            _column = column
        End Sub
        Public ReadOnly Property RowHandle As Integer
            Get
                Return _rowHandle
            End Get
        End Property
        Public ReadOnly Property Column As GridColumn
            Get
                Return _column
            End Get
        End Property
        Public ReadOnly Property Appearance As AppearanceObject
            Get
                Return _appearance
            End Get
        End Property
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    ''' <summary>
    ''' Rows and columns in a DataGridView; a plain RepositoryItemButtonEdit column becomes a button per row.
    ''' </summary>
    Public Class GridView
        Inherits ColumnView
        Private WithEvents _tabelle As DataGridView
        Private _spalten As New Dictionary(Of DataGridViewColumn, GridColumn)
        Public Event RowCellStyle As RowCellStyleEventHandler

        ''' <summary>
        ''' The table as shown.
        ''' </summary>
        Public ReadOnly Property Tabelle As DataGridView
            Get
                Return _tabelle
            End Get
        End Property
        Protected Overrides Sub Aufbauen(grid As GridControl)
            If _tabelle Is Nothing Then
                _tabelle = New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False, .AllowUserToAddRows = False,
                    .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False,
                    .BackgroundColor = SystemColors.Window}
                grid.Controls.Add(_tabelle)
            End If
            _tabelle.RowHeadersVisible = OptionsView.ShowIndicator
            _tabelle.ReadOnly = Not OptionsBehavior.Editable OrElse OptionsBehavior.ReadOnly
            Dim eigenschaften = If(Quelle Is Nothing, Nothing, ListBindingHelper.GetListItemProperties(Quelle))
            _tabelle.DataSource = Nothing
            _tabelle.Columns.Clear()
            _spalten.Clear()
            For Each spalte In SichtbareSpalten
                Dim typ = If(eigenschaften Is Nothing OrElse eigenschaften(spalte.FieldName) Is Nothing, Nothing, eigenschaften(spalte.FieldName).PropertyType)
                Dim neu As DataGridViewColumn
                If spalte.ColumnEdit IsNot Nothing AndAlso spalte.ColumnEdit.GetType() Is GetType(RepositoryItemButtonEdit) Then
                    neu = New DataGridViewButtonColumn With {.Text = "X", .UseColumnTextForButtonValue = True}
                ElseIf typ Is GetType(Boolean) Then
                    neu = New DataGridViewCheckBoxColumn With {.DataPropertyName = spalte.FieldName}
                Else
                    neu = New DataGridViewTextBoxColumn With {.DataPropertyName = spalte.FieldName}
                    If spalte.DisplayFormat.FormatString <> "" Then
                        neu.DefaultCellStyle.Format = spalte.DisplayFormat.FormatString
                    ElseIf TypeOf spalte.ColumnEdit Is RepositoryItemTimeEdit Then
                        neu.DefaultCellStyle.Format = "t"
                    End If
                End If
                neu.Name = spalte.Name
                neu.HeaderText = spalte.Kopf
                neu.Width = Math.Max(spalte.Width, 30)
                neu.ReadOnly = spalte.OptionsColumn.ReadOnly
                _tabelle.Columns.Add(neu)
                _spalten(neu) = spalte
            Next
            _tabelle.DataSource = Quelle
        End Sub
        Public Sub MoveLast()
            If _tabelle Is Nothing OrElse _tabelle.Rows.Count = 0 OrElse _tabelle.Columns.Count = 0 Then Return
            _tabelle.CurrentCell = _tabelle.Rows(_tabelle.Rows.Count - 1).Cells(0)
        End Sub
        ''' <summary>
        ''' Presses the button of a button column in one row, as a click on it does.
        ''' </summary>
        Public Sub DrueckeKnopf(zeile As Integer, spalte As GridColumn)
            ZelleGeklickt(_tabelle, New DataGridViewCellEventArgs(_spalten.First(Function(p) p.Value Is spalte).Key.Index, zeile))
        End Sub
        Private Sub ZelleGeklickt(sender As Object, e As DataGridViewCellEventArgs) Handles _tabelle.CellContentClick
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim spalte = _spalten(_tabelle.Columns(e.ColumnIndex))
            If TypeOf _tabelle.Columns(e.ColumnIndex) Is DataGridViewButtonColumn Then
                _tabelle.CurrentCell = _tabelle.Rows(e.RowIndex).Cells(e.ColumnIndex)
                CType(spalte.ColumnEdit, RepositoryItemButtonEdit).DrueckeKnopf(Me)
            End If
        End Sub
        Private Sub ZelleFormatieren(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles _tabelle.CellFormatting
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim args As New RowCellStyleEventArgs(e.RowIndex, _spalten(_tabelle.Columns(e.ColumnIndex)))
            RaiseEvent RowCellStyle(Me, args)
            If Not args.Appearance.BackColor.IsEmpty Then e.CellStyle.BackColor = args.Appearance.BackColor
        End Sub
        Private Sub Datenfehler(sender As Object, e As DataGridViewDataErrorEventArgs) Handles _tabelle.DataError
            e.ThrowException = False
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Card
    ''' <summary>
    ''' One card per row: a box titled by CardCaptionFormat listing the visible columns.
    ''' </summary>
    Public Class CardView
        Inherits ColumnView
        Private _cardCaptionFormat As String = "Record N {0}"
        Private _cardWidth As Integer = 200
        Private _vertScrollVisibility As ScrollVisibility
        Private _karten As FlowLayoutPanel

        Public Property CardCaptionFormat As String
            Get
                Return _cardCaptionFormat
            End Get
            Set(value As String)
                _cardCaptionFormat = value
            End Set
        End Property
        Public Property CardWidth As Integer
            Get
                Return _cardWidth
            End Get
            Set(value As Integer)
                _cardWidth = value
            End Set
        End Property
        Public Property VertScrollVisibility As ScrollVisibility
            Get
                Return _vertScrollVisibility
            End Get
            Set(value As ScrollVisibility)
                _vertScrollVisibility = value
            End Set
        End Property
        ''' <summary>
        ''' The cards as shown.
        ''' </summary>
        Public ReadOnly Property Karten As FlowLayoutPanel
            Get
                Return _karten
            End Get
        End Property
        Protected Overrides Sub Aufbauen(grid As GridControl)
            If _karten Is Nothing Then
                _karten = New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False}
                grid.Controls.Add(_karten)
            End If
            _karten.Controls.Clear()
            Dim spalten = SichtbareSpalten
            Dim zeilen = Me.Zeilen
            For i = 0 To zeilen.Count - 1
                Dim erste = If(spalten.Count > 0, GetRowCellValue(i, spalten(0).FieldName), Nothing)
                Dim karte As New GroupBox With {.Text = String.Format(_cardCaptionFormat, i + 1, erste), .Width = _cardWidth, .Height = 30 + spalten.Count * 24}
                For j = 0 To spalten.Count - 1
                    karte.Controls.Add(New Label With {.AutoSize = True, .Location = New Point(8, 22 + j * 24),
                        .Text = $"{spalten(j).Kopf}: {GetRowCellValue(i, spalten(j).FieldName)}"})
                Next
                _karten.Controls.Add(karte)
            Next
        End Sub
    End Class
End Namespace
