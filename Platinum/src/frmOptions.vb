' Declares the controls of a tabbed settings form as Friend WithEvents fields, plus three private
' fields: a data set, a SQL Server data adapter and a Boolean flag. The form is a DevExpress tab
' control whose pages hold DevExpress group controls, and those hold standard Windows Forms
' inputs. The Partial keyword and the DesignerGenerated attribute let this declaration merge with
' the other parts of frmOptions when compiled. No field here is given a value, so each one holds
' Nothing until it is assigned. Because the fields are WithEvents, any method whose Handles clause
' names one of them is connected when the field is assigned and disconnected when the field is
' cleared.
Imports System.Data.SqlClient
Imports Ionic.Zip

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these controls, not just
    ''' the form itself. Renaming one therefore means updating every reference to it across the
    ''' project.
    ''' </summary>
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    ''' <summary>
    ''' The XtraTabPage fields below are pages of this control only once they are added to its
    ''' TabPages collection. Declaring them does not do that.
    ''' </summary>
    Friend WithEvents tabOptions As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabGeneral As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabAppointments As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpBusinessType As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Windows Forms radio buttons uncheck each other automatically only when they share one parent
    ''' control. Moving optOther or optMedical into a different container silently breaks the
    ''' pairing.
    ''' </summary>
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents optMedical As System.Windows.Forms.RadioButton
    Friend WithEvents grpAppointmentGridLayout As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' dtpEnd and dtpStart are independent pickers. Any rule that the end must fall after the start
    ''' has to be checked by code that reads both Value properties.
    ''' </summary>
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' When nothing is chosen, a ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing.
    ''' Code that converts the selection to a number must handle that case first.
    ''' </summary>
    Friend WithEvents cboInterval As System.Windows.Forms.ComboBox
    Friend WithEvents grpCustomWeek As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' These seven check boxes each keep their own Checked state, and none is linked to another.
    ''' Code that builds a custom week has to read every one of them.
    ''' </summary>
    Friend WithEvents ckSun As System.Windows.Forms.CheckBox
    Friend WithEvents ckSat As System.Windows.Forms.CheckBox
    Friend WithEvents ckFri As System.Windows.Forms.CheckBox
    Friend WithEvents ckThur As System.Windows.Forms.CheckBox
    Friend WithEvents ckWed As System.Windows.Forms.CheckBox
    Friend WithEvents ckTue As System.Windows.Forms.CheckBox
    Friend WithEvents ckMon As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Like the other start and end pairs on this form, these two pickers do not constrain each
    ''' other.
    ''' </summary>
    Friend WithEvents dtpWorkEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpWorkStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpServer As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' The default DropDownStyle of a ComboBox is DropDown, which lets the user type text that
    ''' matches no item. Text and SelectedItem can therefore disagree.
    ''' </summary>
    Friend WithEvents cboServers As System.Windows.Forms.ComboBox
    Friend WithEvents txtLoginUser As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TextBox returns its plain text through Text whatever PasswordChar is set to. Anything that
    ''' logs or displays this value exposes what was typed.
    ''' </summary>
    Friend WithEvents txtLoginPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnTestLogin As System.Windows.Forms.Button
    Friend WithEvents grpUser As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ckPasswordExpires As System.Windows.Forms.CheckBox
    Friend WithEvents ckUserMustLogin As System.Windows.Forms.CheckBox
    Friend WithEvents grpCustomerNumbers As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckAutoGeneratePatientNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents btnGetSQLServers As System.Windows.Forms.Button
    Friend WithEvents txtAssignedServer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' cboLogoutMinutes and cboExpireDays hold items as Object. Converting their Text to a number
    ''' fails on an empty or non-numeric entry unless it is parsed with TryParse.
    ''' </summary>
    Friend WithEvents cboLogoutMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ckAutoLogoutUsers As System.Windows.Forms.CheckBox
    Friend WithEvents cboExpireDays As System.Windows.Forms.ComboBox
    Friend WithEvents btnPatientNumbers As System.Windows.Forms.Button
    Friend WithEvents lblPatientNumberPattern As System.Windows.Forms.Label
    Friend WithEvents txtPatientNumberPattern As System.Windows.Forms.TextBox
    Friend WithEvents btn As System.Windows.Forms.Button
    ''' <summary>
    ''' A single ToolTip component stores separate text for each control, assigned through
    ''' SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents gcUserDefined As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckEnableUserDefinedFields As System.Windows.Forms.CheckBox
    Friend WithEvents gcAppointmentCategories As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' The grid's columns are the four DataGridViewTextBoxColumn fields declared further down.
    ''' </summary>
    Friend WithEvents dgvCategories As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A DevExpress ColorEdit exposes its value through EditValue, an Object that can be Nothing
    ''' when no color is set.
    ''' </summary>
    Friend WithEvents cboColor As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents btnAddColor As System.Windows.Forms.Button
    ''' <summary>
    ''' Text on a TextBox is a String, so an empty box yields an empty string rather than zero.
    ''' Convert it with a check before using it as a key.
    ''' </summary>
    Friend WithEvents txtAppointmentCategoryId As System.Windows.Forms.TextBox
    Friend WithEvents cboCategoryMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents cboCategoryHours As System.Windows.Forms.ComboBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ckEnforceAppointmentTypeDurations As System.Windows.Forms.CheckBox
    Friend WithEvents gcAppointmentOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optF4 As System.Windows.Forms.RadioButton
    Friend WithEvents optUnRestricted As System.Windows.Forms.RadioButton
    Friend WithEvents ckDragAppointmentsResources As System.Windows.Forms.CheckBox
    Friend WithEvents ckDragAppointments As System.Windows.Forms.CheckBox
    Friend WithEvents optRestricted As System.Windows.Forms.RadioButton
    Friend WithEvents ckAllowResizing As System.Windows.Forms.CheckBox
    Friend WithEvents ckDefaultAppointmentType As System.Windows.Forms.CheckBox
    Friend WithEvents gcSpellchecker As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optOnDemand As System.Windows.Forms.RadioButton
    Friend WithEvents optAsYouType As System.Windows.Forms.RadioButton
    Friend WithEvents tabFiles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcNotes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNotesPath As System.Windows.Forms.TextBox
    Friend WithEvents optMapped As System.Windows.Forms.RadioButton
    Friend WithEvents optUNC As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' SelectedPath holds the user's choice only after ShowDialog returns DialogResult.OK. On
    ''' Cancel it keeps its previous value.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnBrowseFolder As System.Windows.Forms.Button
    Friend WithEvents ckDisplayPhoneOnAppt As System.Windows.Forms.CheckBox
    Friend WithEvents ckDisplayAddrOnAppt As System.Windows.Forms.CheckBox
    Friend WithEvents gcCompanyAddress As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyAddr As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' What a MaskedTextBox returns in Text depends on TextMaskFormat: it can include or drop the
    ''' literal and prompt characters. MaskCompleted reports whether every required position is
    ''' filled, which an empty-looking phone or fax box may not be.
    ''' </summary>
    Friend WithEvents txtCompanyFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyPhone As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' One ErrorProvider can flag many controls at once. Calling SetError with an empty string
    ''' clears the icon for that control.
    ''' </summary>
    Friend WithEvents ErrorProviderOptions As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents ckDisplayCategory As System.Windows.Forms.CheckBox
    Friend WithEvents gcApptStatusFlags As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ckAlertCancelled As System.Windows.Forms.CheckBox
    Friend WithEvents ckAlertNoShow As System.Windows.Forms.CheckBox
    Friend WithEvents txtNoShowAlert As System.Windows.Forms.TextBox
    Friend WithEvents txtCancelAlert As System.Windows.Forms.TextBox
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnBrowseFolderImages As System.Windows.Forms.Button
    Friend WithEvents optImageMapped As System.Windows.Forms.RadioButton
    Friend WithEvents optImageUNC As System.Windows.Forms.RadioButton
    Friend WithEvents txtImagesPath As System.Windows.Forms.TextBox
    Friend WithEvents tabEmailOptions As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents gcEmailOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' DevExpress ComboBoxEdit returns its choice through EditValue as an Object, which may be
    ''' Nothing or a string. A day count must be converted before use.
    ''' </summary>
    Friend WithEvents cboSecondEmailDays As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFirstEmailDays As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ckEmailsEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtWorkstation As System.Windows.Forms.TextBox
    Friend WithEvents gcEmailSettings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDisclaimer As System.Windows.Forms.TextBox
    Friend WithEvents btnTestSettings As System.Windows.Forms.Button
    Friend WithEvents ckAllowReply As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TimeEdit keeps its value as a DateTime whose date part has no meaning for a time of day, so
    ''' comparisons should use TimeOfDay only.
    ''' </summary>
    Friend WithEvents teSendEmails As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents txtEmailLicense As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtReplyEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents ckIncludeResource As System.Windows.Forms.CheckBox
    Friend WithEvents tabActivationCode As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtProgramLicense As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents btnEnable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEnableEmailLicense As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSerialNumber As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcLicenses As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblLocations As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblTele As System.Windows.Forms.Label
    Friend WithEvents lblSMS As System.Windows.Forms.Label
    Friend WithEvents lblEmailReminders As System.Windows.Forms.Label
    Friend WithEvents lblViewers As System.Windows.Forms.Label
    Friend WithEvents lblScanners As System.Windows.Forms.Label
    Friend WithEvents lblUsers As System.Windows.Forms.Label
    Friend WithEvents lblResources As System.Windows.Forms.Label
    ''' <summary>
    ''' These are the grid's text box columns, in declaration order Id, Category, Minutes and
    ''' DefaultCategory. Their cells hold values as Object, so a number read from Minutes needs
    ''' conversion. When the grid is bound to a DataTable, a database null arrives as DBNull.Value,
    ''' not Nothing.
    ''' </summary>
    Friend WithEvents Id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Minutes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DefaultCategory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabDatabase As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseWorkstation As System.Windows.Forms.TextBox
    Friend WithEvents ckShowDatabaseWindowOnly As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The lunch pickers are declared alongside ckLunchSchedule, but their declarations do not tie
    ''' them to its Checked state.
    ''' </summary>
    Friend WithEvents dtpLunchEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLunchStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents ckLunchSchedule As System.Windows.Forms.CheckBox
    Friend WithEvents gcCanadianPostalCodes As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnAddCanadianpostalCodes As System.Windows.Forms.Button
    Friend WithEvents ckCanadianPostalCodes As System.Windows.Forms.CheckBox
    Friend WithEvents ckTravelAppointments As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so dsTemp is reachable only inside frmOptions.
    ''' It is Nothing until a data set is created and assigned.
    ''' </summary>
    Dim dsTemp As DataSet
    ''' <summary>
    ''' A SqlDataAdapter's Update sends only rows whose RowState is Added, Modified or Deleted. For
    ''' each kind of change present, it needs the matching InsertCommand, UpdateCommand or
    ''' DeleteCommand, or a SqlCommandBuilder attached to it; otherwise it throws
    ''' InvalidOperationException.
    ''' </summary>
    Dim daTemp As SqlDataAdapter
    ''' <summary>
    ''' A Boolean field starts as False, so bLoading reads False until code sets it.
    ''' </summary>
    Dim bLoading As Boolean

End Class
