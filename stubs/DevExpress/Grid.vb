' Stand-in for DevExpress: the data grid, built on a Windows Forms DataGridView (GridView) and
' panels of cards (CardView).
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid
    Public Class ControlNavigator
        Public Property Margin As Padding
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
        Public ReadOnly Property ViewCollection As New ViewCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        Public Property MenuManager As Object
        ''' <summary>
        ''' Only the panel's layout is suspended here, whereas the real BeginUpdate locks the grid
        ''' against visual updates until EndUpdate is called.
        ''' </summary>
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
        Public Property [ReadOnly] As Boolean
        Public Property ShowCaption As Boolean = True
    End Class

    Public Class GridColumn
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property FieldNameSortGroup As String
        ''' <summary>
        ''' MinWidth and MaxWidth are stored but never read in this stub: the shown width is Width
        ''' raised to at least 30, unlike the real grid, which keeps column widths between MinWidth
        ''' and MaxWidth.
        ''' </summary>
        Public Property MinWidth As Integer
        Public Property MaxWidth As Integer
        Public Property Name As String
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public Property ShowButtonMode As ShowButtonModeEnum
        Public ReadOnly Property DisplayFormat As New FormatInfo
        ''' <summary>
        ''' The header text: the caption, or the field name where no caption is set.
        ''' </summary>
        Friend ReadOnly Property Kopf As String
            Get
                If Not OptionsColumn.ShowCaption Then Return ""
                Return If(String.IsNullOrEmpty(Caption), FieldName, Caption)
            End Get
        End Property
    End Class

    Public Class GridColumnCollection
        Inherits List(Of GridColumn)
        Friend Event Changed As EventHandler
        ''' <summary>
        ''' Only AddRange makes the grid display the columns again. A column added or removed
        ''' through the inherited List methods shows only at the next rebuild, whereas the real
        ''' collection updates the view on any change.
        ''' </summary>
        Public Shadows Sub AddRange(columns As GridColumn())
            MyBase.AddRange(columns)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Base
    Public Enum ShowButtonModeEnum
        ShowAlways
    End Enum
    Public Enum ShowFilterPanelMode
        Never
    End Enum
    Public Enum ScrollVisibility
        Auto
    End Enum

    ''' <summary>
    ''' The view settings the designers set; Editable, ReadOnly and ShowIndicator shape the display.
    ''' </summary>
    Public Class ViewOptions
        Public Property Editable As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property AllowAddRows As DefaultBoolean = DefaultBoolean.Default
        Public Property AutoHorzWidth As Boolean
        Public Property EnableAppearanceFocusedCell As Boolean = True
        ''' <summary>
        ''' Of these settings, this stub reads only Editable, ReadOnly and ShowIndicator. For
        ''' example, no group panel appears even though ShowGroupPanel defaults to True, which shows
        ''' one in the real grid.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowFilterPanelMode As ShowFilterPanelMode
        Public Property ShowQuickCustomizeButton As Boolean = True
        Public Property EnableMasterViewMode As Boolean = True
        Public Property AlwaysVisible As Boolean
        Public Property ShowPrintExportProgress As Boolean = True
    End Class

    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize
        Private WithEvents _columns As New GridColumnCollection
        Private _quelle As Object

        Public Property GridControl As GridControl
        Public Property Name As String
        Public Property DetailHeight As Integer
        Public ReadOnly Property OptionsBehavior As New ViewOptions
        Public ReadOnly Property OptionsSelection As New ViewOptions
        Public ReadOnly Property OptionsView As New ViewOptions
        Public ReadOnly Property OptionsDetail As New ViewOptions
        Public ReadOnly Property OptionsFind As New ViewOptions
        Public ReadOnly Property OptionsPrint As New ViewOptions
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
            Me.GridControl = grid
            _quelle = quelle
            Aufbauen(grid)
        End Sub
        Protected MustOverride Sub Aufbauen(grid As GridControl)
        Private Sub SpaltenGeaendert(sender As Object, e As EventArgs) Handles _columns.Changed
            If Me.GridControl IsNot Nothing Then Me.GridControl.Anzeigen()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Grid
    Public Class RowCellStyleEventArgs
        Inherits EventArgs
        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Delegate Sub RowCellStyleEventHandler(sender As Object, e As RowCellStyleEventArgs)

    ''' <summary>
    ''' Rows and columns in a DataGridView; a plain RepositoryItemButtonEdit column becomes a button per row.
    ''' </summary>
    Public Class GridView
        Inherits BaseView
        Private WithEvents _tabelle As DataGridView
        Private _spalten As New Dictionary(Of DataGridViewColumn, GridColumn)
        Public Event RowCellStyle As RowCellStyleEventHandler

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
                ' Only an item of exactly this type becomes a button column labelled X. The real
                ' grid shows a text editor with the item's buttons beside the value.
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
            ' The arguments carry only the row handle, with no column or cell value as in the real
            ' grid, so a handler cannot style individual cells.
            Dim args As New RowCellStyleEventArgs(e.RowIndex)
            RaiseEvent RowCellStyle(Me, args)
            ' Only BackColor is applied. Fore colour, font and the other appearance settings that
            ' the real grid honours are ignored.
            If Not args.Appearance.BackColor.IsEmpty Then e.CellStyle.BackColor = args.Appearance.BackColor
        End Sub
        Private Sub Datenfehler(sender As Object, e As DataGridViewDataErrorEventArgs) Handles _tabelle.DataError
            ' A value that fails to convert is dropped without a message, whereas the real grid
            ' reports it through its InvalidValueException event.
            e.ThrowException = False
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraGrid.Views.Card
    ''' <summary>
    ''' One card per row: a box titled by CardCaptionFormat listing the visible columns.
    ''' </summary>
    Public Class CardView
        Inherits BaseView
        Private _karten As FlowLayoutPanel

        Public Property CardCaptionFormat As String = "Record N {0}"
        Public Property CardWidth As Integer = 200
        Public Property VertScrollVisibility As ScrollVisibility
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
                ' Cards are fixed-height boxes of read-only labels, with no focus and no editing
                ' as in the real CardView. VertScrollVisibility is ignored.
                Dim karte As New GroupBox With {.Text = String.Format(CardCaptionFormat, i + 1, erste), .Width = CardWidth, .Height = 30 + spalten.Count * 24}
                For j = 0 To spalten.Count - 1
                    karte.Controls.Add(New Label With {.AutoSize = True, .Location = New Point(8, 22 + j * 24),
                        .Text = $"{spalten(j).Kopf}: {GetRowCellValue(i, spalten(j).FieldName)}"})
                Next
                _karten.Controls.Add(karte)
            Next
        End Sub
    End Class
End Namespace
