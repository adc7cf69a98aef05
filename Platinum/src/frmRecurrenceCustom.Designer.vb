<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecurrenceCustom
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

    Friend WithEvents gcAppointmentTime As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents timeEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents timeStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents gcRecurrencePattern As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optYearly As System.Windows.Forms.RadioButton
    Friend WithEvents optMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents optWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optDaily As System.Windows.Forms.RadioButton
    Friend WithEvents gcRange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtStart As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dtEndBy As DevExpress.XtraEditors.DateEdit
    Friend WithEvents optEndBy As System.Windows.Forms.RadioButton
    Friend WithEvents optEndAfter As System.Windows.Forms.RadioButton
    Friend WithEvents optNoEndDate As System.Windows.Forms.RadioButton
    Friend WithEvents seOcurrences As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRecurrence As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK1 As System.Windows.Forms.Button
    Friend WithEvents gcDaily As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seDays As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents optWeekDay As System.Windows.Forms.RadioButton
    Friend WithEvents optEveryDays As System.Windows.Forms.RadioButton
    Friend WithEvents gcWeekly As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seWeeks As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ckSat As System.Windows.Forms.CheckBox
    Friend WithEvents ckFri As System.Windows.Forms.CheckBox
    Friend WithEvents ckThur As System.Windows.Forms.CheckBox
    Friend WithEvents ckWed As System.Windows.Forms.CheckBox
    Friend WithEvents ckTue As System.Windows.Forms.CheckBox
    Friend WithEvents ckMon As System.Windows.Forms.CheckBox
    Friend WithEvents ckSun As System.Windows.Forms.CheckBox
    Friend WithEvents gcMonthly As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents seMonthDays As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents seMonthMonths As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents optMonthNDay As System.Windows.Forms.RadioButton
    Friend WithEvents optMonthDay As System.Windows.Forms.RadioButton
    Friend WithEvents cboMonth1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents seMonth3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboMonth2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gcRemoveRecurrence As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnCancelRec As System.Windows.Forms.Button
    Friend WithEvents btnUpdateCancelRec As System.Windows.Forms.Button
    Friend WithEvents ckEndofSeries As System.Windows.Forms.CheckBox
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents optDeleteOne As System.Windows.Forms.RadioButton
    Friend WithEvents optDeleteFromTo As System.Windows.Forms.RadioButton
    Friend WithEvents optDeleteAllFuture As System.Windows.Forms.RadioButton
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents optDeleteAll As System.Windows.Forms.RadioButton
    Friend WithEvents gcYearly As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboYearly3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboYearly2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboYearlyMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboYearly1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents seYearlyDay As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents optYearly0 As System.Windows.Forms.RadioButton
    Friend WithEvents optYearlyEvery As System.Windows.Forms.RadioButton
    Friend WithEvents txtApptStartDate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
End Class
