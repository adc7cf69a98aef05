Partial Class frmViewer
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents BarImage As DevExpress.XtraBars.Bar
    Friend WithEvents BarDocument As DevExpress.XtraBars.Bar
    Friend WithEvents BarScan As DevExpress.XtraBars.Bar
    Friend WithEvents BarDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItemPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemNext As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemPrev As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItemLast As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemFirst As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarButtonItemSaveAs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemFax As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ZoomTrackBarControl1 As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents ComboBoxEditZoom As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItemMail As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem6 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem8 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem9 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem7 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItemScan As DevExpress.XtraBars.BarButtonItem
End Class
