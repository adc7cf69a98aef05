Partial Class frmProviders
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProviders))
        Me.tcProvidersDetails = New System.Windows.Forms.TabControl
        Me.tpApplicant = New System.Windows.Forms.TabPage
        Me.btnAddAffiliations = New DevExpress.XtraEditors.SimpleButton
        Me.txtAffiliations = New System.Windows.Forms.TextBox
        Me.lblAffiliations = New System.Windows.Forms.Label
        Me.lblTaxonomyCodes = New System.Windows.Forms.Label
        Me.lstTaxonomyCodes = New System.Windows.Forms.CheckedListBox
        Me.txtStartTime = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.txtZipStartTime = New System.Windows.Forms.MaskedTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtZipEndTime = New System.Windows.Forms.MaskedTextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtExtendRadius = New System.Windows.Forms.MaskedTextBox
        Me.txtEthnicity = New System.Windows.Forms.TextBox
        Me.txtLanguages = New System.Windows.Forms.TextBox
        Me.lblLanguages = New System.Windows.Forms.Label
        Me.lblEthnicityCode = New System.Windows.Forms.Label
        Me.txtproviderFEDTAX = New System.Windows.Forms.MaskedTextBox
        Me.lblSSN = New System.Windows.Forms.Label
        Me.txtproviderEIN = New System.Windows.Forms.MaskedTextBox
        Me.chkproviderSSN = New System.Windows.Forms.CheckBox
        Me.cbProviderEnabled = New System.Windows.Forms.ComboBox
        Me.txtProviderHousehold = New System.Windows.Forms.TextBox
        Me.lblProviderHousehold = New System.Windows.Forms.Label
        Me.lblproviderRate = New System.Windows.Forms.Label
        Me.txtproviderLName = New System.Windows.Forms.TextBox
        Me.lblproviderLName = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.txtproviderFName = New System.Windows.Forms.TextBox
        Me.lblProviderName = New System.Windows.Forms.Label
        Me.txtproviderFirm = New System.Windows.Forms.TextBox
        Me.lblProviderFirm = New System.Windows.Forms.Label
        Me.tpOtherExpenses = New System.Windows.Forms.TabPage
        Me.gbMalaria = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.chkM12 = New System.Windows.Forms.CheckBox
        Me.chkMar = New System.Windows.Forms.CheckBox
        Me.chkFeb = New System.Windows.Forms.CheckBox
        Me.chkApr = New System.Windows.Forms.CheckBox
        Me.chkJuly = New System.Windows.Forms.CheckBox
        Me.chkJune = New System.Windows.Forms.CheckBox
        Me.chkMay = New System.Windows.Forms.CheckBox
        Me.dtpM12PrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpM12PrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMarPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMarPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAprPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAprPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFebPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpFebPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJulyPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJulyPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJunePrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJunePrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMayPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpMayPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dctpNovPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpNovPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpDecPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpDecPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpOctPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpOctPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeptPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeptPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAugPrvEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpAugPrvStartDate = New System.Windows.Forms.DateTimePicker
        Me.dtpNovDate = New System.Windows.Forms.DateTimePicker
        Me.dtpJanDate = New System.Windows.Forms.DateTimePicker
        Me.dtpOctDate = New System.Windows.Forms.DateTimePicker
        Me.dtpSeptDate = New System.Windows.Forms.DateTimePicker
        Me.chkAug = New System.Windows.Forms.CheckBox
        Me.chkNov = New System.Windows.Forms.CheckBox
        Me.chkJan = New System.Windows.Forms.CheckBox
        Me.chkOct = New System.Windows.Forms.CheckBox
        Me.chkSept = New System.Windows.Forms.CheckBox
        Me.chkDec = New System.Windows.Forms.CheckBox
        Me.chkM1 = New System.Windows.Forms.CheckBox
        Me.rbnQuantity = New System.Windows.Forms.RadioButton
        Me.rbnDollars = New System.Windows.Forms.RadioButton
        Me.lblMileageCost = New System.Windows.Forms.Label
        Me.cbCostType = New System.Windows.Forms.ComboBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.btnUnassign = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.tcProvidersDetails.SuspendLayout()
        Me.tpApplicant.SuspendLayout()
        Me.tpOtherExpenses.SuspendLayout()
        Me.gbMalaria.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcProvidersDetails
        '
        Me.tcProvidersDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcProvidersDetails.Controls.Add(Me.tpApplicant)
        Me.tcProvidersDetails.Controls.Add(Me.tpOtherExpenses)
        Me.tcProvidersDetails.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcProvidersDetails.ItemSize = New System.Drawing.Size(300, 19)
        Me.tcProvidersDetails.Location = New System.Drawing.Point(26, 73)
        Me.tcProvidersDetails.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194772)
        Me.tcProvidersDetails.SelectedIndex = 0
        Me.tcProvidersDetails.Size = New System.Drawing.Size(646, 392)
        Me.tcProvidersDetails.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tcProvidersDetails.TabIndex = 55
        Me.tcProvidersDetails.TabStop = False
        '
        'tpApplicant
        '
        Me.tpApplicant.BackColor = System.Drawing.SystemColors.Control
        Me.tpApplicant.Controls.Add(Me.btnAddAffiliations)
        Me.tpApplicant.Controls.Add(Me.txtAffiliations)
        Me.tpApplicant.Controls.Add(Me.lblAffiliations)
        Me.tpApplicant.Controls.Add(Me.lblTaxonomyCodes)
        Me.tpApplicant.Controls.Add(Me.lstTaxonomyCodes)
        Me.tpApplicant.Controls.Add(Me.txtStartTime)
        Me.tpApplicant.Controls.Add(Me.Label47)
        Me.tpApplicant.Controls.Add(Me.lblEndTime)
        Me.tpApplicant.Controls.Add(Me.txtZipStartTime)
        Me.tpApplicant.Controls.Add(Me.Label25)
        Me.tpApplicant.Controls.Add(Me.txtZipEndTime)
        Me.tpApplicant.Controls.Add(Me.Label42)
        Me.tpApplicant.Controls.Add(Me.txtExtendRadius)
        Me.tpApplicant.Controls.Add(Me.txtEthnicity)
        Me.tpApplicant.Controls.Add(Me.txtLanguages)
        Me.tpApplicant.Controls.Add(Me.lblLanguages)
        Me.tpApplicant.Controls.Add(Me.lblEthnicityCode)
        Me.tpApplicant.Controls.Add(Me.txtproviderFEDTAX)
        Me.tpApplicant.Controls.Add(Me.lblSSN)
        Me.tpApplicant.Controls.Add(Me.txtproviderEIN)
        Me.tpApplicant.Controls.Add(Me.chkproviderSSN)
        Me.tpApplicant.Controls.Add(Me.cbProviderEnabled)
        Me.tpApplicant.Controls.Add(Me.txtProviderHousehold)
        Me.tpApplicant.Controls.Add(Me.lblProviderHousehold)
        Me.tpApplicant.Controls.Add(Me.lblproviderRate)
        Me.tpApplicant.Controls.Add(Me.txtproviderLName)
        Me.tpApplicant.Controls.Add(Me.lblproviderLName)
        Me.tpApplicant.Controls.Add(Me.lblEndDate)
        Me.tpApplicant.Controls.Add(Me.txtproviderFName)
        Me.tpApplicant.Controls.Add(Me.lblProviderName)
        Me.tpApplicant.Controls.Add(Me.txtproviderFirm)
        Me.tpApplicant.Controls.Add(Me.lblProviderFirm)
        Me.tpApplicant.Location = New System.Drawing.Point(4, 23)
        Me.tpApplicant.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194795)
        Me.tpApplicant.Padding = New System.Windows.Forms.Padding(3)
        Me.tpApplicant.Size = New System.Drawing.Size(638, 365)
        Me.tpApplicant.TabIndex = 0
        Me.tpApplicant.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194804)
        '
        'btnAddAffiliations
        '
        Me.btnAddAffiliations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAffiliations.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddAffiliations.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAddAffiliations.ImageLocation = DevExpress.XtraEditors.ImageLocation.TopLeft
        Me.btnAddAffiliations.Location = New System.Drawing.Point(205, 106)
        Me.btnAddAffiliations.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104534)
        Me.btnAddAffiliations.Size = New System.Drawing.Size(22, 22)
        Me.btnAddAffiliations.TabIndex = 146
        Me.btnAddAffiliations.TabStop = False
        Me.btnAddAffiliations.ToolTip = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104561)
        '
        'txtAffiliations
        '
        Me.txtAffiliations.Location = New System.Drawing.Point(92, 106)
        Me.txtAffiliations.MaxLength = 5
        Me.txtAffiliations.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104513)
        Me.txtAffiliations.Size = New System.Drawing.Size(85, 20)
        Me.txtAffiliations.TabIndex = 4
        '
        'lblAffiliations
        '
        Me.lblAffiliations.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAffiliations.AutoSize = True
        Me.lblAffiliations.Location = New System.Drawing.Point(327, 210)
        Me.lblAffiliations.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(128634)
        Me.lblAffiliations.Size = New System.Drawing.Size(49, 14)
        Me.lblAffiliations.TabIndex = 96
        Me.lblAffiliations.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblAffiliations.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(56724)
        '
        'lblTaxonomyCodes
        '
        Me.lblTaxonomyCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTaxonomyCodes.AutoSize = True
        Me.lblTaxonomyCodes.Location = New System.Drawing.Point(327, 31)
        Me.lblTaxonomyCodes.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51393)
        Me.lblTaxonomyCodes.Size = New System.Drawing.Size(103, 14)
        Me.lblTaxonomyCodes.TabIndex = 95
        Me.lblTaxonomyCodes.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblTaxonomyCodes.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194845)
        '
        'lstTaxonomyCodes
        '
        Me.lstTaxonomyCodes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTaxonomyCodes.FormattingEnabled = True
        Me.lstTaxonomyCodes.Location = New System.Drawing.Point(330, 50)
        Me.lstTaxonomyCodes.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194882)
        Me.lstTaxonomyCodes.Size = New System.Drawing.Size(289, 139)
        Me.lstTaxonomyCodes.TabIndex = 15
        Me.lstTaxonomyCodes.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'txtStartTime
        '
        Me.txtStartTime.Location = New System.Drawing.Point(92, 321)
        Me.txtStartTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtStartTime.MaxLength = 50
        Me.txtStartTime.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51876)
        Me.txtStartTime.Size = New System.Drawing.Size(212, 20)
        Me.txtStartTime.TabIndex = 14
        Me.txtStartTime.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(57, 325)
        Me.Label47.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51475)
        Me.Label47.Size = New System.Drawing.Size(31, 14)
        Me.Label47.TabIndex = 93
        Me.Label47.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.Label47.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(8882)
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEndTime
        '
        Me.lblEndTime.AutoSize = True
        Me.lblEndTime.Location = New System.Drawing.Point(21, 298)
        Me.lblEndTime.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51495)
        Me.lblEndTime.Size = New System.Drawing.Size(67, 14)
        Me.lblEndTime.TabIndex = 91
        Me.lblEndTime.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblEndTime.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(99091)
        Me.lblEndTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZipStartTime
        '
        Me.txtZipStartTime.Location = New System.Drawing.Point(92, 295)
        Me.txtZipStartTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtZipStartTime.Mask = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51742)
        Me.txtZipStartTime.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104128)
        Me.txtZipStartTime.Size = New System.Drawing.Size(97, 20)
        Me.txtZipStartTime.TabIndex = 13
        Me.txtZipStartTime.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtZipStartTime.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(31, 272)
        Me.Label25.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104222)
        Me.Label25.Size = New System.Drawing.Size(57, 14)
        Me.Label25.TabIndex = 89
        Me.Label25.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.Label25.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(99032)
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZipEndTime
        '
        Me.txtZipEndTime.Location = New System.Drawing.Point(92, 269)
        Me.txtZipEndTime.Margin = New System.Windows.Forms.Padding(1)
        Me.txtZipEndTime.Mask = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51742)
        Me.txtZipEndTime.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51814)
        Me.txtZipEndTime.Size = New System.Drawing.Size(97, 20)
        Me.txtZipEndTime.TabIndex = 12
        Me.txtZipEndTime.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtZipEndTime.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(21, 246)
        Me.Label42.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(69173)
        Me.Label42.Size = New System.Drawing.Size(67, 14)
        Me.Label42.TabIndex = 87
        Me.Label42.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.Label42.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(99011)
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtExtendRadius
        '
        Me.txtExtendRadius.Location = New System.Drawing.Point(92, 243)
        Me.txtExtendRadius.Margin = New System.Windows.Forms.Padding(1)
        Me.txtExtendRadius.Mask = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51742)
        Me.txtExtendRadius.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51857)
        Me.txtExtendRadius.Size = New System.Drawing.Size(97, 20)
        Me.txtExtendRadius.TabIndex = 11
        Me.txtExtendRadius.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtExtendRadius.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtEthnicity
        '
        Me.txtEthnicity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEthnicity.Location = New System.Drawing.Point(330, 226)
        Me.txtEthnicity.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEthnicity.MaxLength = 500
        Me.txtEthnicity.Multiline = True
        Me.txtEthnicity.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(53876)
        Me.txtEthnicity.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEthnicity.Size = New System.Drawing.Size(289, 105)
        Me.txtEthnicity.TabIndex = 16
        Me.txtEthnicity.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'txtLanguages
        '
        Me.txtLanguages.BackColor = System.Drawing.SystemColors.Window
        Me.txtLanguages.Location = New System.Drawing.Point(245, 194)
        Me.txtLanguages.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLanguages.MaxLength = 10
        Me.txtLanguages.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194905)
        Me.txtLanguages.Size = New System.Drawing.Size(59, 20)
        Me.txtLanguages.TabIndex = 9
        Me.txtLanguages.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtLanguages.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLanguages
        '
        Me.lblLanguages.AutoSize = True
        Me.lblLanguages.Location = New System.Drawing.Point(216, 197)
        Me.lblLanguages.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51532)
        Me.lblLanguages.Size = New System.Drawing.Size(22, 14)
        Me.lblLanguages.TabIndex = 82
        Me.lblLanguages.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblLanguages.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51678)
        Me.lblLanguages.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEthnicityCode
        '
        Me.lblEthnicityCode.AutoSize = True
        Me.lblEthnicityCode.Location = New System.Drawing.Point(63, 221)
        Me.lblEthnicityCode.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(59709)
        Me.lblEthnicityCode.Size = New System.Drawing.Size(25, 14)
        Me.lblEthnicityCode.TabIndex = 81
        Me.lblEthnicityCode.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblEthnicityCode.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(99114)
        Me.lblEthnicityCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderFEDTAX
        '
        Me.txtproviderFEDTAX.Location = New System.Drawing.Point(92, 217)
        Me.txtproviderFEDTAX.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderFEDTAX.Mask = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51742)
        Me.txtproviderFEDTAX.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104162)
        Me.txtproviderFEDTAX.Size = New System.Drawing.Size(97, 20)
        Me.txtproviderFEDTAX.TabIndex = 10
        Me.txtproviderFEDTAX.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtproviderFEDTAX.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblSSN
        '
        Me.lblSSN.AutoSize = True
        Me.lblSSN.Location = New System.Drawing.Point(18, 197)
        Me.lblSSN.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(58957)
        Me.lblSSN.Size = New System.Drawing.Size(70, 14)
        Me.lblSSN.TabIndex = 80
        Me.lblSSN.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblSSN.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194920)
        Me.lblSSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderEIN
        '
        Me.txtproviderEIN.Location = New System.Drawing.Point(92, 193)
        Me.txtproviderEIN.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderEIN.Mask = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51742)
        Me.txtproviderEIN.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194945)
        Me.txtproviderEIN.Size = New System.Drawing.Size(97, 20)
        Me.txtproviderEIN.TabIndex = 8
        Me.txtproviderEIN.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtproviderEIN.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'chkproviderSSN
        '
        Me.chkproviderSSN.AutoSize = True
        Me.chkproviderSSN.Checked = True
        Me.chkproviderSSN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkproviderSSN.Location = New System.Drawing.Point(244, 160)
        Me.chkproviderSSN.Margin = New System.Windows.Forms.Padding(1)
        Me.chkproviderSSN.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104252)
        Me.chkproviderSSN.Size = New System.Drawing.Size(57, 18)
        Me.chkproviderSSN.TabIndex = 7
        Me.chkproviderSSN.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkproviderSSN.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(5872)
        Me.chkproviderSSN.UseVisualStyleBackColor = True
        '
        'cbProviderEnabled
        '
        Me.cbProviderEnabled.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbProviderEnabled.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbProviderEnabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbProviderEnabled.FormattingEnabled = True
        Me.cbProviderEnabled.Location = New System.Drawing.Point(92, 131)
        Me.cbProviderEnabled.Margin = New System.Windows.Forms.Padding(1)
        Me.cbProviderEnabled.MaxLength = 20
        Me.cbProviderEnabled.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104269)
        Me.cbProviderEnabled.Size = New System.Drawing.Size(212, 22)
        Me.cbProviderEnabled.TabIndex = 5
        Me.cbProviderEnabled.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'txtProviderHousehold
        '
        Me.txtProviderHousehold.BackColor = System.Drawing.SystemColors.Control
        Me.txtProviderHousehold.Location = New System.Drawing.Point(92, 158)
        Me.txtProviderHousehold.Margin = New System.Windows.Forms.Padding(1)
        Me.txtProviderHousehold.MaxLength = 2
        Me.txtProviderHousehold.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104085)
        Me.txtProviderHousehold.ReadOnly = True
        Me.txtProviderHousehold.Size = New System.Drawing.Size(59, 20)
        Me.txtProviderHousehold.TabIndex = 6
        Me.txtProviderHousehold.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.txtProviderHousehold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblProviderHousehold
        '
        Me.lblProviderHousehold.AutoSize = True
        Me.lblProviderHousehold.Location = New System.Drawing.Point(56, 164)
        Me.lblProviderHousehold.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(49691)
        Me.lblProviderHousehold.Size = New System.Drawing.Size(32, 14)
        Me.lblProviderHousehold.TabIndex = 78
        Me.lblProviderHousehold.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblProviderHousehold.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(99000)
        Me.lblProviderHousehold.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblproviderRate
        '
        Me.lblproviderRate.AutoSize = True
        Me.lblproviderRate.Location = New System.Drawing.Point(66, 111)
        Me.lblproviderRate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(49616)
        Me.lblproviderRate.Size = New System.Drawing.Size(22, 14)
        Me.lblproviderRate.TabIndex = 75
        Me.lblproviderRate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblproviderRate.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51408)
        Me.lblproviderRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderLName
        '
        Me.txtproviderLName.Location = New System.Drawing.Point(92, 29)
        Me.txtproviderLName.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderLName.MaxLength = 50
        Me.txtproviderLName.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194974)
        Me.txtproviderLName.Size = New System.Drawing.Size(212, 20)
        Me.txtproviderLName.TabIndex = 1
        Me.txtproviderLName.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'lblproviderLName
        '
        Me.lblproviderLName.AutoSize = True
        Me.lblproviderLName.Location = New System.Drawing.Point(54, 32)
        Me.lblproviderLName.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(40473)
        Me.lblproviderLName.Size = New System.Drawing.Size(34, 14)
        Me.lblproviderLName.TabIndex = 71
        Me.lblproviderLName.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblproviderLName.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(54268)
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(63, 138)
        Me.lblEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(40431)
        Me.lblEndDate.Size = New System.Drawing.Size(25, 14)
        Me.lblEndDate.TabIndex = 68
        Me.lblEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblEndDate.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51510)
        Me.lblEndDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderFName
        '
        Me.txtproviderFName.Location = New System.Drawing.Point(92, 80)
        Me.txtproviderFName.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderFName.MaxLength = 50
        Me.txtproviderFName.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104323)
        Me.txtproviderFName.Size = New System.Drawing.Size(212, 20)
        Me.txtproviderFName.TabIndex = 3
        Me.txtproviderFName.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'lblProviderName
        '
        Me.lblProviderName.AutoSize = True
        Me.lblProviderName.Location = New System.Drawing.Point(30, 87)
        Me.lblProviderName.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(40401)
        Me.lblProviderName.Size = New System.Drawing.Size(58, 14)
        Me.lblProviderName.TabIndex = 65
        Me.lblProviderName.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblProviderName.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104340)
        Me.lblProviderName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtproviderFirm
        '
        Me.txtproviderFirm.Location = New System.Drawing.Point(92, 55)
        Me.txtproviderFirm.Margin = New System.Windows.Forms.Padding(1)
        Me.txtproviderFirm.MaxLength = 50
        Me.txtproviderFirm.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104359)
        Me.txtproviderFirm.Size = New System.Drawing.Size(212, 20)
        Me.txtproviderFirm.TabIndex = 2
        Me.txtproviderFirm.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'lblProviderFirm
        '
        Me.lblProviderFirm.AutoSize = True
        Me.lblProviderFirm.Location = New System.Drawing.Point(30, 59)
        Me.lblProviderFirm.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(40305)
        Me.lblProviderFirm.Size = New System.Drawing.Size(58, 14)
        Me.lblProviderFirm.TabIndex = 62
        Me.lblProviderFirm.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblProviderFirm.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104376)
        Me.lblProviderFirm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tpOtherExpenses
        '
        Me.tpOtherExpenses.BackColor = System.Drawing.SystemColors.Control
        Me.tpOtherExpenses.Controls.Add(Me.gbMalaria)
        Me.tpOtherExpenses.Controls.Add(Me.rbnQuantity)
        Me.tpOtherExpenses.Controls.Add(Me.rbnDollars)
        Me.tpOtherExpenses.Location = New System.Drawing.Point(4, 23)
        Me.tpOtherExpenses.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(194997)
        Me.tpOtherExpenses.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOtherExpenses.Size = New System.Drawing.Size(638, 365)
        Me.tpOtherExpenses.TabIndex = 1
        Me.tpOtherExpenses.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195006)
        '
        'gbMalaria
        '
        Me.gbMalaria.Controls.Add(Me.Label31)
        Me.gbMalaria.Controls.Add(Me.Label32)
        Me.gbMalaria.Controls.Add(Me.Label33)
        Me.gbMalaria.Controls.Add(Me.Label34)
        Me.gbMalaria.Controls.Add(Me.Label35)
        Me.gbMalaria.Controls.Add(Me.Label56)
        Me.gbMalaria.Controls.Add(Me.chkM12)
        Me.gbMalaria.Controls.Add(Me.chkMar)
        Me.gbMalaria.Controls.Add(Me.chkFeb)
        Me.gbMalaria.Controls.Add(Me.chkApr)
        Me.gbMalaria.Controls.Add(Me.chkJuly)
        Me.gbMalaria.Controls.Add(Me.chkJune)
        Me.gbMalaria.Controls.Add(Me.chkMay)
        Me.gbMalaria.Controls.Add(Me.dtpM12PrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpM12PrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpMarPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpMarPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpAprPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpAprPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpFebPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpFebPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpJulyPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpJulyPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpJunePrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpJunePrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpMayPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpMayPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dctpNovPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpNovPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpDecPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpDecPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpOctPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpOctPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpSeptPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpSeptPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpAugPrvEndDate)
        Me.gbMalaria.Controls.Add(Me.dtpAugPrvStartDate)
        Me.gbMalaria.Controls.Add(Me.dtpNovDate)
        Me.gbMalaria.Controls.Add(Me.dtpJanDate)
        Me.gbMalaria.Controls.Add(Me.dtpOctDate)
        Me.gbMalaria.Controls.Add(Me.dtpSeptDate)
        Me.gbMalaria.Controls.Add(Me.chkAug)
        Me.gbMalaria.Controls.Add(Me.chkNov)
        Me.gbMalaria.Controls.Add(Me.chkJan)
        Me.gbMalaria.Controls.Add(Me.chkOct)
        Me.gbMalaria.Controls.Add(Me.chkSept)
        Me.gbMalaria.Controls.Add(Me.chkDec)
        Me.gbMalaria.Controls.Add(Me.chkM1)
        Me.gbMalaria.Enabled = False
        Me.gbMalaria.Location = New System.Drawing.Point(14, 51)
        Me.gbMalaria.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(130807)
        Me.gbMalaria.Size = New System.Drawing.Size(604, 296)
        Me.gbMalaria.TabIndex = 16
        Me.gbMalaria.TabStop = False
        Me.gbMalaria.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195047)
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(469, 29)
        Me.Label31.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104102)
        Me.Label31.Size = New System.Drawing.Size(39, 14)
        Me.Label31.TabIndex = 60
        Me.Label31.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(527, 52)
        Me.Label32.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(104147)
        Me.Label32.Size = New System.Drawing.Size(27, 14)
        Me.Label32.TabIndex = 59
        Me.Label32.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(63441)
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(214, 52)
        Me.Label33.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51718)
        Me.Label33.Size = New System.Drawing.Size(27, 14)
        Me.Label33.TabIndex = 58
        Me.Label33.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(63441)
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(413, 52)
        Me.Label34.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51790)
        Me.Label34.Size = New System.Drawing.Size(33, 14)
        Me.Label34.TabIndex = 58
        Me.Label34.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(63405)
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(98, 52)
        Me.Label35.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(51833)
        Me.Label35.Size = New System.Drawing.Size(33, 14)
        Me.Label35.TabIndex = 57
        Me.Label35.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(63405)
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(149, 29)
        Me.Label56.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(128619)
        Me.Label56.Size = New System.Drawing.Size(58, 14)
        Me.Label56.TabIndex = 56
        Me.Label56.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195111)
        '
        'chkM12
        '
        Me.chkM12.AutoSize = True
        Me.chkM12.Location = New System.Drawing.Point(331, 200)
        Me.chkM12.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195128)
        Me.chkM12.Size = New System.Drawing.Size(54, 18)
        Me.chkM12.TabIndex = 28
        Me.chkM12.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkM12.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkM12.UseVisualStyleBackColor = True
        '
        'chkMar
        '
        Me.chkMar.AutoSize = True
        Me.chkMar.Location = New System.Drawing.Point(331, 230)
        Me.chkMar.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195143)
        Me.chkMar.Size = New System.Drawing.Size(54, 18)
        Me.chkMar.TabIndex = 34
        Me.chkMar.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkMar.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkMar.UseVisualStyleBackColor = True
        '
        'chkFeb
        '
        Me.chkFeb.AutoSize = True
        Me.chkFeb.Location = New System.Drawing.Point(331, 260)
        Me.chkFeb.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195156)
        Me.chkFeb.Size = New System.Drawing.Size(54, 18)
        Me.chkFeb.TabIndex = 40
        Me.chkFeb.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkFeb.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkFeb.UseVisualStyleBackColor = True
        '
        'chkApr
        '
        Me.chkApr.AutoSize = True
        Me.chkApr.Location = New System.Drawing.Point(331, 170)
        Me.chkApr.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195169)
        Me.chkApr.Size = New System.Drawing.Size(54, 18)
        Me.chkApr.TabIndex = 22
        Me.chkApr.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkApr.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkApr.UseVisualStyleBackColor = True
        '
        'chkJuly
        '
        Me.chkJuly.AutoSize = True
        Me.chkJuly.Location = New System.Drawing.Point(331, 140)
        Me.chkJuly.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195182)
        Me.chkJuly.Size = New System.Drawing.Size(54, 18)
        Me.chkJuly.TabIndex = 16
        Me.chkJuly.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkJuly.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkJuly.UseVisualStyleBackColor = True
        '
        'chkJune
        '
        Me.chkJune.AutoSize = True
        Me.chkJune.Location = New System.Drawing.Point(331, 110)
        Me.chkJune.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195195)
        Me.chkJune.Size = New System.Drawing.Size(54, 18)
        Me.chkJune.TabIndex = 10
        Me.chkJune.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkJune.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkJune.UseVisualStyleBackColor = True
        '
        'chkMay
        '
        Me.chkMay.AutoSize = True
        Me.chkMay.Location = New System.Drawing.Point(331, 80)
        Me.chkMay.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195208)
        Me.chkMay.Size = New System.Drawing.Size(54, 18)
        Me.chkMay.TabIndex = 4
        Me.chkMay.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkMay.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195100)
        Me.chkMay.UseVisualStyleBackColor = True
        '
        'dtpM12PrvEndDate
        '
        Me.dtpM12PrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpM12PrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpM12PrvEndDate.Location = New System.Drawing.Point(507, 110)
        Me.dtpM12PrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195221)
        Me.dtpM12PrvEndDate.ShowUpDown = True
        Me.dtpM12PrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpM12PrvEndDate.TabIndex = 12
        Me.dtpM12PrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpM12PrvStartDate
        '
        Me.dtpM12PrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpM12PrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpM12PrvStartDate.Location = New System.Drawing.Point(507, 140)
        Me.dtpM12PrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195238)
        Me.dtpM12PrvStartDate.ShowUpDown = True
        Me.dtpM12PrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpM12PrvStartDate.TabIndex = 18
        Me.dtpM12PrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpMarPrvEndDate
        '
        Me.dtpMarPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpMarPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMarPrvEndDate.Location = New System.Drawing.Point(507, 170)
        Me.dtpMarPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195255)
        Me.dtpMarPrvEndDate.ShowUpDown = True
        Me.dtpMarPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMarPrvEndDate.TabIndex = 24
        Me.dtpMarPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpMarPrvStartDate
        '
        Me.dtpMarPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpMarPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMarPrvStartDate.Location = New System.Drawing.Point(506, 200)
        Me.dtpMarPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195272)
        Me.dtpMarPrvStartDate.ShowUpDown = True
        Me.dtpMarPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMarPrvStartDate.TabIndex = 30
        Me.dtpMarPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpAprPrvEndDate
        '
        Me.dtpAprPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpAprPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAprPrvEndDate.Location = New System.Drawing.Point(506, 230)
        Me.dtpAprPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195291)
        Me.dtpAprPrvEndDate.ShowUpDown = True
        Me.dtpAprPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAprPrvEndDate.TabIndex = 36
        Me.dtpAprPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpAprPrvStartDate
        '
        Me.dtpAprPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpAprPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAprPrvStartDate.Location = New System.Drawing.Point(506, 260)
        Me.dtpAprPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195308)
        Me.dtpAprPrvStartDate.ShowUpDown = True
        Me.dtpAprPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAprPrvStartDate.TabIndex = 42
        Me.dtpAprPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpFebPrvEndDate
        '
        Me.dtpFebPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpFebPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFebPrvEndDate.Location = New System.Drawing.Point(507, 80)
        Me.dtpFebPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195325)
        Me.dtpFebPrvEndDate.ShowUpDown = True
        Me.dtpFebPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpFebPrvEndDate.TabIndex = 6
        Me.dtpFebPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpFebPrvStartDate
        '
        Me.dtpFebPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpFebPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFebPrvStartDate.Location = New System.Drawing.Point(394, 110)
        Me.dtpFebPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195342)
        Me.dtpFebPrvStartDate.ShowUpDown = True
        Me.dtpFebPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpFebPrvStartDate.TabIndex = 11
        Me.dtpFebPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpJulyPrvEndDate
        '
        Me.dtpJulyPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpJulyPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJulyPrvEndDate.Location = New System.Drawing.Point(394, 140)
        Me.dtpJulyPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195359)
        Me.dtpJulyPrvEndDate.ShowUpDown = True
        Me.dtpJulyPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJulyPrvEndDate.TabIndex = 17
        Me.dtpJulyPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpJulyPrvStartDate
        '
        Me.dtpJulyPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpJulyPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJulyPrvStartDate.Location = New System.Drawing.Point(394, 170)
        Me.dtpJulyPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195376)
        Me.dtpJulyPrvStartDate.ShowUpDown = True
        Me.dtpJulyPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJulyPrvStartDate.TabIndex = 23
        Me.dtpJulyPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpJunePrvEndDate
        '
        Me.dtpJunePrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpJunePrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJunePrvEndDate.Location = New System.Drawing.Point(393, 200)
        Me.dtpJunePrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195393)
        Me.dtpJunePrvEndDate.ShowUpDown = True
        Me.dtpJunePrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJunePrvEndDate.TabIndex = 29
        Me.dtpJunePrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpJunePrvStartDate
        '
        Me.dtpJunePrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpJunePrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJunePrvStartDate.Location = New System.Drawing.Point(393, 230)
        Me.dtpJunePrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195412)
        Me.dtpJunePrvStartDate.ShowUpDown = True
        Me.dtpJunePrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJunePrvStartDate.TabIndex = 35
        Me.dtpJunePrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpMayPrvEndDate
        '
        Me.dtpMayPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpMayPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMayPrvEndDate.Location = New System.Drawing.Point(393, 260)
        Me.dtpMayPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195429)
        Me.dtpMayPrvEndDate.ShowUpDown = True
        Me.dtpMayPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMayPrvEndDate.TabIndex = 41
        Me.dtpMayPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpMayPrvStartDate
        '
        Me.dtpMayPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpMayPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpMayPrvStartDate.Location = New System.Drawing.Point(394, 80)
        Me.dtpMayPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195446)
        Me.dtpMayPrvStartDate.ShowUpDown = True
        Me.dtpMayPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpMayPrvStartDate.TabIndex = 5
        Me.dtpMayPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dctpNovPrvEndDate
        '
        Me.dctpNovPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dctpNovPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dctpNovPrvEndDate.Location = New System.Drawing.Point(194, 110)
        Me.dctpNovPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195463)
        Me.dctpNovPrvEndDate.ShowUpDown = True
        Me.dctpNovPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dctpNovPrvEndDate.TabIndex = 9
        Me.dctpNovPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpNovPrvStartDate
        '
        Me.dtpNovPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpNovPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNovPrvStartDate.Location = New System.Drawing.Point(194, 140)
        Me.dtpNovPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195478)
        Me.dtpNovPrvStartDate.ShowUpDown = True
        Me.dtpNovPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpNovPrvStartDate.TabIndex = 15
        Me.dtpNovPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpDecPrvEndDate
        '
        Me.dtpDecPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpDecPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDecPrvEndDate.Location = New System.Drawing.Point(194, 170)
        Me.dtpDecPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195493)
        Me.dtpDecPrvEndDate.ShowUpDown = True
        Me.dtpDecPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpDecPrvEndDate.TabIndex = 21
        Me.dtpDecPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpDecPrvStartDate
        '
        Me.dtpDecPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpDecPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDecPrvStartDate.Location = New System.Drawing.Point(193, 200)
        Me.dtpDecPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195508)
        Me.dtpDecPrvStartDate.ShowUpDown = True
        Me.dtpDecPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpDecPrvStartDate.TabIndex = 27
        Me.dtpDecPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpOctPrvEndDate
        '
        Me.dtpOctPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpOctPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOctPrvEndDate.Location = New System.Drawing.Point(193, 230)
        Me.dtpOctPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195525)
        Me.dtpOctPrvEndDate.ShowUpDown = True
        Me.dtpOctPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpOctPrvEndDate.TabIndex = 33
        Me.dtpOctPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpOctPrvStartDate
        '
        Me.dtpOctPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpOctPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOctPrvStartDate.Location = New System.Drawing.Point(193, 260)
        Me.dtpOctPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195540)
        Me.dtpOctPrvStartDate.ShowUpDown = True
        Me.dtpOctPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpOctPrvStartDate.TabIndex = 39
        Me.dtpOctPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpSeptPrvEndDate
        '
        Me.dtpSeptPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpSeptPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSeptPrvEndDate.Location = New System.Drawing.Point(194, 80)
        Me.dtpSeptPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195555)
        Me.dtpSeptPrvEndDate.ShowUpDown = True
        Me.dtpSeptPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpSeptPrvEndDate.TabIndex = 3
        Me.dtpSeptPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpSeptPrvStartDate
        '
        Me.dtpSeptPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpSeptPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSeptPrvStartDate.Location = New System.Drawing.Point(81, 110)
        Me.dtpSeptPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195570)
        Me.dtpSeptPrvStartDate.ShowUpDown = True
        Me.dtpSeptPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpSeptPrvStartDate.TabIndex = 8
        Me.dtpSeptPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpAugPrvEndDate
        '
        Me.dtpAugPrvEndDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpAugPrvEndDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAugPrvEndDate.Location = New System.Drawing.Point(81, 140)
        Me.dtpAugPrvEndDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195585)
        Me.dtpAugPrvEndDate.ShowUpDown = True
        Me.dtpAugPrvEndDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAugPrvEndDate.TabIndex = 14
        Me.dtpAugPrvEndDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpAugPrvStartDate
        '
        Me.dtpAugPrvStartDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpAugPrvStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAugPrvStartDate.Location = New System.Drawing.Point(81, 170)
        Me.dtpAugPrvStartDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195600)
        Me.dtpAugPrvStartDate.ShowUpDown = True
        Me.dtpAugPrvStartDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpAugPrvStartDate.TabIndex = 20
        Me.dtpAugPrvStartDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpNovDate
        '
        Me.dtpNovDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpNovDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNovDate.Location = New System.Drawing.Point(80, 200)
        Me.dtpNovDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195615)
        Me.dtpNovDate.ShowUpDown = True
        Me.dtpNovDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpNovDate.TabIndex = 26
        Me.dtpNovDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpJanDate
        '
        Me.dtpJanDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpJanDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpJanDate.Location = New System.Drawing.Point(80, 230)
        Me.dtpJanDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195632)
        Me.dtpJanDate.ShowUpDown = True
        Me.dtpJanDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpJanDate.TabIndex = 32
        Me.dtpJanDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpOctDate
        '
        Me.dtpOctDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpOctDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOctDate.Location = New System.Drawing.Point(80, 260)
        Me.dtpOctDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195647)
        Me.dtpOctDate.ShowUpDown = True
        Me.dtpOctDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpOctDate.TabIndex = 38
        Me.dtpOctDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'dtpSeptDate
        '
        Me.dtpSeptDate.CustomFormat = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176553)
        Me.dtpSeptDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSeptDate.Location = New System.Drawing.Point(81, 80)
        Me.dtpSeptDate.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195662)
        Me.dtpSeptDate.ShowUpDown = True
        Me.dtpSeptDate.Size = New System.Drawing.Size(87, 20)
        Me.dtpSeptDate.TabIndex = 2
        Me.dtpSeptDate.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'chkAug
        '
        Me.chkAug.AutoSize = True
        Me.chkAug.Location = New System.Drawing.Point(23, 200)
        Me.chkAug.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176326)
        Me.chkAug.Size = New System.Drawing.Size(48, 18)
        Me.chkAug.TabIndex = 25
        Me.chkAug.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkAug.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195677)
        Me.chkAug.UseVisualStyleBackColor = True
        '
        'chkNov
        '
        Me.chkNov.AutoSize = True
        Me.chkNov.Location = New System.Drawing.Point(23, 230)
        Me.chkNov.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176315)
        Me.chkNov.Size = New System.Drawing.Size(38, 18)
        Me.chkNov.TabIndex = 31
        Me.chkNov.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkNov.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195686)
        Me.chkNov.UseVisualStyleBackColor = True
        '
        'chkJan
        '
        Me.chkJan.AutoSize = True
        Me.chkJan.Location = New System.Drawing.Point(23, 260)
        Me.chkJan.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176304)
        Me.chkJan.Size = New System.Drawing.Size(42, 18)
        Me.chkJan.TabIndex = 37
        Me.chkJan.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkJan.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195693)
        Me.chkJan.UseVisualStyleBackColor = True
        '
        'chkOct
        '
        Me.chkOct.AutoSize = True
        Me.chkOct.Location = New System.Drawing.Point(23, 170)
        Me.chkOct.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176339)
        Me.chkOct.Size = New System.Drawing.Size(48, 18)
        Me.chkOct.TabIndex = 19
        Me.chkOct.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkOct.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195700)
        Me.chkOct.UseVisualStyleBackColor = True
        '
        'chkSept
        '
        Me.chkSept.AutoSize = True
        Me.chkSept.Location = New System.Drawing.Point(23, 140)
        Me.chkSept.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176350)
        Me.chkSept.Size = New System.Drawing.Size(44, 18)
        Me.chkSept.TabIndex = 13
        Me.chkSept.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkSept.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195707)
        Me.chkSept.UseVisualStyleBackColor = True
        '
        'chkDec
        '
        Me.chkDec.AutoSize = True
        Me.chkDec.Location = New System.Drawing.Point(23, 110)
        Me.chkDec.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176361)
        Me.chkDec.Size = New System.Drawing.Size(46, 18)
        Me.chkDec.TabIndex = 7
        Me.chkDec.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkDec.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195714)
        Me.chkDec.UseVisualStyleBackColor = True
        '
        'chkM1
        '
        Me.chkM1.AutoSize = True
        Me.chkM1.Location = New System.Drawing.Point(23, 80)
        Me.chkM1.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(176372)
        Me.chkM1.Size = New System.Drawing.Size(45, 18)
        Me.chkM1.TabIndex = 1
        Me.chkM1.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.chkM1.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195721)
        Me.chkM1.UseVisualStyleBackColor = True
        '
        'rbnQuantity
        '
        Me.rbnQuantity.AutoSize = True
        Me.rbnQuantity.Location = New System.Drawing.Point(341, 17)
        Me.rbnQuantity.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195728)
        Me.rbnQuantity.Size = New System.Drawing.Size(205, 18)
        Me.rbnQuantity.TabIndex = 15
        Me.rbnQuantity.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.rbnQuantity.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195747)
        Me.rbnQuantity.UseVisualStyleBackColor = True
        '
        'rbnDollars
        '
        Me.rbnDollars.AutoSize = True
        Me.rbnDollars.Checked = True
        Me.rbnDollars.Location = New System.Drawing.Point(54, 17)
        Me.rbnDollars.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195814)
        Me.rbnDollars.Size = New System.Drawing.Size(214, 18)
        Me.rbnDollars.TabIndex = 14
        Me.rbnDollars.TabStop = True
        Me.rbnDollars.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.rbnDollars.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195835)
        Me.rbnDollars.UseVisualStyleBackColor = True
        '
        'lblMileageCost
        '
        Me.lblMileageCost.AutoSize = True
        Me.lblMileageCost.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMileageCost.Location = New System.Drawing.Point(188, 33)
        Me.lblMileageCost.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(40212)
        Me.lblMileageCost.Size = New System.Drawing.Size(54, 14)
        Me.lblMileageCost.TabIndex = 60
        Me.lblMileageCost.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.lblMileageCost.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(54497)
        Me.lblMileageCost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbCostType
        '
        Me.cbCostType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbCostType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbCostType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCostType.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCostType.FormattingEnabled = True
        Me.cbCostType.Location = New System.Drawing.Point(248, 30)
        Me.cbCostType.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(141453)
        Me.cbCostType.Size = New System.Drawing.Size(212, 22)
        Me.cbCostType.TabIndex = 0
        Me.cbCostType.TabStop = False
        Me.cbCostType.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnAddNew
        '
        Me.btnAddNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNew.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.0!)
        Me.btnAddNew.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnAddNew.Location = New System.Drawing.Point(584, 484)
        Me.btnAddNew.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41287)
        Me.btnAddNew.Size = New System.Drawing.Size(80, 30)
        Me.btnAddNew.TabIndex = 18
        Me.btnAddNew.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.btnAddNew.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41309)
        Me.btnAddNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'btnUnassign
        '
        Me.btnUnassign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUnassign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUnassign.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.0!)
        Me.btnUnassign.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUnassign.Location = New System.Drawing.Point(457, 484)
        Me.btnUnassign.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41324)
        Me.btnUnassign.Size = New System.Drawing.Size(80, 30)
        Me.btnUnassign.TabIndex = 17
        Me.btnUnassign.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.btnUnassign.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41343)
        Me.btnUnassign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUnassign.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUnassign.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.BtnClose.Location = New System.Drawing.Point(26, 484)
        Me.BtnClose.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(74241)
        Me.BtnClose.Size = New System.Drawing.Size(125, 30)
        Me.BtnClose.TabIndex = 148
        Me.BtnClose.Tag = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(41306)
        Me.BtnClose.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195910)
        Me.BtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'frmProviders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(684, 539)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.tcProvidersDetails)
        Me.Controls.Add(Me.btnAddNew)
        Me.Controls.Add(Me.btnUnassign)
        Me.Controls.Add(Me.cbCostType)
        Me.Controls.Add(Me.lblMileageCost)
        Me.Font = New System.Drawing.Font(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(2931), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject(A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(40575)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195941)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = A.cd671dbd84d95aafa0006cf54b7f6c778.c493182bd664b80d52e6bd152a35f9b22(195966)
        Me.tcProvidersDetails.ResumeLayout(False)
        Me.tpApplicant.ResumeLayout(False)
        Me.tpApplicant.PerformLayout()
        Me.tpOtherExpenses.ResumeLayout(False)
        Me.tpOtherExpenses.PerformLayout()
        Me.gbMalaria.ResumeLayout(False)
        Me.gbMalaria.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
