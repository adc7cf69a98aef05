Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnFinancialError As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnFinancialManager As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents staErrorVersion As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnLeaveManager As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents staUniqueVersion As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnLeaveStatistics As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents StripMenu_Annuler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents infChargesPriority As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents infChargesSummary As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents infChargesDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents ReportAssistant_cmdListeCommandesCatalogue As System.Windows.Forms.Button
    Friend WithEvents ReportAssistant_moisreference As System.Windows.Forms.ComboBox
    Friend WithEvents ReportAssistant_cmdAnnuler As System.Windows.Forms.Button
    Friend WithEvents ReportAssistant_adr2fac9 As System.Windows.Forms.TextBox
    Friend WithEvents ReportAssistant_lbladr2fac9 As System.Windows.Forms.Label
    Friend WithEvents ReportAssistant_adr1fac9 As System.Windows.Forms.TextBox
    Friend WithEvents ReportAssistant_lbladr1fac9 As System.Windows.Forms.Label
    Friend WithEvents ReportAssistant_nomfac9 As System.Windows.Forms.TextBox
    Friend WithEvents ReportAssistant_lblnomfac9 As System.Windows.Forms.Label
    Friend WithEvents ReportAssistant_villefac9 As System.Windows.Forms.TextBox
    Friend WithEvents ReportAssistant_lblvillefac9 As System.Windows.Forms.Label
    Friend WithEvents btnReportAssistant As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ReportAssistant_chkOption As System.Windows.Forms.CheckBox
End Class
