Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents BarButtonItem1501 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1501 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1502 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1503 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1504 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1502 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1505 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1506 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1507 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1508 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1509 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1510 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboLocations As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BarSubItem1503 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1511 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1512 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1513 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1504 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem1505 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1514 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1515 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1501 As DevExpress.XtraBars.Bar
    Friend WithEvents BarStaticItem1501 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem1502 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem1503 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarSubItem1506 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem1507 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1516 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1517 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1518 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1519 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ContextMenuStrip1501 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripComboBox1501 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ContextMenuStrip1502 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1501 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1502 As System.Windows.Forms.ToolStripMenuItem

End Class
