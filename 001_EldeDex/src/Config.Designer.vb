Partial Class Config
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Config))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.WizardControl1 = New DevExpress.XtraWizard.WizardControl()
        Me.wwAccount = New DevExpress.XtraWizard.WelcomeWizardPage()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.bsNeueAnmeldung = New System.Windows.Forms.BindingSource(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.hlcPasswortVergessen = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit11 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit12 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.wpWebsiteData = New DevExpress.XtraWizard.WizardPage()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.bsWebsiteData = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cwpKontaktdaten = New DevExpress.XtraWizard.CompletionWizardPage()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.bsKontaktdaten = New System.Windows.Forms.BindingSource(Me.components)
        Me.teFirma = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit9 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.TextEdit10 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.wpOeffnungszeiten = New DevExpress.XtraWizard.WizardPage()
        Me.teBis = New DevExpress.XtraEditors.TimeEdit()
        Me.teVon = New DevExpress.XtraEditors.TimeEdit()
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.gcZeiten = New DevExpress.XtraGrid.GridControl()
        Me.OeffnungszeitenBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.OeffnungszeitenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gvZeiten = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colTagString = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colVon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTimeEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.colBis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTimeEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.wpTische = New DevExpress.XtraWizard.WizardPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
        Me.teGenAnzahlGen = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.teGenAnzahlPerson = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.teGenBez = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
        Me.gcRessourcen = New DevExpress.XtraGrid.GridControl()
        Me.TischeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.gvResourcen = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colBezeichnung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSitzplaetze = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.colAktiviert = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.wpEinstellungen = New DevExpress.XtraWizard.WizardPage()
        Me.ceMitAdresse = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.ceJedenGastKontaktdaten = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TimeEdit1 = New DevExpress.XtraEditors.TimeEdit()
        Me.bsAccount = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WizardControl1.SuspendLayout()
        Me.wwAccount.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsNeueAnmeldung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpWebsiteData.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsWebsiteData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cwpKontaktdaten.SuspendLayout()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsKontaktdaten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teFirma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpOeffnungszeiten.SuspendLayout()
        CType(Me.teBis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teVon.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OeffnungszeitenBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OeffnungszeitenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTimeEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpTische.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.teGenAnzahlGen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teGenAnzahlPerson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teGenBez.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcRessourcen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TischeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvResourcen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpEinstellungen.SuspendLayout()
        CType(Me.ceMitAdresse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceJedenGastKontaktdaten.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WizardControl1
        '
        Me.WizardControl1.Controls.Add(Me.wwAccount)
        Me.WizardControl1.Controls.Add(Me.wpWebsiteData)
        Me.WizardControl1.Controls.Add(Me.cwpKontaktdaten)
        Me.WizardControl1.Controls.Add(Me.wpOeffnungszeiten)
        Me.WizardControl1.Controls.Add(Me.wpTische)
        Me.WizardControl1.Controls.Add(Me.wpEinstellungen)
        Me.WizardControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardControl1.ImageWidth = 277
        Me.WizardControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.WizardControl1.MinimumSize = New System.Drawing.Size(150, 161)
        Me.WizardControl1.Name = "WizardControl1"
        Me.WizardControl1.Pages.AddRange(New DevExpress.XtraWizard.BaseWizardPage() {Me.wwAccount, Me.wpWebsiteData, Me.wpOeffnungszeiten, Me.wpTische, Me.wpEinstellungen, Me.cwpKontaktdaten})
        Me.WizardControl1.Size = New System.Drawing.Size(726, 491)
        Me.WizardControl1.Text = "Einrichtung der Onlinerservierung"
        Me.WizardControl1.WizardStyle = DevExpress.XtraWizard.WizardStyle.WizardAero
        '
        'wwAccount
        '
        Me.wwAccount.Controls.Add(Me.XtraTabControl1)
        Me.wwAccount.Controls.Add(Me.RadioGroup1)
        Me.wwAccount.Margin = New System.Windows.Forms.Padding(4)
        Me.wwAccount.Name = "wwAccount"
        Me.wwAccount.Size = New System.Drawing.Size(666, 324)
        Me.wwAccount.Text = "Anmeldung"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.XtraTabControl1.Appearance.Options.UseBackColor = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 83)
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(666, 241)
        Me.XtraTabControl1.TabIndex = 9
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.PageClient.BackColor = System.Drawing.Color.Black
        Me.XtraTabPage1.Appearance.PageClient.Options.UseBackColor = True
        Me.XtraTabPage1.Controls.Add(Me.TextEdit14)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit3)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit2)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl3)
        Me.XtraTabPage1.Controls.Add(Me.TextEdit1)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(664, 204)
        Me.XtraTabPage1.Text = "XtraTabPage1"
        '
        'TextEdit14
        '
        Me.TextEdit14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "Email", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit14.Location = New System.Drawing.Point(304, 78)
        Me.TextEdit14.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.BeepOnError = False
        Me.TextEdit14.Size = New System.Drawing.Size(341, 28)
        Me.TextEdit14.TabIndex = 10
        '
        'bsNeueAnmeldung
        '
        Me.bsNeueAnmeldung.DataSource = GetType(OnlineTischreservierunglib.Models.Windows.NeueAnmeldung)
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(10, 82)
        Me.LabelControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(49, 19)
        Me.LabelControl1.TabIndex = 16
        Me.LabelControl1.Text = "E-Mail:"
        '
        'TextEdit3
        '
        Me.TextEdit3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "PasswortWiederholen", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit3.Location = New System.Drawing.Point(304, 154)
        Me.TextEdit3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.UseSystemPasswordChar = True
        Me.TextEdit3.Size = New System.Drawing.Size(341, 28)
        Me.TextEdit3.TabIndex = 12
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 157)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(160, 19)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "Passwort wiederholen:"
        '
        'TextEdit2
        '
        Me.TextEdit2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "Passwort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit2.Location = New System.Drawing.Point(304, 116)
        Me.TextEdit2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.UseSystemPasswordChar = True
        Me.TextEdit2.Size = New System.Drawing.Size(341, 28)
        Me.TextEdit2.TabIndex = 11
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(10, 119)
        Me.LabelControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(69, 19)
        Me.LabelControl3.TabIndex = 14
        Me.LabelControl3.Text = "Passwort:"
        '
        'TextEdit1
        '
        Me.TextEdit1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "Subdomain", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit1.Location = New System.Drawing.Point(304, 41)
        Me.TextEdit1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegExpMaskManager))
        Me.TextEdit1.Properties.MaskSettings.Set("mask", "[a-zA-Z0-9-]*")
        Me.TextEdit1.Size = New System.Drawing.Size(341, 28)
        Me.TextEdit1.TabIndex = 9
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(10, 50)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(190, 19)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Firmenname / Subdomain:"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.hlcPasswortVergessen)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit17)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit11)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit12)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(664, 204)
        Me.XtraTabPage2.Text = "XtraTabPage2"
        '
        'hlcPasswortVergessen
        '
        Me.hlcPasswortVergessen.Location = New System.Drawing.Point(100, 148)
        Me.hlcPasswortVergessen.Name = "hlcPasswortVergessen"
        Me.hlcPasswortVergessen.Size = New System.Drawing.Size(144, 21)
        Me.hlcPasswortVergessen.TabIndex = 21
        Me.hlcPasswortVergessen.Text = "Passwort vergessen?"
        Me.hlcPasswortVergessen.Visible = False
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(6, 41)
        Me.LabelControl13.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(86, 19)
        Me.LabelControl13.TabIndex = 20
        Me.LabelControl13.Text = "Subdomain:"
        '
        'TextEdit17
        '
        Me.TextEdit17.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "Subdomain", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit17.Location = New System.Drawing.Point(100, 38)
        Me.TextEdit17.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.RegExpMaskManager))
        Me.TextEdit17.Properties.MaskSettings.Set("mask", "[a-zA-Z0-9-]*")
        Me.TextEdit17.Size = New System.Drawing.Size(522, 28)
        Me.TextEdit17.TabIndex = 10
        '
        'TextEdit11
        '
        Me.TextEdit11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "Passwort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit11.Location = New System.Drawing.Point(100, 113)
        Me.TextEdit11.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit11.Name = "TextEdit11"
        Me.TextEdit11.Properties.UseSystemPasswordChar = True
        Me.TextEdit11.Size = New System.Drawing.Size(522, 28)
        Me.TextEdit11.TabIndex = 12
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(6, 116)
        Me.LabelControl11.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(69, 19)
        Me.LabelControl11.TabIndex = 18
        Me.LabelControl11.Text = "Passwort:"
        '
        'TextEdit12
        '
        Me.TextEdit12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsNeueAnmeldung, "Email", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextEdit12.Location = New System.Drawing.Point(100, 75)
        Me.TextEdit12.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit12.Name = "TextEdit12"
        Me.TextEdit12.Properties.BeepOnError = False
        Me.TextEdit12.Size = New System.Drawing.Size(522, 28)
        Me.TextEdit12.TabIndex = 11
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(6, 78)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(49, 19)
        Me.LabelControl12.TabIndex = 16
        Me.LabelControl12.Text = "E-Mail:"
        '
        'RadioGroup1
        '
        Me.RadioGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadioGroup1.Location = New System.Drawing.Point(0, 0)
        Me.RadioGroup1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Columns = 2
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Neuer Account"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Anmelden mit vorhandenem Account")})
        Me.RadioGroup1.Size = New System.Drawing.Size(666, 83)
        Me.RadioGroup1.TabIndex = 20
        '
        'wpWebsiteData
        '
        Me.wpWebsiteData.Controls.Add(Me.LabelControl15)
        Me.wpWebsiteData.Controls.Add(Me.SimpleButton2)
        Me.wpWebsiteData.Controls.Add(Me.PictureEdit1)
        Me.wpWebsiteData.Controls.Add(Me.TextEdit4)
        Me.wpWebsiteData.Controls.Add(Me.LabelControl10)
        Me.wpWebsiteData.Controls.Add(Me.LabelControl9)
        Me.wpWebsiteData.Controls.Add(Me.MemoEdit1)
        Me.wpWebsiteData.Controls.Add(Me.LabelControl5)
        Me.wpWebsiteData.Margin = New System.Windows.Forms.Padding(4)
        Me.wpWebsiteData.Name = "wpWebsiteData"
        Me.wpWebsiteData.Size = New System.Drawing.Size(666, 324)
        Me.wpWebsiteData.Text = "Kontaktdaten / Anschrifft für die Website"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(10, 402)
        Me.LabelControl15.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(618, 21)
        Me.LabelControl15.TabIndex = 9
        Me.LabelControl15.Text = "Info: Sie können alle Einstellungen bis auf die Subdomain nachträglich noch übera" &
    "rbeiten."
        '
        'SimpleButton2
        '
        Me.SimpleButton2.ImageOptions.SvgImage = CType(resources.GetObject("SimpleButton2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SimpleButton2.Location = New System.Drawing.Point(609, 99)
        Me.SimpleButton2.Margin = New System.Windows.Forms.Padding(4)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(38, 200)
        Me.SimpleButton2.TabIndex = 8
        '
        'PictureEdit1
        '
        Me.PictureEdit1.DataBindings.Add(New System.Windows.Forms.Binding("Image", Me.bsWebsiteData, "Bild", True))
        Me.PictureEdit1.Location = New System.Drawing.Point(385, 99)
        Me.PictureEdit1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(216, 200)
        Me.PictureEdit1.TabIndex = 7
        '
        'bsWebsiteData
        '
        Me.bsWebsiteData.DataSource = GetType(OnlineTischreservierunglib.Models.Datenbank.WebsiteData)
        '
        'TextEdit4
        '
        Me.TextEdit4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebsiteData, "Titel", True))
        Me.TextEdit4.EditValue = "Wilkommen bei der OnlineTischreservierung von SYRINEX-Software GmbH & Co. KG"
        Me.TextEdit4.Location = New System.Drawing.Point(55, 19)
        Me.TextEdit4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit4.Properties.Appearance.Options.UseFont = True
        Me.TextEdit4.Size = New System.Drawing.Size(592, 26)
        Me.TextEdit4.TabIndex = 6
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(10, 22)
        Me.LabelControl10.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(37, 19)
        Me.LabelControl10.TabIndex = 5
        Me.LabelControl10.Text = "Titel:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(385, 70)
        Me.LabelControl9.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(41, 19)
        Me.LabelControl9.TabIndex = 4
        Me.LabelControl9.Text = "Logo:"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsWebsiteData, "Kontaktdaten", True))
        Me.MemoEdit1.EditValue = ""
        Me.MemoEdit1.Location = New System.Drawing.Point(10, 99)
        Me.MemoEdit1.Margin = New System.Windows.Forms.Padding(4)
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MemoEdit1.Properties.Appearance.Options.UseFont = True
        Me.MemoEdit1.Size = New System.Drawing.Size(367, 202)
        Me.MemoEdit1.TabIndex = 2
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(10, 70)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(98, 19)
        Me.LabelControl5.TabIndex = 1
        Me.LabelControl5.Text = "Kontaktdaten:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cwpKontaktdaten
        '
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit19)
        Me.cwpKontaktdaten.Controls.Add(Me.teFirma)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit16)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit15)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit13)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit9)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit8)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit7)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit6)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit5)
        Me.cwpKontaktdaten.Controls.Add(Me.TextEdit10)
        Me.cwpKontaktdaten.FinishText = "Kontaktdaten zum fertigstellen eingeben"
        Me.cwpKontaktdaten.Margin = New System.Windows.Forms.Padding(4)
        Me.cwpKontaktdaten.Name = "cwpKontaktdaten"
        Me.cwpKontaktdaten.Size = New System.Drawing.Size(666, 324)
        Me.cwpKontaktdaten.Text = "Kontaktdaten für SYRINEX-Software GmbH & Co. KG"
        '
        'TextEdit19
        '
        Me.TextEdit19.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Telefonnummer", True))
        Me.TextEdit19.Location = New System.Drawing.Point(7, 206)
        Me.TextEdit19.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.NullText = "Telefonnummer"
        Me.TextEdit19.Properties.NullValuePrompt = "Telefonnummer"
        Me.TextEdit19.Size = New System.Drawing.Size(339, 28)
        Me.TextEdit19.TabIndex = 10
        '
        'bsKontaktdaten
        '
        Me.bsKontaktdaten.DataSource = GetType(OnlineTischreservierunglib.Models.Datenbank.Kontaktdaten)
        '
        'teFirma
        '
        Me.teFirma.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Firma", True))
        Me.teFirma.Location = New System.Drawing.Point(7, 59)
        Me.teFirma.Margin = New System.Windows.Forms.Padding(4)
        Me.teFirma.Name = "teFirma"
        Me.teFirma.Properties.NullText = "Firma*"
        Me.teFirma.Properties.NullValuePrompt = "Firma*"
        Me.teFirma.Size = New System.Drawing.Size(620, 28)
        Me.teFirma.TabIndex = 4
        '
        'TextEdit16
        '
        Me.TextEdit16.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Plz", True))
        Me.TextEdit16.Location = New System.Drawing.Point(215, 141)
        Me.TextEdit16.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextEdit16.Properties.NullText = "PLZ*"
        Me.TextEdit16.Properties.NullValuePrompt = "PLZ*"
        Me.TextEdit16.Size = New System.Drawing.Size(131, 28)
        Me.TextEdit16.TabIndex = 8
        '
        'TextEdit15
        '
        Me.TextEdit15.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "HausNr", True))
        Me.TextEdit15.Location = New System.Drawing.Point(538, 95)
        Me.TextEdit15.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextEdit15.Properties.NullText = "Nummer*"
        Me.TextEdit15.Properties.NullValuePrompt = "Nummer*"
        Me.TextEdit15.Size = New System.Drawing.Size(89, 28)
        Me.TextEdit15.TabIndex = 6
        '
        'TextEdit13
        '
        Me.TextEdit13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Kundennummer", True))
        Me.TextEdit13.Location = New System.Drawing.Point(7, 242)
        Me.TextEdit13.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.NullText = "SYRINEX-Kundennummer (falls vorhanden)"
        Me.TextEdit13.Properties.NullValuePrompt = "SYRINEX-Kundennummer (falls vorhanden)"
        Me.TextEdit13.Size = New System.Drawing.Size(339, 28)
        Me.TextEdit13.TabIndex = 11
        '
        'TextEdit9
        '
        Me.TextEdit9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Stadt", True))
        Me.TextEdit9.Location = New System.Drawing.Point(354, 141)
        Me.TextEdit9.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit9.Name = "TextEdit9"
        Me.TextEdit9.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextEdit9.Properties.NullText = "Stadt*"
        Me.TextEdit9.Properties.NullValuePrompt = "Stadt*"
        Me.TextEdit9.Size = New System.Drawing.Size(273, 28)
        Me.TextEdit9.TabIndex = 9
        '
        'TextEdit8
        '
        Me.TextEdit8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Strasse", True))
        Me.TextEdit8.Location = New System.Drawing.Point(7, 95)
        Me.TextEdit8.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextEdit8.Properties.NullText = "Straße*"
        Me.TextEdit8.Properties.NullValuePrompt = "Straße*"
        Me.TextEdit8.Size = New System.Drawing.Size(523, 28)
        Me.TextEdit8.TabIndex = 5
        '
        'TextEdit7
        '
        Me.TextEdit7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Nachname", True))
        Me.TextEdit7.Location = New System.Drawing.Point(387, 23)
        Me.TextEdit7.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextEdit7.Properties.NullText = "Nachname*"
        Me.TextEdit7.Properties.NullValuePrompt = "Nachname*"
        Me.TextEdit7.Size = New System.Drawing.Size(240, 28)
        Me.TextEdit7.TabIndex = 3
        '
        'TextEdit6
        '
        Me.TextEdit6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Vorname", True))
        Me.TextEdit6.Location = New System.Drawing.Point(139, 23)
        Me.TextEdit6.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TextEdit6.Properties.NullText = "Vorname*"
        Me.TextEdit6.Properties.NullValuePrompt = "Vorname*"
        Me.TextEdit6.Size = New System.Drawing.Size(240, 28)
        Me.TextEdit6.TabIndex = 2
        '
        'TextEdit5
        '
        Me.TextEdit5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Anrede", True))
        Me.TextEdit5.Location = New System.Drawing.Point(8, 23)
        Me.TextEdit5.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit5.Name = "TextEdit5"
        CType(Me.TextEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        CType(Me.TextEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TextEdit5.Properties.Items.AddRange(New Object() {"Herr", "Frau"})
        Me.TextEdit5.Properties.NullText = "Anrede*"
        CType(Me.TextEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).NullValuePrompt = "Anrede*"
        CType(Me.TextEdit5.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.TextEdit5.Size = New System.Drawing.Size(122, 28)
        Me.TextEdit5.TabIndex = 1
        '
        'TextEdit10
        '
        Me.TextEdit10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.bsKontaktdaten, "Land", True))
        Me.TextEdit10.Location = New System.Drawing.Point(8, 141)
        Me.TextEdit10.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit10.Name = "TextEdit10"
        CType(Me.TextEdit10.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TextEdit10.Properties.Items.AddRange(New Object() {"Deutschland", "Österreich", "Schweiz"})
        Me.TextEdit10.Properties.NullText = "Land*"
        CType(Me.TextEdit10.Properties, DevExpress.XtraEditors.Repository.RepositoryItemTextEdit).NullValuePrompt = "Land*"
        CType(Me.TextEdit10.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.TextEdit10.Size = New System.Drawing.Size(199, 28)
        Me.TextEdit10.TabIndex = 7
        '
        'wpOeffnungszeiten
        '
        Me.wpOeffnungszeiten.Controls.Add(Me.teBis)
        Me.wpOeffnungszeiten.Controls.Add(Me.teVon)
        Me.wpOeffnungszeiten.Controls.Add(Me.ComboBoxEdit1)
        Me.wpOeffnungszeiten.Controls.Add(Me.SimpleButton4)
        Me.wpOeffnungszeiten.Controls.Add(Me.gcZeiten)
        Me.wpOeffnungszeiten.Margin = New System.Windows.Forms.Padding(4)
        Me.wpOeffnungszeiten.Name = "wpOeffnungszeiten"
        Me.wpOeffnungszeiten.Size = New System.Drawing.Size(666, 324)
        Me.wpOeffnungszeiten.Text = "Öffnungszeiten"
        '
        'teBis
        '
        Me.teBis.EditValue = New Date(2021, 3, 10, 18, 0, 0, 0)
        Me.teBis.Location = New System.Drawing.Point(248, 9)
        Me.teBis.Name = "teBis"
        Me.teBis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.teBis.Properties.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.teBis.Size = New System.Drawing.Size(89, 28)
        Me.teBis.TabIndex = 16
        '
        'teVon
        '
        Me.teVon.EditValue = New Date(2021, 3, 10, 10, 0, 0, 0)
        Me.teVon.Location = New System.Drawing.Point(153, 9)
        Me.teVon.Name = "teVon"
        Me.teVon.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.teVon.Properties.TimeEditStyle = DevExpress.XtraEditors.Repository.TimeEditStyle.TouchUI
        Me.teVon.Size = New System.Drawing.Size(89, 28)
        Me.teVon.TabIndex = 15
        '
        'ComboBoxEdit1
        '
        Me.ComboBoxEdit1.EditValue = "Montag"
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(4, 10)
        Me.ComboBoxEdit1.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        CType(Me.ComboBoxEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.Items.AddRange(New Object() {"Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag", "Sonntag"})
        CType(Me.ComboBoxEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(142, 28)
        Me.ComboBoxEdit1.TabIndex = 14
        '
        'SimpleButton4
        '
        Me.SimpleButton4.ImageOptions.SvgImage = CType(resources.GetObject("SimpleButton4.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SimpleButton4.Location = New System.Drawing.Point(344, 6)
        Me.SimpleButton4.Margin = New System.Windows.Forms.Padding(4)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(318, 32)
        Me.SimpleButton4.TabIndex = 13
        Me.SimpleButton4.Text = "Tag"
        '
        'gcZeiten
        '
        Me.gcZeiten.DataSource = Me.OeffnungszeitenBindingSource1
        Me.gcZeiten.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gcZeiten.Location = New System.Drawing.Point(4, 46)
        Me.gcZeiten.MainView = Me.gvZeiten
        Me.gcZeiten.Margin = New System.Windows.Forms.Padding(4)
        Me.gcZeiten.Name = "gcZeiten"
        Me.gcZeiten.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTimeEdit1, Me.RepositoryItemTimeEdit2, Me.RepositoryItemButtonEdit1})
        Me.gcZeiten.Size = New System.Drawing.Size(658, 274)
        Me.gcZeiten.TabIndex = 12
        Me.gcZeiten.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvZeiten})
        '
        'OeffnungszeitenBindingSource1
        '
        Me.OeffnungszeitenBindingSource1.DataMember = "Oeffnungszeiten"
        Me.OeffnungszeitenBindingSource1.DataSource = Me.OeffnungszeitenBindingSource
        '
        'OeffnungszeitenBindingSource
        '
        Me.OeffnungszeitenBindingSource.DataSource = GetType(OeffnungszeitenHelferModel)
        '
        'gvZeiten
        '
        Me.gvZeiten.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTagString, Me.colVon, Me.colBis, Me.GridColumn1})
        Me.gvZeiten.DetailHeight = 566
        Me.gvZeiten.GridControl = Me.gcZeiten
        Me.gvZeiten.Name = "gvZeiten"
        Me.gvZeiten.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvZeiten.OptionsView.ShowGroupPanel = False
        Me.gvZeiten.OptionsView.ShowIndicator = False
        '
        'colTagString
        '
        Me.colTagString.Caption = "Wochentag"
        Me.colTagString.FieldName = "TagString"
        Me.colTagString.FieldNameSortGroup = "Id"
        Me.colTagString.MinWidth = 30
        Me.colTagString.Name = "colTagString"
        Me.colTagString.OptionsColumn.ReadOnly = True
        Me.colTagString.Visible = True
        Me.colTagString.VisibleIndex = 0
        Me.colTagString.Width = 112
        '
        'colVon
        '
        Me.colVon.ColumnEdit = Me.RepositoryItemTimeEdit1
        Me.colVon.FieldName = "Von"
        Me.colVon.MinWidth = 30
        Me.colVon.Name = "colVon"
        Me.colVon.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colVon.Visible = True
        Me.colVon.VisibleIndex = 1
        Me.colVon.Width = 112
        '
        'RepositoryItemTimeEdit1
        '
        Me.RepositoryItemTimeEdit1.AutoHeight = False
        Me.RepositoryItemTimeEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit1.Name = "RepositoryItemTimeEdit1"
        '
        'colBis
        '
        Me.colBis.ColumnEdit = Me.RepositoryItemTimeEdit2
        Me.colBis.FieldName = "Bis"
        Me.colBis.MinWidth = 30
        Me.colBis.Name = "colBis"
        Me.colBis.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colBis.Visible = True
        Me.colBis.VisibleIndex = 2
        Me.colBis.Width = 112
        '
        'RepositoryItemTimeEdit2
        '
        Me.RepositoryItemTimeEdit2.AutoHeight = False
        Me.RepositoryItemTimeEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemTimeEdit2.Name = "RepositoryItemTimeEdit2"
        '
        'GridColumn1
        '
        Me.GridColumn1.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.GridColumn1.MaxWidth = 37
        Me.GridColumn1.MinWidth = 37
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 3
        Me.GridColumn1.Width = 37
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        EditorButtonImageOptions1.SvgImage = Global.EldeDex.My.Resources.Resources.del2
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'wpTische
        '
        Me.wpTische.Controls.Add(Me.GroupControl1)
        Me.wpTische.Controls.Add(Me.SimpleButton3)
        Me.wpTische.Controls.Add(Me.gcRessourcen)
        Me.wpTische.Margin = New System.Windows.Forms.Padding(4)
        Me.wpTische.Name = "wpTische"
        Me.wpTische.Size = New System.Drawing.Size(666, 324)
        Me.wpTische.Text = "Ressourcen (Tische, Mitarbeiter, freie Plätze, etc.)"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SimpleButton5)
        Me.GroupControl1.Controls.Add(Me.teGenAnzahlGen)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.teGenAnzahlPerson)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.teGenBez)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Location = New System.Drawing.Point(454, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(209, 317)
        Me.GroupControl1.TabIndex = 14
        Me.GroupControl1.Text = "Automatisch generieren"
        '
        'SimpleButton5
        '
        Me.SimpleButton5.ImageOptions.SvgImage = CType(resources.GetObject("SimpleButton5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SimpleButton5.Location = New System.Drawing.Point(5, 273)
        Me.SimpleButton5.Margin = New System.Windows.Forms.Padding(4)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(198, 38)
        Me.SimpleButton5.TabIndex = 15
        Me.SimpleButton5.Text = "Generieren"
        '
        'teGenAnzahlGen
        '
        Me.teGenAnzahlGen.EditValue = "10"
        Me.teGenAnzahlGen.Location = New System.Drawing.Point(5, 219)
        Me.teGenAnzahlGen.Name = "teGenAnzahlGen"
        Me.teGenAnzahlGen.Size = New System.Drawing.Size(199, 28)
        Me.teGenAnzahlGen.TabIndex = 5
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(5, 192)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(129, 21)
        Me.LabelControl18.TabIndex = 4
        Me.LabelControl18.Text = "Anzahl generieren:"
        '
        'teGenAnzahlPerson
        '
        Me.teGenAnzahlPerson.EditValue = "1"
        Me.teGenAnzahlPerson.Location = New System.Drawing.Point(5, 123)
        Me.teGenAnzahlPerson.Name = "teGenAnzahlPerson"
        Me.teGenAnzahlPerson.Size = New System.Drawing.Size(199, 28)
        Me.teGenAnzahlPerson.TabIndex = 3
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(5, 96)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(153, 21)
        Me.LabelControl17.TabIndex = 2
        Me.LabelControl17.Text = "Anzahl pro Ressource:"
        '
        'teGenBez
        '
        Me.teGenBez.EditValue = "Ressource {COUNT}"
        Me.teGenBez.Location = New System.Drawing.Point(5, 57)
        Me.teGenBez.Name = "teGenBez"
        Me.teGenBez.Size = New System.Drawing.Size(199, 28)
        Me.teGenBez.TabIndex = 1
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(5, 30)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(91, 21)
        Me.LabelControl16.TabIndex = 0
        Me.LabelControl16.Text = "Bezeichnung:"
        '
        'SimpleButton3
        '
        Me.SimpleButton3.ImageOptions.SvgImage = CType(resources.GetObject("SimpleButton3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SimpleButton3.Location = New System.Drawing.Point(4, 4)
        Me.SimpleButton3.Margin = New System.Windows.Forms.Padding(4)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(443, 38)
        Me.SimpleButton3.TabIndex = 13
        Me.SimpleButton3.Text = "Neue Ressource"
        '
        'gcRessourcen
        '
        Me.gcRessourcen.DataSource = Me.TischeBindingSource
        Me.gcRessourcen.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.gcRessourcen.Location = New System.Drawing.Point(4, 51)
        Me.gcRessourcen.MainView = Me.gvResourcen
        Me.gcRessourcen.Margin = New System.Windows.Forms.Padding(4)
        Me.gcRessourcen.Name = "gcRessourcen"
        Me.gcRessourcen.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemSpinEdit1, Me.RepositoryItemButtonEdit2})
        Me.gcRessourcen.Size = New System.Drawing.Size(443, 269)
        Me.gcRessourcen.TabIndex = 9
        Me.gcRessourcen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvResourcen})
        '
        'TischeBindingSource
        '
        Me.TischeBindingSource.DataMember = "Tische"
        Me.TischeBindingSource.DataSource = Me.bsWebsiteData
        '
        'gvResourcen
        '
        Me.gvResourcen.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colBezeichnung, Me.colSitzplaetze, Me.colAktiviert, Me.GridColumn2})
        Me.gvResourcen.DetailHeight = 566
        Me.gvResourcen.GridControl = Me.gcRessourcen
        Me.gvResourcen.Name = "gvResourcen"
        Me.gvResourcen.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvResourcen.OptionsView.ShowGroupPanel = False
        Me.gvResourcen.OptionsView.ShowIndicator = False
        '
        'colBezeichnung
        '
        Me.colBezeichnung.Caption = "Bezeichnung"
        Me.colBezeichnung.FieldName = "Bezeichnung"
        Me.colBezeichnung.MinWidth = 30
        Me.colBezeichnung.Name = "colBezeichnung"
        Me.colBezeichnung.Visible = True
        Me.colBezeichnung.VisibleIndex = 0
        Me.colBezeichnung.Width = 147
        '
        'colSitzplaetze
        '
        Me.colSitzplaetze.Caption = "Anzahl Personen pro Ressource"
        Me.colSitzplaetze.ColumnEdit = Me.RepositoryItemSpinEdit1
        Me.colSitzplaetze.FieldName = "Sitzplaetze"
        Me.colSitzplaetze.MinWidth = 30
        Me.colSitzplaetze.Name = "colSitzplaetze"
        Me.colSitzplaetze.Visible = True
        Me.colSitzplaetze.VisibleIndex = 1
        Me.colSitzplaetze.Width = 147
        '
        'RepositoryItemSpinEdit1
        '
        Me.RepositoryItemSpinEdit1.AutoHeight = False
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit1.IsFloatValue = False
        Me.RepositoryItemSpinEdit1.Mask.EditMask = "N00"
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'colAktiviert
        '
        Me.colAktiviert.FieldName = "Aktiviert"
        Me.colAktiviert.MinWidth = 30
        Me.colAktiviert.Name = "colAktiviert"
        Me.colAktiviert.Visible = True
        Me.colAktiviert.VisibleIndex = 2
        Me.colAktiviert.Width = 48
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "GridColumn2"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemButtonEdit2
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.ShowCaption = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 3
        Me.GridColumn2.Width = 25
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        EditorButtonImageOptions2.SvgImage = Global.EldeDex.My.Resources.Resources.del1
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.RepositoryItemButtonEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'wpEinstellungen
        '
        Me.wpEinstellungen.Controls.Add(Me.ceMitAdresse)
        Me.wpEinstellungen.Controls.Add(Me.LabelControl14)
        Me.wpEinstellungen.Controls.Add(Me.TextEdit18)
        Me.wpEinstellungen.Controls.Add(Me.ceJedenGastKontaktdaten)
        Me.wpEinstellungen.Controls.Add(Me.LabelControl7)
        Me.wpEinstellungen.Controls.Add(Me.TimeEdit1)
        Me.wpEinstellungen.Margin = New System.Windows.Forms.Padding(4)
        Me.wpEinstellungen.Name = "wpEinstellungen"
        Me.wpEinstellungen.Size = New System.Drawing.Size(666, 324)
        Me.wpEinstellungen.Text = "Einstellungen"
        '
        'ceMitAdresse
        '
        Me.ceMitAdresse.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebsiteData, "WohnortMitAngeben", True))
        Me.ceMitAdresse.Location = New System.Drawing.Point(4, 130)
        Me.ceMitAdresse.Margin = New System.Windows.Forms.Padding(4)
        Me.ceMitAdresse.Name = "ceMitAdresse"
        Me.ceMitAdresse.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceMitAdresse.Properties.Appearance.Options.UseFont = True
        Me.ceMitAdresse.Properties.Caption = "Wohnort abfragen"
        Me.ceMitAdresse.Size = New System.Drawing.Size(378, 23)
        Me.ceMitAdresse.TabIndex = 20
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(4, 52)
        Me.LabelControl14.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(378, 19)
        Me.LabelControl14.TabIndex = 19
        Me.LabelControl14.Text = "Wie viele Personen pro Reservierung online maximal:"
        '
        'TextEdit18
        '
        Me.TextEdit18.DataBindings.Add(New System.Windows.Forms.Binding("EditValue", Me.bsWebsiteData, "MaximalPersonanzahlReservierenOnline", True))
        Me.TextEdit18.Location = New System.Drawing.Point(390, 49)
        Me.TextEdit18.Margin = New System.Windows.Forms.Padding(4)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Size = New System.Drawing.Size(170, 28)
        Me.TextEdit18.TabIndex = 18
        '
        'ceJedenGastKontaktdaten
        '
        Me.ceJedenGastKontaktdaten.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.bsWebsiteData, "KontaktdatenProGast", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ceJedenGastKontaktdaten.Location = New System.Drawing.Point(4, 96)
        Me.ceJedenGastKontaktdaten.Margin = New System.Windows.Forms.Padding(4)
        Me.ceJedenGastKontaktdaten.Name = "ceJedenGastKontaktdaten"
        Me.ceJedenGastKontaktdaten.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ceJedenGastKontaktdaten.Properties.Appearance.Options.UseFont = True
        Me.ceJedenGastKontaktdaten.Properties.Caption = "Jeden Gast mit Kontaktdaten aufnehmen"
        Me.ceJedenGastKontaktdaten.Size = New System.Drawing.Size(378, 23)
        Me.ceJedenGastKontaktdaten.TabIndex = 17
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(4, 14)
        Me.LabelControl7.Margin = New System.Windows.Forms.Padding(4)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(250, 19)
        Me.LabelControl7.TabIndex = 16
        Me.LabelControl7.Text = "Reservierungsdauer pro Ressource:"
        '
        'TimeEdit1
        '
        Me.TimeEdit1.DataBindings.Add(New System.Windows.Forms.Binding("Time", Me.bsWebsiteData, "Reservierungsdauer", True))
        Me.TimeEdit1.EditValue = New Date(2020, 5, 12, 0, 0, 0, 0)
        Me.TimeEdit1.Location = New System.Drawing.Point(390, 11)
        Me.TimeEdit1.Margin = New System.Windows.Forms.Padding(4)
        Me.TimeEdit1.Name = "TimeEdit1"
        CType(Me.TimeEdit1.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TimeEdit1.Size = New System.Drawing.Size(170, 28)
        Me.TimeEdit1.TabIndex = 15
        '
        'bsAccount
        '
        Me.bsAccount.DataSource = GetType(OnlineTischreservierunglib.Models.Datenbank.Account)
        '
        'Config
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 491)
        Me.Controls.Add(Me.WizardControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.SvgImage = CType(resources.GetObject("Config.IconOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Config"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Online-Reservierung"
        CType(Me.WizardControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WizardControl1.ResumeLayout(False)
        Me.wwAccount.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsNeueAnmeldung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpWebsiteData.ResumeLayout(False)
        Me.wpWebsiteData.PerformLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsWebsiteData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cwpKontaktdaten.ResumeLayout(False)
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsKontaktdaten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teFirma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpOeffnungszeiten.ResumeLayout(False)
        CType(Me.teBis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teVon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OeffnungszeitenBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OeffnungszeitenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTimeEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpTische.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.teGenAnzahlGen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teGenAnzahlPerson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teGenBez.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcRessourcen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TischeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvResourcen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpEinstellungen.ResumeLayout(False)
        Me.wpEinstellungen.PerformLayout()
        CType(Me.ceMitAdresse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceJedenGastKontaktdaten.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAccount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
