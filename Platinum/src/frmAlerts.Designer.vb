<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlerts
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlerts))
        Me.gcAddAlert = New DevExpress.XtraEditors.GroupControl
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.cboUser = New System.Windows.Forms.ComboBox
        Me.lblUser = New DevExpress.XtraEditors.LabelControl
        Me.deAlertTime = New DevExpress.XtraEditors.TimeEdit
        Me.deAlertDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.optUser = New System.Windows.Forms.RadioButton
        Me.optGeneral = New System.Windows.Forms.RadioButton
        Me.dgvAlerts = New System.Windows.Forms.DataGridView
        Me.colAlertId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colAlertType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAlertDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colEnteredBy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRemarks = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cgAlertSearch = New DevExpress.XtraEditors.GroupControl
        Me.lblPatientName = New DevExpress.XtraEditors.LabelControl
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton
        Me.deTo = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.deFrom = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.optInactive = New System.Windows.Forms.RadioButton
        Me.optActive = New System.Windows.Forms.RadioButton
        Me.lblAlertDescription = New DevExpress.XtraEditors.LabelControl
        Me.lblRecCount = New DevExpress.XtraEditors.LabelControl
        Me.ConditionTextBox = New System.Windows.Forms.TextBox
        Me.BenchmarkTextBox = New System.Windows.Forms.TextBox
        Me.btnCancelGrid = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdateGrid = New DevExpress.XtraEditors.SimpleButton
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.txtPatientID = New System.Windows.Forms.TextBox
        CType(Me.gcAddAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcAddAlert.SuspendLayout()
        CType(Me.deAlertTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deAlertDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deAlertDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvAlerts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cgAlertSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cgAlertSearch.SuspendLayout()
        CType(Me.deTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcAddAlert
        '
        Me.gcAddAlert.Controls.Add(Me.btnCancel)
        Me.gcAddAlert.Controls.Add(Me.btnUpdate)
        Me.gcAddAlert.Controls.Add(Me.LabelControl4)
        Me.gcAddAlert.Controls.Add(Me.txtRemarks)
        Me.gcAddAlert.Controls.Add(Me.cboUser)
        Me.gcAddAlert.Controls.Add(Me.lblUser)
        Me.gcAddAlert.Controls.Add(Me.deAlertTime)
        Me.gcAddAlert.Controls.Add(Me.deAlertDate)
        Me.gcAddAlert.Controls.Add(Me.LabelControl2)
        Me.gcAddAlert.Controls.Add(Me.LabelControl1)
        Me.gcAddAlert.Controls.Add(Me.optUser)
        Me.gcAddAlert.Controls.Add(Me.optGeneral)
        Me.gcAddAlert.Location = New System.Drawing.Point(12, 12)
        Me.gcAddAlert.Name = "gcAddAlert"
        Me.gcAddAlert.Size = New System.Drawing.Size(870, 163)
        Me.gcAddAlert.TabIndex = 0
        Me.gcAddAlert.Text = "Add Alert"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(626, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 112
        Me.btnCancel.Text = "Cancel"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(515, 120)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 30)
        Me.btnUpdate.TabIndex = 111
        Me.btnUpdate.Text = "OK"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(317, 39)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl4.TabIndex = 110
        Me.LabelControl4.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(368, 35)
        Me.txtRemarks.MaxLength = 500
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(344, 70)
        Me.txtRemarks.TabIndex = 109
        '
        'cboUser
        '
        Me.cboUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUser.FormattingEnabled = True
        Me.cboUser.Location = New System.Drawing.Point(52, 87)
        Me.cboUser.Name = "cboUser"
        Me.cboUser.Size = New System.Drawing.Size(126, 21)
        Me.cboUser.TabIndex = 108
        Me.cboUser.Visible = False
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(15, 90)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(26, 13)
        Me.lblUser.TabIndex = 107
        Me.lblUser.Text = "User"
        Me.lblUser.Visible = False
        '
        'deAlertTime
        '
        Me.deAlertTime.EditValue = New Date(2010, 12, 28, 0, 0, 0, 0)
        Me.deAlertTime.Location = New System.Drawing.Point(196, 62)
        Me.deAlertTime.Name = "deAlertTime"
        Me.deAlertTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deAlertTime.Properties.Mask.EditMask = "HH:mm"
        Me.deAlertTime.Size = New System.Drawing.Size(92, 20)
        Me.deAlertTime.TabIndex = 106
        '
        'deAlertDate
        '
        Me.deAlertDate.EditValue = Nothing
        Me.deAlertDate.Location = New System.Drawing.Point(196, 36)
        Me.deAlertDate.Name = "deAlertDate"
        Me.deAlertDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deAlertDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deAlertDate.Size = New System.Drawing.Size(92, 20)
        Me.deAlertDate.TabIndex = 105
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(129, 65)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Alert Time"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(129, 39)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Alert Date"
        '
        'optUser
        '
        Me.optUser.AutoSize = True
        Me.optUser.Location = New System.Drawing.Point(14, 63)
        Me.optUser.Name = "optUser"
        Me.optUser.Size = New System.Drawing.Size(73, 17)
        Me.optUser.TabIndex = 1
        Me.optUser.Text = "Single User"
        Me.optUser.UseVisualStyleBackColor = True
        '
        'optGeneral
        '
        Me.optGeneral.AutoSize = True
        Me.optGeneral.Checked = True
        Me.optGeneral.Location = New System.Drawing.Point(14, 35)
        Me.optGeneral.Name = "optGeneral"
        Me.optGeneral.Size = New System.Drawing.Size(88, 17)
        Me.optGeneral.TabIndex = 0
        Me.optGeneral.TabStop = True
        Me.optGeneral.Text = "General Alert"
        Me.optGeneral.UseVisualStyleBackColor = True
        '
        'dgvAlerts
        '
        Me.dgvAlerts.AllowUserToAddRows = False
        Me.dgvAlerts.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvAlerts.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvAlerts.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvAlerts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAlerts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAlertId, Me.colActive, Me.colAlertType, Me.colName, Me.colAlertDateTime, Me.colEnteredBy, Me.colRemarks})
        Me.dgvAlerts.Location = New System.Drawing.Point(12, 326)
        Me.dgvAlerts.Name = "dgvAlerts"
        Me.dgvAlerts.RowHeadersVisible = False
        Me.dgvAlerts.Size = New System.Drawing.Size(870, 262)
        Me.dgvAlerts.TabIndex = 1
        '
        'colAlertId
        '
        Me.colAlertId.DataPropertyName = "intAlertID"
        Me.colAlertId.HeaderText = "intAlertID"
        Me.colAlertId.Name = "colAlertId"
        Me.colAlertId.ReadOnly = True
        Me.colAlertId.Visible = False
        '
        'colActive
        '
        Me.colActive.DataPropertyName = "Active"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.NullValue = False
        Me.colActive.DefaultCellStyle = DataGridViewCellStyle9
        Me.colActive.HeaderText = "Active"
        Me.colActive.Name = "colActive"
        Me.colActive.Width = 50
        '
        'colAlertType
        '
        Me.colAlertType.DataPropertyName = "strAlertType"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.colAlertType.DefaultCellStyle = DataGridViewCellStyle10
        Me.colAlertType.HeaderText = "Alert Type"
        Me.colAlertType.Name = "colAlertType"
        Me.colAlertType.ReadOnly = True
        '
        'colName
        '
        Me.colName.DataPropertyName = "strName"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.colName.DefaultCellStyle = DataGridViewCellStyle11
        Me.colName.HeaderText = "Alert Name"
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        '
        'colAlertDateTime
        '
        Me.colAlertDateTime.DataPropertyName = "dtmAlert"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.colAlertDateTime.DefaultCellStyle = DataGridViewCellStyle12
        Me.colAlertDateTime.HeaderText = "Alert Date Time"
        Me.colAlertDateTime.Name = "colAlertDateTime"
        Me.colAlertDateTime.ReadOnly = True
        Me.colAlertDateTime.Width = 120
        '
        'colEnteredBy
        '
        Me.colEnteredBy.DataPropertyName = "strEntered By"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        Me.colEnteredBy.DefaultCellStyle = DataGridViewCellStyle13
        Me.colEnteredBy.HeaderText = "Entered By"
        Me.colEnteredBy.Name = "colEnteredBy"
        Me.colEnteredBy.ReadOnly = True
        Me.colEnteredBy.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colEnteredBy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colEnteredBy.Width = 120
        '
        'colRemarks
        '
        Me.colRemarks.DataPropertyName = "strRemarks"
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRemarks.DefaultCellStyle = DataGridViewCellStyle14
        Me.colRemarks.HeaderText = "Remarks"
        Me.colRemarks.Name = "colRemarks"
        Me.colRemarks.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colRemarks.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRemarks.Width = 360
        '
        'cgAlertSearch
        '
        Me.cgAlertSearch.Controls.Add(Me.lblPatientName)
        Me.cgAlertSearch.Controls.Add(Me.btnSearch)
        Me.cgAlertSearch.Controls.Add(Me.deTo)
        Me.cgAlertSearch.Controls.Add(Me.LabelControl5)
        Me.cgAlertSearch.Controls.Add(Me.deFrom)
        Me.cgAlertSearch.Controls.Add(Me.LabelControl3)
        Me.cgAlertSearch.Controls.Add(Me.optInactive)
        Me.cgAlertSearch.Controls.Add(Me.optActive)
        Me.cgAlertSearch.Location = New System.Drawing.Point(12, 195)
        Me.cgAlertSearch.Name = "cgAlertSearch"
        Me.cgAlertSearch.Size = New System.Drawing.Size(870, 96)
        Me.cgAlertSearch.TabIndex = 2
        Me.cgAlertSearch.Text = "Alert Search Criterias"
        '
        'lblPatientName
        '
        Me.lblPatientName.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatientName.Location = New System.Drawing.Point(420, 42)
        Me.lblPatientName.Name = "lblPatientName"
        Me.lblPatientName.Size = New System.Drawing.Size(94, 19)
        Me.lblPatientName.TabIndex = 113
        Me.lblPatientName.Text = "Patient Name"
        Me.lblPatientName.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnSearch.Location = New System.Drawing.Point(276, 36)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(86, 30)
        Me.btnSearch.TabIndex = 112
        Me.btnSearch.Text = "Cancel"
        '
        'deTo
        '
        Me.deTo.EditValue = Nothing
        Me.deTo.Location = New System.Drawing.Point(140, 63)
        Me.deTo.Name = "deTo"
        Me.deTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deTo.Size = New System.Drawing.Size(92, 20)
        Me.deTo.TabIndex = 109
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(98, 66)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(16, 13)
        Me.LabelControl5.TabIndex = 108
        Me.LabelControl5.Text = "To"
        '
        'deFrom
        '
        Me.deFrom.EditValue = Nothing
        Me.deFrom.Location = New System.Drawing.Point(140, 35)
        Me.deFrom.Name = "deFrom"
        Me.deFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deFrom.Size = New System.Drawing.Size(92, 20)
        Me.deFrom.TabIndex = 107
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(98, 38)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl3.TabIndex = 106
        Me.LabelControl3.Text = "From"
        '
        'optInactive
        '
        Me.optInactive.AutoSize = True
        Me.optInactive.Location = New System.Drawing.Point(14, 64)
        Me.optInactive.Name = "optInactive"
        Me.optInactive.Size = New System.Drawing.Size(64, 17)
        Me.optInactive.TabIndex = 3
        Me.optInactive.Text = "Inactive"
        Me.optInactive.UseVisualStyleBackColor = True
        '
        'optActive
        '
        Me.optActive.AutoSize = True
        Me.optActive.Checked = True
        Me.optActive.Location = New System.Drawing.Point(14, 36)
        Me.optActive.Name = "optActive"
        Me.optActive.Size = New System.Drawing.Size(55, 17)
        Me.optActive.TabIndex = 2
        Me.optActive.TabStop = True
        Me.optActive.Text = "Active"
        Me.optActive.UseVisualStyleBackColor = True
        '
        'lblAlertDescription
        '
        Me.lblAlertDescription.Location = New System.Drawing.Point(19, 307)
        Me.lblAlertDescription.Name = "lblAlertDescription"
        Me.lblAlertDescription.Size = New System.Drawing.Size(71, 13)
        Me.lblAlertDescription.TabIndex = 3
        Me.lblAlertDescription.Text = "Alerts Retrieval"
        '
        'btnCancelGrid
        '
        Me.btnCancelGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelGrid.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancelGrid.Location = New System.Drawing.Point(777, 604)
        Me.btnCancelGrid.Name = "btnCancelGrid"
        Me.btnCancelGrid.Size = New System.Drawing.Size(86, 30)
        Me.btnCancelGrid.TabIndex = 114
        Me.btnCancelGrid.Text = "Cancel"
        '
        'btnUpdateGrid
        '
        Me.btnUpdateGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateGrid.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdateGrid.Location = New System.Drawing.Point(666, 604)
        Me.btnUpdateGrid.Name = "btnUpdateGrid"
        Me.btnUpdateGrid.Size = New System.Drawing.Size(86, 30)
        Me.btnUpdateGrid.TabIndex = 113
        Me.btnUpdateGrid.Text = "Update"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(330, 605)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(43, 21)
        Me.txtSource.TabIndex = 115
        Me.txtSource.Visible = False
        '
        'txtPatientID
        '
        Me.txtPatientID.Location = New System.Drawing.Point(432, 612)
        Me.txtPatientID.Name = "txtPatientID"
        Me.txtPatientID.Size = New System.Drawing.Size(43, 21)
        Me.txtPatientID.TabIndex = 116
        Me.txtPatientID.Visible = False
        '
        'frmAlerts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(894, 645)
        '
        'lblRecCount, ConditionTextBox, BenchmarkTextBox: set by frmMain for the list it opens
        '
        Me.lblRecCount.Location = New System.Drawing.Point(300, 307)
        Me.lblRecCount.Name = "lblRecCount"
        Me.ConditionTextBox.Name = "ConditionTextBox"
        Me.ConditionTextBox.Visible = False
        Me.BenchmarkTextBox.Name = "BenchmarkTextBox"
        Me.BenchmarkTextBox.Visible = False
        Me.Controls.Add(Me.txtPatientID)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.btnCancelGrid)
        Me.Controls.Add(Me.btnUpdateGrid)
        Me.Controls.Add(Me.lblAlertDescription)
        Me.Controls.Add(Me.lblRecCount)
        Me.Controls.Add(Me.ConditionTextBox)
        Me.Controls.Add(Me.BenchmarkTextBox)
        Me.Controls.Add(Me.cgAlertSearch)
        Me.Controls.Add(Me.dgvAlerts)
        Me.Controls.Add(Me.gcAddAlert)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAlerts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alerts"
        CType(Me.gcAddAlert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcAddAlert.ResumeLayout(False)
        Me.gcAddAlert.PerformLayout()
        CType(Me.deAlertTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deAlertDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deAlertDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvAlerts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cgAlertSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cgAlertSearch.ResumeLayout(False)
        Me.cgAlertSearch.PerformLayout()
        CType(Me.deTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcAddAlert As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optUser As System.Windows.Forms.RadioButton
    Friend WithEvents optGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents deAlertTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents deAlertDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblUser As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dgvAlerts As System.Windows.Forms.DataGridView
    Friend WithEvents cgAlertSearch As DevExpress.XtraEditors.GroupControl
    Friend WithEvents deTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents deFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optInactive As System.Windows.Forms.RadioButton
    Friend WithEvents optActive As System.Windows.Forms.RadioButton
    Friend WithEvents lblAlertDescription As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancelGrid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateGrid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents colAlertId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colAlertType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAlertDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEnteredBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRemarks As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtPatientID As System.Windows.Forms.TextBox
    Friend WithEvents lblRecCount As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ConditionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BenchmarkTextBox As System.Windows.Forms.TextBox
End Class
