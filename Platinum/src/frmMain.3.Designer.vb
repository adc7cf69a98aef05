Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtUplift As System.Windows.Forms.TextBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents btnHide138 As System.Windows.Forms.Button
    Friend WithEvents txtCommRate As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents txtGST As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents txtInspAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtLevyAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblLevyAmount As System.Windows.Forms.Label
    Friend WithEvents cmbInspType As System.Windows.Forms.ComboBox
    Friend WithEvents lblInspType As System.Windows.Forms.Label
    Friend WithEvents txtLevyRate As System.Windows.Forms.TextBox
    Friend WithEvents lblLevyRate As System.Windows.Forms.Label
    Friend WithEvents txtLevyPercent As System.Windows.Forms.TextBox
    Friend WithEvents lblLevyPercent As System.Windows.Forms.Label
    Friend WithEvents cmbLevyType As System.Windows.Forms.ComboBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents grpWork As System.Windows.Forms.GroupBox
    Friend WithEvents radDependent As System.Windows.Forms.RadioButton
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Friend WithEvents radDevelopment As System.Windows.Forms.RadioButton
    Friend WithEvents radCommission As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTown2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblPostcode3 As System.Windows.Forms.Label
    Friend WithEvents txtPostcode3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLot As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
End Class
