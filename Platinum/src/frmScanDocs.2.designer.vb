Partial Class frmScanDocs
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Windows Form Designer generated code "

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents LabelItem As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents CategoryComboItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents CategoryComboRepository As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents OpenAppItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Bar7 As DevExpress.XtraBars.Bar
    Friend WithEvents DockControl1 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents DockControl2 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents DockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents DockControl4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents AccountRepository As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents LabelItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LabelItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents AccountItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents AccountRepository2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents LabelItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents AddClientItem As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ClientRepository As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents MatterRepository As DevExpress.XtraEditors.Repository.RepositoryItemCheckedComboBoxEdit
    Friend WithEvents DisplayCheck As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents TypeRepositoryItem As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents DescriptionItem As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents FileItem As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents CabinetRepository As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents LabelItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents NewCategoryButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteCategoryButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SaveCategoryButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LabelItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents AccountCodeRepository As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents LabelItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents UserRepository As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents LabelItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AddClientButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AddMatterButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PostdateWeekButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PostdateYearButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PostdateMonthButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PostdateDayButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SubtractOneDayButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AddOneDayButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents AutoNumberButton As DevExpress.XtraBars.BarButtonItem
#End Region

End Class
