<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppointmentHistory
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gcAppointmentStatus = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.optNone = New System.Windows.Forms.RadioButton()
        Me.lblNone = New DevExpress.XtraEditors.LabelControl()
        Me.lblNone1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblDeleted = New DevExpress.XtraEditors.LabelControl()
        Me.lblNoShow = New DevExpress.XtraEditors.LabelControl()
        Me.lblCancelled = New DevExpress.XtraEditors.LabelControl()
        Me.lblConfirmed = New DevExpress.XtraEditors.LabelControl()
        Me.lblKept = New DevExpress.XtraEditors.LabelControl()
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.optAllNoDelete = New System.Windows.Forms.RadioButton()
        Me.optDeleted = New System.Windows.Forms.RadioButton()
        Me.optNoShow = New System.Windows.Forms.RadioButton()
        Me.optCancelled = New System.Windows.Forms.RadioButton()
        Me.optConfirmed = New System.Windows.Forms.RadioButton()
        Me.optKept = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.btnGo = New DevExpress.XtraEditors.SimpleButton()
        Me.dgvAppointments = New System.Windows.Forms.DataGridView()
        Me.colUniqueId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEndDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLocation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEnteredBy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cboPatient = New System.Windows.Forms.ComboBox()
        Me.lblPatient = New DevExpress.XtraEditors.LabelControl()
        Me.txtPId = New System.Windows.Forms.TextBox()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboDoctors = New System.Windows.Forms.ComboBox
        CType(Me.gcAppointmentStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcAppointmentStatus.SuspendLayout()
        CType(Me.dgvAppointments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcAppointmentStatus
        '
        Me.gcAppointmentStatus.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAppointmentStatus.Appearance.Options.UseFont = True
        Me.gcAppointmentStatus.Controls.Add(Me.Label1)
        Me.gcAppointmentStatus.Controls.Add(Me.optNone)
        Me.gcAppointmentStatus.Controls.Add(Me.lblNone)
        Me.gcAppointmentStatus.Controls.Add(Me.lblNone1)
        Me.gcAppointmentStatus.Controls.Add(Me.lblDeleted)
        Me.gcAppointmentStatus.Controls.Add(Me.lblNoShow)
        Me.gcAppointmentStatus.Controls.Add(Me.lblCancelled)
        Me.gcAppointmentStatus.Controls.Add(Me.lblConfirmed)
        Me.gcAppointmentStatus.Controls.Add(Me.lblKept)
        Me.gcAppointmentStatus.Controls.Add(Me.lblTotal)
        Me.gcAppointmentStatus.Controls.Add(Me.LabelControl6)
        Me.gcAppointmentStatus.Controls.Add(Me.LabelControl5)
        Me.gcAppointmentStatus.Controls.Add(Me.LabelControl4)
        Me.gcAppointmentStatus.Controls.Add(Me.LabelControl3)
        Me.gcAppointmentStatus.Controls.Add(Me.LabelControl2)
        Me.gcAppointmentStatus.Controls.Add(Me.LabelControl1)
        Me.gcAppointmentStatus.Controls.Add(Me.optAllNoDelete)
        Me.gcAppointmentStatus.Controls.Add(Me.optDeleted)
        Me.gcAppointmentStatus.Controls.Add(Me.optNoShow)
        Me.gcAppointmentStatus.Controls.Add(Me.optCancelled)
        Me.gcAppointmentStatus.Controls.Add(Me.optConfirmed)
        Me.gcAppointmentStatus.Controls.Add(Me.optKept)
        Me.gcAppointmentStatus.Controls.Add(Me.optAll)
        Me.gcAppointmentStatus.Location = New System.Drawing.Point(12, 49)
        Me.gcAppointmentStatus.Name = "gcAppointmentStatus"
        Me.gcAppointmentStatus.Size = New System.Drawing.Size(926, 100)
        Me.gcAppointmentStatus.TabIndex = 0
        Me.gcAppointmentStatus.Text = "Find Appointment Status"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(395, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 22)
        Me.Label1.TabIndex = 23
        '
        'optNone
        '
        Me.optNone.AutoSize = True
        Me.optNone.Location = New System.Drawing.Point(158, 75)
        Me.optNone.Name = "optNone"
        Me.optNone.Size = New System.Drawing.Size(55, 19)
        Me.optNone.TabIndex = 22
        Me.optNone.TabStop = True
        Me.optNone.Text = "Patients Without Appointment"
        Me.optNone.UseVisualStyleBackColor = True
        '
        'lblNone
        '
        Me.lblNone.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNone.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblNone.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNone.Location = New System.Drawing.Point(872, 80)
        Me.lblNone.Name = "lblNone"
        Me.lblNone.Size = New System.Drawing.Size(34, 13)
        Me.lblNone.TabIndex = 21
        Me.lblNone.Text = "        "
        '
        'lblNone1
        '
        Me.lblNone1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNone1.Location = New System.Drawing.Point(837, 80)
        Me.lblNone1.Name = "lblNone1"
        Me.lblNone1.Size = New System.Drawing.Size(33, 15)
        Me.lblNone1.TabIndex = 20
        Me.lblNone1.Text = "Total:"
        '
        'lblDeleted
        '
        Me.lblDeleted.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeleted.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblDeleted.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblDeleted.Location = New System.Drawing.Point(872, 65)
        Me.lblDeleted.Name = "lblDeleted"
        Me.lblDeleted.Size = New System.Drawing.Size(34, 13)
        Me.lblDeleted.TabIndex = 19
        Me.lblDeleted.Text = "        "
        '
        'lblNoShow
        '
        Me.lblNoShow.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoShow.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblNoShow.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNoShow.Location = New System.Drawing.Point(872, 49)
        Me.lblNoShow.Name = "lblNoShow"
        Me.lblNoShow.Size = New System.Drawing.Size(34, 13)
        Me.lblNoShow.TabIndex = 18
        Me.lblNoShow.Text = "        "
        '
        'lblCancelled
        '
        Me.lblCancelled.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelled.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblCancelled.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCancelled.Location = New System.Drawing.Point(872, 33)
        Me.lblCancelled.Name = "lblCancelled"
        Me.lblCancelled.Size = New System.Drawing.Size(34, 13)
        Me.lblCancelled.TabIndex = 17
        Me.lblCancelled.Text = "        "
        '
        'lblConfirmed
        '
        Me.lblConfirmed.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirmed.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblConfirmed.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblConfirmed.Location = New System.Drawing.Point(760, 65)
        Me.lblConfirmed.Name = "lblConfirmed"
        Me.lblConfirmed.Size = New System.Drawing.Size(34, 13)
        Me.lblConfirmed.TabIndex = 16
        Me.lblConfirmed.Text = "        "
        '
        'lblKept
        '
        Me.lblKept.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKept.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblKept.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblKept.Location = New System.Drawing.Point(760, 49)
        Me.lblKept.Name = "lblKept"
        Me.lblKept.Size = New System.Drawing.Size(34, 13)
        Me.lblKept.TabIndex = 15
        Me.lblKept.Text = "        "
        '
        'lblTotal
        '
        Me.lblTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblTotal.Location = New System.Drawing.Point(760, 33)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(34, 13)
        Me.lblTotal.TabIndex = 14
        Me.lblTotal.Text = "        "
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Location = New System.Drawing.Point(824, 65)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(46, 15)
        Me.LabelControl6.TabIndex = 13
        Me.LabelControl6.Text = "Showed:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Location = New System.Drawing.Point(816, 49)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(54, 15)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Cancelled:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Location = New System.Drawing.Point(811, 33)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 15)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Confirmed:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Location = New System.Drawing.Point(693, 65)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(61, 15)
        Me.LabelControl3.TabIndex = 10
        Me.LabelControl3.Text = "No Showed:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Location = New System.Drawing.Point(726, 49)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(28, 15)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = ""
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(724, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 15)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = ""
        '
        'optAllNoDelete
        '
        Me.optAllNoDelete.AutoSize = True
        Me.optAllNoDelete.Location = New System.Drawing.Point(17, 43)
        Me.optAllNoDelete.Name = "optAllNoDelete"
        Me.optAllNoDelete.Size = New System.Drawing.Size(135, 19)
        Me.optAllNoDelete.TabIndex = 1
        Me.optAllNoDelete.TabStop = True
        Me.optAllNoDelete.Text = "All"
        Me.optAllNoDelete.UseVisualStyleBackColor = True
        '
        'optDeleted
        '
        Me.optDeleted.AutoSize = True
        Me.optDeleted.Location = New System.Drawing.Point(158, 59)
        Me.optDeleted.Name = "optDeleted"
        Me.optDeleted.Size = New System.Drawing.Size(68, 19)
        Me.optDeleted.TabIndex = 6
        Me.optDeleted.TabStop = True
        Me.optDeleted.Text = "Deleted"
        Me.optDeleted.UseVisualStyleBackColor = True
        '
        'optNoShow
        '
        Me.optNoShow.AutoSize = True
        Me.optNoShow.Location = New System.Drawing.Point(158, 43)
        Me.optNoShow.Name = "optNoShow"
        Me.optNoShow.Size = New System.Drawing.Size(76, 19)
        Me.optNoShow.TabIndex = 5
        Me.optNoShow.TabStop = True
        Me.optNoShow.Text = "No Sh0w"
        Me.optNoShow.UseVisualStyleBackColor = True
        '
        'optCancelled
        '
        Me.optCancelled.AutoSize = True
        Me.optCancelled.Location = New System.Drawing.Point(158, 27)
        Me.optCancelled.Name = "optCancelled"
        Me.optCancelled.Size = New System.Drawing.Size(81, 19)
        Me.optCancelled.TabIndex = 4
        Me.optCancelled.TabStop = True
        Me.optCancelled.Text = "Cancelled"
        Me.optCancelled.UseVisualStyleBackColor = True
        '
        'optConfirmed
        '
        Me.optConfirmed.AutoSize = True
        Me.optConfirmed.Location = New System.Drawing.Point(17, 75)
        Me.optConfirmed.Name = "optConfirmed"
        Me.optConfirmed.Size = New System.Drawing.Size(83, 19)
        Me.optConfirmed.TabIndex = 3
        Me.optConfirmed.TabStop = True
        Me.optConfirmed.Text = "Confirmed"
        Me.optConfirmed.UseVisualStyleBackColor = True
        '
        'optKept
        '
        Me.optKept.AutoSize = True
        Me.optKept.Location = New System.Drawing.Point(17, 59)
        Me.optKept.Name = "optKept"
        Me.optKept.Size = New System.Drawing.Size(50, 19)
        Me.optKept.TabIndex = 2
        Me.optKept.TabStop = True
        Me.optKept.Text = "Attended"
        Me.optKept.UseVisualStyleBackColor = True
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Location = New System.Drawing.Point(17, 27)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(38, 19)
        Me.optAll.TabIndex = 0
        Me.optAll.TabStop = True
        Me.optAll.Text = "Select All"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'btnGo
        '
        Me.btnGo.Image = Global.Platinum.My.Resources.Reload24
        Me.btnGo.Location = New System.Drawing.Point(748, 580)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(86, 30)
        Me.btnGo.TabIndex = 7
        Me.btnGo.Text = "&GO"
        '
        'dgvAppointments
        '
        Me.dgvAppointments.AllowUserToAddRows = False
        Me.dgvAppointments.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgvAppointments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvAppointments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAppointments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUniqueId, Me.colStartDate, Me.colEndDate, Me.colStatus, Me.colLocation, Me.colResource, Me.colEnteredBy})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvAppointments.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvAppointments.Location = New System.Drawing.Point(12, 155)
        Me.dgvAppointments.Name = "dgvAppointments"
        Me.dgvAppointments.RowHeadersVisible = False
        Me.dgvAppointments.Size = New System.Drawing.Size(926, 404)
        Me.dgvAppointments.TabIndex = 1
        '
        'colUniqueId
        '
        Me.colUniqueId.DataPropertyName = "intAppointmentId"
        Me.colUniqueId.HeaderText = "Id"
        Me.colUniqueId.Name = "colUniqueId"
        Me.colUniqueId.ReadOnly = True
        Me.colUniqueId.Visible = False
        '
        'colStartDate
        '
        Me.colStartDate.DataPropertyName = "tiStartDate"
        Me.colStartDate.HeaderText = "Start Date"
        Me.colStartDate.Name = "colStartDate"
        Me.colStartDate.ReadOnly = True
        Me.colStartDate.Width = 150
        '
        'colEndDate
        '
        Me.colEndDate.DataPropertyName = "tiEndDate"
        Me.colEndDate.HeaderText = "End Date"
        Me.colEndDate.Name = "colEndDate"
        Me.colEndDate.ReadOnly = True
        Me.colEndDate.Width = 150
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        '
        'colLocation
        '
        Me.colLocation.DataPropertyName = "Location"
        Me.colLocation.HeaderText = "Location"
        Me.colLocation.Name = "colLocation"
        Me.colLocation.ReadOnly = True
        Me.colLocation.Width = 200
        '
        'colResource
        '
        Me.colResource.DataPropertyName = "chvresource"
        Me.colResource.HeaderText = "Resource"
        Me.colResource.Name = "colResource"
        Me.colResource.ReadOnly = True
        Me.colResource.Width = 180
        '
        'colEnteredBy
        '
        Me.colEnteredBy.DataPropertyName = "inintial"
        Me.colEnteredBy.HeaderText = "Entered By"
        Me.colEnteredBy.Name = "colEnteredBy"
        Me.colEnteredBy.ReadOnly = True
        Me.colEnteredBy.Width = 125
        '
        'cboPatient
        '
        Me.cboPatient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPatient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPatient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatient.DropDownWidth = 290
        Me.cboPatient.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatient.FormattingEnabled = True
        Me.cboPatient.Location = New System.Drawing.Point(85, 16)
        Me.cboPatient.Name = "cboPatient"
        Me.cboPatient.Size = New System.Drawing.Size(176, 23)
        Me.cboPatient.TabIndex = 22
        Me.cboPatient.Visible = False
        '
        'lblPatient
        '
        Me.lblPatient.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatient.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblPatient.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPatient.Location = New System.Drawing.Point(16, 21)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(63, 18)
        Me.lblPatient.TabIndex = 23
        Me.lblPatient.Text = "Patient:"
        Me.lblPatient.Visible = False
        '
        'txtPId
        '
        Me.txtPId.Location = New System.Drawing.Point(301, 18)
        Me.txtPId.Name = "txtPId"
        Me.txtPId.Size = New System.Drawing.Size(32, 21)
        Me.txtPId.TabIndex = 24
        Me.txtPId.Text = "        "
        Me.txtPId.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Image = Global.Platinum.My.Resources.Printer24
        Me.btnPrint.Location = New System.Drawing.Point(660, 580)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(86, 30)
        Me.btnPrint.TabIndex = 27
        Me.btnPrint.Text = "&Print"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(836, 580)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "&Cancel"
        '
        'frmAppointmentHistory
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 625)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtPId)
        Me.Controls.Add(Me.lblPatient)
        Me.Controls.Add(Me.cboPatient)
        '
        'Label2, cboDoctors: the doctor picker, shown for a doctor's history
        '
        Me.Label2.Location = New System.Drawing.Point(275, 21)
        Me.Label2.Size = New System.Drawing.Size(50, 18)
        Me.Label2.Text = "Doctor:"
        Me.Label2.Visible = False
        Me.cboDoctors.Location = New System.Drawing.Point(330, 16)
        Me.cboDoctors.Size = New System.Drawing.Size(176, 23)
        Me.cboDoctors.Visible = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboDoctors)
        Me.Controls.Add(Me.dgvAppointments)
        Me.Controls.Add(Me.gcAppointmentStatus)
        Me.Controls.Add(Me.btnGo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmAppointmentHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appointment History"
        CType(Me.gcAppointmentStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcAppointmentStatus.ResumeLayout(False)
        Me.gcAppointmentStatus.PerformLayout()
        CType(Me.dgvAppointments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcAppointmentStatus As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optNoShow As System.Windows.Forms.RadioButton
    Friend WithEvents optCancelled As System.Windows.Forms.RadioButton
    Friend WithEvents optConfirmed As System.Windows.Forms.RadioButton
    Friend WithEvents optKept As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents optDeleted As System.Windows.Forms.RadioButton
    Friend WithEvents btnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dgvAppointments As System.Windows.Forms.DataGridView
    Friend WithEvents colUniqueId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEndDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEnteredBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents optAllNoDelete As System.Windows.Forms.RadioButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDeleted As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNoShow As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCancelled As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConfirmed As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblKept As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNone1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents lblPatient As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPId As System.Windows.Forms.TextBox
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDoctors As System.Windows.Forms.ComboBox
End Class
