Partial Class Config
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents WizardControl1 As DevExpress.XtraWizard.WizardControl

    Friend WithEvents wwAccount As DevExpress.XtraWizard.WelcomeWizardPage

    Friend WithEvents wpWebsiteData As DevExpress.XtraWizard.WizardPage

    Friend WithEvents cwpKontaktdaten As DevExpress.XtraWizard.CompletionWizardPage

    Friend WithEvents wpOeffnungszeiten As DevExpress.XtraWizard.WizardPage

    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup

    Friend WithEvents MemoEdit1 As DevExpress.XtraEditors.MemoEdit

    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents wpTische As DevExpress.XtraWizard.WizardPage

    Friend WithEvents gcRessourcen As DevExpress.XtraGrid.GridControl

    Friend WithEvents gvResourcen As DevExpress.XtraGrid.Views.Grid.GridView

    Friend WithEvents colBezeichnung As DevExpress.XtraGrid.Columns.GridColumn

    Friend WithEvents colSitzplaetze As DevExpress.XtraGrid.Columns.GridColumn

    Friend WithEvents colAktiviert As DevExpress.XtraGrid.Columns.GridColumn

    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton

    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit

    Friend WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents TextEdit13 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents wpEinstellungen As DevExpress.XtraWizard.WizardPage

    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents TimeEdit1 As DevExpress.XtraEditors.TimeEdit

    Friend WithEvents ceJedenGastKontaktdaten As DevExpress.XtraEditors.CheckEdit

    Friend WithEvents bsNeueAnmeldung As BindingSource

    Friend WithEvents bsAccount As BindingSource

    Friend WithEvents bsWebsiteData As BindingSource

    Friend WithEvents OeffnungszeitenBindingSource As BindingSource

    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton

    Friend WithEvents TischeBindingSource As BindingSource

    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit

    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents TextEdit16 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents TextEdit15 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents TextEdit10 As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents bsKontaktdaten As BindingSource

    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl

    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage

    Friend WithEvents TextEdit14 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage

    Friend WithEvents TextEdit11 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents TextEdit12 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl

    Friend WithEvents TextEdit17 As DevExpress.XtraEditors.TextEdit

    Friend WithEvents gcZeiten As DevExpress.XtraGrid.GridControl

    Friend WithEvents gvZeiten As DevExpress.XtraGrid.Views.Grid.GridView

    Friend WithEvents OeffnungszeitenBindingSource1 As BindingSource

    Friend WithEvents colTagString As DevExpress.XtraGrid.Columns.GridColumn

    Friend WithEvents colVon As DevExpress.XtraGrid.Columns.GridColumn

    Friend WithEvents colBis As DevExpress.XtraGrid.Columns.GridColumn

    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton

    Friend WithEvents ComboBoxEdit1 As DevExpress.XtraEditors.ComboBoxEdit

    Friend WithEvents RepositoryItemTimeEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTimeEdit

End Class
