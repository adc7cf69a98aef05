Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtSYSALOR_MSG As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblSYSALOR_MSG As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_TIME As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblSYSALOR_TIME As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_HOLD As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSALOR_HOLD As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_START As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSALOR_START As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_END As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblSYSALOR_END As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_CALLER As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSALOR_CALLER As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_FROM As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSALOR_FROM As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_TO As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSALOR_TO As System.Windows.Forms.Label
    Friend WithEvents txtSYSALOR_NOTES As System.Windows.Forms.TextBox
    Friend WithEvents lblSYSALOR_NOTES As System.Windows.Forms.Label
End Class
