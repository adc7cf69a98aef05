<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabLocation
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLabLocation))
        Me.txtZipCode = New System.Windows.Forms.TextBox
        Me.txtLocationRemarks = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtLocationContact = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtLocationExt2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLocationExt1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLocationPhone2 = New System.Windows.Forms.MaskedTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtLocationPhone1 = New System.Windows.Forms.MaskedTextBox
        Me.ckActive = New System.Windows.Forms.CheckBox
        Me.cboCity = New System.Windows.Forms.ComboBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAddr2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAddr1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboLabLocation = New System.Windows.Forms.ComboBox
        Me.ErrorProviderLabLocation = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAddZipCode = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.txtSource = New System.Windows.Forms.TextBox
        CType(Me.ErrorProviderLabLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(103, 112)
        Me.txtZipCode.MaxLength = 5
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(85, 21)
        Me.txtZipCode.TabIndex = 155
        '
        'txtLocationRemarks
        '
        Me.txtLocationRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationRemarks.Location = New System.Drawing.Point(103, 262)
        Me.txtLocationRemarks.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocationRemarks.MaxLength = 500
        Me.txtLocationRemarks.Multiline = True
        Me.txtLocationRemarks.Name = "txtLocationRemarks"
        Me.txtLocationRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLocationRemarks.Size = New System.Drawing.Size(212, 66)
        Me.txtLocationRemarks.TabIndex = 168
        Me.txtLocationRemarks.Tag = "D"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(50, 265)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 14)
        Me.Label13.TabIndex = 176
        Me.Label13.Tag = "D"
        Me.Label13.Text = "Remarks:"
        '
        'txtLocationContact
        '
        Me.txtLocationContact.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationContact.Location = New System.Drawing.Point(103, 231)
        Me.txtLocationContact.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocationContact.MaxLength = 50
        Me.txtLocationContact.Name = "txtLocationContact"
        Me.txtLocationContact.Size = New System.Drawing.Size(212, 20)
        Me.txtLocationContact.TabIndex = 166
        Me.txtLocationContact.Tag = "D"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(55, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 14)
        Me.Label12.TabIndex = 175
        Me.Label12.Tag = "D"
        Me.Label12.Text = "Contact:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocationExt2
        '
        Me.txtLocationExt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationExt2.Location = New System.Drawing.Point(256, 209)
        Me.txtLocationExt2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocationExt2.MaxLength = 10
        Me.txtLocationExt2.Name = "txtLocationExt2"
        Me.txtLocationExt2.Size = New System.Drawing.Size(59, 20)
        Me.txtLocationExt2.TabIndex = 165
        Me.txtLocationExt2.Tag = "D"
        Me.txtLocationExt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(227, 212)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(22, 14)
        Me.Label11.TabIndex = 174
        Me.Label11.Tag = "D"
        Me.Label11.Text = "ext:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocationExt1
        '
        Me.txtLocationExt1.BackColor = System.Drawing.SystemColors.Window
        Me.txtLocationExt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationExt1.Location = New System.Drawing.Point(256, 188)
        Me.txtLocationExt1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocationExt1.MaxLength = 10
        Me.txtLocationExt1.Name = "txtLocationExt1"
        Me.txtLocationExt1.Size = New System.Drawing.Size(59, 20)
        Me.txtLocationExt1.TabIndex = 162
        Me.txtLocationExt1.Tag = "D"
        Me.txtLocationExt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(227, 191)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(22, 14)
        Me.Label10.TabIndex = 173
        Me.Label10.Tag = "D"
        Me.Label10.Text = "ext:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(56, 212)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 14)
        Me.Label9.TabIndex = 172
        Me.Label9.Tag = "D"
        Me.Label9.Text = "Phone2:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocationPhone2
        '
        Me.txtLocationPhone2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationPhone2.Location = New System.Drawing.Point(103, 209)
        Me.txtLocationPhone2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocationPhone2.Mask = "(000) 000-0000"
        Me.txtLocationPhone2.Name = "txtLocationPhone2"
        Me.txtLocationPhone2.Size = New System.Drawing.Size(97, 20)
        Me.txtLocationPhone2.TabIndex = 163
        Me.txtLocationPhone2.Tag = "D"
        Me.txtLocationPhone2.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(56, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 14)
        Me.Label8.TabIndex = 171
        Me.Label8.Tag = "D"
        Me.Label8.Text = "Phone1:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocationPhone1
        '
        Me.txtLocationPhone1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationPhone1.Location = New System.Drawing.Point(103, 188)
        Me.txtLocationPhone1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocationPhone1.Mask = "(000) 000-0000"
        Me.txtLocationPhone1.Name = "txtLocationPhone1"
        Me.txtLocationPhone1.Size = New System.Drawing.Size(97, 20)
        Me.txtLocationPhone1.TabIndex = 161
        Me.txtLocationPhone1.Tag = "D"
        Me.txtLocationPhone1.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'ckActive
        '
        Me.ckActive.AutoSize = True
        Me.ckActive.Checked = True
        Me.ckActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckActive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckActive.Location = New System.Drawing.Point(255, 162)
        Me.ckActive.Margin = New System.Windows.Forms.Padding(1)
        Me.ckActive.Name = "ckActive"
        Me.ckActive.Size = New System.Drawing.Size(57, 18)
        Me.ckActive.TabIndex = 159
        Me.ckActive.Tag = "D"
        Me.ckActive.Text = "Active:"
        Me.ckActive.UseVisualStyleBackColor = True
        '
        'cboCity
        '
        Me.cboCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(103, 136)
        Me.cboCity.Margin = New System.Windows.Forms.Padding(1)
        Me.cboCity.MaxLength = 20
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(212, 22)
        Me.cboCity.TabIndex = 156
        Me.cboCity.Tag = "D"
        '
        'txtState
        '
        Me.txtState.BackColor = System.Drawing.SystemColors.Control
        Me.txtState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(103, 160)
        Me.txtState.Margin = New System.Windows.Forms.Padding(1)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.ReadOnly = True
        Me.txtState.Size = New System.Drawing.Size(59, 20)
        Me.txtState.TabIndex = 158
        Me.txtState.Tag = "D"
        Me.txtState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(67, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 14)
        Me.Label7.TabIndex = 167
        Me.Label7.Tag = "D"
        Me.Label7.Text = "State:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(77, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 14)
        Me.Label6.TabIndex = 164
        Me.Label6.Tag = "D"
        Me.Label6.Text = "Zip:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLocation
        '
        Me.txtLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocation.Location = New System.Drawing.Point(103, 50)
        Me.txtLocation.Margin = New System.Windows.Forms.Padding(1)
        Me.txtLocation.MaxLength = 100
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(212, 20)
        Me.txtLocation.TabIndex = 150
        Me.txtLocation.Tag = "D"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(65, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 14)
        Me.Label5.TabIndex = 160
        Me.Label5.Tag = "D"
        Me.Label5.Text = "Name:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(74, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 14)
        Me.Label4.TabIndex = 157
        Me.Label4.Tag = "D"
        Me.Label4.Text = "City:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr2
        '
        Me.txtAddr2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr2.Location = New System.Drawing.Point(103, 92)
        Me.txtAddr2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAddr2.MaxLength = 50
        Me.txtAddr2.Name = "txtAddr2"
        Me.txtAddr2.Size = New System.Drawing.Size(212, 20)
        Me.txtAddr2.TabIndex = 153
        Me.txtAddr2.Tag = "D"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(41, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 14)
        Me.Label3.TabIndex = 154
        Me.Label3.Tag = "D"
        Me.Label3.Text = "Address2:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAddr1
        '
        Me.txtAddr1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr1.Location = New System.Drawing.Point(103, 71)
        Me.txtAddr1.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAddr1.MaxLength = 50
        Me.txtAddr1.Name = "txtAddr1"
        Me.txtAddr1.Size = New System.Drawing.Size(212, 20)
        Me.txtAddr1.TabIndex = 152
        Me.txtAddr1.Tag = "D"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(41, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 14)
        Me.Label2.TabIndex = 151
        Me.Label2.Tag = "D"
        Me.Label2.Text = "Address1:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(51, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 149
        Me.Label1.Tag = "D"
        Me.Label1.Text = "Location"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLabLocation
        '
        Me.cboLabLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLabLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLabLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLabLocation.FormattingEnabled = True
        Me.cboLabLocation.Location = New System.Drawing.Point(103, 15)
        Me.cboLabLocation.Name = "cboLabLocation"
        Me.cboLabLocation.Size = New System.Drawing.Size(212, 22)
        Me.cboLabLocation.Sorted = True
        Me.cboLabLocation.TabIndex = 148
        Me.cboLabLocation.TabStop = False
        Me.cboLabLocation.Tag = "D"
        '
        'ErrorProviderLabLocation
        '
        Me.ErrorProviderLabLocation.ContainerControl = Me
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnDelete.Location = New System.Drawing.Point(18, 343)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(125, 30)
        Me.btnDelete.TabIndex = 178
        Me.btnDelete.Tag = "D"
        Me.btnDelete.Text = "Delete Lab Location"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAddZipCode
        '
        Me.btnAddZipCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddZipCode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddZipCode.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAddZipCode.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAddZipCode.Location = New System.Drawing.Point(280, 112)
        Me.btnAddZipCode.Name = "btnAddZipCode"
        Me.btnAddZipCode.Size = New System.Drawing.Size(22, 22)
        Me.btnAddZipCode.TabIndex = 177
        Me.btnAddZipCode.TabStop = False
        Me.btnAddZipCode.ToolTip = "Add New Zip Code"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(261, 343)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 170
        Me.btnCancel.Tag = "D"
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(164, 343)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 169
        Me.btnUpdate.Tag = "D"
        Me.btnUpdate.Text = "&Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'txtSource
        '
        Me.txtSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.Location = New System.Drawing.Point(18, 308)
        Me.txtSource.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSource.MaxLength = 10
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(32, 20)
        Me.txtSource.TabIndex = 179
        Me.txtSource.Tag = "D"
        Me.txtSource.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSource.Visible = False
        '
        'frmLabLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 388)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAddZipCode)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.txtLocationRemarks)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtLocationContact)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtLocationExt2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtLocationExt1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtLocationPhone2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLocationPhone1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.ckActive)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtAddr2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAddr1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLabLocation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLabLocation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lab Location"
        CType(Me.ErrorProviderLabLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAddZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtLocationRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLocationContact As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLocationExt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLocationExt1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtLocationPhone2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLocationPhone1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLabLocation As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorProviderLabLocation As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
End Class
