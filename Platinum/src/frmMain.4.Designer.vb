Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents mtbZip As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents mtbState As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents mtbCity As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents tbMailingStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblMailingStreet As System.Windows.Forms.Label
    Friend WithEvents lblMailingCountry As System.Windows.Forms.Label
    Friend WithEvents tbBillingStreet As System.Windows.Forms.TextBox
    Friend WithEvents lblBillingStreet As System.Windows.Forms.Label
    Friend WithEvents tbMailingAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblBillingCountry As System.Windows.Forms.Label
    Friend WithEvents tbBillingCity As System.Windows.Forms.TextBox
    Friend WithEvents tbDBA As System.Windows.Forms.TextBox
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents lblDBA As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblCID As System.Windows.Forms.Label
    Friend WithEvents tpCustomer As System.Windows.Forms.TabPage
    Friend WithEvents btnLeads2Customer As System.Windows.Forms.Button
    Friend WithEvents btnSaveCustomer As System.Windows.Forms.Button
    Friend WithEvents btnAddNewProspect As System.Windows.Forms.Button
    Friend WithEvents lblCOntact As System.Windows.Forms.Label
    Friend WithEvents mtbFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label

End Class
