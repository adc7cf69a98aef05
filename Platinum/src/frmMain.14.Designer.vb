Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents barSubMemberPaymentDialog As DevExpress.XtraBars.BarSubItem
    Friend WithEvents barBtnReceiptMembPayments As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRemoveStandingOrder As System.Windows.Forms.Button
    Friend WithEvents btnAddStandingOrder As System.Windows.Forms.Button
    Friend WithEvents txtMemberToPay As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents btnRemoveSelectedMemb As System.Windows.Forms.Button
    Friend WithEvents txtPayAmount As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents PopupContainerControl21 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents dgMembStatusToPay As System.Windows.Forms.DataGridView
    Friend WithEvents PopupContainerControl20 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents dgMembToPay As System.Windows.Forms.DataGridView
    Friend WithEvents colMemb_No2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMemb_Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmountToPay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPayType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStanding_Ordered As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMembStatus_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMembershipStatus_Code As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMembershipStatus_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblToPayMembClubs As System.Windows.Forms.Label
    Friend WithEvents lbllAmountToPay As System.Windows.Forms.Label
    Friend WithEvents btnOKToPayMembInfo As System.Windows.Forms.Button
    Friend WithEvents btnCancelToPayMembInfo As System.Windows.Forms.Button
    Friend WithEvents btnRemoveSelectedStatus As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay01 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay02 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay03 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay04 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay05 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay06 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay07 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay08 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay09 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay10 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay11 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay12 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay13 As System.Windows.Forms.Button
    Friend WithEvents btnMemberPay14 As System.Windows.Forms.Button
End Class
