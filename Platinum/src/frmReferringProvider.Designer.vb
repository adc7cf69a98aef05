Partial Class frmReferringProvider
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReferringProvider))
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkGPILock = New System.Windows.Forms.CheckBox
        Me.cboSpeciality = New System.Windows.Forms.ComboBox
        Me.lblSpeciality = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtClinic = New System.Windows.Forms.TextBox
        Me.lblClinic = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFullname = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtAlias = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboZipCode = New System.Windows.Forms.ComboBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GPI = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.MaskedTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.mtbClinic = New System.Windows.Forms.MaskedTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.mtbFax = New System.Windows.Forms.MaskedTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.mtbTelephone2 = New System.Windows.Forms.MaskedTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.mtbMobile = New System.Windows.Forms.MaskedTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.mtbTelephone1 = New System.Windows.Forms.MaskedTextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnGoToMailAddress = New System.Windows.Forms.Button
        Me.txtGPI = New System.Windows.Forms.TextBox
        Me.btnOpenAddForm = New DevExpress.XtraEditors.SimpleButton
        Me.TextBoxExt5 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt6 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt7 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt11 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt14 = New System.Windows.Forms.TextBox()
        Me.ReferringProviderSearchTextBox = New System.Windows.Forms.TextBox()
        Me.chkIsActive = New System.Windows.Forms.CheckBox()
        Me.txtProviderTitle = New System.Windows.Forms.TextBox()
        Me.txtProviderCredentials = New System.Windows.Forms.TextBox()
        Me.cboProviders = New System.Windows.Forms.ComboBox()
        Me.mtxtProviderPager = New System.Windows.Forms.MaskedTextBox()
        Me.txtDEA = New System.Windows.Forms.TextBox()
        Me.txtNPI = New System.Windows.Forms.TextBox()
        Me.ReferringProviderLKUPComboBox = New System.Windows.Forms.ComboBox()
        Me.ReferringProviderOnReferralTextBox = New System.Windows.Forms.TextBox()
        Me.TextBoxExt8 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt9 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt10 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt12 = New System.Windows.Forms.TextBox()
        Me.TextBoxExt13 = New System.Windows.Forms.TextBox()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(74, 259)
        Me.txtCity.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCity.MaxLength = 500
        Me.txtCity.Multiline = True
        Me.txtCity.Name = A.NumberedStrings.GetString(53876)
        Me.txtCity.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCity.Size = New System.Drawing.Size(416, 66)
        Me.txtCity.TabIndex = 14
        Me.txtCity.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 262)
        Me.Label2.Name = A.NumberedStrings.GetString(104186)
        Me.Label2.Size = New System.Drawing.Size(49, 14)
        Me.Label2.TabIndex = 87
        Me.Label2.Tag = A.NumberedStrings.GetString(41306)
        Me.Label2.Text = A.NumberedStrings.GetString(56724)
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(74, 222)
        Me.txtAddress1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAddress1.MaxLength = 30
        Me.txtAddress1.Name = A.NumberedStrings.GetString(104201)
        Me.txtAddress1.Size = New System.Drawing.Size(185, 20)
        Me.txtAddress1.TabIndex = 7
        Me.txtAddress1.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 224)
        Me.Label1.Name = A.NumberedStrings.GetString(104222)
        Me.Label1.Size = New System.Drawing.Size(44, 14)
        Me.Label1.TabIndex = 86
        Me.Label1.Tag = A.NumberedStrings.GetString(41306)
        Me.Label1.Text = A.NumberedStrings.GetString(104237)
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkGPILock
        '
        Me.chkGPILock.AutoSize = True
        Me.chkGPILock.Checked = True
        Me.chkGPILock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGPILock.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGPILock.Location = New System.Drawing.Point(202, 180)
        Me.chkGPILock.Margin = New System.Windows.Forms.Padding(1)
        Me.chkGPILock.Name = A.NumberedStrings.GetString(104252)
        Me.chkGPILock.Size = New System.Drawing.Size(57, 18)
        Me.chkGPILock.TabIndex = 6
        Me.chkGPILock.Tag = A.NumberedStrings.GetString(41306)
        Me.chkGPILock.Text = A.NumberedStrings.GetString(5872)
        Me.chkGPILock.UseVisualStyleBackColor = True
        '
        'cboSpeciality
        '
        Me.cboSpeciality.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboSpeciality.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboSpeciality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSpeciality.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSpeciality.FormattingEnabled = True
        Me.cboSpeciality.Location = New System.Drawing.Point(74, 154)
        Me.cboSpeciality.Margin = New System.Windows.Forms.Padding(1)
        Me.cboSpeciality.MaxLength = 20
        Me.cboSpeciality.Name = A.NumberedStrings.GetString(104269)
        Me.cboSpeciality.Size = New System.Drawing.Size(185, 22)
        Me.cboSpeciality.TabIndex = 5
        Me.cboSpeciality.Tag = A.NumberedStrings.GetString(41306)
        '
        'lblSpeciality
        '
        Me.lblSpeciality.AutoSize = True
        Me.lblSpeciality.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpeciality.Location = New System.Drawing.Point(38, 181)
        Me.lblSpeciality.Name = A.NumberedStrings.GetString(49691)
        Me.lblSpeciality.Size = New System.Drawing.Size(32, 14)
        Me.lblSpeciality.TabIndex = 78
        Me.lblSpeciality.Tag = A.NumberedStrings.GetString(41306)
        Me.lblSpeciality.Text = A.NumberedStrings.GetString(99000)
        Me.lblSpeciality.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 134)
        Me.Label3.Name = A.NumberedStrings.GetString(49616)
        Me.Label3.Size = New System.Drawing.Size(22, 14)
        Me.Label3.TabIndex = 75
        Me.Label3.Tag = A.NumberedStrings.GetString(41306)
        Me.Label3.Text = A.NumberedStrings.GetString(51408)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtClinic
        '
        Me.txtClinic.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClinic.Location = New System.Drawing.Point(74, 68)
        Me.txtClinic.Margin = New System.Windows.Forms.Padding(1)
        Me.txtClinic.MaxLength = 100
        Me.txtClinic.Name = A.NumberedStrings.GetString(208887)
        Me.txtClinic.Size = New System.Drawing.Size(185, 20)
        Me.txtClinic.TabIndex = 1
        Me.txtClinic.Tag = A.NumberedStrings.GetString(41306)
        '
        'lblClinic
        '
        Me.lblClinic.AutoSize = True
        Me.lblClinic.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClinic.Location = New System.Drawing.Point(36, 71)
        Me.lblClinic.Name = A.NumberedStrings.GetString(40473)
        Me.lblClinic.Size = New System.Drawing.Size(34, 14)
        Me.lblClinic.TabIndex = 71
        Me.lblClinic.Tag = A.NumberedStrings.GetString(41306)
        Me.lblClinic.Text = A.NumberedStrings.GetString(54268)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(45, 157)
        Me.Label6.Name = A.NumberedStrings.GetString(40431)
        Me.Label6.Size = New System.Drawing.Size(25, 14)
        Me.Label6.TabIndex = 68
        Me.Label6.Tag = A.NumberedStrings.GetString(41306)
        Me.Label6.Text = A.NumberedStrings.GetString(51510)
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFullname
        '
        Me.txtFullname.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullname.Location = New System.Drawing.Point(74, 110)
        Me.txtFullname.Margin = New System.Windows.Forms.Padding(1)
        Me.txtFullname.MaxLength = 50
        Me.txtFullname.Name = A.NumberedStrings.GetString(104323)
        Me.txtFullname.Size = New System.Drawing.Size(185, 20)
        Me.txtFullname.TabIndex = 3
        Me.txtFullname.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 113)
        Me.Label7.Name = A.NumberedStrings.GetString(40401)
        Me.Label7.Size = New System.Drawing.Size(58, 14)
        Me.Label7.TabIndex = 65
        Me.Label7.Tag = A.NumberedStrings.GetString(41306)
        Me.Label7.Text = A.NumberedStrings.GetString(104340)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAlias
        '
        Me.txtAlias.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlias.Location = New System.Drawing.Point(74, 89)
        Me.txtAlias.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAlias.MaxLength = 50
        Me.txtAlias.Name = A.NumberedStrings.GetString(104359)
        Me.txtAlias.Size = New System.Drawing.Size(185, 20)
        Me.txtAlias.TabIndex = 2
        Me.txtAlias.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 92)
        Me.Label8.Name = A.NumberedStrings.GetString(40305)
        Me.Label8.Size = New System.Drawing.Size(58, 14)
        Me.Label8.TabIndex = 62
        Me.Label8.Tag = A.NumberedStrings.GetString(41306)
        Me.Label8.Text = A.NumberedStrings.GetString(104376)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 25)
        Me.Label4.Name = A.NumberedStrings.GetString(40212)
        Me.Label4.Size = New System.Drawing.Size(54, 14)
        Me.Label4.TabIndex = 60
        Me.Label4.Tag = A.NumberedStrings.GetString(41306)
        Me.Label4.Text = A.NumberedStrings.GetString(54497)
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboZipCode
        '
        Me.cboZipCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboZipCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboZipCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboZipCode.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboZipCode.FormattingEnabled = True
        Me.cboZipCode.Location = New System.Drawing.Point(74, 22)
        Me.cboZipCode.Name = A.NumberedStrings.GetString(141453)
        Me.cboZipCode.Size = New System.Drawing.Size(185, 22)
        Me.cboZipCode.TabIndex = 0
        Me.cboZipCode.TabStop = False
        Me.cboZipCode.Tag = A.NumberedStrings.GetString(41306)
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.Button2.Location = New System.Drawing.Point(410, 344)
        Me.Button2.Name = A.NumberedStrings.GetString(41287)
        Me.Button2.Size = New System.Drawing.Size(80, 30)
        Me.Button2.TabIndex = 16
        Me.Button2.Tag = A.NumberedStrings.GetString(41306)
        Me.Button2.Text = A.NumberedStrings.GetString(41309)
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button3.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.Button3.Location = New System.Drawing.Point(283, 344)
        Me.Button3.Name = A.NumberedStrings.GetString(41324)
        Me.Button3.Size = New System.Drawing.Size(80, 30)
        Me.Button3.TabIndex = 15
        Me.Button3.Tag = A.NumberedStrings.GetString(41306)
        Me.Button3.Text = A.NumberedStrings.GetString(49729)
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GPI
        '
        Me.GPI.AutoSize = True
        Me.GPI.Location = New System.Drawing.Point(423, 116)
        Me.GPI.Name = A.NumberedStrings.GetString(51663)
        Me.GPI.Size = New System.Drawing.Size(22, 13)
        Me.GPI.TabIndex = 99
        Me.GPI.Text = A.NumberedStrings.GetString(51678)
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(448, 113)
        Me.txtFax.MaxLength = 10
        Me.txtFax.Name = A.NumberedStrings.GetString(51685)
        Me.txtFax.Size = New System.Drawing.Size(42, 20)
        Me.txtFax.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(285, 160)
        Me.Label5.Name = A.NumberedStrings.GetString(104102)
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = A.NumberedStrings.GetString(104117)
        '
        'mtbClinic
        '
        Me.mtbClinic.Location = New System.Drawing.Point(328, 157)
        Me.mtbClinic.Margin = New System.Windows.Forms.Padding(1)
        Me.mtbClinic.Mask = A.NumberedStrings.GetString(51742)
        Me.mtbClinic.Name = A.NumberedStrings.GetString(104128)
        Me.mtbClinic.Size = New System.Drawing.Size(85, 20)
        Me.mtbClinic.TabIndex = 13
        Me.mtbClinic.Tag = A.NumberedStrings.GetString(41306)
        Me.mtbClinic.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(294, 138)
        Me.Label11.Name = A.NumberedStrings.GetString(104147)
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 97
        Me.Label11.Text = A.NumberedStrings.GetString(99114)
        '
        'mtbFax
        '
        Me.mtbFax.Location = New System.Drawing.Point(328, 135)
        Me.mtbFax.Margin = New System.Windows.Forms.Padding(1)
        Me.mtbFax.Mask = A.NumberedStrings.GetString(51742)
        Me.mtbFax.Name = A.NumberedStrings.GetString(104162)
        Me.mtbFax.Size = New System.Drawing.Size(85, 20)
        Me.mtbFax.TabIndex = 12
        Me.mtbFax.Tag = A.NumberedStrings.GetString(41306)
        Me.mtbFax.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(287, 116)
        Me.Label10.Name = A.NumberedStrings.GetString(51718)
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = A.NumberedStrings.GetString(51733)
        '
        'mtbTelephone2
        '
        Me.mtbTelephone2.Location = New System.Drawing.Point(328, 113)
        Me.mtbTelephone2.Margin = New System.Windows.Forms.Padding(1)
        Me.mtbTelephone2.Mask = A.NumberedStrings.GetString(51742)
        Me.mtbTelephone2.Name = A.NumberedStrings.GetString(51771)
        Me.mtbTelephone2.Size = New System.Drawing.Size(85, 20)
        Me.mtbTelephone2.TabIndex = 10
        Me.mtbTelephone2.Tag = A.NumberedStrings.GetString(41306)
        Me.mtbTelephone2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(295, 93)
        Me.Label9.Name = A.NumberedStrings.GetString(51790)
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = A.NumberedStrings.GetString(51805)
        '
        'mtbMobile
        '
        Me.mtbMobile.Location = New System.Drawing.Point(328, 90)
        Me.mtbMobile.Margin = New System.Windows.Forms.Padding(1)
        Me.mtbMobile.Mask = A.NumberedStrings.GetString(51742)
        Me.mtbMobile.Name = A.NumberedStrings.GetString(51814)
        Me.mtbMobile.Size = New System.Drawing.Size(85, 20)
        Me.mtbMobile.TabIndex = 9
        Me.mtbMobile.Tag = A.NumberedStrings.GetString(41306)
        Me.mtbMobile.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(285, 71)
        Me.Label12.Name = A.NumberedStrings.GetString(51833)
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = A.NumberedStrings.GetString(51848)
        '
        'mtbTelephone1
        '
        Me.mtbTelephone1.Location = New System.Drawing.Point(328, 68)
        Me.mtbTelephone1.Margin = New System.Windows.Forms.Padding(1)
        Me.mtbTelephone1.Mask = A.NumberedStrings.GetString(51742)
        Me.mtbTelephone1.Name = A.NumberedStrings.GetString(51857)
        Me.mtbTelephone1.Size = New System.Drawing.Size(85, 20)
        Me.mtbTelephone1.TabIndex = 8
        Me.mtbTelephone1.Tag = A.NumberedStrings.GetString(41306)
        Me.mtbTelephone1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtState
        '
        Me.txtState.BackColor = System.Drawing.SystemColors.Window
        Me.txtState.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(74, 178)
        Me.txtState.Margin = New System.Windows.Forms.Padding(1)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = A.NumberedStrings.GetString(104085)
        Me.txtState.ReadOnly = True
        Me.txtState.Size = New System.Drawing.Size(59, 20)
        Me.txtState.TabIndex = 101
        Me.txtState.TabStop = False
        Me.txtState.Tag = A.NumberedStrings.GetString(41306)
        Me.txtState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(328, 181)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEmail.MaxLength = 30
        Me.txtEmail.Name = A.NumberedStrings.GetString(208918)
        Me.txtEmail.Size = New System.Drawing.Size(105, 20)
        Me.txtEmail.TabIndex = 14
        Me.txtEmail.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(287, 183)
        Me.Label14.Name = A.NumberedStrings.GetString(58957)
        Me.Label14.Size = New System.Drawing.Size(31, 14)
        Me.Label14.TabIndex = 103
        Me.Label14.Tag = A.NumberedStrings.GetString(41306)
        Me.Label14.Text = A.NumberedStrings.GetString(208931)
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(74, 200)
        Me.txtAddress2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = A.NumberedStrings.GetString(51876)
        Me.txtAddress2.Size = New System.Drawing.Size(185, 20)
        Me.txtAddress2.TabIndex = 7
        Me.txtAddress2.Tag = A.NumberedStrings.GetString(41306)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(39, 202)
        Me.Label13.Name = A.NumberedStrings.GetString(59709)
        Me.Label13.Size = New System.Drawing.Size(31, 14)
        Me.Label13.TabIndex = 105
        Me.Label13.Tag = A.NumberedStrings.GetString(41306)
        Me.Label13.Text = A.NumberedStrings.GetString(8882)
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnGoToMailAddress
        '
        Me.btnGoToMailAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGoToMailAddress.Font = New System.Drawing.Font(A.NumberedStrings.GetString(2931), 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGoToMailAddress.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnGoToMailAddress.Location = New System.Drawing.Point(74, 344)
        Me.btnGoToMailAddress.Name = A.NumberedStrings.GetString(104395)
        Me.btnGoToMailAddress.Size = New System.Drawing.Size(123, 30)
        Me.btnGoToMailAddress.TabIndex = 106
        Me.btnGoToMailAddress.Tag = A.NumberedStrings.GetString(41306)
        Me.btnGoToMailAddress.Text = A.NumberedStrings.GetString(195910)
        Me.btnGoToMailAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnGoToMailAddress.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnGoToMailAddress.UseVisualStyleBackColor = True
        '
        'txtGPI
        '
        Me.txtGPI.Location = New System.Drawing.Point(74, 131)
        Me.txtGPI.MaxLength = 5
        Me.txtGPI.Name = A.NumberedStrings.GetString(104513)
        Me.txtGPI.Size = New System.Drawing.Size(85, 20)
        Me.txtGPI.TabIndex = 4
        '
        'btnOpenAddForm
        '
        Me.btnOpenAddForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenAddForm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnOpenAddForm.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnOpenAddForm.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnOpenAddForm.Location = New System.Drawing.Point(202, 131)
        Me.btnOpenAddForm.Name = A.NumberedStrings.GetString(104534)
        Me.btnOpenAddForm.Size = New System.Drawing.Size(22, 22)
        Me.btnOpenAddForm.TabIndex = 146
        Me.btnOpenAddForm.TabStop = False
        Me.btnOpenAddForm.ToolTip = A.NumberedStrings.GetString(104561)
        '
        'frmReferringProvider
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 386)
        Me.Controls.Add(Me.btnOpenAddForm)
        Me.Controls.Add(Me.txtGPI)
        Me.Controls.Add(Me.btnGoToMailAddress)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.GPI)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.mtbClinic)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.mtbFax)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.mtbTelephone2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.mtbMobile)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.mtbTelephone1)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.chkGPILock)
        Me.Controls.Add(Me.cboSpeciality)
        Me.Controls.Add(Me.lblSpeciality)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtClinic)
        Me.Controls.Add(Me.lblClinic)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtFullname)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAlias)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboZipCode)
        Me.Icon = CType(resources.GetObject(A.NumberedStrings.GetString(40575)), System.Drawing.Icon)
        Me.Name = A.NumberedStrings.GetString(69093)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = A.NumberedStrings.GetString(208942)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'TextBoxExt5
        '
        Me.TextBoxExt5.Location = New System.Drawing.Point(285, 205)
        Me.TextBoxExt5.Name = "TextBoxExt5"
        '
        'TextBoxExt6
        '
        Me.TextBoxExt6.Location = New System.Drawing.Point(390, 205)
        Me.TextBoxExt6.Name = "TextBoxExt6"
        '
        'TextBoxExt7
        '
        Me.TextBoxExt7.Location = New System.Drawing.Point(285, 228)
        Me.TextBoxExt7.Name = "TextBoxExt7"
        '
        'TextBoxExt11
        '
        Me.TextBoxExt11.Location = New System.Drawing.Point(390, 228)
        Me.TextBoxExt11.Name = "TextBoxExt11"
        '
        'TextBoxExt14
        '
        Me.TextBoxExt14.Location = New System.Drawing.Point(201, 349)
        Me.TextBoxExt14.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxExt14.Name = "TextBoxExt14"
        '
        'ReferringProviderSearchTextBox
        '
        Me.ReferringProviderSearchTextBox.Location = New System.Drawing.Point(415, 90)
        Me.ReferringProviderSearchTextBox.Size = New System.Drawing.Size(75, 20)
        Me.ReferringProviderSearchTextBox.Name = "ReferringProviderSearchTextBox"
        Me.Controls.Add(Me.TextBoxExt5)
        Me.Controls.Add(Me.TextBoxExt6)
        Me.Controls.Add(Me.TextBoxExt7)
        Me.Controls.Add(Me.TextBoxExt11)
        Me.Controls.Add(Me.TextBoxExt14)
        Me.Controls.Add(Me.ReferringProviderSearchTextBox)
        '
        'chkIsActive
        '
        Me.chkIsActive.Location = New System.Drawing.Point(410, 22)
        Me.chkIsActive.Size = New System.Drawing.Size(80, 21)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Text = "IsActive"
        '
        'txtProviderTitle
        '
        Me.txtProviderTitle.Location = New System.Drawing.Point(74, 46)
        Me.txtProviderTitle.Name = "txtProviderTitle"
        '
        'txtProviderCredentials
        '
        Me.txtProviderCredentials.Location = New System.Drawing.Point(177, 46)
        Me.txtProviderCredentials.Name = "txtProviderCredentials"
        '
        'cboProviders
        '
        Me.cboProviders.Location = New System.Drawing.Point(285, 22)
        Me.cboProviders.Name = "cboProviders"
        '
        'mtxtProviderPager
        '
        Me.mtxtProviderPager.Location = New System.Drawing.Point(415, 68)
        Me.mtxtProviderPager.Size = New System.Drawing.Size(75, 20)
        Me.mtxtProviderPager.Name = "mtxtProviderPager"
        '
        'txtDEA
        '
        Me.txtDEA.Location = New System.Drawing.Point(284, 46)
        Me.txtDEA.Name = "txtDEA"
        '
        'txtNPI
        '
        Me.txtNPI.Location = New System.Drawing.Point(390, 46)
        Me.txtNPI.Name = "txtNPI"
        '
        'ReferringProviderLKUPComboBox
        '
        Me.ReferringProviderLKUPComboBox.Location = New System.Drawing.Point(415, 135)
        Me.ReferringProviderLKUPComboBox.Size = New System.Drawing.Size(75, 21)
        Me.ReferringProviderLKUPComboBox.Name = "ReferringProviderLKUPComboBox"
        '
        'ReferringProviderOnReferralTextBox
        '
        Me.ReferringProviderOnReferralTextBox.Location = New System.Drawing.Point(415, 157)
        Me.ReferringProviderOnReferralTextBox.Size = New System.Drawing.Size(75, 20)
        Me.ReferringProviderOnReferralTextBox.Name = "ReferringProviderOnReferralTextBox"
        '
        'TextBoxExt8
        '
        Me.TextBoxExt8.Location = New System.Drawing.Point(74, 0)
        Me.TextBoxExt8.Name = "TextBoxExt8"
        '
        'TextBoxExt9
        '
        Me.TextBoxExt9.Location = New System.Drawing.Point(177, 0)
        Me.TextBoxExt9.Name = "TextBoxExt9"
        '
        'TextBoxExt10
        '
        Me.TextBoxExt10.Location = New System.Drawing.Point(284, 0)
        Me.TextBoxExt10.Name = "TextBoxExt10"
        '
        'TextBoxExt12
        '
        Me.TextBoxExt12.Location = New System.Drawing.Point(390, 0)
        Me.TextBoxExt12.Name = "TextBoxExt12"
        '
        'TextBoxExt13
        '
        Me.TextBoxExt13.Location = New System.Drawing.Point(137, 178)
        Me.TextBoxExt13.Size = New System.Drawing.Size(63, 20)
        Me.TextBoxExt13.Name = "TextBoxExt13"
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.txtProviderTitle)
        Me.Controls.Add(Me.txtProviderCredentials)
        Me.Controls.Add(Me.cboProviders)
        Me.Controls.Add(Me.mtxtProviderPager)
        Me.Controls.Add(Me.txtDEA)
        Me.Controls.Add(Me.txtNPI)
        Me.Controls.Add(Me.ReferringProviderLKUPComboBox)
        Me.Controls.Add(Me.ReferringProviderOnReferralTextBox)
        Me.Controls.Add(Me.TextBoxExt8)
        Me.Controls.Add(Me.TextBoxExt9)
        Me.Controls.Add(Me.TextBoxExt10)
        Me.Controls.Add(Me.TextBoxExt12)
        Me.Controls.Add(Me.TextBoxExt13)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents chkGPILock As System.Windows.Forms.CheckBox
    Friend WithEvents cboSpeciality As System.Windows.Forms.ComboBox
    Friend WithEvents lblSpeciality As System.Windows.Forms.Label
    Friend WithEvents txtClinic As System.Windows.Forms.TextBox
    Friend WithEvents lblClinic As System.Windows.Forms.Label
    Friend WithEvents txtFullname As System.Windows.Forms.TextBox
    Friend WithEvents txtAlias As System.Windows.Forms.TextBox
    Friend WithEvents cboZipCode As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GPI As System.Windows.Forms.Label
    Friend WithEvents mtbClinic As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents mtbFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents mtbTelephone2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbMobile As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbTelephone1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnGoToMailAddress As System.Windows.Forms.Button
    Friend WithEvents txtGPI As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenAddForm As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBoxExt5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt14 As System.Windows.Forms.TextBox
    Friend WithEvents ReferringProviderSearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents txtBusinessCode As System.Windows.Forms.TextBox
    Friend WithEvents cmdImportReferee As System.Windows.Forms.Button
    Friend WithEvents ReferringProviderLKUPComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ReferringProviderOnReferralTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxExt13 As System.Windows.Forms.TextBox
End Class
