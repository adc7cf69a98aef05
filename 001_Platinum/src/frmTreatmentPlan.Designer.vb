Partial Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents cboAllowSchedule As System.Windows.Forms.ComboBox
    Friend WithEvents lblTreatmentPlan As System.Windows.Forms.Label
    Friend WithEvents dgvTreatmentPlans As System.Windows.Forms.DataGridView
    Friend WithEvents Barmanager3 As DevExpress.XtraBars.BarManager
    Friend WithEvents bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents repositoryItemComboBox5 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents bar5 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight4 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barStaticItemMain As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barStaticItem14 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barStaticItem13 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents dtpProposedDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmdSavePlanDateRange As System.Windows.Forms.Button
    Friend WithEvents cboPatientCode As System.Windows.Forms.ComboBox
    Friend WithEvents barSubItem14 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barMakeCvrSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAddAsNote As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barDeletePlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barEditPlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubItem9 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barRemoveFromProbPlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAddToProbPlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubItem6 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barRemoveFromSchedule As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barAddToSchedule As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barMarkCompleted As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barMarkIncomplete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubItem13 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barPlanItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barSubItem10 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barCopyPlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboAction As System.Windows.Forms.ComboBox

End Class
