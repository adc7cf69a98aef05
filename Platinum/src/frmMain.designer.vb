Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblField01 As System.Windows.Forms.Label
    Friend WithEvents txtField02 As System.Windows.Forms.TextBox
    Friend WithEvents lblField03 As System.Windows.Forms.Label
    Friend WithEvents lblField04 As System.Windows.Forms.Label
    Friend WithEvents mskField05 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtField06 As System.Windows.Forms.TextBox
    Friend WithEvents lblField07 As System.Windows.Forms.Label
    Friend WithEvents lblField08 As System.Windows.Forms.Label
    Friend WithEvents mskField09 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtField10 As System.Windows.Forms.TextBox
    Friend WithEvents lblField11 As System.Windows.Forms.Label
    Friend WithEvents lblField12 As System.Windows.Forms.Label
    Friend WithEvents mskField13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtField14 As System.Windows.Forms.TextBox
    Friend WithEvents lblField15 As System.Windows.Forms.Label
    Friend WithEvents txtField16 As System.Windows.Forms.TextBox
    Friend WithEvents lblField17 As System.Windows.Forms.Label
    Friend WithEvents lblField18 As System.Windows.Forms.Label
    Friend WithEvents lblField19 As System.Windows.Forms.Label
    Friend WithEvents txtField20 As System.Windows.Forms.TextBox
    Friend WithEvents lblField21 As System.Windows.Forms.Label
    Friend WithEvents mskField22 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblField23 As System.Windows.Forms.Label
    Friend WithEvents mskField24 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblField25 As System.Windows.Forms.Label
    Friend WithEvents mskField26 As System.Windows.Forms.MaskedTextBox

End Class
