<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmÖffnungszeiten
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.deGueltigAb = New DevExpress.XtraEditors.DateEdit()
        Me.cbTag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.teVon = New DevExpress.XtraEditors.TimeEdit()
        Me.teBis = New DevExpress.XtraEditors.TimeEdit()
        Me.sbHinzufuegen = New DevExpress.XtraEditors.SimpleButton()
        Me.bsZeiten = New System.Windows.Forms.BindingSource(Me.components)
        Me.gcZeiten = New DevExpress.XtraGrid.GridControl()
        Me.gvZeiten = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTagString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.colBis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTimeEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.colLoeschen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.sbSpeichern = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.deGueltigAb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbTag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teVon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teBis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(90, 21)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Gültig ab:"
        '
        'deGueltigAb
        '
        Me.deGueltigAb.Location = New System.Drawing.Point(108, 12)
        Me.deGueltigAb.Name = "deGueltigAb"
        Me.deGueltigAb.Size = New System.Drawing.Size(150, 28)
        Me.deGueltigAb.TabIndex = 1
        '
        'cbTag
        '
        Me.cbTag.EditValue = "Montag"
        Me.cbTag.Location = New System.Drawing.Point(12, 50)
        Me.cbTag.Name = "cbTag"
        Me.cbTag.Properties.Items.AddRange(New Object() {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag"})
        Me.cbTag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbTag.Size = New System.Drawing.Size(142, 28)
        Me.cbTag.TabIndex = 2
        '
        'teVon
        '
        Me.teVon.EditValue = New Date(2021, 3, 10, 10, 0, 0, 0)
        Me.teVon.Location = New System.Drawing.Point(162, 50)
        Me.teVon.Name = "teVon"
        Me.teVon.Size = New System.Drawing.Size(89, 28)
        Me.teVon.TabIndex = 3
        '
        'teBis
        '
        Me.teBis.EditValue = New Date(2021, 3, 10, 18, 0, 0, 0)
        Me.teBis.Location = New System.Drawing.Point(257, 50)
        Me.teBis.Name = "teBis"
        Me.teBis.Size = New System.Drawing.Size(89, 28)
        Me.teBis.TabIndex = 4
        '
        'sbHinzufuegen
        '
        Me.sbHinzufuegen.Location = New System.Drawing.Point(352, 47)
        Me.sbHinzufuegen.Name = "sbHinzufuegen"
        Me.sbHinzufuegen.Size = New System.Drawing.Size(160, 32)
        Me.sbHinzufuegen.TabIndex = 5
        Me.sbHinzufuegen.Text = "Hinzufügen"
        '
        'bsZeiten
        '
        Me.bsZeiten.DataSource = GetType(OnlineTischreservierunglib.Models.Datenbank.Oeffnungszeiten)
        '
        'gcZeiten
        '
        Me.gcZeiten.DataSource = Me.bsZeiten
        Me.gcZeiten.Location = New System.Drawing.Point(12, 86)
        Me.gcZeiten.MainView = Me.gvZeiten
        Me.gcZeiten.Name = "gcZeiten"
        Me.gcZeiten.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTimeEdit1, Me.RepositoryItemTimeEdit2, Me.RepositoryItemButtonEdit1})
        Me.gcZeiten.Size = New System.Drawing.Size(500, 270)
        Me.gcZeiten.TabIndex = 6
        Me.gcZeiten.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvZeiten})
        '
        'gvZeiten
        '
        Me.gvZeiten.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTagString, Me.colVon, Me.colBis, Me.colLoeschen})
        Me.gvZeiten.GridControl = Me.gcZeiten
        Me.gvZeiten.Name = "gvZeiten"
        Me.gvZeiten.OptionsView.ShowGroupPanel = False
        Me.gvZeiten.OptionsView.ShowIndicator = False
        '
        'colTagString
        '
        Me.colTagString.Caption = "Wochentag"
        Me.colTagString.FieldName = "TagString"
        Me.colTagString.Name = "colTagString"
        Me.colTagString.OptionsColumn.ReadOnly = True
        Me.colTagString.Visible = True
        Me.colTagString.VisibleIndex = 0
        Me.colTagString.Width = 160
        '
        'colVon
        '
        Me.colVon.ColumnEdit = Me.RepositoryItemTimeEdit1
        Me.colVon.FieldName = "Von"
        Me.colVon.Name = "colVon"
        Me.colVon.Visible = True
        Me.colVon.VisibleIndex = 1
        Me.colVon.Width = 140
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.AutoHeight = False
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'colBis
        '
        Me.colBis.ColumnEdit = Me.RepositoryItemTimeEdit2
        Me.colBis.FieldName = "Bis"
        Me.colBis.Name = "colBis"
        Me.colBis.Visible = True
        Me.colBis.VisibleIndex = 2
        Me.colBis.Width = 140
        '
        'RepositoryItemTimeEdit2
        '
        Me.RepositoryItemTimeEdit2.AutoHeight = False
        Me.RepositoryItemTimeEdit2.Name = "RepositoryItemTimeEdit2"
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
        'sbSpeichern
        '
        Me.sbSpeichern.ImageOptions.SvgImage = My.Resources.Resources.save
        Me.sbSpeichern.Location = New System.Drawing.Point(12, 362)
        Me.sbSpeichern.Name = "sbSpeichern"
        Me.sbSpeichern.Size = New System.Drawing.Size(500, 43)
        Me.sbSpeichern.TabIndex = 7
        Me.sbSpeichern.Text = "Speichern"
        '
        'frmÖffnungszeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 417)
        Me.Controls.Add(Me.sbSpeichern)
        Me.Controls.Add(Me.gcZeiten)
        Me.Controls.Add(Me.sbHinzufuegen)
        Me.Controls.Add(Me.teBis)
        Me.Controls.Add(Me.teVon)
        Me.Controls.Add(Me.cbTag)
        Me.Controls.Add(Me.deGueltigAb)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmÖffnungszeiten"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Öffnungszeiten"
        CType(Me.deGueltigAb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbTag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teVon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teBis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents deGueltigAb As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cbTag As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents teVon As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents teBis As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents sbHinzufuegen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents bsZeiten As System.Windows.Forms.BindingSource
    Friend WithEvents gcZeiten As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvZeiten As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTagString As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents colBis As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTimeEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit
    Friend WithEvents colLoeschen As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents sbSpeichern As DevExpress.XtraEditors.SimpleButton
End Class
