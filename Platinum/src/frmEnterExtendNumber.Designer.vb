<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterExtendNumber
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
        Me.lblExtendNumber = New System.Windows.Forms.Label
        Me.txtExtendNumber = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblExtendNumber
        '
        Me.lblExtendNumber.AutoSize = True
        Me.lblExtendNumber.Location = New System.Drawing.Point(12, 15)
        Me.lblExtendNumber.Name = "lblExtendNumber"
        Me.lblExtendNumber.Text = "Extension number:"
        '
        'txtExtendNumber
        '
        Me.txtExtendNumber.Location = New System.Drawing.Point(120, 12)
        Me.txtExtendNumber.Name = "txtExtendNumber"
        Me.txtExtendNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtExtendNumber.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(190, 45)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 25)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'frmEnterExtendNumber
        '
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(284, 82)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtExtendNumber)
        Me.Controls.Add(Me.lblExtendNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnterExtendNumber"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Message"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblExtendNumber As System.Windows.Forms.Label
    Friend WithEvents txtExtendNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
