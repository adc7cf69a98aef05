Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPhUD4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPh3 As System.Windows.Forms.Label
    Friend WithEvents txtPhUD3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPh2 As System.Windows.Forms.Label
    Friend WithEvents txtPhUD2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPh1 As System.Windows.Forms.Label
    Friend WithEvents txtPhUD1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ckUD10 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD9 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD8 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD7 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD6 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD5 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD4 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD3 As System.Windows.Forms.CheckBox
End Class
