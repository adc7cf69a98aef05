<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivateSoftware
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.gcLicenses = New DevExpress.XtraEditors.GroupControl
        Me.lblTele = New System.Windows.Forms.Label
        Me.lblSMS = New System.Windows.Forms.Label
        Me.lblEmailReminders = New System.Windows.Forms.Label
        Me.lblViewers = New System.Windows.Forms.Label
        Me.lblScanners = New System.Windows.Forms.Label
        Me.lblUsers = New System.Windows.Forms.Label
        Me.lblResources = New System.Windows.Forms.Label
        Me.lblLocations = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCode = New System.Windows.Forms.Button
        Me.dgvLocations = New System.Windows.Forms.DataGridView
        Me.colLocationId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSelected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colLocationName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSerialNumber = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.dgvResources = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.gcLicenses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gcLicenses.SuspendLayout()
        CType(Me.dgvLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvResources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter the license code:"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(26, 73)
        Me.txtCode.Multiline = True
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(229, 59)
        Me.txtCode.TabIndex = 1
        '
        'gcLicenses
        '
        Me.gcLicenses.Controls.Add(Me.lblTele)
        Me.gcLicenses.Controls.Add(Me.lblSMS)
        Me.gcLicenses.Controls.Add(Me.lblEmailReminders)
        Me.gcLicenses.Controls.Add(Me.lblViewers)
        Me.gcLicenses.Controls.Add(Me.lblScanners)
        Me.gcLicenses.Controls.Add(Me.lblUsers)
        Me.gcLicenses.Controls.Add(Me.lblResources)
        Me.gcLicenses.Controls.Add(Me.lblLocations)
        Me.gcLicenses.Controls.Add(Me.Label36)
        Me.gcLicenses.Controls.Add(Me.Label35)
        Me.gcLicenses.Controls.Add(Me.Label34)
        Me.gcLicenses.Controls.Add(Me.Label33)
        Me.gcLicenses.Controls.Add(Me.Label32)
        Me.gcLicenses.Controls.Add(Me.Label31)
        Me.gcLicenses.Controls.Add(Me.Label25)
        Me.gcLicenses.Controls.Add(Me.Label24)
        Me.gcLicenses.Location = New System.Drawing.Point(26, 188)
        Me.gcLicenses.Name = "gcLicenses"
        Me.gcLicenses.Size = New System.Drawing.Size(229, 268)
        Me.gcLicenses.TabIndex = 26
        Me.gcLicenses.Text = "Licenses available:"
        '
        'lblTele
        '
        Me.lblTele.AutoSize = True
        Me.lblTele.Location = New System.Drawing.Point(165, 221)
        Me.lblTele.Name = "lblTele"
        Me.lblTele.Size = New System.Drawing.Size(20, 13)
        Me.lblTele.TabIndex = 37
        Me.lblTele.Text = "no"
        Me.lblTele.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSMS
        '
        Me.lblSMS.AutoSize = True
        Me.lblSMS.Location = New System.Drawing.Point(165, 195)
        Me.lblSMS.Name = "lblSMS"
        Me.lblSMS.Size = New System.Drawing.Size(20, 13)
        Me.lblSMS.TabIndex = 36
        Me.lblSMS.Text = "no"
        Me.lblSMS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEmailReminders
        '
        Me.lblEmailReminders.AutoSize = True
        Me.lblEmailReminders.Location = New System.Drawing.Point(165, 169)
        Me.lblEmailReminders.Name = "lblEmailReminders"
        Me.lblEmailReminders.Size = New System.Drawing.Size(20, 13)
        Me.lblEmailReminders.TabIndex = 35
        Me.lblEmailReminders.Text = "no"
        Me.lblEmailReminders.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblViewers
        '
        Me.lblViewers.AutoSize = True
        Me.lblViewers.Location = New System.Drawing.Point(165, 143)
        Me.lblViewers.Name = "lblViewers"
        Me.lblViewers.Size = New System.Drawing.Size(13, 13)
        Me.lblViewers.TabIndex = 34
        Me.lblViewers.Text = "no"
        Me.lblViewers.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblScanners
        '
        Me.lblScanners.AutoSize = True
        Me.lblScanners.Location = New System.Drawing.Point(165, 117)
        Me.lblScanners.Name = "lblScanners"
        Me.lblScanners.Size = New System.Drawing.Size(13, 13)
        Me.lblScanners.TabIndex = 33
        Me.lblScanners.Text = "no"
        Me.lblScanners.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUsers
        '
        Me.lblUsers.AutoSize = True
        Me.lblUsers.Location = New System.Drawing.Point(165, 91)
        Me.lblUsers.Name = "lblUsers"
        Me.lblUsers.Size = New System.Drawing.Size(13, 13)
        Me.lblUsers.TabIndex = 32
        Me.lblUsers.Text = "no"
        Me.lblUsers.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblResources
        '
        Me.lblResources.AutoSize = True
        Me.lblResources.Location = New System.Drawing.Point(165, 65)
        Me.lblResources.Name = "lblResources"
        Me.lblResources.Size = New System.Drawing.Size(13, 13)
        Me.lblResources.TabIndex = 31
        Me.lblResources.Text = "no"
        Me.lblResources.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLocations
        '
        Me.lblLocations.AutoSize = True
        Me.lblLocations.Location = New System.Drawing.Point(165, 39)
        Me.lblLocations.Name = "lblLocations"
        Me.lblLocations.Size = New System.Drawing.Size(13, 13)
        Me.lblLocations.TabIndex = 30
        Me.lblLocations.Text = "no"
        Me.lblLocations.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(41, 221)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(85, 13)
        Me.Label36.TabIndex = 29
        Me.Label36.Text = "Telephone calls:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(16, 195)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 13)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "SMS (cellular) alerts:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(37, 169)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 13)
        Me.Label34.TabIndex = 27
        Me.Label34.Text = "Email reminders:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(73, 143)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(48, 13)
        Me.Label33.TabIndex = 26
        Me.Label33.Text = "Viewers:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(68, 117)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, 13)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "Scanners:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(62, 65)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 13)
        Me.Label31.TabIndex = 24
        Me.Label31.Text = "Resources:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(86, 91)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 13)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "Users:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(68, 39)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(56, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Locations:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(178, 484)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Tag = "1"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(81, 484)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 30
        Me.btnUpdate.Tag = "1"
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCode
        '
        Me.btnCode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCode.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnCode.Location = New System.Drawing.Point(36, 138)
        Me.btnCode.Name = "btnCode"
        Me.btnCode.Size = New System.Drawing.Size(207, 30)
        Me.btnCode.TabIndex = 32
        Me.btnCode.Tag = "1"
        Me.btnCode.Text = "Calculate license information"
        Me.btnCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCode.UseVisualStyleBackColor = True
        '
        'dgvLocations
        '
        Me.dgvLocations.AllowUserToAddRows = False
        Me.dgvLocations.AllowUserToDeleteRows = False
        Me.dgvLocations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLocations.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLocationId, Me.colSelected, Me.colLocationName})
        Me.dgvLocations.Location = New System.Drawing.Point(290, 124)
        Me.dgvLocations.Name = "dgvLocations"
        Me.dgvLocations.RowHeadersVisible = False
        Me.dgvLocations.Size = New System.Drawing.Size(371, 150)
        Me.dgvLocations.TabIndex = 33
        Me.dgvLocations.Visible = False
        '
        'colLocationId
        '
        Me.colLocationId.HeaderText = "colLocationId"
        Me.colLocationId.Name = "colLocationId"
        Me.colLocationId.Visible = False
        '
        'colSelected
        '
        Me.colSelected.HeaderText = "colSelected"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Width = 60
        '
        'colLocationName
        '
        Me.colLocationName.HeaderText = "colLocationName"
        Me.colLocationName.Name = "colLocationName"
        Me.colLocationName.ReadOnly = True
        Me.colLocationName.Width = 300
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(33, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Serial number:"
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lblSerialNumber.ForeColor = System.Drawing.Color.Blue
        Me.lblSerialNumber.Location = New System.Drawing.Point(136, 20)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(97, 17)
        Me.lblSerialNumber.TabIndex = 35
        Me.lblSerialNumber.Text = "Serial number:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(296, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Locations:"
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(296, 288)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Resources:"
        Me.Label4.Visible = False
        '
        'dgvResources
        '
        Me.dgvResources.AllowUserToAddRows = False
        Me.dgvResources.AllowUserToDeleteRows = False
        Me.dgvResources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvResources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgvResources.Location = New System.Drawing.Point(290, 304)
        Me.dgvResources.Name = "dgvResources"
        Me.dgvResources.RowHeadersVisible = False
        Me.dgvResources.Size = New System.Drawing.Size(371, 150)
        Me.dgvResources.TabIndex = 37
        Me.dgvResources.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "colLocationId"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.HeaderText = "colSelected"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 60
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "colLocationName"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'frmActivateSoftware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(283, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dgvResources)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dgvLocations)
        Me.Controls.Add(Me.btnCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.gcLicenses)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmActivateSoftware"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activate software"
        CType(Me.gcLicenses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gcLicenses.ResumeLayout(False)
        Me.gcLicenses.PerformLayout()
        CType(Me.dgvLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvResources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents gcLicenses As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblTele As System.Windows.Forms.Label
    Friend WithEvents lblSMS As System.Windows.Forms.Label
    Friend WithEvents lblEmailReminders As System.Windows.Forms.Label
    Friend WithEvents lblViewers As System.Windows.Forms.Label
    Friend WithEvents lblScanners As System.Windows.Forms.Label
    Friend WithEvents lblUsers As System.Windows.Forms.Label
    Friend WithEvents lblResources As System.Windows.Forms.Label
    Friend WithEvents lblLocations As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCode As System.Windows.Forms.Button
    Friend WithEvents dgvLocations As System.Windows.Forms.DataGridView
    Friend WithEvents colLocationId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSelected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colLocationName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumber As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvResources As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
