<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddWaitingList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddWaitingList))
        Me.lblPatient = New DevExpress.XtraEditors.LabelControl()
        Me.cboPatient = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.deExpires = New DevExpress.XtraEditors.DateEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.cboApptType = New System.Windows.Forms.ComboBox()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.cboResource = New System.Windows.Forms.ComboBox()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cboLocations = New System.Windows.Forms.ComboBox()
        Me.cbopatientIndex = New System.Windows.Forms.ComboBox()
        Me.txtWaitingId = New System.Windows.Forms.TextBox()
        CType(Me.deExpires.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deExpires.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPatient
        '
        Me.lblPatient.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatient.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblPatient.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPatient.Location = New System.Drawing.Point(62, 27)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(56, 16)
        Me.lblPatient.TabIndex = 116
        Me.lblPatient.Text = "Patient"
        '
        'cboPatient
        '
        Me.cboPatient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPatient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPatient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatient.DropDownWidth = 290
        Me.cboPatient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatient.FormattingEnabled = True
        Me.cboPatient.Location = New System.Drawing.Point(141, 24)
        Me.cboPatient.Name = "cboPatient"
        Me.cboPatient.Size = New System.Drawing.Size(176, 23)
        Me.cboPatient.TabIndex = 115
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(241, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 28)
        Me.btnCancel.TabIndex = 118
        Me.btnCancel.Text = "Cancel"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(142, 310)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(76, 28)
        Me.btnUpdate.TabIndex = 117
        Me.btnUpdate.Text = "Add"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(74, 144)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(44, 15)
        Me.LabelControl1.TabIndex = 119
        Me.LabelControl1.Text = "Expires"
        '
        'deExpires
        '
        Me.deExpires.EditValue = Nothing
        Me.deExpires.Location = New System.Drawing.Point(141, 142)
        Me.deExpires.Name = "deExpires"
        Me.deExpires.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.deExpires.Properties.Appearance.Options.UseFont = True
        Me.deExpires.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deExpires.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deExpires.Size = New System.Drawing.Size(176, 21)
        Me.deExpires.TabIndex = 120
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(64, 184)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(54, 15)
        Me.LabelControl2.TabIndex = 121
        Me.LabelControl2.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(141, 181)
        Me.txtRemarks.MaxLength = 300
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(174, 92)
        Me.txtRemarks.TabIndex = 122
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(14, 84)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(106, 16)
        Me.LabelControl3.TabIndex = 124
        Me.LabelControl3.Text = "Appointment Type"
        '
        'cboApptType
        '
        Me.cboApptType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboApptType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboApptType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboApptType.DropDownWidth = 176
        Me.cboApptType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboApptType.FormattingEnabled = True
        Me.cboApptType.Location = New System.Drawing.Point(141, 81)
        Me.cboApptType.Name = "cboApptType"
        Me.cboApptType.Size = New System.Drawing.Size(176, 23)
        Me.cboApptType.TabIndex = 123
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl4.Location = New System.Drawing.Point(12, 113)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(106, 16)
        Me.LabelControl4.TabIndex = 126
        Me.LabelControl4.Text = "Resource"
        '
        'cboResource
        '
        Me.cboResource.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboResource.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboResource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResource.DropDownWidth = 176
        Me.cboResource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResource.FormattingEnabled = True
        Me.cboResource.Location = New System.Drawing.Point(141, 110)
        Me.cboResource.Name = "cboResource"
        Me.cboResource.Size = New System.Drawing.Size(176, 23)
        Me.cboResource.TabIndex = 125
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl5.Location = New System.Drawing.Point(62, 56)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(56, 16)
        Me.LabelControl5.TabIndex = 128
        Me.LabelControl5.Text = "Location"
        '
        'cboLocations
        '
        Me.cboLocations.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLocations.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLocations.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocations.DropDownWidth = 176
        Me.cboLocations.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLocations.FormattingEnabled = True
        Me.cboLocations.Location = New System.Drawing.Point(141, 53)
        Me.cboLocations.Name = "cboLocations"
        Me.cboLocations.Size = New System.Drawing.Size(176, 23)
        Me.cboLocations.TabIndex = 127
        '
        'cbopatientIndex
        '
        Me.cbopatientIndex.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbopatientIndex.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbopatientIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbopatientIndex.DropDownWidth = 290
        Me.cbopatientIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbopatientIndex.FormattingEnabled = True
        Me.cbopatientIndex.Location = New System.Drawing.Point(62, 281)
        Me.cbopatientIndex.Name = "cbopatientIndex"
        Me.cbopatientIndex.Size = New System.Drawing.Size(176, 23)
        Me.cbopatientIndex.TabIndex = 129
        Me.cbopatientIndex.Visible = False
        '
        'txtWaitingId
        '
        Me.txtWaitingId.Location = New System.Drawing.Point(14, 310)
        Me.txtWaitingId.Name = "txtWaitingId"
        Me.txtWaitingId.Size = New System.Drawing.Size(49, 21)
        Me.txtWaitingId.TabIndex = 130
        Me.txtWaitingId.Visible = False
        '
        'frmAddWaitingList
        '
        Me.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 350)
        Me.Controls.Add(Me.txtWaitingId)
        Me.Controls.Add(Me.cbopatientIndex)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.cboLocations)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.cboResource)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.cboApptType)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.deExpires)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblPatient)
        Me.Controls.Add(Me.cboPatient)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddWaitingList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Waiting List"
        CType(Me.deExpires.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deExpires.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPatient As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents deExpires As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboApptType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboResource As System.Windows.Forms.ComboBox
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboLocations As System.Windows.Forms.ComboBox
    Friend WithEvents cbopatientIndex As System.Windows.Forms.ComboBox
    Friend WithEvents txtWaitingId As System.Windows.Forms.TextBox

End Class
