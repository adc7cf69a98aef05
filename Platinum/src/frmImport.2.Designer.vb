Partial Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents c298bf52b099f65b9cf479dbb8c2e3636 As DevExpress.XtraBars.Bar
    Friend WithEvents cf6a5b76a2322b59849e06b9e8b50e50a As DevExpress.XtraBars.BarManager
    Friend WithEvents c16a0dd824e85be8eb12653f22f4619a6 As DevExpress.XtraBars.Bar
    Friend WithEvents cc98413e018992f20262202baa6de7a3e As DevExpress.XtraBars.Bar
    Friend WithEvents cd5eafeb04bd73b280a941cd8ba6f0176 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cf5e689dd267e7a024d5560978242269f As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cde1b4e66597f62c91077c8544116f57b As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cf9e1b46375ac816469622c27a7229b02 As DevExpress.XtraBars.BarDockControl
    Friend WithEvents mnuOpenFile As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cb3b87aaf35f24d768965fa11a553ddb7 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents c448475bed4646448a76625ee73ded791 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lbFileColumns As System.Windows.Forms.ListBox
    Friend WithEvents c337e7fcdfbc24496d57be7455b941862 As System.Windows.Forms.Label
    Friend WithEvents dgvFieldMapping As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cb20af11c3244d632f80b5eb9500a7c92 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cf39eac36942a2a743ded692d36d77e2d As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cacf09e8a76d09b9dc0f7051c96b9d5ee As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ca613c676b997dcdac1f042f7af29ec6b As System.Windows.Forms.DataGridView
    Friend WithEvents c83020ca1a0aaa0f81ef583b660cbca93 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c5d4b0306b791965239d3b64731e33998 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ca232391137b967a8a6321361bcfc503a As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ced335fc6b211808639e40486e7fefb9c As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ce35b3a31e321ddbb5ddc3440f4ff53d7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c57fcf905e4320248d29dfb687f00c341 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c3d0b1be660a883df75f7370bb149c645 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cec20c013716aa70a34c6ed0c504ef515 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c38024952b69128f10c382609baa5dc0b As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c189a7e0b829c7ec4cf9965b17eede5fe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c351c243c9f7e075b96b6e5a781a2af49 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c4c436058d485181604d2f41cc17a1c02 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c256758449cd50d464dcd5c0a28504791 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c8e1a8fd5b1b9581461a0cb39257fe5f7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c4556d3ad007cfeee1d05f3ba4144f296 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c7b8eb44236ddbac4a53a07b263b6baac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c59070fd8aba59343eef59df81623bc54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cbe4aef4ea661ee85d30979e3fbf8ece1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c84668ef2583e0e4f1a78e44cccebb05d As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cf9cdbd1426d1694a8cda20fde4e80239 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cd973bc4c582bfe8979f8c1c694f21b1f As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c13312dd0d38ce001ff3d967bf281b1ce As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c710d7ee07a0e694a57f4b5f6ca48e84b As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c2e1dfcc39279f9411e4f131546b62310 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c0f28f39dabf6c1adaef01ba378c04677 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c9003541f1c805d3614d5499d1a67acbf As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c2fc07ece316997fc4def4e580496b896 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c7ccb01345135bfe8c478a36d2510c6ec As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cfd73bd2788ecbbbf1fe828ea345c291d As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c766a0de8795fd7ef95be28c9dabfa421 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c6d215041c9f9fd49d3d4c93fe13d7c9a As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c120a7e9dcc9be23c6f69c82031aa3efe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c8f25394aa86c859ad9b4b342cbe6724f As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
