<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiagnosis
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
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.cboCode = New System.Windows.Forms.ComboBox()
        Me.txtPatientId = New System.Windows.Forms.TextBox()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.deDiagDate = New DevExpress.XtraEditors.DateEdit()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.txtActivityTypeId = New System.Windows.Forms.TextBox()
        CType(Me.deDiagDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deDiagDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(34, 44)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl2.TabIndex = 120
        Me.LabelControl2.Text = "Description"
        '
        'cboCode
        '
        Me.cboCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCode.DropDownWidth = 500
        Me.cboCode.FormattingEnabled = True
        Me.cboCode.Location = New System.Drawing.Point(97, 39)
        Me.cboCode.Name = "cboCode"
        Me.cboCode.Size = New System.Drawing.Size(291, 22)
        Me.cboCode.TabIndex = 121
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(34, 109)
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(30, 20)
        Me.txtPatientId.TabIndex = 172
        Me.txtPatientId.Visible = False
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(64, 70)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl3.TabIndex = 173
        Me.LabelControl3.Text = "Date"
        '
        'deDiagDate
        '
        Me.deDiagDate.EditValue = Nothing
        Me.deDiagDate.Location = New System.Drawing.Point(97, 67)
        Me.deDiagDate.Name = "deDiagDate"
        Me.deDiagDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deDiagDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deDiagDate.Size = New System.Drawing.Size(129, 20)
        Me.deDiagDate.TabIndex = 174
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Image = Global.Platinum.My.Resources.Resources.Add
        Me.Button5.Location = New System.Drawing.Point(364, 9)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 24)
        Me.Button5.TabIndex = 171
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(318, 109)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 32)
        Me.btnCancel.TabIndex = 118
        Me.btnCancel.Text = "Cancel"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(211, 109)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 32)
        Me.btnUpdate.TabIndex = 117
        Me.btnUpdate.Text = "Save"
        '
        'txtActivityTypeId
        '
        Me.txtActivityTypeId.Location = New System.Drawing.Point(82, 109)
        Me.txtActivityTypeId.Name = "txtActivityTypeId"
        Me.txtActivityTypeId.Size = New System.Drawing.Size(30, 20)
        Me.txtActivityTypeId.TabIndex = 175
        Me.txtActivityTypeId.Visible = False
        '
        'frmDiagnosis
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 153)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtActivityTypeId)
        Me.Controls.Add(Me.deDiagDate)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.cboCode)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiagnosis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diagnosis Code"
        CType(Me.deDiagDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deDiagDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCode As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents txtPatientId As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents deDiagDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtActivityTypeId As System.Windows.Forms.TextBox
End Class
