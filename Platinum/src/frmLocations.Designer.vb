Partial Class frmLocations
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLocations))
        Me.txtEMAIL = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtFAX = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtZIP = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSUBURB = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbSTATE = New System.Windows.Forms.MaskedTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPOSTCODE = New System.Windows.Forms.MaskedTextBox
        Me.chkDefaultForLinemarking = New System.Windows.Forms.CheckBox
        Me.cmbCountry = New System.Windows.Forms.ComboBox
        Me.txtPHONEAREACODE = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtADDRESS4 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtADDRESS3 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtADDRESS2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbLocationType = New System.Windows.Forms.ComboBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtPhoneNumber = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancelSub = New System.Windows.Forms.Button
        Me.cmdOKSub = New System.Windows.Forms.Button
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.txtLocationName = New System.Windows.Forms.TextBox()
        Me.txtAddressLine1 = New System.Windows.Forms.TextBox()
        Me.txtAddressLine2 = New System.Windows.Forms.TextBox()
        Me.txtAddressCity = New System.Windows.Forms.TextBox()
        Me.cmbAddressCounty = New System.Windows.Forms.ComboBox()
        Me.txtAddressPostalCode = New System.Windows.Forms.TextBox()
        Me.mtbTelephoneNumber = New System.Windows.Forms.MaskedTextBox()
        Me.mtbFaxNumber = New System.Windows.Forms.MaskedTextBox()
        Me.txtDefaultDuration = New System.Windows.Forms.TextBox()
        Me.txtSurchargePercent = New System.Windows.Forms.TextBox()
        Me.txtTaxCode = New System.Windows.Forms.TextBox()
        Me.txtAddressCountry = New System.Windows.Forms.TextBox()
        Me.chkIsDefaultLocation = New System.Windows.Forms.CheckBox()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.cboFacility = New System.Windows.Forms.ComboBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.MaskedTextBox()
        Me.txtMailingAddress = New System.Windows.Forms.TextBox()
        Me.txtMailingCity = New System.Windows.Forms.TextBox()
        Me.txtMailingState = New System.Windows.Forms.TextBox()
        Me.txtMailingZip = New System.Windows.Forms.TextBox()
        Me.chkEDIEnabled = New System.Windows.Forms.CheckBox()
        Me.cboGaugeGroup = New System.Windows.Forms.ComboBox()
        Me.cboLetterhead = New System.Windows.Forms.ComboBox()
        Me.txtContact = New System.Windows.Forms.TextBox()
        Me.txtBaseRate = New System.Windows.Forms.MaskedTextBox()
        Me.txtAdditionalRate = New System.Windows.Forms.MaskedTextBox()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.txtAddr1 = New System.Windows.Forms.TextBox()
        Me.txtAddr2 = New System.Windows.Forms.TextBox()
        Me.cboCity = New System.Windows.Forms.ComboBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.txtLocationPhone1 = New System.Windows.Forms.MaskedTextBox()
        Me.txtLocationPhone2 = New System.Windows.Forms.MaskedTextBox()
        Me.txtLocationContact = New System.Windows.Forms.TextBox()
        Me.ckActive = New System.Windows.Forms.CheckBox()
        Me.ErrorProviderLocation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.txtNewLocMrc = New System.Windows.Forms.TextBox()
        Me.txtNewLocContact2 = New System.Windows.Forms.TextBox()
        Me.txtNewLocFax = New System.Windows.Forms.TextBox()
        Me.txtNewLocEmail = New System.Windows.Forms.TextBox()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEMAIL
        '
        Me.txtEMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMAIL.Location = New System.Drawing.Point(97, 271)
        Me.txtEMAIL.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEMAIL.MaxLength = 500
        Me.txtEMAIL.Multiline = True
        Me.txtEMAIL.Name = "txtEMAIL"
        Me.txtEMAIL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEMAIL.Size = New System.Drawing.Size(212, 66)
        Me.txtEMAIL.TabIndex = 50
        Me.txtEMAIL.Tag = "REPORT"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(44, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 14)
        Me.Label9.TabIndex = 58
        Me.Label9.Tag = "REPORT"
        Me.Label9.Text = "E-mail:"
        '
        'txtFAX
        '
        Me.txtFAX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFAX.Location = New System.Drawing.Point(97, 240)
        Me.txtFAX.Margin = New System.Windows.Forms.Padding(1)
        Me.txtFAX.MaxLength = 50
        Me.txtFAX.Name = "txtFAX"
        Me.txtFAX.Size = New System.Drawing.Size(212, 20)
        Me.txtFAX.TabIndex = 48
        Me.txtFAX.Tag = "REPORT"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(49, 242)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(44, 14)
        Me.Label8.TabIndex = 57
        Me.Label8.Tag = "REPORT"
        Me.Label8.Text = "Phone:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtZIP
        '
        Me.txtZIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZIP.Location = New System.Drawing.Point(250, 218)
        Me.txtZIP.Margin = New System.Windows.Forms.Padding(1)
        Me.txtZIP.MaxLength = 10
        Me.txtZIP.Name = "txtZIP"
        Me.txtZIP.Size = New System.Drawing.Size(59, 20)
        Me.txtZIP.TabIndex = 47
        Me.txtZIP.Tag = "REPORT"
        Me.txtZIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(221, 221)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 14)
        Me.Label5.TabIndex = 56
        Me.Label5.Tag = "REPORT"
        Me.Label5.Text = "City:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSUBURB
        '
        Me.txtSUBURB.BackColor = System.Drawing.SystemColors.Window
        Me.txtSUBURB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSUBURB.Location = New System.Drawing.Point(250, 197)
        Me.txtSUBURB.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSUBURB.MaxLength = 10
        Me.txtSUBURB.Name = "txtSUBURB"
        Me.txtSUBURB.Size = New System.Drawing.Size(59, 20)
        Me.txtSUBURB.TabIndex = 44
        Me.txtSUBURB.Tag = "REPORT"
        Me.txtSUBURB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(221, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 14)
        Me.Label4.TabIndex = 55
        Me.Label4.Tag = "REPORT"
        Me.Label4.Text = "City:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(50, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 14)
        Me.Label3.TabIndex = 54
        Me.Label3.Tag = "REPORT"
        Me.Label3.Text = "Postal:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSTATE
        '
        Me.cmbSTATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSTATE.Location = New System.Drawing.Point(97, 218)
        Me.cmbSTATE.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbSTATE.Mask = "LLL"
        Me.cmbSTATE.Name = "cmbSTATE"
        Me.cmbSTATE.Size = New System.Drawing.Size(97, 20)
        Me.cmbSTATE.TabIndex = 45
        Me.cmbSTATE.Tag = "REPORT"
        Me.cmbSTATE.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(50, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 14)
        Me.Label2.TabIndex = 53
        Me.Label2.Tag = "REPORT"
        Me.Label2.Text = "State:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPOSTCODE
        '
        Me.txtPOSTCODE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPOSTCODE.Location = New System.Drawing.Point(97, 197)
        Me.txtPOSTCODE.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPOSTCODE.Mask = ""
        Me.txtPOSTCODE.Name = "txtPOSTCODE"
        Me.txtPOSTCODE.Size = New System.Drawing.Size(97, 20)
        Me.txtPOSTCODE.TabIndex = 43
        Me.txtPOSTCODE.Tag = "REPORT"
        Me.txtPOSTCODE.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'chkDefaultForLinemarking
        '
        Me.chkDefaultForLinemarking.AutoSize = True
        Me.chkDefaultForLinemarking.Checked = True
        Me.chkDefaultForLinemarking.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDefaultForLinemarking.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultForLinemarking.Location = New System.Drawing.Point(249, 171)
        Me.chkDefaultForLinemarking.Margin = New System.Windows.Forms.Padding(1)
        Me.chkDefaultForLinemarking.Name = "chkDefaultForLinemarking"
        Me.chkDefaultForLinemarking.Size = New System.Drawing.Size(57, 18)
        Me.chkDefaultForLinemarking.TabIndex = 41
        Me.chkDefaultForLinemarking.Tag = "REPORT"
        Me.chkDefaultForLinemarking.Text = "Active"
        Me.chkDefaultForLinemarking.UseVisualStyleBackColor = True
        '
        'cmbCountry
        '
        Me.cmbCountry.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbCountry.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCountry.FormattingEnabled = True
        Me.cmbCountry.Location = New System.Drawing.Point(97, 145)
        Me.cmbCountry.Margin = New System.Windows.Forms.Padding(1)
        Me.cmbCountry.MaxLength = 20
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Size = New System.Drawing.Size(212, 22)
        Me.cmbCountry.TabIndex = 38
        Me.cmbCountry.Tag = "REPORT"
        '
        'txtPHONEAREACODE
        '
        Me.txtPHONEAREACODE.BackColor = System.Drawing.SystemColors.Control
        Me.txtPHONEAREACODE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPHONEAREACODE.Location = New System.Drawing.Point(97, 169)
        Me.txtPHONEAREACODE.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPHONEAREACODE.MaxLength = 2
        Me.txtPHONEAREACODE.Name = "txtPHONEAREACODE"
        Me.txtPHONEAREACODE.ReadOnly = True
        Me.txtPHONEAREACODE.Size = New System.Drawing.Size(59, 20)
        Me.txtPHONEAREACODE.TabIndex = 40
        Me.txtPHONEAREACODE.Tag = "REPORT"
        Me.txtPHONEAREACODE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(61, 172)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 14)
        Me.Label6.TabIndex = 49
        Me.Label6.Tag = "REPORT"
        Me.Label6.Text = "Area:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(71, 125)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(22, 14)
        Me.Label18.TabIndex = 46
        Me.Label18.Tag = "REPORT"
        Me.Label18.Text = "No.:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtADDRESS4
        '
        Me.txtADDRESS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADDRESS4.Location = New System.Drawing.Point(97, 59)
        Me.txtADDRESS4.Margin = New System.Windows.Forms.Padding(1)
        Me.txtADDRESS4.MaxLength = 100
        Me.txtADDRESS4.Name = "txtADDRESS4"
        Me.txtADDRESS4.Size = New System.Drawing.Size(212, 20)
        Me.txtADDRESS4.TabIndex = 32
        Me.txtADDRESS4.Tag = "REPORT"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(59, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 14)
        Me.Label17.TabIndex = 42
        Me.Label17.Tag = "REPORT"
        Me.Label17.Text = "Suite:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(68, 148)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 14)
        Me.Label16.TabIndex = 39
        Me.Label16.Tag = "REPORT"
        Me.Label16.Text = "Ctry:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtADDRESS3
        '
        Me.txtADDRESS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADDRESS3.Location = New System.Drawing.Point(97, 101)
        Me.txtADDRESS3.Margin = New System.Windows.Forms.Padding(1)
        Me.txtADDRESS3.MaxLength = 50
        Me.txtADDRESS3.Name = "txtADDRESS3"
        Me.txtADDRESS3.Size = New System.Drawing.Size(212, 20)
        Me.txtADDRESS3.TabIndex = 35
        Me.txtADDRESS3.Tag = "REPORT"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(35, 104)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 14)
        Me.Label15.TabIndex = 36
        Me.Label15.Tag = "REPORT"
        Me.Label15.Text = "Address 3:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtADDRESS2
        '
        Me.txtADDRESS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADDRESS2.Location = New System.Drawing.Point(97, 80)
        Me.txtADDRESS2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtADDRESS2.MaxLength = 50
        Me.txtADDRESS2.Name = "txtADDRESS2"
        Me.txtADDRESS2.Size = New System.Drawing.Size(212, 20)
        Me.txtADDRESS2.TabIndex = 34
        Me.txtADDRESS2.Tag = "REPORT"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(35, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 14)
        Me.Label14.TabIndex = 33
        Me.Label14.Tag = "REPORT"
        Me.Label14.Text = "Address 2:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(45, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 14)
        Me.Label13.TabIndex = 31
        Me.Label13.Tag = "REPORT"
        Me.Label13.Text = "Type:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLocationType
        '
        Me.cmbLocationType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbLocationType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbLocationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocationType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLocationType.FormattingEnabled = True
        Me.cmbLocationType.Location = New System.Drawing.Point(97, 24)
        Me.cmbLocationType.Name = "cmbLocationType"
        Me.cmbLocationType.Size = New System.Drawing.Size(212, 22)
        Me.cmbLocationType.TabIndex = 30
        Me.cmbLocationType.TabStop = False
        Me.cmbLocationType.Tag = "REPORT"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Location = New System.Drawing.Point(97, 121)
        Me.txtPhoneNumber.MaxLength = 5
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Size = New System.Drawing.Size(85, 22)
        Me.txtPhoneNumber.TabIndex = 36
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.cmdOK.Location = New System.Drawing.Point(12, 352)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(125, 30)
        Me.cmdOK.TabIndex = 147
        Me.cmdOK.Tag = "REPORT"
        Me.cmdOK.Text = "C&ontact Details..."
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAdd.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAdd.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAdd.Location = New System.Drawing.Point(274, 121)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(22, 22)
        Me.btnAdd.TabIndex = 146
        Me.btnAdd.TabStop = False
        Me.btnAdd.ToolTip = "Click to add a phone number"
        '
        'cmdCancelSub
        '
        Me.cmdCancelSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelSub.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.cmdCancelSub.Location = New System.Drawing.Point(255, 352)
        Me.cmdCancelSub.Name = "cmdCancelSub"
        Me.cmdCancelSub.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancelSub.TabIndex = 52
        Me.cmdCancelSub.Tag = "REPORT"
        Me.cmdCancelSub.Text = "&Cancel"
        Me.cmdCancelSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelSub.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancelSub.UseVisualStyleBackColor = True
        '
        'cmdOKSub
        '
        Me.cmdOKSub.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdOKSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOKSub.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.cmdOKSub.Location = New System.Drawing.Point(158, 352)
        Me.cmdOKSub.Name = "cmdOKSub"
        Me.cmdOKSub.Size = New System.Drawing.Size(80, 30)
        Me.cmdOKSub.TabIndex = 51
        Me.cmdOKSub.Tag = "REPORT"
        Me.cmdOKSub.Text = "&Save"
        Me.cmdOKSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdOKSub.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdOKSub.UseVisualStyleBackColor = True
        '
        'frmLocations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(365, 394)
        Me.AutoScroll = True
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtPhoneNumber)
        Me.Controls.Add(Me.txtEMAIL)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtFAX)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtZIP)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSUBURB)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbSTATE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPOSTCODE)
        Me.Controls.Add(Me.cmdCancelSub)
        Me.Controls.Add(Me.cmdOKSub)
        Me.Controls.Add(Me.chkDefaultForLinemarking)
        Me.Controls.Add(Me.cmbCountry)
        Me.Controls.Add(Me.txtPHONEAREACODE)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtADDRESS4)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtADDRESS3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtADDRESS2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbLocationType)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLocations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Locations"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(8, 402)
        Me.cmbLocation.Name = "cmbLocation"
        '
        'txtLocationName
        '
        Me.txtLocationName.Location = New System.Drawing.Point(137, 402)
        Me.txtLocationName.Name = "txtLocationName"
        '
        'txtAddressLine1
        '
        Me.txtAddressLine1.Location = New System.Drawing.Point(245, 402)
        Me.txtAddressLine1.Name = "txtAddressLine1"
        '
        'txtAddressLine2
        '
        Me.txtAddressLine2.Location = New System.Drawing.Point(353, 402)
        Me.txtAddressLine2.Name = "txtAddressLine2"
        '
        'txtAddressCity
        '
        Me.txtAddressCity.Location = New System.Drawing.Point(461, 402)
        Me.txtAddressCity.Name = "txtAddressCity"
        '
        'cmbAddressCounty
        '
        Me.cmbAddressCounty.Location = New System.Drawing.Point(8, 429)
        Me.cmbAddressCounty.Name = "cmbAddressCounty"
        '
        'txtAddressPostalCode
        '
        Me.txtAddressPostalCode.Location = New System.Drawing.Point(137, 429)
        Me.txtAddressPostalCode.Name = "txtAddressPostalCode"
        '
        'mtbTelephoneNumber
        '
        Me.mtbTelephoneNumber.Location = New System.Drawing.Point(245, 429)
        Me.mtbTelephoneNumber.Name = "mtbTelephoneNumber"
        '
        'mtbFaxNumber
        '
        Me.mtbFaxNumber.Location = New System.Drawing.Point(353, 429)
        Me.mtbFaxNumber.Name = "mtbFaxNumber"
        '
        'txtDefaultDuration
        '
        Me.txtDefaultDuration.Location = New System.Drawing.Point(461, 429)
        Me.txtDefaultDuration.Name = "txtDefaultDuration"
        '
        'txtSurchargePercent
        '
        Me.txtSurchargePercent.Location = New System.Drawing.Point(8, 456)
        Me.txtSurchargePercent.Name = "txtSurchargePercent"
        '
        'txtTaxCode
        '
        Me.txtTaxCode.Location = New System.Drawing.Point(116, 456)
        Me.txtTaxCode.Name = "txtTaxCode"
        '
        'txtAddressCountry
        '
        Me.txtAddressCountry.Location = New System.Drawing.Point(224, 456)
        Me.txtAddressCountry.Name = "txtAddressCountry"
        '
        'chkIsDefaultLocation
        '
        Me.chkIsDefaultLocation.Location = New System.Drawing.Point(332, 456)
        Me.chkIsDefaultLocation.Name = "chkIsDefaultLocation"
        Me.chkIsDefaultLocation.Text = "IsDefaultLocation"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(444, 456)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Text = "Update"
        '
        'cboFacility
        '
        Me.cboFacility.Location = New System.Drawing.Point(527, 456)
        Me.cboFacility.Name = "cboFacility"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(8, 486)
        Me.txtName.Name = "txtName"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(116, 486)
        Me.txtAddress.Name = "txtAddress"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(224, 486)
        Me.txtCity.Name = "txtCity"
        '
        'cboState
        '
        Me.cboState.Location = New System.Drawing.Point(332, 486)
        Me.cboState.Name = "cboState"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(461, 486)
        Me.txtCounty.Name = "txtCounty"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(8, 513)
        Me.txtPhone.Name = "txtPhone"
        '
        'txtMailingAddress
        '
        Me.txtMailingAddress.Location = New System.Drawing.Point(116, 513)
        Me.txtMailingAddress.Name = "txtMailingAddress"
        '
        'txtMailingCity
        '
        Me.txtMailingCity.Location = New System.Drawing.Point(224, 513)
        Me.txtMailingCity.Name = "txtMailingCity"
        '
        'txtMailingState
        '
        Me.txtMailingState.Location = New System.Drawing.Point(332, 513)
        Me.txtMailingState.Name = "txtMailingState"
        '
        'txtMailingZip
        '
        Me.txtMailingZip.Location = New System.Drawing.Point(440, 513)
        Me.txtMailingZip.Name = "txtMailingZip"
        '
        'chkEDIEnabled
        '
        Me.chkEDIEnabled.Location = New System.Drawing.Point(548, 513)
        Me.chkEDIEnabled.Name = "chkEDIEnabled"
        Me.chkEDIEnabled.Text = "EDIEnabled"
        '
        'cboGaugeGroup
        '
        Me.cboGaugeGroup.Location = New System.Drawing.Point(8, 543)
        Me.cboGaugeGroup.Name = "cboGaugeGroup"
        '
        'cboLetterhead
        '
        Me.cboLetterhead.Location = New System.Drawing.Point(137, 543)
        Me.cboLetterhead.Name = "cboLetterhead"
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(266, 543)
        Me.txtContact.Name = "txtContact"
        '
        'txtBaseRate
        '
        Me.txtBaseRate.Location = New System.Drawing.Point(374, 543)
        Me.txtBaseRate.Name = "txtBaseRate"
        '
        'txtAdditionalRate
        '
        Me.txtAdditionalRate.Location = New System.Drawing.Point(482, 543)
        Me.txtAdditionalRate.Name = "txtAdditionalRate"
        '
        'cboLocation
        '
        Me.cboLocation.Location = New System.Drawing.Point(8, 570)
        Me.cboLocation.Name = "cboLocation"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(137, 570)
        Me.txtLocation.Name = "txtLocation"
        '
        'txtAddr1
        '
        Me.txtAddr1.Location = New System.Drawing.Point(245, 570)
        Me.txtAddr1.Name = "txtAddr1"
        '
        'txtAddr2
        '
        Me.txtAddr2.Location = New System.Drawing.Point(353, 570)
        Me.txtAddr2.Name = "txtAddr2"
        '
        'cboCity
        '
        Me.cboCity.Location = New System.Drawing.Point(461, 570)
        Me.cboCity.Name = "cboCity"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(8, 597)
        Me.txtState.Name = "txtState"
        '
        'txtLocationPhone1
        '
        Me.txtLocationPhone1.Location = New System.Drawing.Point(116, 597)
        Me.txtLocationPhone1.Name = "txtLocationPhone1"
        '
        'txtLocationPhone2
        '
        Me.txtLocationPhone2.Location = New System.Drawing.Point(224, 597)
        Me.txtLocationPhone2.Name = "txtLocationPhone2"
        '
        'txtLocationContact
        '
        Me.txtLocationContact.Location = New System.Drawing.Point(332, 597)
        Me.txtLocationContact.Name = "txtLocationContact"
        '
        'ckActive
        '
        Me.ckActive.Location = New System.Drawing.Point(440, 597)
        Me.ckActive.Name = "ckActive"
        Me.ckActive.Text = "Active"
        '
        'ErrorProviderLocation
        '
        Me.ErrorProviderLocation.ContainerControl = Me
        '
        'txtNewLocMrc
        '
        Me.txtNewLocMrc.Location = New System.Drawing.Point(552, 597)
        Me.txtNewLocMrc.Name = "txtNewLocMrc"
        '
        'txtNewLocContact2
        '
        Me.txtNewLocContact2.Location = New System.Drawing.Point(8, 627)
        Me.txtNewLocContact2.Name = "txtNewLocContact2"
        '
        'txtNewLocFax
        '
        Me.txtNewLocFax.Location = New System.Drawing.Point(116, 627)
        Me.txtNewLocFax.Name = "txtNewLocFax"
        '
        'txtNewLocEmail
        '
        Me.txtNewLocEmail.Location = New System.Drawing.Point(224, 627)
        Me.txtNewLocEmail.Name = "txtNewLocEmail"
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.txtLocationName)
        Me.Controls.Add(Me.txtAddressLine1)
        Me.Controls.Add(Me.txtAddressLine2)
        Me.Controls.Add(Me.txtAddressCity)
        Me.Controls.Add(Me.cmbAddressCounty)
        Me.Controls.Add(Me.txtAddressPostalCode)
        Me.Controls.Add(Me.mtbTelephoneNumber)
        Me.Controls.Add(Me.mtbFaxNumber)
        Me.Controls.Add(Me.txtDefaultDuration)
        Me.Controls.Add(Me.txtSurchargePercent)
        Me.Controls.Add(Me.txtTaxCode)
        Me.Controls.Add(Me.txtAddressCountry)
        Me.Controls.Add(Me.chkIsDefaultLocation)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.cboFacility)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.txtMailingAddress)
        Me.Controls.Add(Me.txtMailingCity)
        Me.Controls.Add(Me.txtMailingState)
        Me.Controls.Add(Me.txtMailingZip)
        Me.Controls.Add(Me.chkEDIEnabled)
        Me.Controls.Add(Me.cboGaugeGroup)
        Me.Controls.Add(Me.cboLetterhead)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.txtBaseRate)
        Me.Controls.Add(Me.txtAdditionalRate)
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.txtLocationPhone1)
        Me.Controls.Add(Me.txtLocationPhone2)
        Me.Controls.Add(Me.txtLocationContact)
        Me.Controls.Add(Me.ckActive)
        Me.Controls.Add(Me.txtNewLocMrc)
        Me.Controls.Add(Me.txtNewLocContact2)
        Me.Controls.Add(Me.txtNewLocFax)
        Me.Controls.Add(Me.txtNewLocEmail)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtEMAIL As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFAX As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtZIP As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSUBURB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbSTATE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPOSTCODE As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chkDefaultForLinemarking As System.Windows.Forms.CheckBox
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents txtPHONEAREACODE As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtADDRESS4 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtADDRESS3 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtADDRESS2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbLocationType As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtPhoneNumber As System.Windows.Forms.TextBox
    Private WithEvents cmdOK As System.Windows.Forms.Button
    Private WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancelSub As System.Windows.Forms.Button
    Friend WithEvents cmdOKSub As System.Windows.Forms.Button
    Friend WithEvents txtNewLocMrc As System.Windows.Forms.TextBox
    Friend WithEvents txtNewLocContact2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNewLocFax As System.Windows.Forms.TextBox
    Friend WithEvents txtNewLocEmail As System.Windows.Forms.TextBox
End Class
