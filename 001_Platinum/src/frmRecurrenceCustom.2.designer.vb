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
        Me.gcMonthly = New DevExpress.XtraEditors.GroupControl
        Me.cboSecondMonthWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboFirstMonthWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboDaysOfWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.spnDay = New DevExpress.XtraEditors.SpinEdit
        Me.optMonthlyEvery = New System.Windows.Forms.RadioButton
        Me.optMonthly0 = New System.Windows.Forms.RadioButton
        Me.gcWeekly = New DevExpress.XtraEditors.GroupControl
        Me.ckFriday = New System.Windows.Forms.CheckBox
        Me.ckSaturday = New System.Windows.Forms.CheckBox
        Me.ckThursday = New System.Windows.Forms.CheckBox
        Me.ckWednesday = New System.Windows.Forms.CheckBox
        Me.ckSunday = New System.Windows.Forms.CheckBox
        Me.ckTuesday = New System.Windows.Forms.CheckBox
        Me.ckMonday = New System.Windows.Forms.CheckBox
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.spnTimeWeek = New DevExpress.XtraEditors.SpinEdit
        Me.gcDaily = New DevExpress.XtraEditors.GroupControl
        Me.spnTimeDaily = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cboDailyPeriod = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboRecurEveryDaily = New DevExpress.XtraEditors.ComboBoxEdit
        Me.spnDaily = New DevExpress.XtraEditors.SpinEdit
        Me.optDaily0 = New System.Windows.Forms.RadioButton
        Me.optDailyEvery = New System.Windows.Forms.RadioButton
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.spnYear = New DevExpress.XtraEditors.SpinEdit
        Me.optYearly = New System.Windows.Forms.RadioButton
        Me.optDaily = New System.Windows.Forms.RadioButton
        Me.optWeekly = New System.Windows.Forms.RadioButton
        Me.optMonthly = New System.Windows.Forms.RadioButton
        Me.gcYearly = New DevExpress.XtraEditors.GroupControl
        Me.pnlYearly = New DevExpress.XtraEditors.LabelControl
        Me.spnEveryYear = New DevExpress.XtraEditors.SpinEdit
        Me.rbSpecificDateYear = New System.Windows.Forms.RadioButton
        Me.rbYearEvery = New System.Windows.Forms.RadioButton
        Me.grpRange = New DevExpress.XtraEditors.GroupControl
        Me.lblOccurrences = New DevExpress.XtraEditors.LabelControl
        Me.optEndBy = New System.Windows.Forms.RadioButton
        Me.optEndAfter = New System.Windows.Forms.RadioButton
        Me.optNoEndDate = New System.Windows.Forms.RadioButton
        Me.seOccurrences = New DevExpress.XtraEditors.SpinEdit
        Me.dteEndDate = New DevExpress.XtraEditors.DateEdit
        Me.dteStartDate = New DevExpress.XtraEditors.DateEdit
        Me.lblStart = New DevExpress.XtraEditors.LabelControl
        Me.btnRemove = New System.Windows.Forms.Button
        Me.gcDelete = New DevExpress.XtraEditors.GroupControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboDaysOfWeekFlow = New System.Windows.Forms.TextBox
        Me.tbWidth = New System.Windows.Forms.TextBox
        Me.btnCancelRec = New System.Windows.Forms.Button
        Me.btnUpdateCancelRec = New System.Windows.Forms.Button
        Me.ckEndofSeries = New System.Windows.Forms.CheckBox
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.optDeleteAll = New System.Windows.Forms.RadioButton
        Me.optDeleteAllFuture = New System.Windows.Forms.RadioButton
        Me.optDeleteFromTo = New System.Windows.Forms.RadioButton
        Me.lblActivateTo = New DevExpress.XtraEditors.LabelControl
        Me.optDeleteOne = New System.Windows.Forms.RadioButton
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
        CType(Me.pnlHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHeader.SuspendLayout()
        CType(Me.xtpEndTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.xtpStartTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlWeeklyOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWeeklyOptions.SuspendLayout()
        CType(Me.gcMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcMonthly.SuspendLayout()
        CType(Me.cboSecondMonthWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFirstMonthWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDaysOfWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcWeekly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcWeekly.SuspendLayout()
        CType(Me.spnTimeWeek.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcDaily.SuspendLayout()
        CType(Me.spnTimeDaily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDailyPeriod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRecurEveryDaily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnDaily.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spnYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcYearly, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcYearly.SuspendLayout()
        CType(Me.spnEveryYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRange.SuspendLayout()
        CType(Me.seOccurrences.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcDelete.SuspendLayout()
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
        Me.pnlWeeklyOptions.Controls.Add(Me.gcMonthly)
        Me.pnlWeeklyOptions.Controls.Add(Me.gcWeekly)
        Me.pnlWeeklyOptions.Controls.Add(Me.gcDaily)
        Me.pnlWeeklyOptions.Controls.Add(Me.optYearly)
        Me.pnlWeeklyOptions.Controls.Add(Me.optDaily)
        Me.pnlWeeklyOptions.Controls.Add(Me.optWeekly)
        Me.pnlWeeklyOptions.Controls.Add(Me.optMonthly)
        Me.pnlWeeklyOptions.Controls.Add(Me.gcYearly)
        Me.pnlWeeklyOptions.Location = New System.Drawing.Point(12, 90)
        Me.pnlWeeklyOptions.Name = "pnlWeeklyOptions"
        Me.pnlWeeklyOptions.Size = New System.Drawing.Size(467, 125)
        Me.pnlWeeklyOptions.TabIndex = 1
        Me.pnlWeeklyOptions.Text = "Pattroon"
        '
        'gcMonthly
        '
        Me.gcMonthly.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gcMonthly.Controls.Add(Me.cboSecondMonthWeek)
        Me.gcMonthly.Controls.Add(Me.cboFirstMonthWeek)
        Me.gcMonthly.Controls.Add(Me.cboDaysOfWeek)
        Me.gcMonthly.Controls.Add(Me.LabelControl3)
        Me.gcMonthly.Controls.Add(Me.cboMonth)
        Me.gcMonthly.Controls.Add(Me.spnDay)
        Me.gcMonthly.Controls.Add(Me.optMonthlyEvery)
        Me.gcMonthly.Controls.Add(Me.optMonthly0)
        Me.gcMonthly.Location = New System.Drawing.Point(92, 37)
        Me.gcMonthly.Name = "gcMonthly"
        Me.gcMonthly.ShowCaption = False
        Me.gcMonthly.Size = New System.Drawing.Size(341, 62)
        Me.gcMonthly.TabIndex = 135
        Me.gcMonthly.Visible = False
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
        'optMonthlyEvery
        '
        Me.optMonthlyEvery.AutoSize = True
        Me.optMonthlyEvery.Checked = True
        Me.optMonthlyEvery.Location = New System.Drawing.Point(3, 37)
        Me.optMonthlyEvery.Name = "optMonthlyEvery"
        Me.optMonthlyEvery.Size = New System.Drawing.Size(44, 17)
        Me.optMonthlyEvery.TabIndex = 14
        Me.optMonthlyEvery.TabStop = True
        Me.optMonthlyEvery.Text = "Dag"
        Me.optMonthlyEvery.UseVisualStyleBackColor = True
        '
        'optMonthly0
        '
        Me.optMonthly0.AutoSize = True
        Me.optMonthly0.Location = New System.Drawing.Point(3, 6)
        Me.optMonthly0.Name = "optMonthly0"
        Me.optMonthly0.Size = New System.Drawing.Size(52, 17)
        Me.optMonthly0.TabIndex = 13
        Me.optMonthly0.Text = "De de"
        Me.optMonthly0.UseVisualStyleBackColor = True
        '
        'gcWeekly
        '
        Me.gcWeekly.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gcWeekly.Controls.Add(Me.ckFriday)
        Me.gcWeekly.Controls.Add(Me.ckSaturday)
        Me.gcWeekly.Controls.Add(Me.ckThursday)
        Me.gcWeekly.Controls.Add(Me.ckWednesday)
        Me.gcWeekly.Controls.Add(Me.ckSunday)
        Me.gcWeekly.Controls.Add(Me.ckTuesday)
        Me.gcWeekly.Controls.Add(Me.ckMonday)
        Me.gcWeekly.Controls.Add(Me.LabelControl4)
        Me.gcWeekly.Controls.Add(Me.LabelControl5)
        Me.gcWeekly.Controls.Add(Me.spnTimeWeek)
        Me.gcWeekly.Location = New System.Drawing.Point(97, 27)
        Me.gcWeekly.Name = "gcWeekly"
        Me.gcWeekly.ShowCaption = False
        Me.gcWeekly.Size = New System.Drawing.Size(281, 94)
        Me.gcWeekly.TabIndex = 132
        Me.gcWeekly.Visible = False
        '
        'ckFriday
        '
        Me.ckFriday.AutoSize = True
        Me.ckFriday.Location = New System.Drawing.Point(197, 53)
        Me.ckFriday.Name = "ckFriday"
        Me.ckFriday.Size = New System.Drawing.Size(68, 17)
        Me.ckFriday.TabIndex = 19
        Me.ckFriday.Text = "Vrijdag"
        Me.ckFriday.UseVisualStyleBackColor = True
        '
        'ckSaturday
        '
        Me.ckSaturday.AutoSize = True
        Me.ckSaturday.Location = New System.Drawing.Point(197, 35)
        Me.ckSaturday.Name = "ckSaturday"
        Me.ckSaturday.Size = New System.Drawing.Size(54, 17)
        Me.ckSaturday.TabIndex = 18
        Me.ckSaturday.Text = "Zaterdag"
        Me.ckSaturday.UseVisualStyleBackColor = True
        '
        'ckThursday
        '
        Me.ckThursday.AutoSize = True
        Me.ckThursday.Location = New System.Drawing.Point(96, 53)
        Me.ckThursday.Name = "ckThursday"
        Me.ckThursday.Size = New System.Drawing.Size(70, 17)
        Me.ckThursday.TabIndex = 17
        Me.ckThursday.Text = "Donderdag"
        Me.ckThursday.UseVisualStyleBackColor = True
        '
        'ckWednesday
        '
        Me.ckWednesday.AutoSize = True
        Me.ckWednesday.Location = New System.Drawing.Point(96, 35)
        Me.ckWednesday.Name = "ckWednesday"
        Me.ckWednesday.Size = New System.Drawing.Size(83, 17)
        Me.ckWednesday.TabIndex = 16
        Me.ckWednesday.Text = "Woensdag"
        Me.ckWednesday.UseVisualStyleBackColor = True
        '
        'ckSunday
        '
        Me.ckSunday.AutoSize = True
        Me.ckSunday.Location = New System.Drawing.Point(9, 71)
        Me.ckSunday.Name = "ckSunday"
        Me.ckSunday.Size = New System.Drawing.Size(67, 17)
        Me.ckSunday.TabIndex = 15
        Me.ckSunday.Text = "Zondag"
        Me.ckSunday.UseVisualStyleBackColor = True
        '
        'ckTuesday
        '
        Me.ckTuesday.AutoSize = True
        Me.ckTuesday.Location = New System.Drawing.Point(9, 53)
        Me.ckTuesday.Name = "ckTuesday"
        Me.ckTuesday.Size = New System.Drawing.Size(64, 17)
        Me.ckTuesday.TabIndex = 14
        Me.ckTuesday.Text = "Dinsdag"
        Me.ckTuesday.UseVisualStyleBackColor = True
        '
        'ckMonday
        '
        Me.ckMonday.AutoSize = True
        Me.ckMonday.Location = New System.Drawing.Point(9, 35)
        Me.ckMonday.Name = "ckMonday"
        Me.ckMonday.Size = New System.Drawing.Size(62, 17)
        Me.ckMonday.TabIndex = 13
        Me.ckMonday.Text = "Maandag"
        Me.ckMonday.UseVisualStyleBackColor = True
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
        'gcDaily
        '
        Me.gcDaily.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gcDaily.Controls.Add(Me.spnTimeDaily)
        Me.gcDaily.Controls.Add(Me.LabelControl6)
        Me.gcDaily.Controls.Add(Me.LabelControl7)
        Me.gcDaily.Controls.Add(Me.cboDailyPeriod)
        Me.gcDaily.Controls.Add(Me.cboRecurEveryDaily)
        Me.gcDaily.Controls.Add(Me.spnDaily)
        Me.gcDaily.Controls.Add(Me.optDaily0)
        Me.gcDaily.Controls.Add(Me.optDailyEvery)
        Me.gcDaily.Controls.Add(Me.LabelControl8)
        Me.gcDaily.Controls.Add(Me.LabelControl9)
        Me.gcDaily.Controls.Add(Me.spnYear)
        Me.gcDaily.Location = New System.Drawing.Point(92, 38)
        Me.gcDaily.Name = "gcDaily"
        Me.gcDaily.ShowCaption = False
        Me.gcDaily.Size = New System.Drawing.Size(370, 62)
        Me.gcDaily.TabIndex = 133
        Me.gcDaily.Visible = False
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
        'optDaily0
        '
        Me.optDaily0.AutoSize = True
        Me.optDaily0.Location = New System.Drawing.Point(3, 37)
        Me.optDaily0.Name = "optDaily0"
        Me.optDaily0.Size = New System.Drawing.Size(44, 17)
        Me.optDaily0.TabIndex = 14
        Me.optDaily0.Text = "Dag"
        Me.optDaily0.UseVisualStyleBackColor = True
        '
        'optDailyEvery
        '
        Me.optDailyEvery.AutoSize = True
        Me.optDailyEvery.Checked = True
        Me.optDailyEvery.Location = New System.Drawing.Point(3, 6)
        Me.optDailyEvery.Name = "optDailyEvery"
        Me.optDailyEvery.Size = New System.Drawing.Size(44, 17)
        Me.optDailyEvery.TabIndex = 13
        Me.optDailyEvery.TabStop = True
        Me.optDailyEvery.Text = "День"
        Me.optDailyEvery.UseVisualStyleBackColor = True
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
        'optYearly
        '
        Me.optYearly.AutoSize = True
        Me.optYearly.Location = New System.Drawing.Point(10, 94)
        Me.optYearly.Name = "optYearly"
        Me.optYearly.Size = New System.Drawing.Size(54, 17)
        Me.optYearly.TabIndex = 3
        Me.optYearly.TabStop = True
        Me.optYearly.Text = "Jaar(n)"
        Me.optYearly.UseVisualStyleBackColor = True
        '
        'optDaily
        '
        Me.optDaily.AutoSize = True
        Me.optDaily.Location = New System.Drawing.Point(10, 71)
        Me.optDaily.Name = "optDaily"
        Me.optDaily.Size = New System.Drawing.Size(62, 17)
        Me.optDaily.TabIndex = 2
        Me.optDaily.TabStop = True
        Me.optDaily.Text = "Daily(s)"
        Me.optDaily.UseVisualStyleBackColor = True
        '
        'optWeekly
        '
        Me.optWeekly.AutoSize = True
        Me.optWeekly.Location = New System.Drawing.Point(10, 48)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.Size = New System.Drawing.Size(61, 17)
        Me.optWeekly.TabIndex = 1
        Me.optWeekly.TabStop = True
        Me.optWeekly.Text = "Week(s)"
        Me.optWeekly.UseVisualStyleBackColor = True
        '
        'optMonthly
        '
        Me.optMonthly.AutoSize = True
        Me.optMonthly.Location = New System.Drawing.Point(10, 25)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.Size = New System.Drawing.Size(48, 17)
        Me.optMonthly.TabIndex = 0
        Me.optMonthly.TabStop = True
        Me.optMonthly.Text = "maand"
        Me.optMonthly.UseVisualStyleBackColor = True
        '
        'gcYearly
        '
        Me.gcYearly.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.gcYearly.Controls.Add(Me.pnlYearly)
        Me.gcYearly.Controls.Add(Me.spnEveryYear)
        Me.gcYearly.Controls.Add(Me.rbSpecificDateYear)
        Me.gcYearly.Controls.Add(Me.rbYearEvery)
        Me.gcYearly.Location = New System.Drawing.Point(118, 25)
        Me.gcYearly.Name = "gcYearly"
        Me.gcYearly.ShowCaption = False
        Me.gcYearly.Size = New System.Drawing.Size(191, 55)
        Me.gcYearly.TabIndex = 8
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
        Me.grpRange.Controls.Add(Me.optEndBy)
        Me.grpRange.Controls.Add(Me.optEndAfter)
        Me.grpRange.Controls.Add(Me.optNoEndDate)
        Me.grpRange.Controls.Add(Me.seOccurrences)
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
        'optEndBy
        '
        Me.optEndBy.AutoSize = True
        Me.optEndBy.Location = New System.Drawing.Point(43, 78)
        Me.optEndBy.Name = "optEndBy"
        Me.optEndBy.Size = New System.Drawing.Size(59, 17)
        Me.optEndBy.TabIndex = 109
        Me.optEndBy.Text = "Eindigt op"
        Me.optEndBy.UseVisualStyleBackColor = True
        '
        'optEndAfter
        '
        Me.optEndAfter.AutoSize = True
        Me.optEndAfter.Checked = True
        Me.optEndAfter.Location = New System.Drawing.Point(43, 55)
        Me.optEndAfter.Name = "optEndAfter"
        Me.optEndAfter.Size = New System.Drawing.Size(69, 17)
        Me.optEndAfter.TabIndex = 108
        Me.optEndAfter.TabStop = True
        Me.optEndAfter.Text = "Eindigt na"
        Me.optEndAfter.UseVisualStyleBackColor = True
        '
        'optNoEndDate
        '
        Me.optNoEndDate.AutoSize = True
        Me.optNoEndDate.Location = New System.Drawing.Point(159, 32)
        Me.optNoEndDate.Name = "optNoEndDate"
        Me.optNoEndDate.Size = New System.Drawing.Size(87, 17)
        Me.optNoEndDate.TabIndex = 107
        Me.optNoEndDate.Text = "Geen einddatum"
        Me.optNoEndDate.UseVisualStyleBackColor = True
        Me.optNoEndDate.Visible = False
        '
        'seOccurrences
        '
        Me.seOccurrences.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.seOccurrences.Location = New System.Drawing.Point(118, 54)
        Me.seOccurrences.Name = "seOccurrences"
        Me.seOccurrences.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.seOccurrences.Properties.Mask.EditMask = "D"
        Me.seOccurrences.Properties.MaxValue = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.seOccurrences.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.seOccurrences.Size = New System.Drawing.Size(52, 20)
        Me.seOccurrences.TabIndex = 106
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
        'btnRemove
        '
        Me.btnRemove.Location = New System.Drawing.Point(12, 346)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(128, 30)
        Me.btnRemove.TabIndex = 127
        Me.btnRemove.Text = "iedereen"
        Me.btnRemove.UseVisualStyleBackColor = True
        Me.btnRemove.Visible = False
        '
        'gcDelete
        '
        Me.gcDelete.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.gcDelete.Appearance.Options.UseBackColor = True
        Me.gcDelete.Controls.Add(Me.Label2)
        Me.gcDelete.Controls.Add(Me.cboDaysOfWeekFlow)
        Me.gcDelete.Controls.Add(Me.tbWidth)
        Me.gcDelete.Controls.Add(Me.btnCancelRec)
        Me.gcDelete.Controls.Add(Me.btnUpdateCancelRec)
        Me.gcDelete.Controls.Add(Me.ckEndofSeries)
        Me.gcDelete.Controls.Add(Me.dtpFrom)
        Me.gcDelete.Controls.Add(Me.dtpTo)
        Me.gcDelete.Controls.Add(Me.optDeleteAll)
        Me.gcDelete.Controls.Add(Me.optDeleteAllFuture)
        Me.gcDelete.Controls.Add(Me.optDeleteFromTo)
        Me.gcDelete.Controls.Add(Me.lblActivateTo)
        Me.gcDelete.Controls.Add(Me.optDeleteOne)
        Me.gcDelete.Location = New System.Drawing.Point(10, 12)
        Me.gcDelete.Name = "gcDelete"
        Me.gcDelete.Size = New System.Drawing.Size(471, 319)
        Me.gcDelete.TabIndex = 137
        Me.gcDelete.Text = "iedereen"
        Me.gcDelete.Visible = False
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
        'btnCancelRec
        '
        Me.btnCancelRec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelRec.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancelRec.Location = New System.Drawing.Point(293, 258)
        Me.btnCancelRec.Name = "btnCancelRec"
        Me.btnCancelRec.Size = New System.Drawing.Size(80, 30)
        Me.btnCancelRec.TabIndex = 131
        Me.btnCancelRec.Tag = "SMALL"
        Me.btnCancelRec.Text = "Annnuleren"
        Me.btnCancelRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelRec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancelRec.UseVisualStyleBackColor = True
        '
        'btnUpdateCancelRec
        '
        Me.btnUpdateCancelRec.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdateCancelRec.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdateCancelRec.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdateCancelRec.Location = New System.Drawing.Point(207, 258)
        Me.btnUpdateCancelRec.Name = "btnUpdateCancelRec"
        Me.btnUpdateCancelRec.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdateCancelRec.TabIndex = 130
        Me.btnUpdateCancelRec.Tag = "SMALL"
        Me.btnUpdateCancelRec.Text = "OK"
        Me.btnUpdateCancelRec.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdateCancelRec.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdateCancelRec.UseVisualStyleBackColor = True
        '
        'ckEndofSeries
        '
        Me.ckEndofSeries.AutoSize = True
        Me.ckEndofSeries.BackColor = System.Drawing.Color.Transparent
        Me.ckEndofSeries.Location = New System.Drawing.Point(268, 198)
        Me.ckEndofSeries.Name = "ckEndofSeries"
        Me.ckEndofSeries.Size = New System.Drawing.Size(89, 17)
        Me.ckEndofSeries.TabIndex = 24
        Me.ckEndofSeries.Text = "Dagen afnemen"
        Me.ckEndofSeries.UseVisualStyleBackColor = False
        '
        'dtpFrom
        '
        Me.dtpFrom.Enabled = False
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpFrom.Location = New System.Drawing.Point(266, 175)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(107, 20)
        Me.dtpFrom.TabIndex = 23
        '
        'dtpTo
        '
        Me.dtpTo.Enabled = False
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpTo.Location = New System.Drawing.Point(266, 151)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(107, 20)
        Me.dtpTo.TabIndex = 22
        '
        'optDeleteAll
        '
        Me.optDeleteAll.AutoSize = True
        Me.optDeleteAll.BackColor = System.Drawing.Color.Transparent
        Me.optDeleteAll.Checked = True
        Me.optDeleteAll.Location = New System.Drawing.Point(97, 78)
        Me.optDeleteAll.Name = "optDeleteAll"
        Me.optDeleteAll.Size = New System.Drawing.Size(159, 17)
        Me.optDeleteAll.TabIndex = 21
        Me.optDeleteAll.TabStop = True
        Me.optDeleteAll.Text = "automatisch verwijderen op"
        Me.optDeleteAll.UseVisualStyleBackColor = False
        '
        'optDeleteAllFuture
        '
        Me.optDeleteAllFuture.AutoSize = True
        Me.optDeleteAllFuture.BackColor = System.Drawing.Color.Transparent
        Me.optDeleteAllFuture.Location = New System.Drawing.Point(97, 150)
        Me.optDeleteAllFuture.Name = "optDeleteAllFuture"
        Me.optDeleteAllFuture.Size = New System.Drawing.Size(166, 17)
        Me.optDeleteAllFuture.TabIndex = 20
        Me.optDeleteAllFuture.Text = "Niet te automatisch uitschakelen"
        Me.optDeleteAllFuture.UseVisualStyleBackColor = False
        '
        'optDeleteFromTo
        '
        Me.optDeleteFromTo.AutoSize = True
        Me.optDeleteFromTo.BackColor = System.Drawing.Color.Transparent
        Me.optDeleteFromTo.Location = New System.Drawing.Point(97, 127)
        Me.optDeleteFromTo.Name = "optDeleteFromTo"
        Me.optDeleteFromTo.Size = New System.Drawing.Size(229, 17)
        Me.optDeleteFromTo.TabIndex = 19
        Me.optDeleteFromTo.Text = "Geen datum geschikt voor ontvangen stroom"
        Me.optDeleteFromTo.UseVisualStyleBackColor = False
        '
        'lblActivateTo
        '
        Me.lblActivateTo.Location = New System.Drawing.Point(242, 176)
        Me.lblActivateTo.Name = "lblActivateTo"
        Me.lblActivateTo.Size = New System.Drawing.Size(14, 13)
        Me.lblActivateTo.TabIndex = 18
        Me.lblActivateTo.Text = "naar"
        '
        'optDeleteOne
        '
        Me.optDeleteOne.AutoSize = True
        Me.optDeleteOne.BackColor = System.Drawing.Color.Transparent
        Me.optDeleteOne.Location = New System.Drawing.Point(97, 102)
        Me.optDeleteOne.Name = "optDeleteOne"
        Me.optDeleteOne.Size = New System.Drawing.Size(196, 17)
        Me.optDeleteOne.TabIndex = 13
        Me.optDeleteOne.Text = "Slechts ontvangen tijdens deze flow"
        Me.optDeleteOne.UseVisualStyleBackColor = False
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
        Me.Controls.Add(Me.gcDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.pnlHeader)
        Me.Controls.Add(Me.grpRange)
        Me.Controls.Add(Me.pnlWeeklyOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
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
        CType(Me.gcMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcMonthly.ResumeLayout(False)
        Me.gcMonthly.PerformLayout()
        CType(Me.cboSecondMonthWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFirstMonthWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDaysOfWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcWeekly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcWeekly.ResumeLayout(False)
        Me.gcWeekly.PerformLayout()
        CType(Me.spnTimeWeek.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcDaily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcDaily.ResumeLayout(False)
        Me.gcDaily.PerformLayout()
        CType(Me.spnTimeDaily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDailyPeriod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRecurEveryDaily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnDaily.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spnYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcYearly, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcYearly.ResumeLayout(False)
        Me.gcYearly.PerformLayout()
        CType(Me.spnEveryYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRange.ResumeLayout(False)
        Me.grpRange.PerformLayout()
        CType(Me.seOccurrences.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dteStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcDelete.ResumeLayout(False)
        Me.gcDelete.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlHeader As DevExpress.XtraEditors.GroupControl
    Friend WithEvents xtpEndTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents xtpStartTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents pnlWeeklyOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboSecondMonthWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFirstMonthWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboDaysOfWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents spnDay As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spnTimeWeek As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spnTimeDaily As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cboDailyPeriod As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboRecurEveryDaily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents spnDaily As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spnYear As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents pnlYearly As DevExpress.XtraEditors.LabelControl
    Friend WithEvents spnEveryYear As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents rbSpecificDateYear As System.Windows.Forms.RadioButton
    Friend WithEvents rbYearEvery As System.Windows.Forms.RadioButton
    Friend WithEvents grpRange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblOccurrences As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboDaysOfWeekFlow As System.Windows.Forms.TextBox
    Friend WithEvents tbWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblActivateTo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seMonthInterval As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seMonthIntervalThe As DevExpress.XtraEditors.SpinEdit
End Class
