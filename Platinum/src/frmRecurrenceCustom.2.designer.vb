Partial Class frmRecurrenceCustom
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecurrenceCustom))
        Me.pnlHeader = New DevExpress.XtraEditors.GroupControl
        Me.xtpEndTime = New DevExpress.XtraEditors.TimeEdit
        Me.xtpStartTime = New DevExpress.XtraEditors.TimeEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.pnlWeeklyOptions = New DevExpress.XtraEditors.GroupControl
        Me.grpMonthlyOptions = New DevExpress.XtraEditors.GroupControl
        Me.cboSecondMonthWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboFirstMonthWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboDaysOfWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.spnDay = New DevExpress.XtraEditors.SpinEdit
        Me.rbSpecificDay = New System.Windows.Forms.RadioButton
        Me.rbSpecificWeekDay = New System.Windows.Forms.RadioButton
        Me.grpWeeklyOptions = New DevExpress.XtraEditors.GroupControl
        Me.ckbFriday = New System.Windows.Forms.CheckBox
        Me.ckbSaturday = New System.Windows.Forms.CheckBox
        Me.ckbThursday = New System.Windows.Forms.CheckBox
        Me.ckbWednesday = New System.Windows.Forms.CheckBox
        Me.ckbSunday = New System.Windows.Forms.CheckBox
        Me.ckbTuesday = New System.Windows.Forms.CheckBox
        Me.ckbMonday = New System.Windows.Forms.CheckBox
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.spnTimeWeek = New DevExpress.XtraEditors.SpinEdit
        Me.grpDailyOptions = New DevExpress.XtraEditors.GroupControl
        Me.spnTimeDaily = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cboDailyPeriod = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboRecurEveryDaily = New DevExpress.XtraEditors.ComboBoxEdit
        Me.spnDaily = New DevExpress.XtraEditors.SpinEdit
        Me.rdbEveryWorkDay = New System.Windows.Forms.RadioButton
        Me.rdbEveryDay = New System.Windows.Forms.RadioButton
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.spnYear = New DevExpress.XtraEditors.SpinEdit
        Me.rbYear = New System.Windows.Forms.RadioButton
        Me.rbDaily = New System.Windows.Forms.RadioButton
        Me.rbWeekly = New System.Windows.Forms.RadioButton
        Me.rbMonthly = New System.Windows.Forms.RadioButton
        Me.pnlPattern = New DevExpress.XtraEditors.GroupControl
        Me.pnlYearly = New DevExpress.XtraEditors.LabelControl
        Me.spnEveryYear = New DevExpress.XtraEditors.SpinEdit
        Me.rbSpecificDateYear = New System.Windows.Forms.RadioButton
        Me.rbYearEvery = New System.Windows.Forms.RadioButton
        Me.grpRange = New DevExpress.XtraEditors.GroupControl
        Me.lblOccurrences = New DevExpress.XtraEditors.LabelControl
        Me.rbEndBy = New System.Windows.Forms.RadioButton
        Me.rbEndAfter = New System.Windows.Forms.RadioButton
        Me.rbNoEndDate = New System.Windows.Forms.RadioButton
        Me.spnOccurrences = New DevExpress.XtraEditors.SpinEdit
        Me.dteEndDate = New DevExpress.XtraEditors.DateEdit
        Me.dteStartDate = New DevExpress.XtraEditors.DateEdit
        Me.lblStart = New DevExpress.XtraEditors.LabelControl
        Me.btnRemoveDays = New System.Windows.Forms.Button
        Me.pnlRemoveDays = New DevExpress.XtraEditors.GroupControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboDaysOfWeekFlow = New System.Windows.Forms.TextBox
        Me.tbWidth = New System.Windows.Forms.TextBox
        Me.tbHeight = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.CheckBox
        Me.ckbDayFlow = New System.Windows.Forms.DateTimePicker
        Me.createDate = New System.Windows.Forms.DateTimePicker
        Me.DeleteDate = New System.Windows.Forms.RadioButton
        Me.rbPermanentTextFlow = New System.Windows.Forms.RadioButton
        Me.rbUntil = New System.Windows.Forms.RadioButton
        Me.lblActivateTo = New DevExpress.XtraEditors.LabelControl
        Me.rbAfter = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnOK1 = New System.Windows.Forms.Button
        Me.cbkRolling = New System.Windows.Forms.CheckBox
        Me.cmbMonth = New System.Windows.Forms.TextBox
        Me.dtpFirst = New System.Windows.Forms.DateTimePicker
        Me.dtpSecond = New System.Windows.Forms.DateTimePicker
        Me.rbDay = New System.Windows.Forms.RadioButton
        Me.rbWeek = New System.Windows.Forms.RadioButton
        Me.rbMonth = New System.Windows.Forms.RadioButton
        Me.rbQuarter = New System.Windows.Forms.RadioButton
        Me.txtBillingType = New System.Windows.Forms.TextBox
        Me.seMonthInterval = New DevExpress.XtraEditors.SpinEdit
        Me.seMonthIntervalThe = New DevExpress.XtraEditors.SpinEdit
        ' The designer's controls under the names the code uses.
        Me.optDaily = Me.rbDaily : Me.optWeekly = Me.rbWeekly : Me.optMonthly = Me.rbMonthly : Me.optYearly = Me.rbYear
        Me.optEndBy = Me.rbEndBy : Me.optEndAfter = Me.rbEndAfter : Me.optNoEndDate = Me.rbNoEndDate : Me.seOccurrences = Me.spnOccurrences
        Me.gcDaily = Me.grpDailyOptions : Me.gcWeekly = Me.grpWeeklyOptions : Me.gcMonthly = Me.grpMonthlyOptions : Me.gcYearly = Me.pnlPattern
        Me.ckSunday = Me.ckbSunday : Me.ckMonday = Me.ckbMonday : Me.ckTuesday = Me.ckbTuesday : Me.ckWednesday = Me.ckbWednesday
        Me.ckThursday = Me.ckbThursday : Me.ckFriday = Me.ckbFriday : Me.ckSaturday = Me.ckbSaturday
        Me.optDailyEvery = Me.rdbEveryDay : Me.optDaily0 = Me.rdbEveryWorkDay : Me.optMonthlyEvery = Me.rbSpecificDay : Me.optMonthly0 = Me.rbSpecificWeekDay
        Me.btnRemove = Me.btnRemoveDays : Me.gcDelete = Me.pnlRemoveDays : Me.btnCancelRec = Me.tbHeight : Me.btnUpdateCancelRec = Me.Button1
        Me.optDeleteAll = Me.DeleteDate : Me.optDeleteAllFuture = Me.rbPermanentTextFlow : Me.optDeleteFromTo = Me.rbUntil : Me.optDeleteOne = Me.rbAfter
        Me.dtpFrom = Me.ckbDayFlow : Me.dtpTo = Me.createDate : Me.ckEndofSeries = Me.Button2
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.xtpEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtpStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlWeeklyOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWeeklyOptions.SuspendLayout()
        CType(Me.grpMonthlyOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMonthlyOptions.SuspendLayout()
        CType(Me.cboSecondMonthWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFirstMonthWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDaysOfWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpWeeklyOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWeeklyOptions.SuspendLayout()
        CType(Me.spnTimeWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDailyOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDailyOptions.SuspendLayout()
        CType(Me.spnTimeDaily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDailyPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRecurEveryDaily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDaily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPattern.SuspendLayout()
        CType(Me.spnEveryYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRange.SuspendLayout()
        CType(Me.spnOccurrences.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlRemoveDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRemoveDays.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.pnlHeader.Appearance.Options.UseBackColor = True
        Me.pnlHeader.Controls.Add(Me.xtpEndTime)
        Me.pnlHeader.Controls.Add(Me.xtpStartTime)
        Me.pnlHeader.Controls.Add(Me.LabelControl2)
        Me.pnlHeader.Controls.Add(Me.LabelControl1)
        Me.pnlHeader.Location = New System.Drawing.Point(10, 21)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(469, 63)
        Me.pnlHeader.TabIndex = 0
        Me.pnlHeader.Text = "Tijd"
        '
        'xtpEndTime
        '
        Me.xtpEndTime.EditValue = New Date(2010, 12, 28, 0, 0, 0, 0)
        Me.xtpEndTime.Enabled = False
        Me.xtpEndTime.Location = New System.Drawing.Point(178, 31)
        Me.xtpEndTime.Name = "xtpEndTime"
        Me.xtpEndTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.xtpEndTime.Properties.Mask.EditMask = "HH:mm"
        Me.xtpEndTime.Size = New System.Drawing.Size(82, 20)
        Me.xtpEndTime.TabIndex = 109
        '
        'xtpStartTime
        '
        Me.xtpStartTime.EditValue = New Date(2010, 12, 28, 0, 0, 0, 0)
        Me.xtpStartTime.Enabled = False
        Me.xtpStartTime.Location = New System.Drawing.Point(46, 31)
        Me.xtpStartTime.Name = "xtpStartTime"
        Me.xtpStartTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.xtpStartTime.Properties.Mask.EditMask = "HH:mm"
        Me.xtpStartTime.Size = New System.Drawing.Size(82, 20)
        Me.xtpStartTime.TabIndex = 108
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(150, 34)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "tot/tot"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 34)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Van/Van"
        '
        'pnlWeeklyOptions
        '
        Me.pnlWeeklyOptions.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlWeeklyOptions.Appearance.Options.UseBackColor = True
        Me.pnlWeeklyOptions.Controls.Add(Me.grpMonthlyOptions)
        Me.pnlWeeklyOptions.Controls.Add(Me.grpWeeklyOptions)
        Me.pnlWeeklyOptions.Controls.Add(Me.grpDailyOptions)
        Me.pnlWeeklyOptions.Controls.Add(Me.rbYear)
        Me.pnlWeeklyOptions.Controls.Add(Me.rbDaily)
        Me.pnlWeeklyOptions.Controls.Add(Me.rbWeekly)
        Me.pnlWeeklyOptions.Controls.Add(Me.rbMonthly)
        Me.pnlWeeklyOptions.Controls.Add(Me.pnlPattern)
        Me.pnlWeeklyOptions.Location = New System.Drawing.Point(12, 90)
        Me.pnlWeeklyOptions.Name = "pnlWeeklyOptions"
        Me.pnlWeeklyOptions.Size = New System.Drawing.Size(467, 125)
        Me.pnlWeeklyOptions.TabIndex = 1
        Me.pnlWeeklyOptions.Text = "Pattroon"
        '
        'grpMonthlyOptions
        '
        Me.grpMonthlyOptions.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.grpMonthlyOptions.Controls.Add(Me.cboSecondMonthWeek)
        Me.grpMonthlyOptions.Controls.Add(Me.cboFirstMonthWeek)
        Me.grpMonthlyOptions.Controls.Add(Me.cboDaysOfWeek)
        Me.grpMonthlyOptions.Controls.Add(Me.LabelControl3)
        Me.grpMonthlyOptions.Controls.Add(Me.cboMonth)
        Me.grpMonthlyOptions.Controls.Add(Me.spnDay)
        Me.grpMonthlyOptions.Controls.Add(Me.rbSpecificDay)
        Me.grpMonthlyOptions.Controls.Add(Me.rbSpecificWeekDay)
        Me.grpMonthlyOptions.Location = New System.Drawing.Point(92, 37)
        Me.grpMonthlyOptions.Name = "grpMonthlyOptions"
        Me.grpMonthlyOptions.ShowCaption = False
        Me.grpMonthlyOptions.Size = New System.Drawing.Size(341, 62)
        Me.grpMonthlyOptions.TabIndex = 135
        Me.grpMonthlyOptions.Visible = False
        '
        'cboSecondMonthWeek
        '
        Me.cboSecondMonthWeek.EditValue = "Januari"
        Me.cboSecondMonthWeek.Location = New System.Drawing.Point(238, 34)
        Me.cboSecondMonthWeek.Name = "cboSecondMonthWeek"
        Me.cboSecondMonthWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSecondMonthWeek.Properties.DropDownRows = 12
        Me.cboSecondMonthWeek.Properties.Items.AddRange(New Object() {"Januari", "Februari", "Maart", "April", "Mei", "Juni", "Juli", "Augustus", "September", "Oktober", "November", "December"})
        Me.cboSecondMonthWeek.Size = New System.Drawing.Size(86, 20)
        Me.cboSecondMonthWeek.TabIndex = 22
        '
        'cboFirstMonthWeek
        '
        Me.cboFirstMonthWeek.EditValue = "День"
        Me.cboFirstMonthWeek.Location = New System.Drawing.Point(122, 34)
        Me.cboFirstMonthWeek.Name = "cboFirstMonthWeek"
        Me.cboFirstMonthWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFirstMonthWeek.Properties.DropDownRows = 10
        Me.cboFirstMonthWeek.Properties.Items.AddRange(New Object() {"День", "Werkdag", "Weekenddag", "Maandag", "Dinsdag", "Zondag", "Woensdag", "Donderdag", "Zaterdag", "Vrijdag"})
        Me.cboFirstMonthWeek.Size = New System.Drawing.Size(94, 20)
        Me.cboFirstMonthWeek.TabIndex = 21
        '
        'cboDaysOfWeek
        '
        Me.cboDaysOfWeek.EditValue = "Januari"
        Me.cboDaysOfWeek.Location = New System.Drawing.Point(57, 5)
        Me.cboDaysOfWeek.Name = "cboDaysOfWeek"
        Me.cboDaysOfWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDaysOfWeek.Properties.DropDownRows = 12
        Me.cboDaysOfWeek.Properties.Items.AddRange(New Object() {"Januari", "Februari", "Maart", "April", "Mei", "Juni", "Juli", "Augustus", "September", "Oktober", "November", "December"})
        Me.cboDaysOfWeek.Size = New System.Drawing.Size(86, 20)
        Me.cboDaysOfWeek.TabIndex = 20
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(222, 37)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(10, 13)
        Me.LabelControl3.TabIndex = 18
        Me.LabelControl3.Text = "Van"
        '
        'cboMonth
        '
        Me.cboMonth.EditValue = "Eerste"
        Me.cboMonth.Location = New System.Drawing.Point(53, 34)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMonth.Properties.DropDownRows = 5
        Me.cboMonth.Properties.Items.AddRange(New Object() {"Eerste", "Tweede", "Derde", "Vierde", "Laatste"})
        Me.cboMonth.Size = New System.Drawing.Size(63, 20)
        Me.cboMonth.TabIndex = 16
        '
        'spnDay
        '
        Me.spnDay.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnDay.Location = New System.Drawing.Point(158, 5)
        Me.spnDay.Name = "spnDay"
        Me.spnDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnDay.Properties.Mask.EditMask = "D"
        Me.spnDay.Properties.MaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.spnDay.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnDay.Size = New System.Drawing.Size(48, 20)
        Me.spnDay.TabIndex = 15
        '
        'rbSpecificDay
        '
        Me.rbSpecificDay.AutoSize = True
        Me.rbSpecificDay.Checked = True
        Me.rbSpecificDay.Location = New System.Drawing.Point(3, 37)
        Me.rbSpecificDay.Name = "rbSpecificDay"
        Me.rbSpecificDay.Size = New System.Drawing.Size(44, 17)
        Me.rbSpecificDay.TabIndex = 14
        Me.rbSpecificDay.TabStop = True
        Me.rbSpecificDay.Text = "Dag"
        Me.rbSpecificDay.UseVisualStyleBackColor = True
        '
        'rbSpecificWeekDay
        '
        Me.rbSpecificWeekDay.AutoSize = True
        Me.rbSpecificWeekDay.Location = New System.Drawing.Point(3, 6)
        Me.rbSpecificWeekDay.Name = "rbSpecificWeekDay"
        Me.rbSpecificWeekDay.Size = New System.Drawing.Size(52, 17)
        Me.rbSpecificWeekDay.TabIndex = 13
        Me.rbSpecificWeekDay.Text = "De de"
        Me.rbSpecificWeekDay.UseVisualStyleBackColor = True
        '
        'grpWeeklyOptions
        '
        Me.grpWeeklyOptions.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.grpWeeklyOptions.Controls.Add(Me.ckbFriday)
        Me.grpWeeklyOptions.Controls.Add(Me.ckbSaturday)
        Me.grpWeeklyOptions.Controls.Add(Me.ckbThursday)
        Me.grpWeeklyOptions.Controls.Add(Me.ckbWednesday)
        Me.grpWeeklyOptions.Controls.Add(Me.ckbSunday)
        Me.grpWeeklyOptions.Controls.Add(Me.ckbTuesday)
        Me.grpWeeklyOptions.Controls.Add(Me.ckbMonday)
        Me.grpWeeklyOptions.Controls.Add(Me.LabelControl4)
        Me.grpWeeklyOptions.Controls.Add(Me.LabelControl5)
        Me.grpWeeklyOptions.Controls.Add(Me.spnTimeWeek)
        Me.grpWeeklyOptions.Location = New System.Drawing.Point(97, 27)
        Me.grpWeeklyOptions.Name = "grpWeeklyOptions"
        Me.grpWeeklyOptions.ShowCaption = False
        Me.grpWeeklyOptions.Size = New System.Drawing.Size(281, 94)
        Me.grpWeeklyOptions.TabIndex = 132
        Me.grpWeeklyOptions.Visible = False
        '
        'ckbFriday
        '
        Me.ckbFriday.AutoSize = True
        Me.ckbFriday.Location = New System.Drawing.Point(197, 53)
        Me.ckbFriday.Name = "ckbFriday"
        Me.ckbFriday.Size = New System.Drawing.Size(68, 17)
        Me.ckbFriday.TabIndex = 19
        Me.ckbFriday.Text = "Vrijdag"
        Me.ckbFriday.UseVisualStyleBackColor = True
        '
        'ckbSaturday
        '
        Me.ckbSaturday.AutoSize = True
        Me.ckbSaturday.Location = New System.Drawing.Point(197, 35)
        Me.ckbSaturday.Name = "ckbSaturday"
        Me.ckbSaturday.Size = New System.Drawing.Size(54, 17)
        Me.ckbSaturday.TabIndex = 18
        Me.ckbSaturday.Text = "Zaterdag"
        Me.ckbSaturday.UseVisualStyleBackColor = True
        '
        'ckbThursday
        '
        Me.ckbThursday.AutoSize = True
        Me.ckbThursday.Location = New System.Drawing.Point(96, 53)
        Me.ckbThursday.Name = "ckbThursday"
        Me.ckbThursday.Size = New System.Drawing.Size(70, 17)
        Me.ckbThursday.TabIndex = 17
        Me.ckbThursday.Text = "Donderdag"
        Me.ckbThursday.UseVisualStyleBackColor = True
        '
        'ckbWednesday
        '
        Me.ckbWednesday.AutoSize = True
        Me.ckbWednesday.Location = New System.Drawing.Point(96, 35)
        Me.ckbWednesday.Name = "ckbWednesday"
        Me.ckbWednesday.Size = New System.Drawing.Size(83, 17)
        Me.ckbWednesday.TabIndex = 16
        Me.ckbWednesday.Text = "Woensdag"
        Me.ckbWednesday.UseVisualStyleBackColor = True
        '
        'ckbSunday
        '
        Me.ckbSunday.AutoSize = True
        Me.ckbSunday.Location = New System.Drawing.Point(9, 71)
        Me.ckbSunday.Name = "ckbSunday"
        Me.ckbSunday.Size = New System.Drawing.Size(67, 17)
        Me.ckbSunday.TabIndex = 15
        Me.ckbSunday.Text = "Zondag"
        Me.ckbSunday.UseVisualStyleBackColor = True
        '
        'ckbTuesday
        '
        Me.ckbTuesday.AutoSize = True
        Me.ckbTuesday.Location = New System.Drawing.Point(9, 53)
        Me.ckbTuesday.Name = "ckbTuesday"
        Me.ckbTuesday.Size = New System.Drawing.Size(64, 17)
        Me.ckbTuesday.TabIndex = 14
        Me.ckbTuesday.Text = "Dinsdag"
        Me.ckbTuesday.UseVisualStyleBackColor = True
        '
        'ckbMonday
        '
        Me.ckbMonday.AutoSize = True
        Me.ckbMonday.Location = New System.Drawing.Point(9, 35)
        Me.ckbMonday.Name = "ckbMonday"
        Me.ckbMonday.Size = New System.Drawing.Size(62, 17)
        Me.ckbMonday.TabIndex = 13
        Me.ckbMonday.Text = "Maandag"
        Me.ckbMonday.UseVisualStyleBackColor = True
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(9, 11)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl4.TabIndex = 12
        Me.LabelControl4.Text = "Herhaal op"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(137, 10)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "elke w week"
        '
        'spnTimeWeek
        '
        Me.spnTimeWeek.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnTimeWeek.Location = New System.Drawing.Point(81, 8)
        Me.spnTimeWeek.Name = "spnTimeWeek"
        Me.spnTimeWeek.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnTimeWeek.Properties.Mask.EditMask = "D"
        Me.spnTimeWeek.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spnTimeWeek.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnTimeWeek.Size = New System.Drawing.Size(52, 20)
        Me.spnTimeWeek.TabIndex = 10
        '
        'grpDailyOptions
        '
        Me.grpDailyOptions.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.grpDailyOptions.Controls.Add(Me.spnTimeDaily)
        Me.grpDailyOptions.Controls.Add(Me.LabelControl6)
        Me.grpDailyOptions.Controls.Add(Me.LabelControl7)
        Me.grpDailyOptions.Controls.Add(Me.cboDailyPeriod)
        Me.grpDailyOptions.Controls.Add(Me.cboRecurEveryDaily)
        Me.grpDailyOptions.Controls.Add(Me.spnDaily)
        Me.grpDailyOptions.Controls.Add(Me.rdbEveryWorkDay)
        Me.grpDailyOptions.Controls.Add(Me.rdbEveryDay)
        Me.grpDailyOptions.Controls.Add(Me.LabelControl8)
        Me.grpDailyOptions.Controls.Add(Me.LabelControl9)
        Me.grpDailyOptions.Controls.Add(Me.spnYear)
        Me.grpDailyOptions.Location = New System.Drawing.Point(92, 38)
        Me.grpDailyOptions.Name = "grpDailyOptions"
        Me.grpDailyOptions.ShowCaption = False
        Me.grpDailyOptions.Size = New System.Drawing.Size(370, 62)
        Me.grpDailyOptions.TabIndex = 133
        Me.grpDailyOptions.Visible = False
        '
        'spnTimeDaily
        '
        Me.spnTimeDaily.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnTimeDaily.Location = New System.Drawing.Point(266, 34)
        Me.spnTimeDaily.Name = "spnTimeDaily"
        Me.spnTimeDaily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnTimeDaily.Properties.Mask.EditMask = "D"
        Me.spnTimeDaily.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.spnTimeDaily.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnTimeDaily.Size = New System.Drawing.Size(48, 20)
        Me.spnTimeDaily.TabIndex = 20
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(320, 39)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl6.TabIndex = 19
        Me.LabelControl6.Text = "elke dag"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(222, 37)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl7.TabIndex = 18
        Me.LabelControl7.Text = "Perioden"
        '
        'cboDailyPeriod
        '
        Me.cboDailyPeriod.EditValue = "День"
        Me.cboDailyPeriod.Location = New System.Drawing.Point(122, 34)
        Me.cboDailyPeriod.Name = "cboDailyPeriod"
        Me.cboDailyPeriod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDailyPeriod.Properties.DropDownRows = 10
        Me.cboDailyPeriod.Properties.Items.AddRange(New Object() {"День", "Werkdag", "Weekenddag", "Maandag", "Dinsdag", "Zondag", "Woensdag", "Donderdag", "Zaterdag", "Vrijdag"})
        Me.cboDailyPeriod.Size = New System.Drawing.Size(94, 20)
        Me.cboDailyPeriod.TabIndex = 17
        '
        'cboRecurEveryDaily
        '
        Me.cboRecurEveryDaily.EditValue = "Eerste"
        Me.cboRecurEveryDaily.Location = New System.Drawing.Point(53, 34)
        Me.cboRecurEveryDaily.Name = "cboRecurEveryDaily"
        Me.cboRecurEveryDaily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRecurEveryDaily.Properties.DropDownRows = 5
        Me.cboRecurEveryDaily.Properties.Items.AddRange(New Object() {"Eerste", "Tweede", "Derde", "Vierde", "Laatste"})
        Me.cboRecurEveryDaily.Size = New System.Drawing.Size(63, 20)
        Me.cboRecurEveryDaily.TabIndex = 16
        '
        'spnDaily
        '
        Me.spnDaily.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnDaily.Location = New System.Drawing.Point(154, 3)
        Me.spnDaily.Name = "spnDaily"
        Me.spnDaily.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnDaily.Properties.Mask.EditMask = "D"
        Me.spnDaily.Properties.MaxValue = New Decimal(New Integer() {120, 0, 0, 0})
        Me.spnDaily.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnDaily.Size = New System.Drawing.Size(48, 20)
        Me.spnDaily.TabIndex = 15
        '
        'rdbEveryWorkDay
        '
        Me.rdbEveryWorkDay.AutoSize = True
        Me.rdbEveryWorkDay.Location = New System.Drawing.Point(3, 37)
        Me.rdbEveryWorkDay.Name = "rdbEveryWorkDay"
        Me.rdbEveryWorkDay.Size = New System.Drawing.Size(44, 17)
        Me.rdbEveryWorkDay.TabIndex = 14
        Me.rdbEveryWorkDay.Text = "Dag"
        Me.rdbEveryWorkDay.UseVisualStyleBackColor = True
        '
        'rdbEveryDay
        '
        Me.rdbEveryDay.AutoSize = True
        Me.rdbEveryDay.Checked = True
        Me.rdbEveryDay.Location = New System.Drawing.Point(3, 6)
        Me.rdbEveryDay.Name = "rdbEveryDay"
        Me.rdbEveryDay.Size = New System.Drawing.Size(44, 17)
        Me.rdbEveryDay.TabIndex = 13
        Me.rdbEveryDay.TabStop = True
        Me.rdbEveryDay.Text = "День"
        Me.rdbEveryDay.UseVisualStyleBackColor = True
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(107, 8)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl8.TabIndex = 12
        Me.LabelControl8.Text = "Perioden"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(208, 8)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl9.TabIndex = 11
        Me.LabelControl9.Text = "elke dag"
        '
        'spnYear
        '
        Me.spnYear.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnYear.Location = New System.Drawing.Point(53, 3)
        Me.spnYear.Name = "spnYear"
        Me.spnYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnYear.Properties.Mask.EditMask = "D"
        Me.spnYear.Properties.MaxValue = New Decimal(New Integer() {31, 0, 0, 0})
        Me.spnYear.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnYear.Size = New System.Drawing.Size(48, 20)
        Me.spnYear.TabIndex = 10
        '
        'rbYear
        '
        Me.rbYear.AutoSize = True
        Me.rbYear.Location = New System.Drawing.Point(10, 94)
        Me.rbYear.Name = "rbYear"
        Me.rbYear.Size = New System.Drawing.Size(54, 17)
        Me.rbYear.TabIndex = 3
        Me.rbYear.TabStop = True
        Me.rbYear.Text = "Jaar(n)"
        Me.rbYear.UseVisualStyleBackColor = True
        '
        'rbDaily
        '
        Me.rbDaily.AutoSize = True
        Me.rbDaily.Location = New System.Drawing.Point(10, 71)
        Me.rbDaily.Name = "rbDaily"
        Me.rbDaily.Size = New System.Drawing.Size(62, 17)
        Me.rbDaily.TabIndex = 2
        Me.rbDaily.TabStop = True
        Me.rbDaily.Text = "Daily(s)"
        Me.rbDaily.UseVisualStyleBackColor = True
        '
        'rbWeekly
        '
        Me.rbWeekly.AutoSize = True
        Me.rbWeekly.Location = New System.Drawing.Point(10, 48)
        Me.rbWeekly.Name = "rbWeekly"
        Me.rbWeekly.Size = New System.Drawing.Size(61, 17)
        Me.rbWeekly.TabIndex = 1
        Me.rbWeekly.TabStop = True
        Me.rbWeekly.Text = "Week(s)"
        Me.rbWeekly.UseVisualStyleBackColor = True
        '
        'rbMonthly
        '
        Me.rbMonthly.AutoSize = True
        Me.rbMonthly.Location = New System.Drawing.Point(10, 25)
        Me.rbMonthly.Name = "rbMonthly"
        Me.rbMonthly.Size = New System.Drawing.Size(48, 17)
        Me.rbMonthly.TabIndex = 0
        Me.rbMonthly.TabStop = True
        Me.rbMonthly.Text = "maand"
        Me.rbMonthly.UseVisualStyleBackColor = True
        '
        'pnlPattern
        '
        Me.pnlPattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlPattern.Controls.Add(Me.pnlYearly)
        Me.pnlPattern.Controls.Add(Me.spnEveryYear)
        Me.pnlPattern.Controls.Add(Me.rbSpecificDateYear)
        Me.pnlPattern.Controls.Add(Me.rbYearEvery)
        Me.pnlPattern.Location = New System.Drawing.Point(118, 25)
        Me.pnlPattern.Name = "pnlPattern"
        Me.pnlPattern.ShowCaption = False
        Me.pnlPattern.Size = New System.Drawing.Size(191, 55)
        Me.pnlPattern.TabIndex = 8
        '
        'pnlYearly
        '
        Me.pnlYearly.Location = New System.Drawing.Point(131, 9)
        Me.pnlYearly.Name = "pnlYearly"
        Me.pnlYearly.Size = New System.Drawing.Size(31, 13)
        Me.pnlYearly.TabIndex = 11
        Me.pnlYearly.Text = "jaar(en)"
        '
        'spnEveryYear
        '
        Me.spnEveryYear.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEveryYear.Location = New System.Drawing.Point(75, 7)
        Me.spnEveryYear.Name = "spnEveryYear"
        Me.spnEveryYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnEveryYear.Properties.Mask.EditMask = "D"
        Me.spnEveryYear.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spnEveryYear.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnEveryYear.Size = New System.Drawing.Size(52, 20)
        Me.spnEveryYear.TabIndex = 10
        '
        'rbSpecificDateYear
        '
        Me.rbSpecificDateYear.AutoSize = True
        Me.rbSpecificDateYear.Location = New System.Drawing.Point(24, 28)
        Me.rbSpecificDateYear.Name = "rbSpecificDateYear"
        Me.rbSpecificDateYear.Size = New System.Drawing.Size(98, 17)
        Me.rbSpecificDateYear.TabIndex = 9
        Me.rbSpecificDateYear.TabStop = True
        Me.rbSpecificDateYear.Text = "Jaar(n) op den"
        Me.rbSpecificDateYear.UseVisualStyleBackColor = True
        '
        'rbYearEvery
        '
        Me.rbYearEvery.AutoSize = True
        Me.rbYearEvery.Location = New System.Drawing.Point(24, 7)
        Me.rbYearEvery.Name = "rbYearEvery"
        Me.rbYearEvery.Size = New System.Drawing.Size(52, 17)
        Me.rbYearEvery.TabIndex = 8
        Me.rbYearEvery.TabStop = True
        Me.rbYearEvery.Text = "De de"
        Me.rbYearEvery.UseVisualStyleBackColor = True
        '
        'grpRange
        '
        Me.grpRange.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.grpRange.Appearance.Options.UseBackColor = True
        Me.grpRange.Controls.Add(Me.lblOccurrences)
        Me.grpRange.Controls.Add(Me.rbEndBy)
        Me.grpRange.Controls.Add(Me.rbEndAfter)
        Me.grpRange.Controls.Add(Me.rbNoEndDate)
        Me.grpRange.Controls.Add(Me.spnOccurrences)
        Me.grpRange.Controls.Add(Me.dteEndDate)
        Me.grpRange.Controls.Add(Me.dteStartDate)
        Me.grpRange.Controls.Add(Me.lblStart)
        Me.grpRange.Location = New System.Drawing.Point(12, 221)
        Me.grpRange.Name = "grpRange"
        Me.grpRange.Size = New System.Drawing.Size(467, 106)
        Me.grpRange.TabIndex = 2
        Me.grpRange.Text = "Bereik"
        '
        'lblOccurrences
        '
        Me.lblOccurrences.Location = New System.Drawing.Point(176, 57)
        Me.lblOccurrences.Name = "lblOccurrences"
        Me.lblOccurrences.Size = New System.Drawing.Size(60, 13)
        Me.lblOccurrences.TabIndex = 110
        Me.lblOccurrences.Text = "herhalingen"
        '
        'rbEndBy
        '
        Me.rbEndBy.AutoSize = True
        Me.rbEndBy.Location = New System.Drawing.Point(43, 78)
        Me.rbEndBy.Name = "rbEndBy"
        Me.rbEndBy.Size = New System.Drawing.Size(59, 17)
        Me.rbEndBy.TabIndex = 109
        Me.rbEndBy.Text = "Eindigt op"
        Me.rbEndBy.UseVisualStyleBackColor = True
        '
        'rbEndAfter
        '
        Me.rbEndAfter.AutoSize = True
        Me.rbEndAfter.Checked = True
        Me.rbEndAfter.Location = New System.Drawing.Point(43, 55)
        Me.rbEndAfter.Name = "rbEndAfter"
        Me.rbEndAfter.Size = New System.Drawing.Size(69, 17)
        Me.rbEndAfter.TabIndex = 108
        Me.rbEndAfter.TabStop = True
        Me.rbEndAfter.Text = "Eindigt na"
        Me.rbEndAfter.UseVisualStyleBackColor = True
        '
        'rbNoEndDate
        '
        Me.rbNoEndDate.AutoSize = True
        Me.rbNoEndDate.Location = New System.Drawing.Point(159, 32)
        Me.rbNoEndDate.Name = "rbNoEndDate"
        Me.rbNoEndDate.Size = New System.Drawing.Size(87, 17)
        Me.rbNoEndDate.TabIndex = 107
        Me.rbNoEndDate.Text = "Geen einddatum"
        Me.rbNoEndDate.UseVisualStyleBackColor = True
        Me.rbNoEndDate.Visible = False
        '
        'spnOccurrences
        '
        Me.spnOccurrences.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.spnOccurrences.Location = New System.Drawing.Point(118, 54)
        Me.spnOccurrences.Name = "spnOccurrences"
        Me.spnOccurrences.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.spnOccurrences.Properties.Mask.EditMask = "D"
        Me.spnOccurrences.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.spnOccurrences.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spnOccurrences.Size = New System.Drawing.Size(52, 20)
        Me.spnOccurrences.TabIndex = 106
        '
        'dteEndDate
        '
        Me.dteEndDate.EditValue = Nothing
        Me.dteEndDate.Location = New System.Drawing.Point(118, 75)
        Me.dteEndDate.Name = "dteEndDate"
        Me.dteEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteEndDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dteEndDate.Size = New System.Drawing.Size(80, 20)
        Me.dteEndDate.TabIndex = 105
        '
        'dteStartDate
        '
        Me.dteStartDate.EditValue = Nothing
        Me.dteStartDate.Location = New System.Drawing.Point(45, 29)
        Me.dteStartDate.Name = "dteStartDate"
        Me.dteStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.dteStartDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.dteStartDate.Size = New System.Drawing.Size(80, 20)
        Me.dteStartDate.TabIndex = 103
        '
        'lblStart
        '
        Me.lblStart.Location = New System.Drawing.Point(9, 32)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(28, 13)
        Me.lblStart.TabIndex = 1
        Me.lblStart.Text = "Van/Van"
        '
        'btnRemoveDays
        '
        Me.btnRemoveDays.Location = New System.Drawing.Point(12, 346)
        Me.btnRemoveDays.Name = "btnRemoveDays"
        Me.btnRemoveDays.Size = New System.Drawing.Size(128, 30)
        Me.btnRemoveDays.TabIndex = 127
        Me.btnRemoveDays.Text = "iedereen"
        Me.btnRemoveDays.UseVisualStyleBackColor = True
        Me.btnRemoveDays.Visible = False
        '
        'pnlRemoveDays
        '
        Me.pnlRemoveDays.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlRemoveDays.Appearance.Options.UseBackColor = True
        Me.pnlRemoveDays.Controls.Add(Me.Label2)
        Me.pnlRemoveDays.Controls.Add(Me.cboDaysOfWeekFlow)
        Me.pnlRemoveDays.Controls.Add(Me.tbWidth)
        Me.pnlRemoveDays.Controls.Add(Me.tbHeight)
        Me.pnlRemoveDays.Controls.Add(Me.Button1)
        Me.pnlRemoveDays.Controls.Add(Me.Button2)
        Me.pnlRemoveDays.Controls.Add(Me.ckbDayFlow)
        Me.pnlRemoveDays.Controls.Add(Me.createDate)
        Me.pnlRemoveDays.Controls.Add(Me.DeleteDate)
        Me.pnlRemoveDays.Controls.Add(Me.rbPermanentTextFlow)
        Me.pnlRemoveDays.Controls.Add(Me.rbUntil)
        Me.pnlRemoveDays.Controls.Add(Me.lblActivateTo)
        Me.pnlRemoveDays.Controls.Add(Me.rbAfter)
        Me.pnlRemoveDays.Location = New System.Drawing.Point(10, 12)
        Me.pnlRemoveDays.Name = "pnlRemoveDays"
        Me.pnlRemoveDays.Size = New System.Drawing.Size(471, 319)
        Me.pnlRemoveDays.TabIndex = 137
        Me.pnlRemoveDays.Text = "iedereen"
        Me.pnlRemoveDays.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(53, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 134
        Me.Label2.Text = "Days off:"
        '
        'cboDaysOfWeekFlow
        '
        Me.cboDaysOfWeekFlow.Location = New System.Drawing.Point(111, 221)
        Me.cboDaysOfWeekFlow.MaxLength = 50
        Me.cboDaysOfWeekFlow.Name = "cboDaysOfWeekFlow"
        Me.cboDaysOfWeekFlow.Size = New System.Drawing.Size(262, 20)
        Me.cboDaysOfWeekFlow.TabIndex = 133
        '
        'tbWidth
        '
        Me.tbWidth.Location = New System.Drawing.Point(20, 267)
        Me.tbWidth.Name = "tbWidth"
        Me.tbWidth.Size = New System.Drawing.Size(121, 20)
        Me.tbWidth.TabIndex = 132
        Me.tbWidth.Visible = False
        '
        'tbHeight
        '
        Me.tbHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHeight.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.tbHeight.Location = New System.Drawing.Point(293, 258)
        Me.tbHeight.Name = "tbHeight"
        Me.tbHeight.Size = New System.Drawing.Size(80, 30)
        Me.tbHeight.TabIndex = 131
        Me.tbHeight.Tag = "SMALL"
        Me.tbHeight.Text = "Annnuleren"
        Me.tbHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbHeight.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.tbHeight.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.Button1.Location = New System.Drawing.Point(207, 258)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 30)
        Me.Button1.TabIndex = 130
        Me.Button1.Tag = "SMALL"
        Me.Button1.Text = "OK"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Location = New System.Drawing.Point(268, 198)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 17)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Dagen afnemen"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'ckbDayFlow
        '
        Me.ckbDayFlow.Enabled = False
        Me.ckbDayFlow.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ckbDayFlow.Location = New System.Drawing.Point(266, 175)
        Me.ckbDayFlow.Name = "ckbDayFlow"
        Me.ckbDayFlow.Size = New System.Drawing.Size(107, 20)
        Me.ckbDayFlow.TabIndex = 23
        '
        'createDate
        '
        Me.createDate.Enabled = False
        Me.createDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.createDate.Location = New System.Drawing.Point(266, 151)
        Me.createDate.Name = "createDate"
        Me.createDate.Size = New System.Drawing.Size(107, 20)
        Me.createDate.TabIndex = 22
        '
        'DeleteDate
        '
        Me.DeleteDate.AutoSize = True
        Me.DeleteDate.BackColor = System.Drawing.Color.Transparent
        Me.DeleteDate.Checked = True
        Me.DeleteDate.Location = New System.Drawing.Point(97, 78)
        Me.DeleteDate.Name = "DeleteDate"
        Me.DeleteDate.Size = New System.Drawing.Size(159, 17)
        Me.DeleteDate.TabIndex = 21
        Me.DeleteDate.TabStop = True
        Me.DeleteDate.Text = "automatisch verwijderen op"
        Me.DeleteDate.UseVisualStyleBackColor = False
        '
        'rbPermanentTextFlow
        '
        Me.rbPermanentTextFlow.AutoSize = True
        Me.rbPermanentTextFlow.BackColor = System.Drawing.Color.Transparent
        Me.rbPermanentTextFlow.Location = New System.Drawing.Point(97, 150)
        Me.rbPermanentTextFlow.Name = "rbPermanentTextFlow"
        Me.rbPermanentTextFlow.Size = New System.Drawing.Size(166, 17)
        Me.rbPermanentTextFlow.TabIndex = 20
        Me.rbPermanentTextFlow.Text = "Niet te automatisch uitschakelen"
        Me.rbPermanentTextFlow.UseVisualStyleBackColor = False
        '
        'rbUntil
        '
        Me.rbUntil.AutoSize = True
        Me.rbUntil.BackColor = System.Drawing.Color.Transparent
        Me.rbUntil.Location = New System.Drawing.Point(97, 127)
        Me.rbUntil.Name = "rbUntil"
        Me.rbUntil.Size = New System.Drawing.Size(229, 17)
        Me.rbUntil.TabIndex = 19
        Me.rbUntil.Text = "Geen datum geschikt voor ontvangen stroom"
        Me.rbUntil.UseVisualStyleBackColor = False
        '
        'lblActivateTo
        '
        Me.lblActivateTo.Location = New System.Drawing.Point(242, 176)
        Me.lblActivateTo.Name = "lblActivateTo"
        Me.lblActivateTo.Size = New System.Drawing.Size(14, 13)
        Me.lblActivateTo.TabIndex = 18
        Me.lblActivateTo.Text = "naar"
        '
        'rbAfter
        '
        Me.rbAfter.AutoSize = True
        Me.rbAfter.BackColor = System.Drawing.Color.Transparent
        Me.rbAfter.Location = New System.Drawing.Point(97, 102)
        Me.rbAfter.Name = "rbAfter"
        Me.rbAfter.Size = New System.Drawing.Size(196, 17)
        Me.rbAfter.TabIndex = 13
        Me.rbAfter.Text = "Slechts ontvangen tijdens deze flow"
        Me.rbAfter.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(383, 347)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 129
        Me.btnCancel.Tag = "SMALL"
        Me.btnCancel.Text = "Annnuleren"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnOK.Location = New System.Drawing.Point(297, 347)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 30)
        Me.btnOK.TabIndex = 128
        Me.btnOK.Tag = "SMALL"
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmRecurrenceCustom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 389)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlRemoveDays)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnRemoveDays)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.grpRange)
        Me.Controls.Add(Me.pnlWeeklyOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1000, 417)
        Me.MinimizeBox = False
        Me.Name = "frmRecurrenceCustom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom"
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.xtpEndTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.xtpStartTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlWeeklyOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWeeklyOptions.ResumeLayout(False)
        Me.pnlWeeklyOptions.PerformLayout()
        CType(Me.grpMonthlyOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMonthlyOptions.ResumeLayout(False)
        Me.grpMonthlyOptions.PerformLayout()
        CType(Me.cboSecondMonthWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFirstMonthWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDaysOfWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpWeeklyOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWeeklyOptions.ResumeLayout(False)
        Me.grpWeeklyOptions.PerformLayout()
        CType(Me.spnTimeWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDailyOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDailyOptions.ResumeLayout(False)
        Me.grpDailyOptions.PerformLayout()
        CType(Me.spnTimeDaily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDailyPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRecurEveryDaily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDaily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPattern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPattern.ResumeLayout(False)
        Me.pnlPattern.PerformLayout()
        CType(Me.spnEveryYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRange.ResumeLayout(False)
        Me.grpRange.PerformLayout()
        CType(Me.spnOccurrences.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlRemoveDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRemoveDays.ResumeLayout(False)
        Me.pnlRemoveDays.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlHeader As DevExpress.XtraEditors.GroupControl
    Friend WithEvents xtpEndTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents xtpStartTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents pnlWeeklyOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents grpMonthlyOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboSecondMonthWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFirstMonthWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboDaysOfWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents spnDay As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rbSpecificDay As System.Windows.Forms.RadioButton
    Friend WithEvents rbSpecificWeekDay As System.Windows.Forms.RadioButton
    Friend WithEvents grpWeeklyOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckbFriday As System.Windows.Forms.CheckBox
    Friend WithEvents ckbSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents ckbThursday As System.Windows.Forms.CheckBox
    Friend WithEvents ckbWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents ckbSunday As System.Windows.Forms.CheckBox
    Friend WithEvents ckbTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents ckbMonday As System.Windows.Forms.CheckBox
    Friend WithEvents spnTimeWeek As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents grpDailyOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents spnTimeDaily As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cboDailyPeriod As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboRecurEveryDaily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents spnDaily As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rdbEveryWorkDay As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEveryDay As System.Windows.Forms.RadioButton
    Friend WithEvents spnYear As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rbYear As System.Windows.Forms.RadioButton
    Friend WithEvents rbDaily As System.Windows.Forms.RadioButton
    Friend WithEvents rbWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents rbMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents pnlPattern As DevExpress.XtraEditors.GroupControl
    Friend WithEvents pnlYearly As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spnEveryYear As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rbSpecificDateYear As System.Windows.Forms.RadioButton
    Friend WithEvents rbYearEvery As System.Windows.Forms.RadioButton
    Friend WithEvents grpRange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblOccurrences As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbEndBy As System.Windows.Forms.RadioButton
    Friend WithEvents rbEndAfter As System.Windows.Forms.RadioButton
    Friend WithEvents rbNoEndDate As System.Windows.Forms.RadioButton
    Friend WithEvents spnOccurrences As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblStart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRemoveDays As System.Windows.Forms.Button
    Friend WithEvents pnlRemoveDays As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDaysOfWeekFlow As System.Windows.Forms.TextBox
    Friend WithEvents tbWidth As System.Windows.Forms.TextBox
    Friend WithEvents tbHeight As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckbDayFlow As System.Windows.Forms.DateTimePicker
    Friend WithEvents createDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DeleteDate As System.Windows.Forms.RadioButton
    Friend WithEvents rbPermanentTextFlow As System.Windows.Forms.RadioButton
    Friend WithEvents rbUntil As System.Windows.Forms.RadioButton
    Friend WithEvents lblActivateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents rbAfter As System.Windows.Forms.RadioButton
    Friend WithEvents seMonthInterval As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seMonthIntervalThe As DevExpress.XtraEditors.SpinEdit
End Class
