<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartForm))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.bsiRefresh = New DevExpress.XtraBars.BarStaticItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiNeueReservierung = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiTischBearbeitung = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiOeffnungszeiten = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.bbiLoeschen = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemHyperLinkEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit()
        Me.bsReservierungen = New System.Windows.Forms.BindingSource(Me.components)
        Me.gcReservierungen = New DevExpress.XtraGrid.GridControl()
        Me.gvReservierungen = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBestaetigt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStart = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPersonenanzahl = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTischName1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTischName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.sbVorOrtBestaetigen = New DevExpress.XtraEditors.SimpleButton()
        Me.StartFormLayoutControl1ConvertedLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.hlcURL = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.sbDatenScheinenKorrekt = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TimeEdit2 = New DevExpress.XtraEditors.TimeEdit()
        Me.TimeEdit1 = New DevExpress.XtraEditors.TimeEdit()
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.gcUser = New DevExpress.XtraGrid.GridControl()
        Me.gvUser = New DevExpress.XtraGrid.Views.Card.CardView()
        Me.colVollerName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEmail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTelefonnummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBemerkung1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleSeparator1 = New DevExpress.XtraLayout.SimpleSeparator()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GridControl1item = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsReservierungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcReservierungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvReservierungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartFormLayoutControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StartFormLayoutControl1ConvertedLayout.SuspendLayout()
        CType(Me.TimeEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar3, Me.Bar1})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.bbiNeueReservierung, Me.BarButtonItem4, Me.BarButtonItem5, Me.bbiTischBearbeitung, Me.bbiOeffnungszeiten, Me.BarEditItem2, Me.BarButtonItem3, Me.bsiRefresh, Me.bbiLoeschen, Me.BarButtonItem6, Me.BarEditItem1})
        Me.barManager1.MainMenu = Me.Bar1
        Me.barManager1.MaxItemId = 17
        Me.barManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemHyperLinkEdit1, Me.RepositoryItemHyperLinkEdit2, Me.RepositoryItemTextEdit2, Me.RepositoryItemDateEdit1})
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.bsiRefresh)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'bsiRefresh
        '
        Me.bsiRefresh.Caption = "Refresh in 30 Sekunden"
        Me.bsiRefresh.Id = 10
        Me.bsiRefresh.ItemAppearance.Normal.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bsiRefresh.ItemAppearance.Normal.Options.UseFont = True
        Me.bsiRefresh.Name = "bsiRefresh"
        '
        'Bar1
        '
        Me.Bar1.BarName = "Benutzerdefiniert 3"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.BarEditItem1, "", False, True, True, 109), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem4), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiNeueReservierung), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiTischBearbeitung), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiOeffnungszeiten), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiLoeschen), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem6)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Benutzerdefiniert 3"
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Aktualisieren"
        Me.BarButtonItem4.Id = 3
        Me.BarButtonItem4.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem4.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiNeueReservierung
        '
        Me.bbiNeueReservierung.Caption = "Neue Reservierung"
        Me.bbiNeueReservierung.Id = 2
        Me.bbiNeueReservierung.ImageOptions.SvgImage = CType(resources.GetObject("bbiNeueReservierung.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bbiNeueReservierung.Name = "bbiNeueReservierung"
        Me.bbiNeueReservierung.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiTischBearbeitung
        '
        Me.bbiTischBearbeitung.Caption = "Tische"
        Me.bbiTischBearbeitung.Id = 5
        Me.bbiTischBearbeitung.ImageOptions.SvgImage = CType(resources.GetObject("bbiTischBearbeitung.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bbiTischBearbeitung.Name = "bbiTischBearbeitung"
        Me.bbiTischBearbeitung.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiOeffnungszeiten
        '
        Me.bbiOeffnungszeiten.Caption = "Öffnungszeiten"
        Me.bbiOeffnungszeiten.Id = 6
        Me.bbiOeffnungszeiten.ImageOptions.SvgImage = CType(resources.GetObject("bbiOeffnungszeiten.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bbiOeffnungszeiten.Name = "bbiOeffnungszeiten"
        Me.bbiOeffnungszeiten.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Passwort ändern"
        Me.BarButtonItem3.Id = 9
        Me.BarButtonItem3.ImageOptions.SvgImage = My.Resources.Resources.security_key1
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bbiLoeschen
        '
        Me.bbiLoeschen.Caption = "Reservierung löschen"
        Me.bbiLoeschen.Id = 11
        Me.bbiLoeschen.ImageOptions.SvgImage = My.Resources.Resources.del
        Me.bbiLoeschen.Name = "bbiLoeschen"
        Me.bbiLoeschen.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "QR-Code"
        Me.BarButtonItem6.Id = 14
        Me.BarButtonItem6.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem6.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem6.Name = "BarButtonItem6"
        Me.BarButtonItem6.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1153, 32)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 766)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1153, 22)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 32)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 734)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1153, 32)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 734)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem1.Caption = "Einstellungen"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarButtonItem5.Caption = "Einstellungen"
        Me.BarButtonItem5.Id = 4
        Me.BarButtonItem5.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem5.Name = "BarButtonItem5"
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "link"
        Me.BarEditItem2.Edit = Me.RepositoryItemHyperLinkEdit2
        Me.BarEditItem2.Id = 8
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemHyperLinkEdit2
        '
        Me.RepositoryItemHyperLinkEdit2.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit2.Name = "RepositoryItemHyperLinkEdit2"
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Caption = "..."
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        '
        'bsReservierungen
        '
        Me.bsReservierungen.DataSource = GetType(OnlineTischreservierunglib.Models.Datenbank.Reservierungen)
        '
        'gcReservierungen
        '
        Me.gcReservierungen.DataSource = Me.bsReservierungen
        Me.gcReservierungen.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gcReservierungen.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gcReservierungen.Location = New System.Drawing.Point(24, 49)
        Me.gcReservierungen.MainView = Me.gvReservierungen
        Me.gcReservierungen.Margin = New System.Windows.Forms.Padding(4)
        Me.gcReservierungen.MenuManager = Me.barManager1
        Me.gcReservierungen.Name = "gcReservierungen"
        Me.gcReservierungen.Size = New System.Drawing.Size(712, 636)
        Me.gcReservierungen.TabIndex = 4
        Me.gcReservierungen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvReservierungen})
        '
        'gvReservierungen
        '
        Me.gvReservierungen.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBestaetigt, Me.colStart, Me.colPersonenanzahl, Me.colTischName1, Me.colTischName})
        Me.gvReservierungen.DetailHeight = 566
        Me.gvReservierungen.GridControl = Me.gcReservierungen
        Me.gvReservierungen.Name = "gvReservierungen"
        Me.gvReservierungen.OptionsBehavior.Editable = False
        Me.gvReservierungen.OptionsBehavior.ReadOnly = True
        Me.gvReservierungen.OptionsDetail.EnableMasterViewMode = False
        Me.gvReservierungen.OptionsFind.AlwaysVisible = True
        Me.gvReservierungen.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvReservierungen.OptionsView.ShowGroupPanel = False
        Me.gvReservierungen.OptionsView.ShowIndicator = False
        '
        'colBestaetigt
        '
        Me.colBestaetigt.FieldName = "Bestaetigt"
        Me.colBestaetigt.MinWidth = 30
        Me.colBestaetigt.Name = "colBestaetigt"
        Me.colBestaetigt.Visible = True
        Me.colBestaetigt.VisibleIndex = 0
        Me.colBestaetigt.Width = 90
        '
        'colStart
        '
        Me.colStart.DisplayFormat.FormatString = "t"
        Me.colStart.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colStart.FieldName = "Von"
        Me.colStart.MinWidth = 30
        Me.colStart.Name = "colStart"
        Me.colStart.Visible = True
        Me.colStart.VisibleIndex = 1
        Me.colStart.Width = 90
        '
        'colPersonenanzahl
        '
        Me.colPersonenanzahl.Caption = "Personen"
        Me.colPersonenanzahl.FieldName = "Personenanzahl"
        Me.colPersonenanzahl.Name = "colPersonenanzahl"
        Me.colPersonenanzahl.Visible = True
        Me.colPersonenanzahl.VisibleIndex = 2
        Me.colPersonenanzahl.Width = 90
        '
        'colTischName1
        '
        Me.colTischName1.Caption = "Name"
        Me.colTischName1.FieldName = "ReserviertName"
        Me.colTischName1.Name = "colTischName1"
        Me.colTischName1.Visible = True
        Me.colTischName1.VisibleIndex = 3
        '
        'colTischName
        '
        Me.colTischName.Caption = "Tisch"
        Me.colTischName.FieldName = "TischName"
        Me.colTischName.Name = "colTischName"
        Me.colTischName.Visible = True
        Me.colTischName.VisibleIndex = 4
        Me.colTischName.Width = 122
        '
        'sbVorOrtBestaetigen
        '
        Me.sbVorOrtBestaetigen.Enabled = False
        Me.sbVorOrtBestaetigen.ImageOptions.SvgImage = My.Resources.Resources.check
        Me.sbVorOrtBestaetigen.Location = New System.Drawing.Point(764, 193)
        Me.sbVorOrtBestaetigen.Margin = New System.Windows.Forms.Padding(4)
        Me.sbVorOrtBestaetigen.Name = "sbVorOrtBestaetigen"
        Me.sbVorOrtBestaetigen.Size = New System.Drawing.Size(365, 36)
        Me.sbVorOrtBestaetigen.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.sbVorOrtBestaetigen.TabIndex = 14
        Me.sbVorOrtBestaetigen.Text = "Vor-Ort bestätigen"
        '
        'StartFormLayoutControl1ConvertedLayout
        '
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.hlcURL)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.sbDatenScheinenKorrekt)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.LabelControl1)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.TimeEdit2)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.TimeEdit1)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.DateEdit1)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.LabelControl4)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.gcUser)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.sbVorOrtBestaetigen)
        Me.StartFormLayoutControl1ConvertedLayout.Controls.Add(Me.gcReservierungen)
        Me.StartFormLayoutControl1ConvertedLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StartFormLayoutControl1ConvertedLayout.Location = New System.Drawing.Point(0, 32)
        Me.StartFormLayoutControl1ConvertedLayout.Margin = New System.Windows.Forms.Padding(4)
        Me.StartFormLayoutControl1ConvertedLayout.Name = "StartFormLayoutControl1ConvertedLayout"
        Me.StartFormLayoutControl1ConvertedLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1292, 207, 1166, 890)
        Me.StartFormLayoutControl1ConvertedLayout.Root = Me.LayoutControlGroup1
        Me.StartFormLayoutControl1ConvertedLayout.Size = New System.Drawing.Size(1153, 734)
        Me.StartFormLayoutControl1ConvertedLayout.TabIndex = 5
        '
        'hlcURL
        '
        Me.hlcURL.Appearance.Options.UseTextOptions = True
        Me.hlcURL.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.hlcURL.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.hlcURL.Location = New System.Drawing.Point(572, 701)
        Me.hlcURL.Name = "hlcURL"
        Me.hlcURL.Size = New System.Drawing.Size(9, 21)
        Me.hlcURL.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.hlcURL.TabIndex = 31
        Me.hlcURL.Text = "..."
        '
        'sbDatenScheinenKorrekt
        '
        Me.sbDatenScheinenKorrekt.Enabled = False
        Me.sbDatenScheinenKorrekt.ImageOptions.SvgImage = My.Resources.Resources.check1
        Me.sbDatenScheinenKorrekt.Location = New System.Drawing.Point(764, 649)
        Me.sbDatenScheinenKorrekt.Name = "sbDatenScheinenKorrekt"
        Me.sbDatenScheinenKorrekt.Size = New System.Drawing.Size(365, 36)
        Me.sbDatenScheinenKorrekt.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.sbDatenScheinenKorrekt.TabIndex = 29
        Me.sbDatenScheinenKorrekt.Text = "Daten erscheinen korrekt"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsReservierungen, "ReserviertName", True))
        Me.LabelControl1.Location = New System.Drawing.Point(869, 166)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(260, 23)
        Me.LabelControl1.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.LabelControl1.TabIndex = 28
        Me.LabelControl1.Text = "..."
        '
        'TimeEdit2
        '
        Me.TimeEdit2.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsReservierungen, "Bis", True))
        Me.TimeEdit2.EditValue = New Date(2021, 3, 8, 0, 0, 0, 0)
        Me.TimeEdit2.Location = New System.Drawing.Point(869, 109)
        Me.TimeEdit2.MenuManager = Me.barManager1
        Me.TimeEdit2.Name = "TimeEdit2"
        Me.TimeEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TimeEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TimeEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TimeEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TimeEdit2.Properties.ReadOnly = True
        Me.TimeEdit2.Size = New System.Drawing.Size(260, 26)
        Me.TimeEdit2.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.TimeEdit2.TabIndex = 27
        '
        'TimeEdit1
        '
        Me.TimeEdit1.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsReservierungen, "Von", True))
        Me.TimeEdit1.EditValue = New Date(2021, 3, 8, 0, 0, 0, 0)
        Me.TimeEdit1.Location = New System.Drawing.Point(869, 79)
        Me.TimeEdit1.MenuManager = Me.barManager1
        Me.TimeEdit1.Name = "TimeEdit1"
        Me.TimeEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TimeEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TimeEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TimeEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TimeEdit1.Properties.ReadOnly = True
        Me.TimeEdit1.Size = New System.Drawing.Size(260, 26)
        Me.TimeEdit1.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.TimeEdit1.TabIndex = 26
        '
        'DateEdit1
        '
        Me.DateEdit1.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsReservierungen, "Von", True))
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(869, 49)
        Me.DateEdit1.MenuManager = Me.barManager1
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.AllowDropDownWhenReadOnly = DevExpress.Utils.DefaultBoolean.[False]
        Me.DateEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.DateEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DateEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.ReadOnly = True
        Me.DateEdit1.Properties.ShowDropDown = DevExpress.XtraEditors.Controls.ShowDropDown.Never
        Me.DateEdit1.Size = New System.Drawing.Size(260, 26)
        Me.DateEdit1.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.DateEdit1.TabIndex = 25
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsReservierungen, "TischName", True))
        Me.LabelControl4.Location = New System.Drawing.Point(819, 139)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(310, 23)
        Me.LabelControl4.StyleController = Me.StartFormLayoutControl1ConvertedLayout
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "..."
        '
        'gcUser
        '
        Me.gcUser.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gcUser.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.gcUser.Location = New System.Drawing.Point(764, 268)
        Me.gcUser.MainView = Me.gvUser
        Me.gcUser.Margin = New System.Windows.Forms.Padding(4)
        Me.gcUser.MenuManager = Me.barManager1
        Me.gcUser.Name = "gcUser"
        Me.gcUser.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1})
        Me.gcUser.Size = New System.Drawing.Size(365, 377)
        Me.gcUser.TabIndex = 19
        Me.gcUser.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvUser, Me.GridView2})
        '
        'gvUser
        '
        Me.gvUser.CardCaptionFormat = "Person # {0}, {1}"
        Me.gvUser.CardWidth = 300
        Me.gvUser.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colVollerName, Me.colEmail, Me.colTelefonnummer, Me.colBemerkung1})
        Me.gvUser.DetailHeight = 566
        Me.gvUser.GridControl = Me.gcUser
        Me.gvUser.Name = "gvUser"
        Me.gvUser.OptionsBehavior.AutoHorzWidth = True
        Me.gvUser.OptionsBehavior.Editable = False
        Me.gvUser.OptionsPrint.ShowPrintExportProgress = False
        Me.gvUser.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvUser.OptionsView.ShowQuickCustomizeButton = False
        Me.gvUser.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Auto
        '
        'colVollerName
        '
        Me.colVollerName.Caption = "Name"
        Me.colVollerName.FieldName = "VollerName"
        Me.colVollerName.Name = "colVollerName"
        Me.colVollerName.Visible = True
        Me.colVollerName.VisibleIndex = 0
        '
        'colEmail
        '
        Me.colEmail.Caption = "E-Mail"
        Me.colEmail.FieldName = "Email"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.Visible = True
        Me.colEmail.VisibleIndex = 1
        '
        'colTelefonnummer
        '
        Me.colTelefonnummer.Caption = "Telefonnummer"
        Me.colTelefonnummer.FieldName = "Telefonnummer"
        Me.colTelefonnummer.Name = "colTelefonnummer"
        Me.colTelefonnummer.Visible = True
        Me.colTelefonnummer.VisibleIndex = 2
        '
        'colBemerkung1
        '
        Me.colBemerkung1.Caption = "Bemerkung"
        Me.colBemerkung1.FieldName = "Bemerkung"
        Me.colBemerkung1.Name = "colBemerkung1"
        Me.colBemerkung1.Visible = True
        Me.colBemerkung1.VisibleIndex = 3
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.gcUser
        Me.GridView2.Name = "GridView2"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem9})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1153, 734)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13, Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem10, Me.SimpleSeparator1, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(740, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(393, 689)
        Me.LayoutControlGroup2.Text = "Termin"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.gcUser
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 219)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(369, 381)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.LabelControl4
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(157, 25)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(369, 27)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "Tisch"
        Me.LayoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(50, 20)
        Me.LayoutControlItem4.TextToControlDistance = 5
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.DateEdit1
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(369, 30)
        Me.LayoutControlItem6.Text = "Datum"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(93, 21)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.TimeEdit1
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(369, 30)
        Me.LayoutControlItem7.Text = "Von"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(93, 21)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.TimeEdit2
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(369, 30)
        Me.LayoutControlItem8.Text = "Bis"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(93, 21)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.sbVorOrtBestaetigen
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 144)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(369, 40)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'SimpleSeparator1
        '
        Me.SimpleSeparator1.AllowHotTrack = False
        Me.SimpleSeparator1.Location = New System.Drawing.Point(0, 184)
        Me.SimpleSeparator1.Name = "SimpleSeparator1"
        Me.SimpleSeparator1.Size = New System.Drawing.Size(369, 35)
        Me.SimpleSeparator1.Spacing = New DevExpress.XtraLayout.Utils.Padding(15, 15, 17, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.LabelControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 117)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(207, 25)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(369, 27)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "Reservert auf"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(93, 21)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.sbDatenScheinenKorrekt
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 600)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(369, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GridControl1item})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(740, 689)
        Me.LayoutControlGroup3.Text = "Terminliste"
        '
        'GridControl1item
        '
        Me.GridControl1item.Control = Me.gcReservierungen
        Me.GridControl1item.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1item.Name = "GridControl1item"
        Me.GridControl1item.Size = New System.Drawing.Size(716, 640)
        Me.GridControl1item.TextSize = New System.Drawing.Size(0, 0)
        Me.GridControl1item.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.ContentHorzAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControlItem9.Control = Me.hlcURL
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 689)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1133, 25)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.AutoHeight = False
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "BarEditItem1"
        Me.BarEditItem1.Edit = Me.RepositoryItemDateEdit1
        Me.BarEditItem1.EditValue = New Date(2021, 3, 12, 15, 34, 9, 0)
        Me.BarEditItem1.Id = 16
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.BeepOnError = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Fluent
        Me.RepositoryItemDateEdit1.MaskSettings.Set("mask", "d")
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        '
        'StartForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1153, 788)
        Me.Controls.Add(Me.StartFormLayoutControl1ConvertedLayout)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.DoubleBuffered = True
        Me.EnableAcrylicAccent = True
        Me.IconOptions.SvgImage = CType(resources.GetObject("StartForm.IconOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "StartForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SYRINEX-Online-Tischreservierung"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsReservierungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcReservierungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvReservierungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartFormLayoutControl1ConvertedLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StartFormLayoutControl1ConvertedLayout.ResumeLayout(False)
        CType(Me.TimeEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiNeueReservierung As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiTischBearbeitung As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbiOeffnungszeiten As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsReservierungen As System.Windows.Forms.BindingSource
    Friend WithEvents StartFormLayoutControl1ConvertedLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TimeEdit2 As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents TimeEdit1 As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gcUser As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvUser As DevExpress.XtraGrid.Views.Card.CardView
    Friend WithEvents colVollerName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEmail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTelefonnummer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBemerkung1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents sbVorOrtBestaetigen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcReservierungen As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvReservierungen As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colBestaetigt As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPersonenanzahl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTischName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleSeparator1 As DevExpress.XtraLayout.SimpleSeparator
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GridControl1item As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTischName1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents sbDatenScheinenKorrekt As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents hlcURL As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemHyperLinkEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsiRefresh As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bbiLoeschen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
