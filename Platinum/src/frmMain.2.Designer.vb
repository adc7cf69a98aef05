Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents mtbYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mtbApplAcctRec As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbApplAcctPol As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbRenewlAcctRec As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbIssueState As System.Windows.Forms.ComboBox
    Friend WithEvents txtIssueCity As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtLicensedLine As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtBusinessEntity As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkRefNoGiven As System.Windows.Forms.CheckBox
    Friend WithEvents txtEndTerrExp As System.Windows.Forms.TextBox
    Friend WithEvents txtEndTerrExos As System.Windows.Forms.TextBox
    Friend WithEvents txtStartTerrExos As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents tabCV As System.Windows.Forms.TabPage
    Friend WithEvents btnCVGenerate As System.Windows.Forms.Button
    Friend WithEvents btnCVRepInqs As System.Windows.Forms.Button
    Friend WithEvents gbCertDtl As System.Windows.Forms.GroupBox
End Class
