Partial Class frmUsers
    Inherits System.Windows.Forms.Form

    Friend WithEvents TUsuarios As System.Windows.Forms.TabControl
    Friend WithEvents TBGenerales As System.Windows.Forms.TabPage
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CKLGerencias As System.Windows.Forms.CheckedListBox
    Friend WithEvents TZona As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TFTerminacion As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TFINI As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtComentarios As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TEXT1 As System.Windows.Forms.TextBox
    Friend WithEvents TNumEmpleado As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents TClave As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Chmedico As System.Windows.Forms.CheckBox
    Friend WithEvents cmbPuesto As System.Windows.Forms.ComboBox
    Friend WithEvents TJefe As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents LblAPaterno As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents TApaterno As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TApMaterno As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
