<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddAppointmentWaiting
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddAppointmentWaiting))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.dtStart = New DevExpress.XtraEditors.DateEdit
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.cboHour = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboMinute = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboAMPM = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblPatient = New System.Windows.Forms.Label
        Me.lblResource = New System.Windows.Forms.Label
        Me.lblAppointmentType = New System.Windows.Forms.Label
        Me.lblRes = New System.Windows.Forms.Label
        Me.lblApptType = New System.Windows.Forms.Label
        Me.txtPatientId = New System.Windows.Forms.TextBox
        Me.txtResourceId = New System.Windows.Forms.TextBox
        Me.txtAppointmentTypeId = New System.Windows.Forms.TextBox
        Me.lblLocation = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtLocationId = New System.Windows.Forms.TextBox
        Me.txtWaitingListID = New System.Windows.Forms.TextBox
        CType(Me.dtStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboHour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMinute.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAMPM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(19, 115)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(91, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Start Date/Time:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(19, 141)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Appointment Time:"
        '
        'dtStart
        '
        Me.dtStart.EditValue = Nothing
        Me.dtStart.Location = New System.Drawing.Point(118, 112)
        Me.dtStart.Name = "dtStart"
        Me.dtStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.dtStart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dtStart.Size = New System.Drawing.Size(132, 20)
        Me.dtStart.TabIndex = 105
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(72, 184)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 107
        Me.btnUpdate.Tag = "MENU"
        Me.btnUpdate.Text = "Save"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(170, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 108
        Me.btnCancel.Tag = "MENU"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cboHour
        '
        Me.cboHour.Location = New System.Drawing.Point(118, 138)
        Me.cboHour.Name = "cboHour"
        Me.cboHour.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHour.Properties.DropDownRows = 12
        Me.cboHour.Properties.Items.AddRange(New Object() {"12", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11"})
        Me.cboHour.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboHour.Size = New System.Drawing.Size(40, 20)
        Me.cboHour.TabIndex = 109
        '
        'cboMinute
        '
        Me.cboMinute.Location = New System.Drawing.Point(164, 138)
        Me.cboMinute.Name = "cboMinute"
        Me.cboMinute.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMinute.Properties.DropDownRows = 12
        Me.cboMinute.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboMinute.Size = New System.Drawing.Size(40, 20)
        Me.cboMinute.TabIndex = 110
        '
        'cboAMPM
        '
        Me.cboAMPM.Location = New System.Drawing.Point(210, 138)
        Me.cboAMPM.Name = "cboAMPM"
        Me.cboAMPM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAMPM.Properties.DropDownRows = 12
        Me.cboAMPM.Properties.Items.AddRange(New Object() {"AM", "PM"})
        Me.cboAMPM.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cboAMPM.Size = New System.Drawing.Size(40, 20)
        Me.cboAMPM.TabIndex = 111
        '
        'lblPatient
        '
        Me.lblPatient.AutoSize = True
        Me.lblPatient.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatient.Location = New System.Drawing.Point(14, 9)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(51, 17)
        Me.lblPatient.TabIndex = 112
        Me.lblPatient.Text = "Patient"
        '
        'lblResource
        '
        Me.lblResource.AutoSize = True
        Me.lblResource.Location = New System.Drawing.Point(53, 65)
        Me.lblResource.Name = "lblResource"
        Me.lblResource.Size = New System.Drawing.Size(56, 13)
        Me.lblResource.TabIndex = 113
        Me.lblResource.Text = "Resource"
        '
        'lblAppointmentType
        '
        Me.lblAppointmentType.AutoSize = True
        Me.lblAppointmentType.Location = New System.Drawing.Point(13, 87)
        Me.lblAppointmentType.Name = "lblAppointmentType"
        Me.lblAppointmentType.Size = New System.Drawing.Size(96, 13)
        Me.lblAppointmentType.TabIndex = 114
        Me.lblAppointmentType.Text = "Appointment Type"
        '
        'lblRes
        '
        Me.lblRes.AutoSize = True
        Me.lblRes.Location = New System.Drawing.Point(115, 65)
        Me.lblRes.Name = "lblRes"
        Me.lblRes.Size = New System.Drawing.Size(56, 13)
        Me.lblRes.TabIndex = 115
        Me.lblRes.Text = "Resource"
        '
        'lblApptType
        '
        Me.lblApptType.AutoSize = True
        Me.lblApptType.Location = New System.Drawing.Point(115, 87)
        Me.lblApptType.Name = "lblApptType"
        Me.lblApptType.Size = New System.Drawing.Size(53, 13)
        Me.lblApptType.TabIndex = 116
        Me.lblApptType.Text = "ApptType"
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(6, 160)
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(40, 20)
        Me.txtPatientId.TabIndex = 117
        Me.txtPatientId.Visible = False
        '
        'txtResourceId
        '
        Me.txtResourceId.Location = New System.Drawing.Point(6, 184)
        Me.txtResourceId.Name = "txtResourceId"
        Me.txtResourceId.Size = New System.Drawing.Size(40, 20)
        Me.txtResourceId.TabIndex = 118
        Me.txtResourceId.Visible = False
        '
        'txtAppointmentTypeId
        '
        Me.txtAppointmentTypeId.Location = New System.Drawing.Point(6, 210)
        Me.txtAppointmentTypeId.Name = "txtAppointmentTypeId"
        Me.txtAppointmentTypeId.Size = New System.Drawing.Size(40, 20)
        Me.txtAppointmentTypeId.TabIndex = 119
        Me.txtAppointmentTypeId.Visible = False
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(115, 43)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(48, 13)
        Me.lblLocation.TabIndex = 121
        Me.lblLocation.Text = "Location"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(58, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "Location:"
        '
        'txtLocationId
        '
        Me.txtLocationId.Location = New System.Drawing.Point(229, 12)
        Me.txtLocationId.Name = "txtLocationId"
        Me.txtLocationId.Size = New System.Drawing.Size(30, 20)
        Me.txtLocationId.TabIndex = 122
        Me.txtLocationId.Visible = False
        '
        'txtWaitingListID
        '
        Me.txtWaitingListID.Location = New System.Drawing.Point(229, 40)
        Me.txtWaitingListID.Name = "txtWaitingListID"
        Me.txtWaitingListID.Size = New System.Drawing.Size(30, 20)
        Me.txtWaitingListID.TabIndex = 123
        Me.txtWaitingListID.Visible = False
        '
        'frmAddAppointmentWaiting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(271, 235)
        Me.Controls.Add(Me.txtWaitingListID)
        Me.Controls.Add(Me.txtLocationId)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtAppointmentTypeId)
        Me.Controls.Add(Me.txtResourceId)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.lblApptType)
        Me.Controls.Add(Me.lblRes)
        Me.Controls.Add(Me.lblAppointmentType)
        Me.Controls.Add(Me.lblResource)
        Me.Controls.Add(Me.lblPatient)
        Me.Controls.Add(Me.cboAMPM)
        Me.Controls.Add(Me.cboMinute)
        Me.Controls.Add(Me.cboHour)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.dtStart)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddAppointmentWaiting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Appointment"
        CType(Me.dtStart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboHour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMinute.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAMPM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cboHour As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboMinute As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboAMPM As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents lblResource As System.Windows.Forms.Label
    Friend WithEvents lblAppointmentType As System.Windows.Forms.Label
    Friend WithEvents lblRes As System.Windows.Forms.Label
    Friend WithEvents lblApptType As System.Windows.Forms.Label
    Friend WithEvents txtPatientId As System.Windows.Forms.TextBox
    Friend WithEvents txtResourceId As System.Windows.Forms.TextBox
    Friend WithEvents txtAppointmentTypeId As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLocationId As System.Windows.Forms.TextBox
    Friend WithEvents txtWaitingListID As System.Windows.Forms.TextBox
End Class
