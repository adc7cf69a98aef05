Partial Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblCustName = New System.Windows.Forms.Label
        Me.cboSearchType = New System.Windows.Forms.ComboBox
        Me.dteStartDate = New DevExpress.XtraEditors.DateEdit
        Me.teStartTime = New DevExpress.XtraEditors.TimeEdit
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.teEndTime = New DevExpress.XtraEditors.TimeEdit
        Me.dteEndDate = New DevExpress.XtraEditors.DateEdit
        Me.UcLmcCheck = New DevExpress.XtraEditors.CheckEdit
        Me.ucStatusEdit = New DevExpress.XtraScheduler.UI.AppointmentStatusEdit
        Me.ucLabelEdit = New DevExpress.XtraScheduler.UI.AppointmentLabelEdit
        Me.txtSub1 = New System.Windows.Forms.TextBox
        Me.txtCustId = New System.Windows.Forms.TextBox
        Me.txtSub2 = New System.Windows.Forms.TextBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblSource = New System.Windows.Forms.Label
        Me.lblDestination = New System.Windows.Forms.Label
        Me.ucUcCheck = New DevExpress.XtraEditors.CheckEdit
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtSourceAddr = New System.Windows.Forms.TextBox
        Me.lblSource2 = New System.Windows.Forms.Label
        Me.txtDestinationAddr = New System.Windows.Forms.TextBox
        Me.btnMap = New System.Windows.Forms.Button
        Me.ttStartDate = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnRejectMove = New System.Windows.Forms.Button
        Me.btnMainBrowse = New System.Windows.Forms.Button
        Me.chkOtherDate = New DevExpress.XtraEditors.CheckEdit
        Me.lblOtherEndTime = New System.Windows.Forms.Label
        Me.txtOtherEndTime = New System.Windows.Forms.TextBox
        Me.chkOtherTime = New DevExpress.XtraEditors.CheckEdit
        Me.chkUcPass = New DevExpress.XtraEditors.CheckEdit
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkLmcPass = New DevExpress.XtraEditors.CheckEdit
        CType(Me.dteStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UcLmcCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucStatusEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucLabelEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucUcCheck.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOtherDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOtherTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUcPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkLmcPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCustName
        '
        Me.lblCustName.Location = New System.Drawing.Point(18, 15)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(67, 19)
        Me.lblCustName.TabIndex = 101
        Me.lblCustName.Text = "Search By:"
        Me.lblCustName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSearchType
        '
        Me.cboSearchType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSearchType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSearchType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearchType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchType.FormattingEnabled = True
        Me.cboSearchType.Location = New System.Drawing.Point(92, 12)
        Me.cboSearchType.MaxDropDownItems = 10
        Me.cboSearchType.Name = "cboSearchType"
        Me.cboSearchType.Size = New System.Drawing.Size(186, 22)
        Me.cboSearchType.TabIndex = 100
        Me.cboSearchType.Tag = "Skip"
        '
        'dteStartDate
        '
        Me.dteStartDate.EditValue = Nothing
        Me.dteStartDate.Location = New System.Drawing.Point(92, 68)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dteStartDate.Size = New System.Drawing.Size(107, 20)
        Me.dteStartDate.TabIndex = 103
        '
        'teStartTime
        '
        Me.teStartTime.EditValue = New Date(2010, 12, 28, 0, 0, 0, 0)
        Me.teStartTime.Location = New System.Drawing.Point(209, 68)
        Me.teStartTime.Name = "teStartTime"
        Me.teStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.teStartTime.Properties.Mask.EditMask = "t"
        Me.teStartTime.Size = New System.Drawing.Size(92, 20)
        Me.teStartTime.TabIndex = 104
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(27, 72)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(58, 13)
        Me.lblStartDate.TabIndex = 104
        Me.lblStartDate.Text = "Start Date:"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(30, 95)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(55, 13)
        Me.lblEndDate.TabIndex = 105
        Me.lblEndDate.Text = "End Date:"
        '
        'teEndTime
        '
        Me.teEndTime.EditValue = New Date(2010, 12, 28, 0, 0, 0, 0)
        Me.teEndTime.Location = New System.Drawing.Point(209, 91)
        Me.teEndTime.Name = "teEndTime"
        Me.teEndTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.teEndTime.Properties.Mask.EditMask = "t"
        Me.teEndTime.Size = New System.Drawing.Size(92, 20)
        Me.teEndTime.TabIndex = 106
        '
        'dteEndDate
        '
        Me.dteEndDate.EditValue = Nothing
        Me.dteEndDate.Location = New System.Drawing.Point(92, 91)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dteEndDate.Size = New System.Drawing.Size(107, 20)
        Me.dteEndDate.TabIndex = 105
        '
        'UcLmcCheck
        '
        Me.UcLmcCheck.Location = New System.Drawing.Point(244, 117)
        Me.UcLmcCheck.Name = "UcLmcCheck"
        Me.UcLmcCheck.Properties.Caption = "UC/LMC"
        Me.UcLmcCheck.Size = New System.Drawing.Size(57, 19)
        Me.UcLmcCheck.TabIndex = 109
        Me.UcLmcCheck.TabStop = False
        '
        'ucStatusEdit
        '
        Me.ucStatusEdit.Location = New System.Drawing.Point(92, 202)
        Me.ucStatusEdit.Name = "ucStatusEdit"
        Me.ucStatusEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ucStatusEdit.Size = New System.Drawing.Size(209, 20)
        Me.ucStatusEdit.TabIndex = 108
        '
        'ucLabelEdit
        '
        Me.ucLabelEdit.Location = New System.Drawing.Point(92, 40)
        Me.ucLabelEdit.Name = "ucLabelEdit"
        Me.ucLabelEdit.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ucLabelEdit.Properties.Appearance.Options.UseFont = True
        Me.ucLabelEdit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ucLabelEdit.Size = New System.Drawing.Size(209, 20)
        Me.ucLabelEdit.TabIndex = 102
        '
        'txtSub1
        '
        Me.txtSub1.Location = New System.Drawing.Point(63, 165)
        Me.txtSub1.Name = "txtSub1"
        Me.txtSub1.Size = New System.Drawing.Size(22, 20)
        Me.txtSub1.TabIndex = 113
        Me.txtSub1.Visible = False
        '
        'txtCustId
        '
        Me.txtCustId.Location = New System.Drawing.Point(39, 165)
        Me.txtCustId.Name = "txtCustId"
        Me.txtCustId.Size = New System.Drawing.Size(22, 20)
        Me.txtCustId.TabIndex = 114
        Me.txtCustId.Visible = False
        '
        'txtSub2
        '
        Me.txtSub2.Location = New System.Drawing.Point(17, 182)
        Me.txtSub2.Name = "txtSub2"
        Me.txtSub2.Size = New System.Drawing.Size(38, 20)
        Me.txtSub2.TabIndex = 115
        Me.txtSub2.Visible = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSave.Location = New System.Drawing.Point(17, 418)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(81, 30)
        Me.btnSave.TabIndex = 118
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(91, 142)
        Me.txtDescription.MaxLength = 2000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(210, 54)
        Me.txtDescription.TabIndex = 107
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(33, 149)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(52, 13)
        Me.lblDescription.TabIndex = 119
        Me.lblDescription.Text = "Comment"
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.Location = New System.Drawing.Point(20, 205)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(65, 13)
        Me.lblSource.TabIndex = 121
        Me.lblSource.Text = "Renewal Via:"
        '
        'lblDestination
        '
        Me.lblDestination.AutoSize = True
        Me.lblDestination.Location = New System.Drawing.Point(26, 43)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.Size = New System.Drawing.Size(59, 13)
        Me.lblDestination.TabIndex = 122
        Me.lblDestination.Text = "Appt Date:"
        '
        'ucUcCheck
        '
        Me.ucUcCheck.Enabled = False
        Me.ucUcCheck.Location = New System.Drawing.Point(90, 228)
        Me.ucUcCheck.Name = "ucUcCheck"
        Me.ucUcCheck.Properties.Caption = "L/Member"
        Me.ucUcCheck.Size = New System.Drawing.Size(103, 19)
        Me.ucUcCheck.TabIndex = 109
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(18, 274)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(66, 13)
        Me.lblStatus.TabIndex = 129
        Me.lblStatus.Text = "Source but:"
        Me.lblStatus.Visible = False
        '
        'txtSourceAddr
        '
        Me.txtSourceAddr.Location = New System.Drawing.Point(91, 302)
        Me.txtSourceAddr.MaxLength = 500
        Me.txtSourceAddr.Multiline = True
        Me.txtSourceAddr.Name = "txtSourceAddr"
        Me.txtSourceAddr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSourceAddr.Size = New System.Drawing.Size(209, 33)
        Me.txtSourceAddr.TabIndex = 114
        Me.txtSourceAddr.Visible = False
        '
        'lblSource2
        '
        Me.lblSource2.AutoSize = True
        Me.lblSource2.Location = New System.Drawing.Point(14, 304)
        Me.lblSource2.Name = "lblSource2"
        Me.lblSource2.Size = New System.Drawing.Size(70, 13)
        Me.lblSource2.TabIndex = 130
        Me.lblSource2.Text = "Rec Attempt:"
        Me.lblSource2.Visible = False
        '
        'txtDestinationAddr
        '
        Me.txtDestinationAddr.Location = New System.Drawing.Point(91, 271)
        Me.txtDestinationAddr.MaxLength = 200
        Me.txtDestinationAddr.Name = "txtDestinationAddr"
        Me.txtDestinationAddr.Size = New System.Drawing.Size(208, 20)
        Me.txtDestinationAddr.TabIndex = 113
        Me.txtDestinationAddr.Visible = False
        '
        'btnMap
        '
        Me.btnMap.Location = New System.Drawing.Point(209, 227)
        Me.btnMap.Name = "btnMap"
        Me.btnMap.Size = New System.Drawing.Size(91, 20)
        Me.btnMap.TabIndex = 110
        Me.btnMap.Text = "View Location"
        Me.ttStartDate.SetToolTip(Me.btnMap, "Map " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "directions")
        Me.btnMap.UseVisualStyleBackColor = True
        Me.btnMap.Visible = False
        '
        'btnRejectMove
        '
        Me.btnRejectMove.Location = New System.Drawing.Point(91, 116)
        Me.btnRejectMove.Name = "btnRejectMove"
        Me.btnRejectMove.Size = New System.Drawing.Size(120, 22)
        Me.btnRejectMove.TabIndex = 138
        Me.btnRejectMove.Text = "Reject Move"
        Me.ttStartDate.SetToolTip(Me.btnRejectMove, "Reject customer move")
        Me.btnRejectMove.UseVisualStyleBackColor = True
        '
        'btnMainBrowse
        '
        Me.btnMainBrowse.AutoSize = True
        Me.btnMainBrowse.Image = Global.Platinum.My.Resources.Resources.Magnifier16
        Me.btnMainBrowse.Location = New System.Drawing.Point(284, 10)
        Me.btnMainBrowse.Name = "btnMainBrowse"
        Me.btnMainBrowse.Size = New System.Drawing.Size(25, 25)
        Me.btnMainBrowse.TabIndex = 101
        Me.btnMainBrowse.TabStop = False
        Me.ttStartDate.SetToolTip(Me.btnMainBrowse, "Validate lookup value")
        Me.btnMainBrowse.UseVisualStyleBackColor = True
        '
        'chkOtherDate
        '
        Me.chkOtherDate.Enabled = False
        Me.chkOtherDate.Location = New System.Drawing.Point(90, 250)
        Me.chkOtherDate.Name = "chkOtherDate"
        Me.chkOtherDate.Properties.Caption = "Other date selected"
        Me.chkOtherDate.Size = New System.Drawing.Size(138, 19)
        Me.chkOtherDate.TabIndex = 111
        '
        'lblOtherEndTime
        '
        Me.lblOtherEndTime.AutoSize = True
        Me.lblOtherEndTime.Location = New System.Drawing.Point(8, 359)
        Me.lblOtherEndTime.Name = "lblOtherEndTime"
        Me.lblOtherEndTime.Size = New System.Drawing.Size(76, 13)
        Me.lblOtherEndTime.TabIndex = 136
        Me.lblOtherEndTime.Text = "Other end time"
        Me.lblOtherEndTime.Visible = False
        '
        'txtOtherEndTime
        '
        Me.txtOtherEndTime.Location = New System.Drawing.Point(92, 357)
        Me.txtOtherEndTime.MaxLength = 500
        Me.txtOtherEndTime.Multiline = True
        Me.txtOtherEndTime.Name = "txtOtherEndTime"
        Me.txtOtherEndTime.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOtherEndTime.Size = New System.Drawing.Size(209, 33)
        Me.txtOtherEndTime.TabIndex = 115
        Me.txtOtherEndTime.Visible = False
        '
        'chkOtherTime
        '
        Me.chkOtherTime.Enabled = False
        Me.chkOtherTime.Location = New System.Drawing.Point(228, 250)
        Me.chkOtherTime.Name = "chkOtherTime"
        Me.chkOtherTime.Properties.Caption = "Other time"
        Me.chkOtherTime.Size = New System.Drawing.Size(85, 19)
        Me.chkOtherTime.TabIndex = 112
        '
        'chkUcPass
        '
        Me.chkUcPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUcPass.Enabled = False
        Me.chkUcPass.Location = New System.Drawing.Point(90, 395)
        Me.chkUcPass.Name = "chkUcPass"
        Me.chkUcPass.Properties.Caption = "UC - PASS/Pending Update"
        Me.chkUcPass.Size = New System.Drawing.Size(103, 19)
        Me.chkUcPass.TabIndex = 137
        Me.chkUcPass.TabStop = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(219, 418)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 117
        Me.btnCancel.Tag = "Skip"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnOK.Location = New System.Drawing.Point(119, 418)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 30)
        Me.btnOK.TabIndex = 116
        Me.btnOK.Tag = "Skip"
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkLmcPass
        '
        Me.chkLmcPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkLmcPass.Enabled = False
        Me.chkLmcPass.Location = New System.Drawing.Point(228, 395)
        Me.chkLmcPass.Name = "chkLmcPass"
        Me.chkLmcPass.Properties.Caption = "LMC - PASS"
        Me.chkLmcPass.Size = New System.Drawing.Size(93, 19)
        Me.chkLmcPass.TabIndex = 139
        Me.chkLmcPass.TabStop = False
        '
        'frmAppointmentCustom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(325, 457)
        Me.Controls.Add(Me.chkLmcPass)
        Me.Controls.Add(Me.btnRejectMove)
        Me.Controls.Add(Me.chkUcPass)
        Me.Controls.Add(Me.chkOtherTime)
        Me.Controls.Add(Me.lblOtherEndTime)
        Me.Controls.Add(Me.txtOtherEndTime)
        Me.Controls.Add(Me.chkOtherDate)
        Me.Controls.Add(Me.btnMainBrowse)
        Me.Controls.Add(Me.btnMap)
        Me.Controls.Add(Me.txtDestinationAddr)
        Me.Controls.Add(Me.lblSource2)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.ucUcCheck)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblDestination)
        Me.Controls.Add(Me.lblSource)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtSub2)
        Me.Controls.Add(Me.txtCustId)
        Me.Controls.Add(Me.txtSub1)
        Me.Controls.Add(Me.ucLabelEdit)
        Me.Controls.Add(Me.ucStatusEdit)
        Me.Controls.Add(Me.UcLmcCheck)
        Me.Controls.Add(Me.teEndTime)
        Me.Controls.Add(Me.dteEndDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.teStartTime)
        Me.Controls.Add(Me.dteStartDate)
        Me.Controls.Add(Me.lblCustName)
        Me.Controls.Add(Me.cboSearchType)
        Me.Controls.Add(Me.txtSourceAddr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(372, 500)
        Me.MinimizeBox = False
        Me.Name = "frmAppointmentCustom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appointment Form Customer Details Search"
        CType(Me.dteStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UcLmcCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucStatusEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucLabelEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucUcCheck.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOtherDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOtherTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUcPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLmcPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
