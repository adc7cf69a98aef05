<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddDiagnosis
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.lblCode = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.cboCode = New System.Windows.Forms.ComboBox
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.txtActivityTypeId = New System.Windows.Forms.TextBox
        Me.ConditionTextBox = New System.Windows.Forms.TextBox
        Me.lookUpEditFilter = New DevExpress.XtraEditors.ComboBoxEdit
        Me.bbiHide = New DevExpress.XtraEditors.SimpleButton
        Me.PanelAdditionalInfo = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(368, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 32)
        Me.btnCancel.TabIndex = 120
        Me.btnCancel.Text = "&Cancel"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(261, 95)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 32)
        Me.btnUpdate.TabIndex = 119
        Me.btnUpdate.Text = "&Add"
        '
        'lblCode
        '
        Me.lblCode.Location = New System.Drawing.Point(56, 31)
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Size = New System.Drawing.Size(29, 13)
        Me.lblCode.TabIndex = 121
        Me.lblCode.Text = "Code"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(28, 62)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl2.TabIndex = 122
        Me.LabelControl2.Text = "Description"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(105, 28)
        Me.txtCode.MaxLength = 50
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(171, 21)
        Me.txtCode.TabIndex = 123
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(105, 59)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(349, 21)
        Me.txtDescription.TabIndex = 124
        '
        'cboCode
        '
        Me.cboCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCode.DropDownWidth = 500
        Me.cboCode.FormattingEnabled = True
        Me.cboCode.Location = New System.Drawing.Point(105, 59)
        Me.cboCode.Name = "cboCode"
        Me.cboCode.Size = New System.Drawing.Size(349, 21)
        Me.cboCode.TabIndex = 125
        Me.cboCode.Visible = False
        '
        'txtSource
        '
        Me.txtSource.CausesValidation = False
        Me.txtSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSource.Location = New System.Drawing.Point(37, 96)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(56, 21)
        Me.txtSource.TabIndex = 126
        Me.txtSource.Visible = False
        '
        'txtActivityTypeId
        '
        Me.txtActivityTypeId.CausesValidation = False
        Me.txtActivityTypeId.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtActivityTypeId.Location = New System.Drawing.Point(117, 96)
        Me.txtActivityTypeId.Name = "txtActivityTypeId"
        Me.txtActivityTypeId.Size = New System.Drawing.Size(56, 21)
        Me.txtActivityTypeId.TabIndex = 127
        Me.txtActivityTypeId.Visible = False
        '
        'frmAddDiagnosis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 139)
        '
        'ConditionTextBox, lookUpEditFilter, bbiHide, PanelAdditionalInfo: set by frmMain for the list it opens
        '
        Me.ConditionTextBox.Name = "ConditionTextBox"
        Me.ConditionTextBox.Visible = False
        Me.lookUpEditFilter.Name = "lookUpEditFilter"
        Me.lookUpEditFilter.Visible = False
        Me.bbiHide.Name = "bbiHide"
        Me.bbiHide.Visible = False
        Me.PanelAdditionalInfo.Name = "PanelAdditionalInfo"
        Me.PanelAdditionalInfo.Visible = False
        Me.ControlBox = False
        Me.Controls.Add(Me.txtActivityTypeId)
        Me.Controls.Add(Me.ConditionTextBox)
        Me.Controls.Add(Me.lookUpEditFilter)
        Me.Controls.Add(Me.bbiHide)
        Me.Controls.Add(Me.PanelAdditionalInfo)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.cboCode)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.lblCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddDiagnosis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add code to question"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboCode As System.Windows.Forms.ComboBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtActivityTypeId As System.Windows.Forms.TextBox
    Friend WithEvents ConditionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lookUpEditFilter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bbiHide As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelAdditionalInfo As System.Windows.Forms.Panel
End Class
