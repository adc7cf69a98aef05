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
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.DateEdit5 = New DevExpress.XtraEditors.DateEdit
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.chbSendSMS = New System.Windows.Forms.CheckBox
        Me.DateEdit4 = New DevExpress.XtraEditors.DateEdit
        Me.TimeEdit2 = New DevExpress.XtraEditors.TimeEdit
        Me.TimeEdit3 = New DevExpress.XtraEditors.TimeEdit
        Me.DateEdit6 = New DevExpress.XtraEditors.DateEdit
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtCustomName = New System.Windows.Forms.TextBox
        Me.txtCustomStatus = New System.Windows.Forms.TextBox
        Me.ceTransportation = New DevExpress.XtraEditors.CheckEdit
        Me.txtTransportationRemarks = New System.Windows.Forms.TextBox
        Me.txtTransportationAddress = New System.Windows.Forms.TextBox
        Me.ceAlerts = New DevExpress.XtraEditors.CheckEdit
        Me.ceAlertsActive = New DevExpress.XtraEditors.CheckEdit
        Me.ceSingle = New DevExpress.XtraEditors.CheckEdit
        Me.btnRecurr = New System.Windows.Forms.Button
        Me.ceExcludeHoliday = New DevExpress.XtraEditors.CheckEdit
        Me.ceDate = New DevExpress.XtraEditors.DateEdit
        Me.FromTime = New DevExpress.XtraEditors.TimeEdit
        Me.ToTime = New DevExpress.XtraEditors.TimeEdit
        Me.ToDate = New DevExpress.XtraEditors.DateEdit
        Me.ceSubject = New DevExpress.XtraScheduler.UI.AppointmentLabelEdit
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.cboPhone = New System.Windows.Forms.ComboBox
        Me.chkAlert = New DevExpress.XtraEditors.CheckEdit
        Me.txtSpanNum = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.chkRecurring = New DevExpress.XtraEditors.CheckEdit
        Me.txtPatientFullName = New System.Windows.Forms.TextBox
        Me.chkBlocked = New DevExpress.XtraEditors.CheckEdit
        Me.dateStartDate = New DevExpress.XtraEditors.DateEdit
        Me.timeStartTime = New DevExpress.XtraEditors.TimeEdit
        Me.timeEndTime = New DevExpress.XtraEditors.TimeEdit
        Me.dateEndDate = New DevExpress.XtraEditors.DateEdit
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnOK1 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAlertRemarks = New System.Windows.Forms.TextBox
        Me.ckEmailReminder = New DevExpress.XtraEditors.CheckEdit
        Me.Button6 = New System.Windows.Forms.Button
        ' The designer's controls under the names the code uses.
        Me.cmbLocation = Me.cboSearchType : Me.cbeAllDay = Me.UcLmcCheck
        Me.deDateBox = Me.dteStartDate : Me.teStart = Me.teStartTime
        Me.deDateBoxEnd = Me.dteEndDate : Me.teEnd = Me.teEndTime
        Me.cbeStatus = Me.ucStatusEdit : Me.cbeLabel = Me.ucLabelEdit
        Me.txtPatient = Me.cboSearchType : Me.chkAllDay = Me.UcLmcCheck
        Me.dtDate = Me.dteStartDate : Me.cmbStartTime = Me.teStartTime : Me.dtDateEnd = Me.dteEndDate : Me.cmbEndTime = Me.teEndTime
        Me.cmbStatus = Me.ucStatusEdit : Me.cmbLabel = Me.ucLabelEdit
        Me.txtAppointmentFor = Me.txtCustomName : Me.cmbCustomStatus = Me.txtCustomStatus : Me.chkSendEmail = Me.ckEmailReminder
        Me.cbTransportation = Me.ceTransportation : Me.txtTranspoAdd = Me.txtTransportationAddress : Me.txtTranspo = Me.txtTransportationRemarks
        Me.cbAlertMessage = Me.ceAlerts : Me.cbAlert = Me.ceAlertsActive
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
        ' The repeat, transportation-address and travel buttons, in a row under the addresses.
        Me.ckNeedsTransportation = Me.ceTransportation
        Me.btnRecurrence = New System.Windows.Forms.Button : Me.btnGetAddress = New System.Windows.Forms.Button : Me.btnTravel = New System.Windows.Forms.Button
        Me.btnRecurrence.Text = "Recurrence" : Me.btnGetAddress.Text = "Get Address" : Me.btnTravel.Text = "Travel"
        Me.btnRecurrence.SetBounds(17, 328, 81, 25) : Me.btnGetAddress.SetBounds(119, 328, 81, 25) : Me.btnTravel.SetBounds(219, 328, 81, 25)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnRecurrence, Me.btnGetAddress, Me.btnTravel})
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
    Friend WithEvents lblCustName As System.Windows.Forms.Label
    Friend WithEvents txtSub1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCustId As System.Windows.Forms.TextBox
    Friend WithEvents txtSub2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblSource As System.Windows.Forms.Label
    Friend WithEvents lblDestination As System.Windows.Forms.Label
    Friend WithEvents ucUcCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSourceAddr As System.Windows.Forms.TextBox
    Friend WithEvents lblSource2 As System.Windows.Forms.Label
    Friend WithEvents txtDestinationAddr As System.Windows.Forms.TextBox
    Friend WithEvents btnMap As System.Windows.Forms.Button
    Friend WithEvents ttStartDate As System.Windows.Forms.ToolTip
    Friend WithEvents btnRejectMove As System.Windows.Forms.Button
    Friend WithEvents btnMainBrowse As System.Windows.Forms.Button
    Friend WithEvents chkOtherDate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblOtherEndTime As System.Windows.Forms.Label
    Friend WithEvents txtOtherEndTime As System.Windows.Forms.TextBox
    Friend WithEvents chkOtherTime As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkUcPass As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkLmcPass As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox27 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents DateEdit5 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents chbSendSMS As System.Windows.Forms.CheckBox
    Friend WithEvents cboSearchType As System.Windows.Forms.ComboBox
    Friend WithEvents dteStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents teStartTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents dteEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents teEndTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents UcLmcCheck As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ucStatusEdit As DevExpress.XtraScheduler.UI.AppointmentStatusEdit
    Friend WithEvents ucLabelEdit As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents txtPatient As System.Windows.Forms.ComboBox
    Friend WithEvents dtDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtDateEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cmbStartTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents cmbEndTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents cmbStatus As DevExpress.XtraScheduler.UI.AppointmentStatusEdit
    Friend WithEvents cmbLabel As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents txtAppointmentFor As System.Windows.Forms.TextBox
    Friend WithEvents cmbCustomStatus As System.Windows.Forms.TextBox
    Friend WithEvents chkSendEmail As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbTransportation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTranspoAdd As System.Windows.Forms.TextBox
    Friend WithEvents txtTranspo As System.Windows.Forms.TextBox
    Friend WithEvents cbAlertMessage As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbAlert As DevExpress.XtraEditors.CheckEdit
End Class
