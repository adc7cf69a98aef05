<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStyleEditor
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSkin = New DevExpress.XtraEditors.LabelControl
        Me.cboSkin = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.SuspendLayout()
        '
        'lblSkin
        '
        Me.lblSkin.Location = New System.Drawing.Point(20, 23)
        Me.lblSkin.Name = "lblSkin"
        Me.lblSkin.Size = New System.Drawing.Size(40, 13)
        Me.lblSkin.Text = "Skin:"
        '
        'cboSkin
        '
        Me.cboSkin.Location = New System.Drawing.Point(70, 20)
        Me.cboSkin.Name = "cboSkin"
        Me.cboSkin.Properties.Items.AddRange(New Object() {"Blue", "Coffee", "Dark Side", "Liquid Sky", "Office 2010 Black", "Sharp Plus"})
        Me.cboSkin.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSkin.Size = New System.Drawing.Size(180, 20)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(70, 60)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 30)
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(164, 60)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.Text = "Cancel"
        '
        'frmStyleEditor
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(270, 104)
        Me.Controls.Add(Me.lblSkin)
        Me.Controls.Add(Me.cboSkin)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStyleEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Theme"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSkin As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSkin As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
