Partial Class frmLocations
    Inherits System.Windows.Forms.Form

    Friend WithEvents txt12 As System.Windows.Forms.TextBox
    Friend WithEvents lbl12 As System.Windows.Forms.Label
    Friend WithEvents txt24 As System.Windows.Forms.TextBox
    Friend WithEvents lbl24 As System.Windows.Forms.Label
    Friend WithEvents txt109 As System.Windows.Forms.TextBox
    Friend WithEvents lbl109 As System.Windows.Forms.Label
    Friend WithEvents txt21 As System.Windows.Forms.TextBox
    Friend WithEvents lbl21 As System.Windows.Forms.Label
    Friend WithEvents lbl25 As System.Windows.Forms.Label
    Friend WithEvents txt14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl14 As System.Windows.Forms.Label
    Friend WithEvents txt116 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnSearchPhy As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents chk23 As System.Windows.Forms.CheckBox
    Friend WithEvents cbo23 As System.Windows.Forms.ComboBox
    Friend WithEvents txt113 As System.Windows.Forms.TextBox
    Friend WithEvents lbl70 As System.Windows.Forms.Label
    Friend WithEvents txt31 As System.Windows.Forms.TextBox
    Friend WithEvents lbl85 As System.Windows.Forms.Label
    Friend WithEvents lbl111 As System.Windows.Forms.Label
    Friend WithEvents txt111 As System.Windows.Forms.TextBox
    Friend WithEvents lbl99 As System.Windows.Forms.Label
    Friend WithEvents txt85 As System.Windows.Forms.TextBox
    Friend WithEvents lbl31 As System.Windows.Forms.Label
    Friend WithEvents lbl113 As System.Windows.Forms.Label
    Friend WithEvents cbo117 As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents txt22 As System.Windows.Forms.TextBox
    Friend WithEvents cbt112 As DevExpress.XtraEditors.SimpleButton
End Class
