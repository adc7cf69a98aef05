<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddPatientQuick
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

    'NOTE: The following procedure is required by the windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboPatientCity = New System.Windows.Forms.ComboBox
        Me.txtPatientState = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtApt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtMI = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtWorkExtension = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtWPhone = New System.Windows.Forms.MaskedTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtCPhone = New System.Windows.Forms.MaskedTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtHPhone = New System.Windows.Forms.MaskedTextBox
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtPatientNumber = New System.Windows.Forms.TextBox
        Me.lblPatient = New System.Windows.Forms.Label
        Me.txtdteStartTime = New System.Windows.Forms.TextBox
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.txtPatientZipCode = New System.Windows.Forms.TextBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(35, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "City"
        '
        'cboPatientCity
        '
        Me.cboPatientCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPatientCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPatientCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatientCity.FormattingEnabled = True
        Me.cboPatientCity.Location = New System.Drawing.Point(272, 54)
        Me.cboPatientCity.MaxLength = 20
        Me.cboPatientCity.Name = "cboPatientCity"
        Me.cboPatientCity.Size = New System.Drawing.Size(117, 21)
        Me.cboPatientCity.TabIndex = 6
        '
        'txtPatientState
        '
        Me.txtPatientState.Location = New System.Drawing.Point(196, 55)
        Me.txtPatientState.MaxLength = 2
        Me.txtPatientState.Name = "txtPatientState"
        Me.txtPatientState.ReadOnly = True
        Me.txtPatientState.Size = New System.Drawing.Size(29, 21)
        Me.txtPatientState.TabIndex = 31
        Me.txtPatientState.TabStop = False
        Me.txtPatientState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(176, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "St."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(241, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(26, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Apt. "
        '
        'txtApt
        '
        Me.txtApt.Location = New System.Drawing.Point(272, 33)
        Me.txtApt.MaxLength = 20
        Me.txtApt.Name = "txtApt"
        Me.txtApt.Size = New System.Drawing.Size(117, 21)
        Me.txtApt.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(233, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Street"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(63, 33)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(162, 21)
        Me.txtAddress.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Address"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(272, 12)
        Me.txtLastName.MaxLength = 20
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(117, 21)
        Me.txtLastName.TabIndex = 2
        '
        'txtMI
        '
        Me.txtMI.Location = New System.Drawing.Point(196, 12)
        Me.txtMI.MaxLength = 1
        Me.txtMI.Name = "txtMI"
        Me.txtMI.Size = New System.Drawing.Size(29, 21)
        Me.txtMI.TabIndex = 1
        Me.txtMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(63, 12)
        Me.txtFirstName.MaxLength = 20
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(111, 21)
        Me.txtFirstName.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(238, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Last"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(176, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "MI"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "First"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(158, 127)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 42
        Me.Label39.Text = "Ext "
        '
        'txtWorkExtension
        '
        Me.txtWorkExtension.Location = New System.Drawing.Point(183, 124)
        Me.txtWorkExtension.MaxLength = 10
        Me.txtWorkExtension.Name = "txtWorkExtension"
        Me.txtWorkExtension.Size = New System.Drawing.Size(42, 21)
        Me.txtWorkExtension.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(22, 127)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Work"
        '
        'txtWPhone
        '
        Me.txtWPhone.Location = New System.Drawing.Point(63, 124)
        Me.txtWPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.txtWPhone.Mask = "(999) 000-0000"
        Me.txtWPhone.Name = "txtWPhone"
        Me.txtWPhone.Size = New System.Drawing.Size(85, 21)
        Me.txtWPhone.TabIndex = 9
        Me.txtWPhone.Tag = "tel"
        Me.txtWPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(30, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Cell"
        '
        'txtCPhone
        '
        Me.txtCPhone.Location = New System.Drawing.Point(63, 101)
        Me.txtCPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCPhone.Mask = "(999) 000-0000"
        Me.txtCPhone.Name = "txtCPhone"
        Me.txtCPhone.Size = New System.Drawing.Size(85, 21)
        Me.txtCPhone.TabIndex = 8
        Me.txtCPhone.Tag = "tel"
        Me.txtCPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(20, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Home"
        '
        'txtHPhone
        '
        Me.txtHPhone.Location = New System.Drawing.Point(63, 79)
        Me.txtHPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.txtHPhone.Mask = "(999) 000-0000"
        Me.txtHPhone.Name = "txtHPhone"
        Me.txtHPhone.Size = New System.Drawing.Size(85, 21)
        Me.txtHPhone.TabIndex = 7
        Me.txtHPhone.Tag = "tel"
        Me.txtHPhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(273, 80)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(162, 21)
        Me.txtEmail.TabIndex = 11
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(233, 82)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(31, 13)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "Email"
        '
        'txtPatientNumber
        '
        Me.txtPatientNumber.Location = New System.Drawing.Point(273, 101)
        Me.txtPatientNumber.MaxLength = 50
        Me.txtPatientNumber.Name = "txtPatientNumber"
        Me.txtPatientNumber.Size = New System.Drawing.Size(117, 21)
        Me.txtPatientNumber.TabIndex = 12
        '
        'lblPatient
        '
        Me.lblPatient.Location = New System.Drawing.Point(196, 104)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(73, 13)
        Me.lblPatient.TabIndex = 55
        Me.lblPatient.Text = "Patient Number"
        Me.lblPatient.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtdteStartTime
        '
        Me.txtdteStartTime.Location = New System.Drawing.Point(97, 163)
        Me.txtdteStartTime.MaxLength = 50
        Me.txtdteStartTime.Name = "txtdteStartTime"
        Me.txtdteStartTime.Size = New System.Drawing.Size(83, 21)
        Me.txtdteStartTime.TabIndex = 56
        Me.txtdteStartTime.Visible = False
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(23, 163)
        Me.txtSource.MaxLength = 50
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(50, 21)
        Me.txtSource.TabIndex = 57
        Me.txtSource.Visible = False
        '
        'txtPatientZipCode
        '
        Me.txtPatientZipCode.Location = New System.Drawing.Point(63, 55)
        Me.txtPatientZipCode.MaxLength = 5
        Me.txtPatientZipCode.Name = "txtPatientZipCode"
        Me.txtPatientZipCode.Size = New System.Drawing.Size(85, 21)
        Me.txtPatientZipCode.TabIndex = 5
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(339, 163)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "CANCEL"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(228, 163)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 30)
        Me.btnUpdate.TabIndex = 12
        Me.btnUpdate.Text = "SAVE"
        '
        'frmAddPatientQuick
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 205)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtPatientZipCode)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.txtdteStartTime)
        Me.Controls.Add(Me.txtPatientNumber)
        Me.Controls.Add(Me.lblPatient)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.txtWorkExtension)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtWPhone)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtCPhone)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtHPhone)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboPatientCity)
        Me.Controls.Add(Me.txtPatientState)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtApt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtMI)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Name = "frmAddPatientQuick"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Quick Information"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboPatientCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtPatientState As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtApt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtWorkExtension As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtHPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtPatientNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents txtdteStartTime As System.Windows.Forms.TextBox
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents txtPatientZipCode As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
