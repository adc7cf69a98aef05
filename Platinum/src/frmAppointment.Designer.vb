<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppointment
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtAppointmentId = New System.Windows.Forms.TextBox
        Me.lbl_txtAppointmentId = New System.Windows.Forms.Label
        Me.txtPatient = New System.Windows.Forms.TextBox
        Me.lbl_txtPatient = New System.Windows.Forms.Label
        Me.txtStartDateTime = New System.Windows.Forms.TextBox
        Me.lbl_txtStartDateTime = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.lbl_txtType = New System.Windows.Forms.Label
        Me.txtLocationName = New System.Windows.Forms.TextBox
        Me.lbl_txtLocationName = New System.Windows.Forms.Label
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.lbl_txtDuration = New System.Windows.Forms.Label
        Me.txtProvider = New System.Windows.Forms.TextBox
        Me.lbl_txtProvider = New System.Windows.Forms.Label
        Me.txtLocationId = New System.Windows.Forms.TextBox
        Me.lbl_txtLocationId = New System.Windows.Forms.Label
        Me.txtChair = New System.Windows.Forms.TextBox
        Me.lbl_txtChair = New System.Windows.Forms.Label
        Me.cbDaily = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeekDays = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeekFinish = New DevExpress.XtraEditors.CheckEdit
        Me.txtEvery = New System.Windows.Forms.TextBox
        Me.lbl_txtEvery = New System.Windows.Forms.Label
        Me.lbl1 = New System.Windows.Forms.Label
        Me.RBmonths = New System.Windows.Forms.RadioButton
        Me.cmbMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lbl_cmbMonth = New System.Windows.Forms.Label
        Me.RBoccur = New System.Windows.Forms.RadioButton
        Me.txtOccur = New System.Windows.Forms.TextBox
        Me.lbl_txtOccur = New System.Windows.Forms.Label
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.lbl_dtpEnd = New System.Windows.Forms.Label
        Me.cbWeek1 = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeek2 = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeek3 = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeek4 = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeek5 = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeek6 = New DevExpress.XtraEditors.CheckEdit
        Me.cbWeek7 = New DevExpress.XtraEditors.CheckEdit
        Me.RBType1 = New System.Windows.Forms.RadioButton
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit1 = New System.Windows.Forms.Label
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit2 = New System.Windows.Forms.Label
        Me.RBType2 = New System.Windows.Forms.RadioButton
        Me.edWeek = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lbl_edWeek = New System.Windows.Forms.Label
        Me.cmbDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lbl_cmbDay = New System.Windows.Forms.Label
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit4 = New System.Windows.Forms.Label
        Me.RBYear1 = New System.Windows.Forms.RadioButton
        Me.TextEdit8 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit8 = New System.Windows.Forms.Label
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit3 = New System.Windows.Forms.Label
        Me.RBYear2 = New System.Windows.Forms.RadioButton
        Me.TextEdit5 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit5 = New System.Windows.Forms.Label
        Me.TextEdit6 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit6 = New System.Windows.Forms.Label
        Me.TextEdit7 = New DevExpress.XtraEditors.TextEdit
        Me.lbl_TextEdit7 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lbl_btnOK = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtAppointmentId
        '
        Me.lbl_txtAppointmentId.Location = New System.Drawing.Point(12, 15)
        Me.lbl_txtAppointmentId.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtAppointmentId.Text = "Appointment #"
        Me.txtAppointmentId.Location = New System.Drawing.Point(128, 12)
        Me.txtAppointmentId.Name = "txtAppointmentId"
        Me.txtAppointmentId.Size = New System.Drawing.Size(180, 20)
        '
        'txtPatient
        '
        Me.lbl_txtPatient.Location = New System.Drawing.Point(12, 41)
        Me.lbl_txtPatient.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtPatient.Text = "Patient"
        Me.txtPatient.Location = New System.Drawing.Point(128, 38)
        Me.txtPatient.Name = "txtPatient"
        Me.txtPatient.Size = New System.Drawing.Size(180, 20)
        '
        'txtStartDateTime
        '
        Me.lbl_txtStartDateTime.Location = New System.Drawing.Point(12, 67)
        Me.lbl_txtStartDateTime.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtStartDateTime.Text = "Start"
        Me.txtStartDateTime.Location = New System.Drawing.Point(128, 64)
        Me.txtStartDateTime.Name = "txtStartDateTime"
        Me.txtStartDateTime.Size = New System.Drawing.Size(180, 20)
        '
        'txtType
        '
        Me.lbl_txtType.Location = New System.Drawing.Point(12, 93)
        Me.lbl_txtType.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtType.Text = "Type"
        Me.txtType.Location = New System.Drawing.Point(128, 90)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(180, 20)
        '
        'txtLocationName
        '
        Me.lbl_txtLocationName.Location = New System.Drawing.Point(12, 119)
        Me.lbl_txtLocationName.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtLocationName.Text = "Location"
        Me.txtLocationName.Location = New System.Drawing.Point(128, 116)
        Me.txtLocationName.Name = "txtLocationName"
        Me.txtLocationName.Size = New System.Drawing.Size(180, 20)
        '
        'txtDuration
        '
        Me.lbl_txtDuration.Location = New System.Drawing.Point(12, 145)
        Me.lbl_txtDuration.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtDuration.Text = "Duration"
        Me.txtDuration.Location = New System.Drawing.Point(128, 142)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(180, 20)
        '
        'txtProvider
        '
        Me.lbl_txtProvider.Location = New System.Drawing.Point(12, 171)
        Me.lbl_txtProvider.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtProvider.Text = "Provider"
        Me.txtProvider.Location = New System.Drawing.Point(128, 168)
        Me.txtProvider.Name = "txtProvider"
        Me.txtProvider.Size = New System.Drawing.Size(180, 20)
        '
        'txtLocationId
        '
        Me.lbl_txtLocationId.Location = New System.Drawing.Point(12, 197)
        Me.lbl_txtLocationId.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtLocationId.Text = "Location #"
        Me.txtLocationId.Location = New System.Drawing.Point(128, 194)
        Me.txtLocationId.Name = "txtLocationId"
        Me.txtLocationId.Size = New System.Drawing.Size(180, 20)
        '
        'txtChair
        '
        Me.lbl_txtChair.Location = New System.Drawing.Point(12, 223)
        Me.lbl_txtChair.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtChair.Text = "Chair"
        Me.txtChair.Location = New System.Drawing.Point(128, 220)
        Me.txtChair.Name = "txtChair"
        Me.txtChair.Size = New System.Drawing.Size(180, 20)
        '
        'cbDaily
        '
        Me.cbDaily.Location = New System.Drawing.Point(12, 246)
        Me.cbDaily.Name = "cbDaily"
        Me.cbDaily.Size = New System.Drawing.Size(296, 20)
        Me.cbDaily.Properties.Caption = "Daily"
        '
        'cbWeekDays
        '
        Me.cbWeekDays.Location = New System.Drawing.Point(12, 272)
        Me.cbWeekDays.Name = "cbWeekDays"
        Me.cbWeekDays.Size = New System.Drawing.Size(296, 20)
        Me.cbWeekDays.Properties.Caption = "Every weekday"
        '
        'cbWeekFinish
        '
        Me.cbWeekFinish.Location = New System.Drawing.Point(12, 298)
        Me.cbWeekFinish.Name = "cbWeekFinish"
        Me.cbWeekFinish.Size = New System.Drawing.Size(296, 20)
        Me.cbWeekFinish.Properties.Caption = "Every weekend day"
        '
        'txtEvery
        '
        Me.lbl_txtEvery.Location = New System.Drawing.Point(12, 327)
        Me.lbl_txtEvery.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtEvery.Text = "Every"
        Me.txtEvery.Location = New System.Drawing.Point(128, 324)
        Me.txtEvery.Name = "txtEvery"
        Me.txtEvery.Size = New System.Drawing.Size(180, 20)
        '
        'lbl1
        '
        Me.lbl1.Location = New System.Drawing.Point(12, 350)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(296, 20)
        '
        'RBmonths
        '
        Me.RBmonths.Location = New System.Drawing.Point(12, 376)
        Me.RBmonths.Name = "RBmonths"
        Me.RBmonths.Size = New System.Drawing.Size(296, 20)
        Me.RBmonths.Text = "End after months"
        '
        'cmbMonth
        '
        Me.lbl_cmbMonth.Location = New System.Drawing.Point(12, 405)
        Me.lbl_cmbMonth.Size = New System.Drawing.Size(110, 20)
        Me.lbl_cmbMonth.Text = "Months"
        Me.cmbMonth.Location = New System.Drawing.Point(128, 402)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(180, 20)
        '
        'RBoccur
        '
        Me.RBoccur.Location = New System.Drawing.Point(332, 12)
        Me.RBoccur.Name = "RBoccur"
        Me.RBoccur.Size = New System.Drawing.Size(296, 20)
        Me.RBoccur.Text = "End after occurrences"
        '
        'txtOccur
        '
        Me.lbl_txtOccur.Location = New System.Drawing.Point(332, 41)
        Me.lbl_txtOccur.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtOccur.Text = "Occurrences"
        Me.txtOccur.Location = New System.Drawing.Point(448, 38)
        Me.txtOccur.Name = "txtOccur"
        Me.txtOccur.Size = New System.Drawing.Size(180, 20)
        '
        'dtpEnd
        '
        Me.lbl_dtpEnd.Location = New System.Drawing.Point(332, 67)
        Me.lbl_dtpEnd.Size = New System.Drawing.Size(110, 20)
        Me.lbl_dtpEnd.Text = "End by"
        Me.dtpEnd.Location = New System.Drawing.Point(448, 64)
        Me.dtpEnd.Name = "dtpEnd"
        Me.dtpEnd.Size = New System.Drawing.Size(180, 20)
        '
        'cbWeek1
        '
        Me.cbWeek1.Location = New System.Drawing.Point(332, 90)
        Me.cbWeek1.Name = "cbWeek1"
        Me.cbWeek1.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek1.Properties.Caption = "Sunday"
        '
        'cbWeek2
        '
        Me.cbWeek2.Location = New System.Drawing.Point(332, 116)
        Me.cbWeek2.Name = "cbWeek2"
        Me.cbWeek2.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek2.Properties.Caption = "Monday"
        '
        'cbWeek3
        '
        Me.cbWeek3.Location = New System.Drawing.Point(332, 142)
        Me.cbWeek3.Name = "cbWeek3"
        Me.cbWeek3.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek3.Properties.Caption = "Tuesday"
        '
        'cbWeek4
        '
        Me.cbWeek4.Location = New System.Drawing.Point(332, 168)
        Me.cbWeek4.Name = "cbWeek4"
        Me.cbWeek4.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek4.Properties.Caption = "Wednesday"
        '
        'cbWeek5
        '
        Me.cbWeek5.Location = New System.Drawing.Point(332, 194)
        Me.cbWeek5.Name = "cbWeek5"
        Me.cbWeek5.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek5.Properties.Caption = "Thursday"
        '
        'cbWeek6
        '
        Me.cbWeek6.Location = New System.Drawing.Point(332, 220)
        Me.cbWeek6.Name = "cbWeek6"
        Me.cbWeek6.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek6.Properties.Caption = "Friday"
        '
        'cbWeek7
        '
        Me.cbWeek7.Location = New System.Drawing.Point(332, 246)
        Me.cbWeek7.Name = "cbWeek7"
        Me.cbWeek7.Size = New System.Drawing.Size(296, 20)
        Me.cbWeek7.Properties.Caption = "Saturday"
        '
        'RBType1
        '
        Me.RBType1.Location = New System.Drawing.Point(332, 272)
        Me.RBType1.Name = "RBType1"
        Me.RBType1.Size = New System.Drawing.Size(296, 20)
        Me.RBType1.Text = "Day"
        '
        'TextEdit1
        '
        Me.lbl_TextEdit1.Location = New System.Drawing.Point(332, 301)
        Me.lbl_TextEdit1.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit1.Text = "Day"
        Me.TextEdit1.Location = New System.Drawing.Point(448, 298)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Size = New System.Drawing.Size(180, 20)
        '
        'TextEdit2
        '
        Me.lbl_TextEdit2.Location = New System.Drawing.Point(332, 327)
        Me.lbl_TextEdit2.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit2.Text = "Of every (months)"
        Me.TextEdit2.Location = New System.Drawing.Point(448, 324)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Size = New System.Drawing.Size(180, 20)
        '
        'RBType2
        '
        Me.RBType2.Location = New System.Drawing.Point(332, 350)
        Me.RBType2.Name = "RBType2"
        Me.RBType2.Size = New System.Drawing.Size(296, 20)
        Me.RBType2.Text = "The"
        '
        'edWeek
        '
        Me.lbl_edWeek.Location = New System.Drawing.Point(332, 379)
        Me.lbl_edWeek.Size = New System.Drawing.Size(110, 20)
        Me.lbl_edWeek.Text = "Week"
        Me.edWeek.Location = New System.Drawing.Point(448, 376)
        Me.edWeek.Name = "edWeek"
        Me.edWeek.Size = New System.Drawing.Size(180, 20)
        '
        'cmbDay
        '
        Me.lbl_cmbDay.Location = New System.Drawing.Point(332, 405)
        Me.lbl_cmbDay.Size = New System.Drawing.Size(110, 20)
        Me.lbl_cmbDay.Text = "Day"
        Me.cmbDay.Location = New System.Drawing.Point(448, 402)
        Me.cmbDay.Name = "cmbDay"
        Me.cmbDay.Size = New System.Drawing.Size(180, 20)
        '
        'TextEdit4
        '
        Me.lbl_TextEdit4.Location = New System.Drawing.Point(652, 15)
        Me.lbl_TextEdit4.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit4.Text = "Of every (months)"
        Me.TextEdit4.Location = New System.Drawing.Point(768, 12)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Size = New System.Drawing.Size(180, 20)
        '
        'RBYear1
        '
        Me.RBYear1.Location = New System.Drawing.Point(652, 38)
        Me.RBYear1.Name = "RBYear1"
        Me.RBYear1.Size = New System.Drawing.Size(296, 20)
        Me.RBYear1.Text = "Every"
        '
        'TextEdit8
        '
        Me.lbl_TextEdit8.Location = New System.Drawing.Point(652, 67)
        Me.lbl_TextEdit8.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit8.Text = "Month"
        Me.TextEdit8.Location = New System.Drawing.Point(768, 64)
        Me.TextEdit8.Name = "TextEdit8"
        Me.TextEdit8.Size = New System.Drawing.Size(180, 20)
        '
        'TextEdit3
        '
        Me.lbl_TextEdit3.Location = New System.Drawing.Point(652, 93)
        Me.lbl_TextEdit3.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit3.Text = "Day"
        Me.TextEdit3.Location = New System.Drawing.Point(768, 90)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Size = New System.Drawing.Size(180, 20)
        '
        'RBYear2
        '
        Me.RBYear2.Location = New System.Drawing.Point(652, 116)
        Me.RBYear2.Name = "RBYear2"
        Me.RBYear2.Size = New System.Drawing.Size(296, 20)
        Me.RBYear2.Text = "The"
        '
        'TextEdit5
        '
        Me.lbl_TextEdit5.Location = New System.Drawing.Point(652, 145)
        Me.lbl_TextEdit5.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit5.Text = "Week"
        Me.TextEdit5.Location = New System.Drawing.Point(768, 142)
        Me.TextEdit5.Name = "TextEdit5"
        Me.TextEdit5.Size = New System.Drawing.Size(180, 20)
        '
        'TextEdit6
        '
        Me.lbl_TextEdit6.Location = New System.Drawing.Point(652, 171)
        Me.lbl_TextEdit6.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit6.Text = "Day"
        Me.TextEdit6.Location = New System.Drawing.Point(768, 168)
        Me.TextEdit6.Name = "TextEdit6"
        Me.TextEdit6.Size = New System.Drawing.Size(180, 20)
        '
        'TextEdit7
        '
        Me.lbl_TextEdit7.Location = New System.Drawing.Point(652, 197)
        Me.lbl_TextEdit7.Size = New System.Drawing.Size(110, 20)
        Me.lbl_TextEdit7.Text = "Of month"
        Me.TextEdit7.Location = New System.Drawing.Point(768, 194)
        Me.TextEdit7.Name = "TextEdit7"
        Me.TextEdit7.Size = New System.Drawing.Size(180, 20)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(782, 436)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 25)
        Me.btnOK.Text = "&OK"
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(868, 436)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'frmAppointment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(960, 476)
        Me.Controls.Add(Me.lbl_txtAppointmentId)
        Me.Controls.Add(Me.txtAppointmentId)
        Me.Controls.Add(Me.lbl_txtPatient)
        Me.Controls.Add(Me.txtPatient)
        Me.Controls.Add(Me.lbl_txtStartDateTime)
        Me.Controls.Add(Me.txtStartDateTime)
        Me.Controls.Add(Me.lbl_txtType)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.lbl_txtLocationName)
        Me.Controls.Add(Me.txtLocationName)
        Me.Controls.Add(Me.lbl_txtDuration)
        Me.Controls.Add(Me.txtDuration)
        Me.Controls.Add(Me.lbl_txtProvider)
        Me.Controls.Add(Me.txtProvider)
        Me.Controls.Add(Me.lbl_txtLocationId)
        Me.Controls.Add(Me.txtLocationId)
        Me.Controls.Add(Me.lbl_txtChair)
        Me.Controls.Add(Me.txtChair)
        Me.Controls.Add(Me.cbDaily)
        Me.Controls.Add(Me.cbWeekDays)
        Me.Controls.Add(Me.cbWeekFinish)
        Me.Controls.Add(Me.lbl_txtEvery)
        Me.Controls.Add(Me.txtEvery)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.RBmonths)
        Me.Controls.Add(Me.lbl_cmbMonth)
        Me.Controls.Add(Me.cmbMonth)
        Me.Controls.Add(Me.RBoccur)
        Me.Controls.Add(Me.lbl_txtOccur)
        Me.Controls.Add(Me.txtOccur)
        Me.Controls.Add(Me.lbl_dtpEnd)
        Me.Controls.Add(Me.dtpEnd)
        Me.Controls.Add(Me.cbWeek1)
        Me.Controls.Add(Me.cbWeek2)
        Me.Controls.Add(Me.cbWeek3)
        Me.Controls.Add(Me.cbWeek4)
        Me.Controls.Add(Me.cbWeek5)
        Me.Controls.Add(Me.cbWeek6)
        Me.Controls.Add(Me.cbWeek7)
        Me.Controls.Add(Me.RBType1)
        Me.Controls.Add(Me.lbl_TextEdit1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.lbl_TextEdit2)
        Me.Controls.Add(Me.TextEdit2)
        Me.Controls.Add(Me.RBType2)
        Me.Controls.Add(Me.lbl_edWeek)
        Me.Controls.Add(Me.edWeek)
        Me.Controls.Add(Me.lbl_cmbDay)
        Me.Controls.Add(Me.cmbDay)
        Me.Controls.Add(Me.lbl_TextEdit4)
        Me.Controls.Add(Me.TextEdit4)
        Me.Controls.Add(Me.RBYear1)
        Me.Controls.Add(Me.lbl_TextEdit8)
        Me.Controls.Add(Me.TextEdit8)
        Me.Controls.Add(Me.lbl_TextEdit3)
        Me.Controls.Add(Me.TextEdit3)
        Me.Controls.Add(Me.RBYear2)
        Me.Controls.Add(Me.lbl_TextEdit5)
        Me.Controls.Add(Me.TextEdit5)
        Me.Controls.Add(Me.lbl_TextEdit6)
        Me.Controls.Add(Me.TextEdit6)
        Me.Controls.Add(Me.lbl_TextEdit7)
        Me.Controls.Add(Me.TextEdit7)
        Me.Controls.Add(Me.lbl_btnOK)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppointment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Appointment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_txtAppointmentId As System.Windows.Forms.Label
    Friend WithEvents txtAppointmentId As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPatient As System.Windows.Forms.Label
    Friend WithEvents txtPatient As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtStartDateTime As System.Windows.Forms.Label
    Friend WithEvents txtStartDateTime As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtType As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtLocationName As System.Windows.Forms.Label
    Friend WithEvents txtLocationName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDuration As System.Windows.Forms.Label
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtProvider As System.Windows.Forms.Label
    Friend WithEvents txtProvider As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtLocationId As System.Windows.Forms.Label
    Friend WithEvents txtLocationId As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtChair As System.Windows.Forms.Label
    Friend WithEvents txtChair As System.Windows.Forms.TextBox
    Friend WithEvents cbDaily As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeekDays As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeekFinish As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lbl_txtEvery As System.Windows.Forms.Label
    Friend WithEvents txtEvery As System.Windows.Forms.TextBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents RBmonths As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_cmbMonth As System.Windows.Forms.Label
    Friend WithEvents cmbMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents RBoccur As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_txtOccur As System.Windows.Forms.Label
    Friend WithEvents txtOccur As System.Windows.Forms.TextBox
    Friend WithEvents lbl_dtpEnd As System.Windows.Forms.Label
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents cbWeek1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeek2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeek3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeek4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeek5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeek6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbWeek7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RBType1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_TextEdit1 As System.Windows.Forms.Label
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_TextEdit2 As System.Windows.Forms.Label
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RBType2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_edWeek As System.Windows.Forms.Label
    Friend WithEvents edWeek As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbl_cmbDay As System.Windows.Forms.Label
    Friend WithEvents cmbDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbl_TextEdit4 As System.Windows.Forms.Label
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RBYear1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_TextEdit8 As System.Windows.Forms.Label
    Friend WithEvents TextEdit8 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_TextEdit3 As System.Windows.Forms.Label
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RBYear2 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_TextEdit5 As System.Windows.Forms.Label
    Friend WithEvents TextEdit5 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_TextEdit6 As System.Windows.Forms.Label
    Friend WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_TextEdit7 As System.Windows.Forms.Label
    Friend WithEvents TextEdit7 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lbl_btnOK As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
