Partial Class frmReferringProvider
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents txtCellular As System.Windows.Forms.TextBox
    Friend WithEvents lblCellular As System.Windows.Forms.Label
    Friend WithEvents txtMedicare_UPIN As System.Windows.Forms.TextBox
    Friend WithEvents lblMedicare_UPIN As System.Windows.Forms.Label
    Friend WithEvents btnCopyAddress As System.Windows.Forms.Button
    Friend WithEvents btnResetNPI As System.Windows.Forms.Button
    Friend WithEvents chkNoPhone As System.Windows.Forms.CheckBox
    Friend WithEvents cboPhoneType As System.Windows.Forms.ComboBox
    Friend WithEvents lblView As System.Windows.Forms.Label
    Friend WithEvents lblTollFree As System.Windows.Forms.Label
    Friend WithEvents txtWorkExt As System.Windows.Forms.TextBox
    Friend WithEvents lblWorkExt As System.Windows.Forms.Label
    Friend WithEvents lblWorkPhoneType As System.Windows.Forms.Label
    Friend WithEvents txtTaxId As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxId As System.Windows.Forms.Label
    Friend WithEvents txtLicenseNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseNumber As System.Windows.Forms.Label
    Friend WithEvents lblSpecialty As System.Windows.Forms.Label
    Friend WithEvents cboSpecialty As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpecialtyCode As System.Windows.Forms.Label
    Friend WithEvents txtTaxonomy As System.Windows.Forms.TextBox
    Friend WithEvents lblTaxonomy As System.Windows.Forms.Label
    Friend WithEvents mskfaxnumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblfaxnumber As System.Windows.Forms.Label
    Friend WithEvents mskCell As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblCell As System.Windows.Forms.Label
    Friend WithEvents mskphonenumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblphonenumber As System.Windows.Forms.Label
    Friend WithEvents mskPriv_Pract_Elig_Exp As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblPriv_Pract_Elig_Exp As System.Windows.Forms.Label
    Friend WithEvents mskPagerNumber As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNotesState As System.Windows.Forms.TextBox
    Friend WithEvents txtBCBS_Id As System.Windows.Forms.TextBox
    Friend WithEvents lblBCBS_Id As System.Windows.Forms.Label
    Friend WithEvents txtName_Middle As System.Windows.Forms.TextBox
    Friend WithEvents lblName_Middle As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btnOK As System.Windows.Forms.Button
#End Region

End Class
