Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtApptStartDate As TextBox
    Friend WithEvents lblApptStartDate As Label
    Friend WithEvents txtApptDescription As TextBox
    Friend WithEvents lblApptDescription As Label
    Friend WithEvents cboApptProvider As ComboBox
    Friend WithEvents btnGoToDay As Button
    Friend WithEvents lblApptProvider As Label
    Friend WithEvents dgvApptList As DataGridView
    Friend WithEvents colApptType As DataGridViewTextBoxColumn
    Friend WithEvents colApptDescription As DataGridViewTextBoxColumn
    Friend WithEvents colApptProvider As DataGridViewTextBoxColumn
    Friend WithEvents colApptID As DataGridViewTextBoxColumn
    Friend WithEvents SchedulerControl1 As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents SchedulerStorage1 As DevExpress.XtraScheduler.SchedulerStorage
    Friend WithEvents PlatinumDataSet As Platinum.PlatinumDataSet
    Friend WithEvents AppointmentsBindingSource As BindingSource
    Friend WithEvents AppointmentsTableAdapter As PlatinumDataSetTableAdapters.AppointmentsTableAdapter
    Friend WithEvents ProviderTempBindingSource As BindingSource
    Friend WithEvents providersTempTableAdapter1 As PlatinumDataSetTableAdapters.tblProvidersTempTableAdapter
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents viewSelectorItem1 As DevExpress.XtraScheduler.UI.ViewSelectorItem
    Friend WithEvents colHidden As DataGridViewTextBoxColumn
    Friend WithEvents Timer1 As Timer
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As Label
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents btnDeleteAppt As Button
End Class
