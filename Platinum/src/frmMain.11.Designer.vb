Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents rieAppointmentStatus As DevExpress.XtraScheduler.UI.RepositoryItemAppointmentStatus
    Friend WithEvents rieAppointmentLabel As DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
    Friend WithEvents rieAppointmentLabel2 As DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
    Friend WithEvents bsiTimeBlock As DevExpress.XtraBars.BarEditItem
    Friend WithEvents beiAppointmentLabel As DevExpress.XtraBars.BarEditItem
    Friend WithEvents miHeartBeat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miCircuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miModem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miCustomer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSync As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MySQLRoot As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents miAllVans As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miAutoLogoff As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsSep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsSep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miSendPrinted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bsiTimeBlockList As DevExpress.XtraBars.BarSubItem
    Friend WithEvents biTimeBlockDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsiTimeBlockCategory As DevExpress.XtraBars.BarSubItem
    Friend WithEvents biTimeBlockCategoryDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miTimeSheetOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miTimeSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents biTimeBlockAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents miAppointInspector As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents biTimeBlockCategoryAdd As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biTimeBlockEdit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents biTimeBlockRefresh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsiTimeBlockRecurringDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bsiTimeBlockDelete As DevExpress.XtraBars.BarSubItem
    Friend WithEvents overview As System.Windows.Forms.Label
    Friend WithEvents Overview1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
