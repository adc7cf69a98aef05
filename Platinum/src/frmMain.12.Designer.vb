Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtAccountCode As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents BarButtonItem262 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem14 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents MasterDetailsByOwnerItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents txtAccTermDtl As System.Windows.Forms.TextBox
    Friend WithEvents BarButtonItem266 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem267 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem281 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem282 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem11 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem29 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem283 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem284 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem285 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem286 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem287 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem288 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtLevel As System.Windows.Forms.TextBox
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveDetail As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOKMain As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem18 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem290 As DevExpress.XtraBars.BarButtonItem
End Class
