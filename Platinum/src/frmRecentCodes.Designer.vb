<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecentCodes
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
        Me.lstCodes = New System.Windows.Forms.ListBox
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.txtActivityTypeId = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lstCodes
        '
        Me.lstCodes.Location = New System.Drawing.Point(12, 12)
        Me.lstCodes.Name = "lstCodes"
        Me.lstCodes.Size = New System.Drawing.Size(360, 225)
        Me.lstCodes.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(286, 247)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 32)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        '
        'txtActivityTypeId
        '
        Me.txtActivityTypeId.Location = New System.Drawing.Point(12, 253)
        Me.txtActivityTypeId.Name = "txtActivityTypeId"
        Me.txtActivityTypeId.Size = New System.Drawing.Size(56, 21)
        Me.txtActivityTypeId.TabIndex = 2
        Me.txtActivityTypeId.Visible = False
        '
        'frmRecentCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(384, 291)
        Me.Controls.Add(Me.txtActivityTypeId)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstCodes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRecentCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstCodes As System.Windows.Forms.ListBox
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtActivityTypeId As System.Windows.Forms.TextBox
End Class
