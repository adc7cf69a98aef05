Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents btnToPay As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.MaskedTextBox
    Friend WithEvents rbRo As System.Windows.Forms.RadioButton
    Friend WithEvents rbRi As System.Windows.Forms.RadioButton
    Friend WithEvents rbOrd As System.Windows.Forms.RadioButton
    Friend WithEvents rbData As System.Windows.Forms.RadioButton
    Friend WithEvents lblTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblExtraInfo As System.Windows.Forms.Label
    Friend WithEvents btnClearSearch As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarDockControl3 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl6 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl7 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControl8 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents ViewSelector1 As DevExpress.XtraScheduler.UI.ViewSelector
    Friend WithEvents ViewNavigatorBackwardItem1 As DevExpress.XtraScheduler.UI.ViewNavigatorBackwardItem
    Friend WithEvents ViewNavigatorForwardItem1 As DevExpress.XtraScheduler.UI.ViewNavigatorForwardItem
    Friend WithEvents ViewNavigatorTodayItem1 As DevExpress.XtraScheduler.UI.ViewNavigatorTodayItem
    Friend WithEvents ViewNavigatorZoomInItem1 As DevExpress.XtraScheduler.UI.ViewNavigatorZoomInItem
    Friend WithEvents ViewNavigatorZoomOutItem1 As DevExpress.XtraScheduler.UI.ViewNavigatorZoomOutItem
    Friend WithEvents ViewSelectorItem2 As DevExpress.XtraScheduler.UI.ViewSelectorItem
    Friend WithEvents ViewSelectorItem4 As DevExpress.XtraScheduler.UI.ViewSelectorItem
    Friend WithEvents ViewSelectorItem5 As DevExpress.XtraScheduler.UI.ViewSelectorItem
    Friend WithEvents ViewSelectorItem6 As DevExpress.XtraScheduler.UI.ViewSelectorItem
    Friend WithEvents ViewNavigator2 As DevExpress.XtraScheduler.UI.ViewNavigator
    Friend WithEvents ViewSelector2 As DevExpress.XtraScheduler.UI.ViewSelector
    Friend WithEvents bMain As DevExpress.XtraBars.Bar
    Friend WithEvents btnOpenConfig As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents mListaAttivita As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents resourcesComboBox As DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
    Friend WithEvents resourcesCheckedListBox As DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl
    Friend WithEvents BarResourceBaseItem1 As DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
End Class
