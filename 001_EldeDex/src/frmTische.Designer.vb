<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTische
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.bsTische = New System.Windows.Forms.BindingSource(Me.components)
        Me.gcTische = New DevExpress.XtraGrid.GridControl()
        Me.gvTische = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBezeichnung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSitzplaetze = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAktiviert = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colLoeschen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.sbNeuerTisch = New DevExpress.XtraEditors.SimpleButton()
        Me.sbSpeichern = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.bsTische, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcTische, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvTische, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bsTische
        '
        Me.bsTische.DataSource = GetType(OnlineTischreservierunglib.Models.Datenbank.Tische)
        '
        'gcTische
        '
        Me.gcTische.DataSource = Me.bsTische
        Me.gcTische.Location = New System.Drawing.Point(12, 56)
        Me.gcTische.MainView = Me.gvTische
        Me.gcTische.Name = "gcTische"
        Me.gcTische.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1})
        Me.gcTische.Size = New System.Drawing.Size(500, 300)
        Me.gcTische.TabIndex = 1
        Me.gcTische.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvTische})
        '
        'gvTische
        '
        Me.gvTische.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBezeichnung, Me.colSitzplaetze, Me.colAktiviert, Me.colLoeschen})
        Me.gvTische.GridControl = Me.gcTische
        Me.gvTische.Name = "gvTische"
        Me.gvTische.OptionsView.ShowGroupPanel = False
        Me.gvTische.OptionsView.ShowIndicator = False
        '
        'colBezeichnung
        '
        Me.colBezeichnung.Caption = "Bezeichnung"
        Me.colBezeichnung.FieldName = "Bezeichnung"
        Me.colBezeichnung.Name = "colBezeichnung"
        Me.colBezeichnung.Visible = True
        Me.colBezeichnung.VisibleIndex = 0
        Me.colBezeichnung.Width = 220
        '
        'colSitzplaetze
        '
        Me.colSitzplaetze.Caption = "Sitzplätze"
        Me.colSitzplaetze.FieldName = "Sitzplaetze"
        Me.colSitzplaetze.Name = "colSitzplaetze"
        Me.colSitzplaetze.Visible = True
        Me.colSitzplaetze.VisibleIndex = 1
        Me.colSitzplaetze.Width = 120
        '
        'colAktiviert
        '
        Me.colAktiviert.Caption = "Aktiviert"
        Me.colAktiviert.FieldName = "Aktiviert"
        Me.colAktiviert.Name = "colAktiviert"
        Me.colAktiviert.Visible = True
        Me.colAktiviert.VisibleIndex = 2
        Me.colAktiviert.Width = 80
        '
        'colLoeschen
        '
        Me.colLoeschen.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.colLoeschen.Name = "colLoeschen"
        Me.colLoeschen.OptionsColumn.ShowCaption = False
        Me.colLoeschen.Visible = True
        Me.colLoeschen.VisibleIndex = 3
        Me.colLoeschen.Width = 40
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'sbNeuerTisch
        '
        Me.sbNeuerTisch.Location = New System.Drawing.Point(12, 12)
        Me.sbNeuerTisch.Name = "sbNeuerTisch"
        Me.sbNeuerTisch.Size = New System.Drawing.Size(500, 38)
        Me.sbNeuerTisch.TabIndex = 0
        Me.sbNeuerTisch.Text = "Neuer Tisch"
        '
        'sbSpeichern
        '
        Me.sbSpeichern.ImageOptions.SvgImage = My.Resources.Resources.save
        Me.sbSpeichern.Location = New System.Drawing.Point(12, 362)
        Me.sbSpeichern.Name = "sbSpeichern"
        Me.sbSpeichern.Size = New System.Drawing.Size(500, 43)
        Me.sbSpeichern.TabIndex = 2
        Me.sbSpeichern.Text = "Speichern"
        '
        'frmTische
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 417)
        Me.Controls.Add(Me.sbSpeichern)
        Me.Controls.Add(Me.gcTische)
        Me.Controls.Add(Me.sbNeuerTisch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmTische"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tische"
        CType(Me.bsTische, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcTische, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvTische, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bsTische As System.Windows.Forms.BindingSource
    Friend WithEvents gcTische As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvTische As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colBezeichnung As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSitzplaetze As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAktiviert As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLoeschen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents sbNeuerTisch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sbSpeichern As DevExpress.XtraEditors.SimpleButton
End Class
