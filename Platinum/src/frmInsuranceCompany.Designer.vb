Partial Class frmInsuranceCompany
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsuranceCompany))
        Me.txtShortName = New System.Windows.Forms.TextBox()
        Me.LblAbbr = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.LblCode = New System.Windows.Forms.Label()
        Me.txtTeleFax = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.mkinPhoneExt = New System.Windows.Forms.MaskedTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mkinPhoneNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.mkinTelephoneExt = New System.Windows.Forms.MaskedTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.mkinTelephoneNo = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mkinFaxNo = New System.Windows.Forms.MaskedTextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.LblAddress = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.ComboBox()
        Me.lblCityTown = New System.Windows.Forms.Label()
        Me.chkDefault = New System.Windows.Forms.CheckBox()
        Me.cboArea = New System.Windows.Forms.ComboBox()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.lblCountry = New System.Windows.Forms.Label()
        Me.txtBuildingName = New System.Windows.Forms.TextBox()
        Me.lblBuilding = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStreet = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtLotNo = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.sbtnCancel = New System.Windows.Forms.Button()
        Me.sbtnClose = New System.Windows.Forms.Button()
        Me.sbtnAccept = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.ErrorProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtOthers = New System.Windows.Forms.TextBox()
        Me.btnAddOthers = New DevExpress.XtraEditors.SimpleButton()
        Me.txtInsComAdd4 = New System.Windows.Forms.TextBox()
        Me.txtICID = New System.Windows.Forms.TextBox()
        Me.txtInsComPIC1 = New System.Windows.Forms.TextBox()
        Me.mtxtInsComMtel = New System.Windows.Forms.MaskedTextBox()
        Me.mtxtInsComFax = New System.Windows.Forms.MaskedTextBox()
        Me.mtxtInsComStaffTel = New System.Windows.Forms.MaskedTextBox()
        Me.mtxtInsComTel = New System.Windows.Forms.MaskedTextBox()
        Me.mtxtInsComSalesTel = New System.Windows.Forms.MaskedTextBox()
        Me.txtInsComAdd2 = New System.Windows.Forms.TextBox()
        Me.txtInsComID = New System.Windows.Forms.TextBox()
        Me.cbInsComPanel = New System.Windows.Forms.CheckBox()
        Me.cboICList = New System.Windows.Forms.ComboBox()
        Me.txtInsComName = New System.Windows.Forms.TextBox()
        Me.txtInsComLicenseNo = New System.Windows.Forms.TextBox()
        Me.txtInsComEmail = New System.Windows.Forms.TextBox()
        Me.cboInsComInsType = New System.Windows.Forms.ComboBox()
        Me.txtInsComAccNo = New System.Windows.Forms.TextBox()
        Me.txtInsuranceID = New System.Windows.Forms.TextBox()
        Me.txtCellphoneNo = New System.Windows.Forms.TextBox()
        Me.txtFaxNo = New System.Windows.Forms.TextBox()
        Me.txtTelephoneNo = New System.Windows.Forms.TextBox()
        Me.txtPrimaryContact = New System.Windows.Forms.TextBox()
        Me.txtSecondaryContact = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.ComboBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.MaskedTextBox()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.cboList = New System.Windows.Forms.ComboBox()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.txtaddress1 = New System.Windows.Forms.TextBox()
        Me.txtaddress2 = New System.Windows.Forms.TextBox()
        Me.txtattention = New System.Windows.Forms.TextBox()
        Me.txtzip = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtWebsite = New System.Windows.Forms.TextBox()
        Me.txtEDI = New System.Windows.Forms.TextBox()
        Me.txtEligibility = New System.Windows.Forms.TextBox()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.txtPayerID = New System.Windows.Forms.TextBox()
        Me.chkActive = New System.Windows.Forms.CheckBox()
        Me.txtInsName = New System.Windows.Forms.TextBox()
        Me.txtstr_Address = New System.Windows.Forms.TextBox()
        Me.txtsuite_number = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtzip_code = New System.Windows.Forms.TextBox()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.mskBustel = New System.Windows.Forms.MaskedTextBox()
        Me.mskHometel = New System.Windows.Forms.MaskedTextBox()
        Me.mskCellTel = New System.Windows.Forms.MaskedTextBox()
        Me.mskFaxtel = New System.Windows.Forms.MaskedTextBox()
        Me.mskPageTel = New System.Windows.Forms.MaskedTextBox()
        Me.txtcontact_cname = New System.Windows.Forms.TextBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.cboExistingICName = New System.Windows.Forms.ComboBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtInsuranceCompany = New System.Windows.Forms.TextBox()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtShortName
        '
        Me.txtShortName.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShortName.Location = New System.Drawing.Point(74, 198)
        Me.txtShortName.Margin = New System.Windows.Forms.Padding(1)
        Me.txtShortName.MaxLength = 100
        Me.txtShortName.Name = "txtShortName"
        Me.txtShortName.Size = New System.Drawing.Size(185, 20)
        Me.txtShortName.TabIndex = 113
        Me.txtShortName.Tag = "41306"
        '
        'LblAbbr
        '
        Me.LblAbbr.AutoSize = True
        Me.LblAbbr.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAbbr.Location = New System.Drawing.Point(39, 200)
        Me.LblAbbr.Name = "LblAbbr"
        Me.LblAbbr.Size = New System.Drawing.Size(31, 14)
        Me.LblAbbr.TabIndex = 141
        Me.LblAbbr.Tag = "41306"
        Me.LblAbbr.Text = "Abbr."
        Me.LblAbbr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCode
        '
        Me.txtCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtCode.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Location = New System.Drawing.Point(74, 176)
        Me.txtCode.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCode.MaxLength = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(59, 20)
        Me.txtCode.TabIndex = 139
        Me.txtCode.TabStop = False
        Me.txtCode.Tag = "41306"
        Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblCode
        '
        Me.LblCode.AutoSize = True
        Me.LblCode.Location = New System.Drawing.Point(423, 69)
        Me.LblCode.Name = "LblCode"
        Me.LblCode.Size = New System.Drawing.Size(22, 13)
        Me.LblCode.TabIndex = 138
        Me.LblCode.Text = "Ext"
        '
        'txtTeleFax
        '
        Me.txtTeleFax.Location = New System.Drawing.Point(448, 66)
        Me.txtTeleFax.MaxLength = 10
        Me.txtTeleFax.Name = "txtTeleFax"
        Me.txtTeleFax.Size = New System.Drawing.Size(42, 20)
        Me.txtTeleFax.TabIndex = 118
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(285, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 137
        Me.Label7.Text = "Fax. no"
        '
        'mkinPhoneExt
        '
        Me.mkinPhoneExt.Location = New System.Drawing.Point(328, 110)
        Me.mkinPhoneExt.Margin = New System.Windows.Forms.Padding(1)
        Me.mkinPhoneExt.Mask = "0999999"
        Me.mkinPhoneExt.Name = "mkinPhoneExt"
        Me.mkinPhoneExt.Size = New System.Drawing.Size(85, 20)
        Me.mkinPhoneExt.TabIndex = 120
        Me.mkinPhoneExt.Tag = "41306"
        Me.mkinPhoneExt.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(294, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 136
        Me.Label5.Text = "Ext"
        '
        'mkinPhoneNo
        '
        Me.mkinPhoneNo.Location = New System.Drawing.Point(328, 88)
        Me.mkinPhoneNo.Margin = New System.Windows.Forms.Padding(1)
        Me.mkinPhoneNo.Mask = "0999999"
        Me.mkinPhoneNo.Name = "mkinPhoneNo"
        Me.mkinPhoneNo.Size = New System.Drawing.Size(85, 20)
        Me.mkinPhoneNo.TabIndex = 119
        Me.mkinPhoneNo.Tag = "41306"
        Me.mkinPhoneNo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 135
        Me.Label2.Text = "Telephone"
        '
        'mkinTelephoneExt
        '
        Me.mkinTelephoneExt.Location = New System.Drawing.Point(328, 66)
        Me.mkinTelephoneExt.Margin = New System.Windows.Forms.Padding(1)
        Me.mkinTelephoneExt.Mask = "0999999"
        Me.mkinTelephoneExt.Name = "mkinTelephoneExt"
        Me.mkinTelephoneExt.Size = New System.Drawing.Size(85, 20)
        Me.mkinTelephoneExt.TabIndex = 117
        Me.mkinTelephoneExt.Tag = "41306"
        Me.mkinTelephoneExt.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(295, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 134
        Me.Label4.Text = "Ext"
        Me.Label4.Visible = False
        '
        'mkinTelephoneNo
        '
        Me.mkinTelephoneNo.Location = New System.Drawing.Point(328, 88)
        Me.mkinTelephoneNo.Margin = New System.Windows.Forms.Padding(1)
        Me.mkinTelephoneNo.Mask = "0999999"
        Me.mkinTelephoneNo.Name = "mkinTelephoneNo"
        Me.mkinTelephoneNo.Size = New System.Drawing.Size(85, 20)
        Me.mkinTelephoneNo.TabIndex = 116
        Me.mkinTelephoneNo.Tag = "41306"
        Me.mkinTelephoneNo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mkinTelephoneNo.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(285, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 133
        Me.Label3.Text = "Par. no"
        Me.Label3.Visible = False
        '
        'mkinFaxNo
        '
        Me.mkinFaxNo.Location = New System.Drawing.Point(328, 66)
        Me.mkinFaxNo.Margin = New System.Windows.Forms.Padding(1)
        Me.mkinFaxNo.Mask = "0999999"
        Me.mkinFaxNo.Name = "mkinFaxNo"
        Me.mkinFaxNo.Size = New System.Drawing.Size(85, 20)
        Me.mkinFaxNo.TabIndex = 115
        Me.mkinFaxNo.Tag = "41306"
        Me.mkinFaxNo.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mkinFaxNo.Visible = False
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(74, 257)
        Me.txtAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAddress.MaxLength = 500
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddress.Size = New System.Drawing.Size(416, 66)
        Me.txtAddress.TabIndex = 122
        Me.txtAddress.Tag = "41306"
        '
        'LblAddress
        '
        Me.LblAddress.AutoSize = True
        Me.LblAddress.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddress.Location = New System.Drawing.Point(21, 260)
        Me.LblAddress.Name = "LblAddress"
        Me.LblAddress.Size = New System.Drawing.Size(49, 14)
        Me.LblAddress.TabIndex = 132
        Me.LblAddress.Tag = "41306"
        Me.LblAddress.Text = "Address"
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(8, 394)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCity.MaxLength = 30
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(185, 20)
        Me.txtCity.TabIndex = 114
        Me.txtCity.Tag = "41306"
        '
        'lblCityTown
        '
        Me.lblCityTown.AutoSize = True
        Me.lblCityTown.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCityTown.Location = New System.Drawing.Point(26, 222)
        Me.lblCityTown.Name = "lblCityTown"
        Me.lblCityTown.Size = New System.Drawing.Size(44, 14)
        Me.lblCityTown.TabIndex = 131
        Me.lblCityTown.Tag = "41306"
        Me.lblCityTown.Text = "City/Town"
        Me.lblCityTown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDefault
        '
        Me.chkDefault.AutoSize = True
        Me.chkDefault.Checked = True
        Me.chkDefault.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDefault.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefault.Location = New System.Drawing.Point(202, 178)
        Me.chkDefault.Margin = New System.Windows.Forms.Padding(1)
        Me.chkDefault.Name = "chkDefault"
        Me.chkDefault.Size = New System.Drawing.Size(57, 18)
        Me.chkDefault.TabIndex = 112
        Me.chkDefault.Tag = "41306"
        Me.chkDefault.Text = "Active"
        Me.chkDefault.UseVisualStyleBackColor = True
        '
        'cboArea
        '
        Me.cboArea.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboArea.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArea.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArea.FormattingEnabled = True
        Me.cboArea.Location = New System.Drawing.Point(74, 152)
        Me.cboArea.Margin = New System.Windows.Forms.Padding(1)
        Me.cboArea.MaxLength = 20
        Me.cboArea.Name = "cboArea"
        Me.cboArea.Size = New System.Drawing.Size(185, 22)
        Me.cboArea.TabIndex = 111
        Me.cboArea.Tag = "41306"
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.Location = New System.Drawing.Point(38, 179)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(32, 14)
        Me.lblArea.TabIndex = 130
        Me.lblArea.Tag = "41306"
        Me.lblArea.Text = "Area"
        Me.lblArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.Location = New System.Drawing.Point(48, 132)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(22, 14)
        Me.lblCountry.TabIndex = 129
        Me.lblCountry.Tag = "41306"
        Me.lblCountry.Text = "Ctry"
        Me.lblCountry.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBuildingName
        '
        Me.txtBuildingName.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBuildingName.Location = New System.Drawing.Point(74, 66)
        Me.txtBuildingName.Margin = New System.Windows.Forms.Padding(1)
        Me.txtBuildingName.MaxLength = 100
        Me.txtBuildingName.Name = "txtBuildingName"
        Me.txtBuildingName.Size = New System.Drawing.Size(185, 20)
        Me.txtBuildingName.TabIndex = 107
        Me.txtBuildingName.Tag = "41306"
        '
        'lblBuilding
        '
        Me.lblBuilding.AutoSize = True
        Me.lblBuilding.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuilding.Location = New System.Drawing.Point(36, 69)
        Me.lblBuilding.Name = "lblBuilding"
        Me.lblBuilding.Size = New System.Drawing.Size(34, 14)
        Me.lblBuilding.TabIndex = 128
        Me.lblBuilding.Tag = "41306"
        Me.lblBuilding.Text = "Bldg."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(45, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 14)
        Me.Label1.TabIndex = 127
        Me.Label1.Tag = "41306"
        Me.Label1.Text = "Dist"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStreet
        '
        Me.txtStreet.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.Location = New System.Drawing.Point(74, 108)
        Me.txtStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.txtStreet.MaxLength = 50
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(185, 20)
        Me.txtStreet.TabIndex = 109
        Me.txtStreet.Tag = "41306"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 111)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 14)
        Me.Label12.TabIndex = 126
        Me.Label12.Tag = "41306"
        Me.Label12.Text = "Street Name"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLotNo
        '
        Me.txtLotNo.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLotNo.Location = New System.Drawing.Point(74, 87)
        Me.txtLotNo.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLotNo.MaxLength = 50
        Me.txtLotNo.Name = "txtLotNo"
        Me.txtLotNo.Size = New System.Drawing.Size(185, 20)
        Me.txtLotNo.TabIndex = 108
        Me.txtLotNo.Tag = "41306"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 14)
        Me.Label13.TabIndex = 125
        Me.Label13.Tag = "41306"
        Me.Label13.Text = "Lot/Level no"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'sbtnCancel
        '
        Me.sbtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnCancel.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnCancel.Image = My.Resources.Resources.Button_Cancel
        Me.sbtnCancel.Location = New System.Drawing.Point(74, 342)
        Me.sbtnCancel.Name = "sbtnCancel"
        Me.sbtnCancel.Size = New System.Drawing.Size(123, 30)
        Me.sbtnCancel.TabIndex = 142
        Me.sbtnCancel.Tag = "41306"
        Me.sbtnCancel.Text = "Save && New"
        Me.sbtnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.sbtnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.sbtnCancel.UseVisualStyleBackColor = True
        '
        'sbtnClose
        '
        Me.sbtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnClose.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnClose.Image = My.Resources.Resources.Button_Cancel
        Me.sbtnClose.Location = New System.Drawing.Point(410, 342)
        Me.sbtnClose.Name = "sbtnClose"
        Me.sbtnClose.Size = New System.Drawing.Size(80, 30)
        Me.sbtnClose.TabIndex = 124
        Me.sbtnClose.Tag = "41306"
        Me.sbtnClose.Text = "Close"
        Me.sbtnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.sbtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.sbtnClose.UseVisualStyleBackColor = True
        '
        'sbtnAccept
        '
        Me.sbtnAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sbtnAccept.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.sbtnAccept.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbtnAccept.Image = My.Resources.Resources.Button_Accept
        Me.sbtnAccept.Location = New System.Drawing.Point(283, 342)
        Me.sbtnAccept.Name = "sbtnAccept"
        Me.sbtnAccept.Size = New System.Drawing.Size(80, 30)
        Me.sbtnAccept.TabIndex = 123
        Me.sbtnAccept.Tag = "41306"
        Me.sbtnAccept.Text = "Save"
        Me.sbtnAccept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.sbtnAccept.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.sbtnAccept.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(18, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 14)
        Me.Label8.TabIndex = 144
        Me.Label8.Tag = "41306"
        Me.Label8.Text = "Group Co"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboGroup
        '
        Me.cboGroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.Font = New System.Drawing.Font(CStr(gFontName), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(74, 21)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(339, 22)
        Me.cboGroup.TabIndex = 143
        Me.cboGroup.TabStop = False
        Me.cboGroup.Tag = "41306"
        '
        'ErrorProvider
        '
        Me.ErrorProvider.ContainerControl = Me
        '
        'txtOthers
        '
        Me.txtOthers.Location = New System.Drawing.Point(74, 129)
        Me.txtOthers.MaxLength = 5
        Me.txtOthers.Name = "txtOthers"
        Me.txtOthers.Size = New System.Drawing.Size(85, 20)
        Me.txtOthers.TabIndex = 110
        '
        'btnAddOthers
        '
        Me.btnAddOthers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOthers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddOthers.Image = My.Resources.Resources.Add
        Me.btnAddOthers.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAddOthers.Location = New System.Drawing.Point(191, 129)
        Me.btnAddOthers.Name = "btnAddOthers"
        Me.btnAddOthers.Size = New System.Drawing.Size(22, 22)
        Me.btnAddOthers.TabIndex = 145
        Me.btnAddOthers.TabStop = False
        Me.btnAddOthers.ToolTip = "Add to Others"
        '
        'frmInsuranceCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 386)
        Me.AutoScroll = True
        Me.Controls.Add(Me.btnAddOthers)
        Me.Controls.Add(Me.txtOthers)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cboGroup)
        Me.Controls.Add(Me.sbtnCancel)
        Me.Controls.Add(Me.txtShortName)
        Me.Controls.Add(Me.LblAbbr)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.LblCode)
        Me.Controls.Add(Me.txtTeleFax)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.mkinPhoneExt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.mkinPhoneNo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.mkinTelephoneExt)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.mkinTelephoneNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.mkinFaxNo)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.LblAddress)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCityTown)
        Me.Controls.Add(Me.sbtnClose)
        Me.Controls.Add(Me.sbtnAccept)
        Me.Controls.Add(Me.chkDefault)
        Me.Controls.Add(Me.cboArea)
        Me.Controls.Add(Me.lblArea)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.txtBuildingName)
        Me.Controls.Add(Me.lblBuilding)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLotNo)
        Me.Controls.Add(Me.Label13)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInsuranceCompany"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insurance Company Information"
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'txtInsComAdd4
        '
        Me.txtInsComAdd4.Location = New System.Drawing.Point(201, 394)
        Me.txtInsComAdd4.Name = "txtInsComAdd4"
        '
        'txtICID
        '
        Me.txtICID.Location = New System.Drawing.Point(309, 394)
        Me.txtICID.Name = "txtICID"
        '
        'txtInsComPIC1
        '
        Me.txtInsComPIC1.Location = New System.Drawing.Point(417, 394)
        Me.txtInsComPIC1.Name = "txtInsComPIC1"
        '
        'mtxtInsComMtel
        '
        Me.mtxtInsComMtel.Location = New System.Drawing.Point(525, 394)
        Me.mtxtInsComMtel.Name = "mtxtInsComMtel"
        '
        'mtxtInsComFax
        '
        Me.mtxtInsComFax.Location = New System.Drawing.Point(8, 420)
        Me.mtxtInsComFax.Name = "mtxtInsComFax"
        '
        'mtxtInsComStaffTel
        '
        Me.mtxtInsComStaffTel.Location = New System.Drawing.Point(116, 420)
        Me.mtxtInsComStaffTel.Name = "mtxtInsComStaffTel"
        '
        'mtxtInsComTel
        '
        Me.mtxtInsComTel.Location = New System.Drawing.Point(224, 420)
        Me.mtxtInsComTel.Name = "mtxtInsComTel"
        '
        'mtxtInsComSalesTel
        '
        Me.mtxtInsComSalesTel.Location = New System.Drawing.Point(332, 420)
        Me.mtxtInsComSalesTel.Name = "mtxtInsComSalesTel"
        '
        'txtInsComAdd2
        '
        Me.txtInsComAdd2.Location = New System.Drawing.Point(440, 420)
        Me.txtInsComAdd2.Name = "txtInsComAdd2"
        '
        'txtInsComID
        '
        Me.txtInsComID.Location = New System.Drawing.Point(548, 420)
        Me.txtInsComID.Name = "txtInsComID"
        '
        'cbInsComPanel
        '
        Me.cbInsComPanel.Location = New System.Drawing.Point(8, 446)
        Me.cbInsComPanel.Name = "cbInsComPanel"
        Me.cbInsComPanel.Text = "InsComPanel"
        '
        'cboICList
        '
        Me.cboICList.Location = New System.Drawing.Point(120, 446)
        Me.cboICList.Name = "cboICList"
        '
        'txtInsComName
        '
        Me.txtInsComName.Location = New System.Drawing.Point(249, 446)
        Me.txtInsComName.Name = "txtInsComName"
        '
        'txtInsComLicenseNo
        '
        Me.txtInsComLicenseNo.Location = New System.Drawing.Point(357, 446)
        Me.txtInsComLicenseNo.Name = "txtInsComLicenseNo"
        '
        'txtInsComEmail
        '
        Me.txtInsComEmail.Location = New System.Drawing.Point(465, 446)
        Me.txtInsComEmail.Name = "txtInsComEmail"
        '
        'cboInsComInsType
        '
        Me.cboInsComInsType.Location = New System.Drawing.Point(8, 476)
        Me.cboInsComInsType.Name = "cboInsComInsType"
        '
        'txtInsComAccNo
        '
        Me.txtInsComAccNo.Location = New System.Drawing.Point(137, 476)
        Me.txtInsComAccNo.Name = "txtInsComAccNo"
        '
        'txtInsuranceID
        '
        Me.txtInsuranceID.Location = New System.Drawing.Point(245, 476)
        Me.txtInsuranceID.Name = "txtInsuranceID"
        '
        'txtCellphoneNo
        '
        Me.txtCellphoneNo.Location = New System.Drawing.Point(353, 476)
        Me.txtCellphoneNo.Name = "txtCellphoneNo"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.Location = New System.Drawing.Point(461, 476)
        Me.txtFaxNo.Name = "txtFaxNo"
        '
        'txtTelephoneNo
        '
        Me.txtTelephoneNo.Location = New System.Drawing.Point(8, 503)
        Me.txtTelephoneNo.Name = "txtTelephoneNo"
        '
        'txtPrimaryContact
        '
        Me.txtPrimaryContact.Location = New System.Drawing.Point(116, 503)
        Me.txtPrimaryContact.Name = "txtPrimaryContact"
        '
        'txtSecondaryContact
        '
        Me.txtSecondaryContact.Location = New System.Drawing.Point(224, 503)
        Me.txtSecondaryContact.Name = "txtSecondaryContact"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(332, 503)
        Me.txtCompany.Name = "txtCompany"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(461, 503)
        Me.txtEmail.Name = "txtEmail"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(8, 530)
        Me.txtState.Name = "txtState"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(116, 530)
        Me.txtFax.Name = "txtFax"
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(224, 530)
        Me.txtZipCode.Name = "txtZipCode"
        '
        'cboList
        '
        Me.cboList.Location = New System.Drawing.Point(332, 530)
        Me.cboList.Name = "cboList"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(461, 530)
        Me.txtname.Name = "txtname"
        '
        'txtaddress1
        '
        Me.txtaddress1.Location = New System.Drawing.Point(8, 557)
        Me.txtaddress1.Name = "txtaddress1"
        '
        'txtaddress2
        '
        Me.txtaddress2.Location = New System.Drawing.Point(116, 557)
        Me.txtaddress2.Name = "txtaddress2"
        '
        'txtattention
        '
        Me.txtattention.Location = New System.Drawing.Point(224, 557)
        Me.txtattention.Name = "txtattention"
        '
        'txtzip
        '
        Me.txtzip.Location = New System.Drawing.Point(332, 557)
        Me.txtzip.Name = "txtzip"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(440, 557)
        Me.txtPhone.Name = "txtPhone"
        '
        'txtWebsite
        '
        Me.txtWebsite.Location = New System.Drawing.Point(548, 557)
        Me.txtWebsite.Name = "txtWebsite"
        '
        'txtEDI
        '
        Me.txtEDI.Location = New System.Drawing.Point(8, 583)
        Me.txtEDI.Name = "txtEDI"
        '
        'txtEligibility
        '
        Me.txtEligibility.Location = New System.Drawing.Point(116, 583)
        Me.txtEligibility.Name = "txtEligibility"
        '
        'txtComment
        '
        Me.txtComment.Location = New System.Drawing.Point(224, 583)
        Me.txtComment.Name = "txtComment"
        '
        'txtPayerID
        '
        Me.txtPayerID.Location = New System.Drawing.Point(332, 583)
        Me.txtPayerID.Name = "txtPayerID"
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(440, 583)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Text = "Active"
        Me.Controls.Add(Me.txtInsComAdd4)
        Me.Controls.Add(Me.txtICID)
        Me.Controls.Add(Me.txtInsComPIC1)
        Me.Controls.Add(Me.mtxtInsComMtel)
        Me.Controls.Add(Me.mtxtInsComFax)
        Me.Controls.Add(Me.mtxtInsComStaffTel)
        Me.Controls.Add(Me.mtxtInsComTel)
        Me.Controls.Add(Me.mtxtInsComSalesTel)
        Me.Controls.Add(Me.txtInsComAdd2)
        Me.Controls.Add(Me.txtInsComID)
        Me.Controls.Add(Me.cbInsComPanel)
        Me.Controls.Add(Me.cboICList)
        Me.Controls.Add(Me.txtInsComName)
        Me.Controls.Add(Me.txtInsComLicenseNo)
        Me.Controls.Add(Me.txtInsComEmail)
        Me.Controls.Add(Me.cboInsComInsType)
        Me.Controls.Add(Me.txtInsComAccNo)
        Me.Controls.Add(Me.txtInsuranceID)
        Me.Controls.Add(Me.txtCellphoneNo)
        Me.Controls.Add(Me.txtFaxNo)
        Me.Controls.Add(Me.txtTelephoneNo)
        Me.Controls.Add(Me.txtPrimaryContact)
        Me.Controls.Add(Me.txtSecondaryContact)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.cboList)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.txtaddress1)
        Me.Controls.Add(Me.txtaddress2)
        Me.Controls.Add(Me.txtattention)
        Me.Controls.Add(Me.txtzip)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtWebsite)
        Me.Controls.Add(Me.txtEDI)
        Me.Controls.Add(Me.txtEligibility)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.txtPayerID)
        Me.Controls.Add(Me.chkActive)
        '
        'txtInsName
        '
        Me.txtInsName.Location = New System.Drawing.Point(552, 583)
        Me.txtInsName.Name = "txtInsName"
        '
        'txtstr_Address
        '
        Me.txtstr_Address.Location = New System.Drawing.Point(8, 613)
        Me.txtstr_Address.Name = "txtstr_Address"
        '
        'txtsuite_number
        '
        Me.txtsuite_number.Location = New System.Drawing.Point(116, 613)
        Me.txtsuite_number.Name = "txtsuite_number"
        '
        'cboState
        '
        Me.cboState.Location = New System.Drawing.Point(224, 613)
        Me.cboState.Name = "cboState"
        '
        'txtzip_code
        '
        Me.txtzip_code.Location = New System.Drawing.Point(353, 613)
        Me.txtzip_code.Name = "txtzip_code"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(461, 613)
        Me.txtCounty.Name = "txtCounty"
        '
        'mskBustel
        '
        Me.mskBustel.Location = New System.Drawing.Point(8, 640)
        Me.mskBustel.Name = "mskBustel"
        '
        'mskHometel
        '
        Me.mskHometel.Location = New System.Drawing.Point(116, 640)
        Me.mskHometel.Name = "mskHometel"
        '
        'mskCellTel
        '
        Me.mskCellTel.Location = New System.Drawing.Point(224, 640)
        Me.mskCellTel.Name = "mskCellTel"
        '
        'mskFaxtel
        '
        Me.mskFaxtel.Location = New System.Drawing.Point(332, 640)
        Me.mskFaxtel.Name = "mskFaxtel"
        '
        'mskPageTel
        '
        Me.mskPageTel.Location = New System.Drawing.Point(440, 640)
        Me.mskPageTel.Name = "mskPageTel"
        '
        'txtcontact_cname
        '
        Me.txtcontact_cname.Location = New System.Drawing.Point(548, 640)
        Me.txtcontact_cname.Name = "txtcontact_cname"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(8, 666)
        Me.txtNotes.Name = "txtNotes"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(116, 666)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Text = "CheckBox2"
        '
        'cboExistingICName
        '
        Me.cboExistingICName.Location = New System.Drawing.Point(228, 666)
        Me.cboExistingICName.Name = "cboExistingICName"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        Me.Controls.Add(Me.txtInsName)
        Me.Controls.Add(Me.txtstr_Address)
        Me.Controls.Add(Me.txtsuite_number)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.txtzip_code)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.mskBustel)
        Me.Controls.Add(Me.mskHometel)
        Me.Controls.Add(Me.mskCellTel)
        Me.Controls.Add(Me.mskFaxtel)
        Me.Controls.Add(Me.mskPageTel)
        Me.Controls.Add(Me.txtcontact_cname)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.cboExistingICName)
        '
        'txtInsuranceCompany
        '
        Me.txtInsuranceCompany.Location = New System.Drawing.Point(357, 666)
        Me.txtInsuranceCompany.Name = "txtInsuranceCompany"
        Me.Controls.Add(Me.txtInsuranceCompany)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtShortName As System.Windows.Forms.TextBox
    Friend WithEvents LblAbbr As System.Windows.Forms.Label
    Friend WithEvents LblCode As System.Windows.Forms.Label
    Friend WithEvents txtTeleFax As System.Windows.Forms.TextBox
    Friend WithEvents mkinPhoneExt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mkinPhoneNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mkinTelephoneExt As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mkinTelephoneNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mkinFaxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCityTown As System.Windows.Forms.Label
    Friend WithEvents chkDefault As System.Windows.Forms.CheckBox
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents txtBuildingName As System.Windows.Forms.TextBox
    Friend WithEvents lblBuilding As System.Windows.Forms.Label
    Friend WithEvents txtStreet As System.Windows.Forms.TextBox
    Friend WithEvents txtLotNo As System.Windows.Forms.TextBox
    Friend WithEvents sbtnCancel As System.Windows.Forms.Button
    Friend WithEvents sbtnClose As System.Windows.Forms.Button
    Friend WithEvents sbtnAccept As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtOthers As System.Windows.Forms.TextBox
    Friend WithEvents btnAddOthers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboList As System.Windows.Forms.ComboBox
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtattention As System.Windows.Forms.TextBox
    Friend WithEvents txtzip As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtWebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtEDI As System.Windows.Forms.TextBox
    Friend WithEvents txtEligibility As System.Windows.Forms.TextBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents txtPayerID As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
End Class
