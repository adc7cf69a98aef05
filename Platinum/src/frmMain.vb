' Declares the main window's fields: Windows Forms and DevExpress controls, menus, bars, grids and
' popups, typed datasets paired with binding sources and table adapters, two timers, and private
' fields for the current patient, appointment, search, layout, refresh and user context. Every
' field from scMain through BarButtonItem2 is Friend WithEvents. A handler declared with a Handles
' clause on one of them is attached when the field is assigned and detached when it is replaced or
' set to Nothing. No field here has an initializer, so each starts at its type's default (Nothing,
' False, zero or DateTime.MinValue) until assigned.
#Region " Imports "

Imports System.Data.SqlClient
Imports System.ComponentModel
Imports System.Threading
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports DevExpress.Utils.Drawing
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.SpellChecker
Imports Microsoft.Office.Interop
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports OSSMTP_Plus
Imports System.Security.Cryptography
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils.Gesture

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private and not WithEvents, so no Handles clause can bind to it. It is typed as the
    ''' IContainer interface, so any container implementation can be stored, and it stays Nothing
    ''' until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' One of three SplitContainer fields, with scSchedule and scInfo. Each exposes Panel1 and
    ''' Panel2, and SplitterDistance is measured in pixels from the left or top edge depending on
    ''' Orientation.
    ''' </summary>
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' Numbered names such as Label24 and MaskedTextBox8 carry no meaning of their own. Identify
    ''' each control's role by its assigned properties, not by its number.
    ''' </summary>
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents MaskedTextBox12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox13 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox14 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    ''' <summary>
    ''' A single ToolTip component holds tip text for any number of controls, each set through
    ''' SetToolTip, so this one field can cover the whole form.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Its two item fields, Remove and TabOrder, are plain ToolStripMenuItem fields whose Click
    ''' events can be bound by Handles. Which menu they appear in depends on which item collection
    ''' they are added to.
    ''' </summary>
    Friend WithEvents cmsUserDefined As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Remove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabOrder As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' One ErrorProvider can flag many controls, each with its own message set through SetError, so
    ''' validation across several tabs can share this field.
    ''' </summary>
    Friend WithEvents ErrorProviderMain As System.Windows.Forms.ErrorProvider
    Friend WithEvents scSchedule As System.Windows.Forms.SplitContainer
    Friend WithEvents scInfo As System.Windows.Forms.SplitContainer
    ''' <summary>
    ''' The TabPage fields declared here are tabPatientGeneral, tabPatientExtended, tabUserDefined,
    ''' tabPrescriptions and tabLabs. Each is a separate control, and a page only shows under this
    ''' TabControl if it is in its TabPages collection.
    ''' </summary>
    Friend WithEvents tabPatientInformation As System.Windows.Forms.TabControl
    Friend WithEvents tabPatientGeneral As System.Windows.Forms.TabPage
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' btnCancel/btnUpdate, btnCancel2/btnUpdate2, btnCancel3/btnUpdate3, btnUpdate4 and btnUpdate5
    ''' are distinct buttons. One handler can list several of them in its Handles clause, while a
    ''' handler naming only one will not run for the others.
    ''' </summary>
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnReferredBy As System.Windows.Forms.Button
    ''' <summary>
    ''' cboReferringProvider and cboReferringProvider2 are separate ComboBoxes, as are
    ''' cboPatientProvider and cboPatientProvider2. A selection made in one does not reach its twin
    ''' unless code copies it.
    ''' </summary>
    Friend WithEvents cboReferringProvider As System.Windows.Forms.ComboBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cboPatientProvider As System.Windows.Forms.ComboBox
    Friend WithEvents txtPatientNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' MaskedTextBox.Text returns the value according to TextMaskFormat, which by default includes
    ''' literals. A phone entered as 5551234567 under a mask such as (999) 000-0000 therefore reads
    ''' back with the parentheses, space and dash unless TextMaskFormat is changed.
    ''' </summary>
    Friend WithEvents txtEmergencyPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEmergencyContact As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtParentPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtParent As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtSpousePhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtSpouse As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtWorkExtension As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtOPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtWPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A MaskedTextBox stores the date as masked text, not a DateTime. A partly typed entry leaves
    ''' MaskCompleted False, and its Text must still be parsed before it can be treated as a date.
    ''' </summary>
    Friend WithEvents txtDOB As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' Also a MaskedTextBox, so the same TextMaskFormat rule decides whether separators are present
    ''' in the Text that code reads or stores.
    ''' </summary>
    Friend WithEvents txtSSN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtHPhone As System.Windows.Forms.MaskedTextBox
    ''' <summary>
    ''' City is a ComboBox while state (txtPatientState) and zip (txtZipCode) are plain TextBoxes.
    ''' The insured address repeats this with cboInsuredCity, txtInsuredState and txtZipCodeI.
    ''' </summary>
    Friend WithEvents cboPatientCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtPatientState As System.Windows.Forms.TextBox
    Friend WithEvents txtApt As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked is a plain Boolean. With ThreeState off there is no indeterminate value, so a null
    ''' stored value must be mapped to True or False before it is shown here.
    ''' </summary>
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents tabPatientExtended As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Second Cancel/Update pair. Being separate fields from btnCancel and btnUpdate, they raise
    ''' their own Click events.
    ''' </summary>
    Friend WithEvents btnCancel2 As System.Windows.Forms.Button
    Friend WithEvents btnUpdate2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInsuranceRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents btnInsuranceCompany As System.Windows.Forms.Button
    Friend WithEvents txtDeductable As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtCoPay As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtSecondaryInsurancePolicy As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtSecondaryInsuranceGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents cboSecondaryInsuranceCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtPrimaryInsurancePolicy As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtPrimaryInsuranceGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents cboPrimaryInsuranceCompany As System.Windows.Forms.ComboBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With AutoCheck on, a RadioButton unchecks its siblings only within the same parent
    ''' container. optSelf, optChild, optSpouse and optOther are mutually exclusive only if they
    ''' share a parent, such as GroupBox2.
    ''' </summary>
    Friend WithEvents optOther As System.Windows.Forms.RadioButton
    Friend WithEvents optSpouse As System.Windows.Forms.RadioButton
    Friend WithEvents optChild As System.Windows.Forms.RadioButton
    Friend WithEvents optSelf As System.Windows.Forms.RadioButton
    Friend WithEvents cboInsuredGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    ''' <summary>
    ''' Insured date of birth and SSN (txtInsuredSSN) are MaskedTextBoxes too, with the same
    ''' masked-text and MaskCompleted behavior as the patient fields.
    ''' </summary>
    Friend WithEvents txtInsuredDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtInsuredID As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtInsuredSSN As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtInsuredCPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtInsuredHPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboInsuredCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtInsuredState As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents txtInsuredApt As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtInsuredAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtInsuredLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtInsuredMI As System.Windows.Forms.TextBox
    Friend WithEvents txtInsuredFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    ''' <summary>
    ''' Fields belonging to the user-defined set: txtUD1 to txtUD20 with lblUD1 to lblUD20, dteUD1
    ''' to dteUD12 with lblDate1 to lblDate12, txtBigUD1 and txtBigUD2, the checkboxes ckUD1, ckUD2,
    ''' ckUD11 and ckUD12, and the masked phones txtPhUD5, txtPhUD6 and txtPhUD7.
    ''' </summary>
    Friend WithEvents tabUserDefined As System.Windows.Forms.TabPage
    Friend WithEvents btnCancel3 As System.Windows.Forms.Button
    Friend WithEvents btnUpdate3 As System.Windows.Forms.Button
    Friend WithEvents btnSaveLayout As System.Windows.Forms.Button
    Friend WithEvents LblPh5 As System.Windows.Forms.Label
    ''' <summary>
    ''' A MaskedTextBox, like the other phone fields, so its Text follows TextMaskFormat.
    ''' </summary>
    Friend WithEvents txtPhUD5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPh4 As System.Windows.Forms.Label
    Friend WithEvents ckUD2 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDate10 As System.Windows.Forms.Label
    ''' <summary>
    ''' dteUD fields are MaskedTextBoxes, not date pickers, so each holds text that must be parsed
    ''' before use as a date, and an incomplete mask reports MaskCompleted False.
    ''' </summary>
    Friend WithEvents dteUD10 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate9 As System.Windows.Forms.Label
    Friend WithEvents dteUD9 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate8 As System.Windows.Forms.Label
    Friend WithEvents dteUD8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate7 As System.Windows.Forms.Label
    Friend WithEvents dteUD7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate6 As System.Windows.Forms.Label
    Friend WithEvents dteUD6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate5 As System.Windows.Forms.Label
    Friend WithEvents dteUD5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate4 As System.Windows.Forms.Label
    Friend WithEvents dteUD4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate3 As System.Windows.Forms.Label
    Friend WithEvents dteUD3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate2 As System.Windows.Forms.Label
    Friend WithEvents dteUD2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblBigUD2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A TextBox shows more than one line only if Multiline is True, and that property is set
    ''' separately from this declaration.
    ''' </summary>
    Friend WithEvents txtBigUD2 As System.Windows.Forms.TextBox
    Friend WithEvents lblBigUD1 As System.Windows.Forms.Label
    Friend WithEvents txtBigUD1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDate1 As System.Windows.Forms.Label
    Friend WithEvents dteUD1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtUD15 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD15 As System.Windows.Forms.Label
    Friend WithEvents txtUD14 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD14 As System.Windows.Forms.Label
    Friend WithEvents txtUD13 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD13 As System.Windows.Forms.Label
    Friend WithEvents txtUD12 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD12 As System.Windows.Forms.Label
    Friend WithEvents txtUD11 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD11 As System.Windows.Forms.Label
    Friend WithEvents txtUD10 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD10 As System.Windows.Forms.Label
    Friend WithEvents txtUD9 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD9 As System.Windows.Forms.Label
    Friend WithEvents txtUD8 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD8 As System.Windows.Forms.Label
    Friend WithEvents txtUD7 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD7 As System.Windows.Forms.Label
    Friend WithEvents txtUD6 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD6 As System.Windows.Forms.Label
    Friend WithEvents txtUD5 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD5 As System.Windows.Forms.Label
    Friend WithEvents txtUD4 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD4 As System.Windows.Forms.Label
    Friend WithEvents txtUD3 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD3 As System.Windows.Forms.Label
    Friend WithEvents txtUD2 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD2 As System.Windows.Forms.Label
    Friend WithEvents txtUD1 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD1 As System.Windows.Forms.Label
    ''' <summary>
    ''' cboControlType with btnAddControl, and cboControlTypeGeneral with btnAddControlGeneral, are
    ''' two independent selector-and-button pairs. btnSaveLayout and btnSaveLayoutGeneral likewise
    ''' raise separate Click events.
    ''' </summary>
    Friend WithEvents cboControlType As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddControl As System.Windows.Forms.Button
    ''' <summary>
    ''' The column fields PatientId, LastName, FirstName, Phone and Address follow. Because VB names
    ''' are case-insensitive, a local variable called patientid or lastname in any method of this
    ''' class hides the matching column field.
    ''' </summary>
    Friend WithEvents dgvSearch As System.Windows.Forms.DataGridView
    Friend WithEvents PatientId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FirstName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Phone As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BindingSource and table adapter from the PlatinumDataSetTableAdapters namespace. The
    ''' adapter reads and writes data, while the BindingSource only exposes whatever data source is
    ''' assigned to it.
    ''' </summary>
    Friend WithEvents TblProvidersTempBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblProvidersTempTableAdapter As Platinum.PlatinumDataSetTableAdapters.tblProvidersTempTableAdapter
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread through the message loop. Tick
    ''' handlers can use controls directly, but a slow handler freezes the window until it returns.
    ''' timerMain works the same way.
    ''' </summary>
    Friend WithEvents timerCalendar As System.Windows.Forms.Timer
    ''' <summary>
    ''' A DevExpress GroupControl with a caption bar. The lblQV labels declared around it are
    ''' separate Label fields whose Text is set independently.
    ''' </summary>
    Friend WithEvents grpPatient As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblQVPatient As System.Windows.Forms.Label
    Friend WithEvents btnAddPatient As System.Windows.Forms.Button
    ''' <summary>
    ''' Patient selection uses cboPatient together with txtNameSearch, txtPhoneSearch and the
    ''' optLastName, optFirstName, optPhone and optPatientNumber radio buttons. Those four are
    ''' mutually exclusive only if they share a parent container.
    ''' </summary>
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    ''' <summary>
    ''' As a MaskedTextBox, its Text includes the mask literals by default, so search text taken
    ''' from it keeps those separators unless TextMaskFormat excludes them.
    ''' </summary>
    Friend WithEvents txtPhoneSearch As System.Windows.Forms.MaskedTextBox
    Friend WithEvents optPatientNumber As System.Windows.Forms.RadioButton
    Friend WithEvents optFirstName As System.Windows.Forms.RadioButton
    Friend WithEvents optPhone As System.Windows.Forms.RadioButton
    Friend WithEvents optLastName As System.Windows.Forms.RadioButton
    Friend WithEvents txtNameSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblSelectPatient As System.Windows.Forms.Label
    Friend WithEvents lblPatientSearch As System.Windows.Forms.Label
    Friend WithEvents btnSecondaryInsuranceCompany As System.Windows.Forms.Button
    Friend WithEvents lblQVCity As System.Windows.Forms.Label
    Friend WithEvents lblQVAddress As System.Windows.Forms.Label
    Friend WithEvents lblQVWorkPhone As System.Windows.Forms.Label
    Friend WithEvents lblQVCellPhone As System.Windows.Forms.Label
    Friend WithEvents lblQVHomePhone As System.Windows.Forms.Label
    Friend WithEvents lblQVEmail As System.Windows.Forms.Label
    ''' <summary>
    ''' BarDockControls are the top, bottom, left and right surfaces along a form's edges where
    ''' DevExpress bars can dock.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' DevExpress scheduler UI items: a view selector that switches the scheduler's active view and
    ''' a navigator that moves its visible dates.
    ''' </summary>
    Friend WithEvents ViewSelectorItem3 As DevExpress.XtraScheduler.UI.ViewSelectorItem
    Friend WithEvents ViewNavigator1 As DevExpress.XtraScheduler.UI.ViewNavigator
    Friend WithEvents bbViewPatients As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Bar4 and Bar2 are separate Bar objects. The items a bar shows come from its link collection,
    ''' not from the order in which fields are declared.
    ''' </summary>
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbTools As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' A RepositoryItem holds editor settings that in-place editors such as a BarEditItem use
    ''' through their Edit property. Changing a repository item's settings affects every editor that
    ''' uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemResourcesComboBox1 As DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
    Friend WithEvents ResourcesPopupCheckedListBoxControl1 As DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl
    Friend WithEvents RepositoryItemResourcesComboBox2 As DevExpress.XtraScheduler.UI.RepositoryItemResourcesComboBox
    ''' <summary>
    ''' Bar items raise ItemClick when clicked. Each BarButtonItem and BarSubItem field here can be
    ''' bound by Handles like any WithEvents field.
    ''' </summary>
    Friend WithEvents bbExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbPatientInformation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbTheme As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbBlueSky As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbPlatinum As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbLocations As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbResources As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbUsers As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbReferringResources As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbInsuranceCompanies As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbColorsNew As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbColors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbProviderColors As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbShowDateNav As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeColors As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbThemeColorBlue As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeBlack As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' BarStaticItems only display text. Their Caption is set by assignment and they take no input.
    ''' </summary>
    Friend WithEvents statusUserName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents statusProgramName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents statusVersion As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bbReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbDataTransfer As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbDataExport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbDataImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbCalendar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbRefreshOptions As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Context menus: menustripMain contains the ts_cboPatients ToolStripComboBox, and
    ''' menustripAppts is separate. A ContextMenuStrip appears only when shown or attached to a
    ''' control's ContextMenuStrip property.
    ''' </summary>
    Friend WithEvents menustripMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ts_cboPatients As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents menustripAppts As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewPatientInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAppointmentStatus As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' mnuApptStatus and mnuAptStat are two distinct BarEditItem fields. Each shows the editor
    ''' described by whichever repository item is assigned to its Edit property.
    ''' </summary>
    Friend WithEvents mnuApptStatus As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemAppointmentStatus1 As DevExpress.XtraScheduler.UI.RepositoryItemAppointmentStatus
    Friend WithEvents RepositoryItemAppointmentLabel2 As DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
    Friend WithEvents RepositoryItemAppointmentLabel3 As DevExpress.XtraScheduler.UI.RepositoryItemAppointmentLabel
    Friend WithEvents mnuAptStat As DevExpress.XtraBars.BarEditItem
    ''' <summary>
    ''' Five status menu items: None, Cancelled, Confirmed, Kept and NoShow. Each raises its own
    ''' Click event, so a shared handler must list all five in its Handles clause.
    ''' </summary>
    Friend WithEvents NoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfirmedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppointmentTypeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripComboBox wraps a ComboBox. Its items and SelectedIndex behave like a ComboBox's,
    ''' and SelectedIndex is -1 when nothing is selected.
    ''' </summary>
    Friend WithEvents ts_cboAppointmentTypes As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents OpenAppointmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAppointmentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SnapshotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bbPatientStuff As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbPatientAlerts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbPatientNotes As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbPatientNotesFreeform As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PatientNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPatientNotesBasic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bbPatientNotesLegacy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPatientNotesLegacy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuScheduleReports As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Several report bar items sit next to each other, such as mnuPrintScheduleCurrentView and
    ''' mnuReportCurrentView. Each is its own field with its own ItemClick.
    ''' </summary>
    Friend WithEvents mnuPrintScheduleCurrentView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuScheduleReportDayView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuScheduleReportWeek As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuScheduleReportMonth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReportCurrentView As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lblQVOtherPhone As System.Windows.Forms.Label
    Friend WithEvents grpInsurance As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceDeduct As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceCoPay As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceName As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceGroup As System.Windows.Forms.Label
    Friend WithEvents lblQVInsurancePolicy As System.Windows.Forms.Label
    Friend WithEvents gcAppointment As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblQVApptCreatedBy As System.Windows.Forms.Label
    Friend WithEvents lblQVApptTransportation As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents lblQVApptCreatedDate As System.Windows.Forms.Label
    Friend WithEvents lblQVApptTransportationAddr As System.Windows.Forms.Label
    Friend WithEvents lblQVApptStatus As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents lblQVApptType As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtQVApptRemark and txtQVPatientRemarks are TextBoxes rather than Labels, so users can
    ''' select and copy their text, and edit it unless ReadOnly is set.
    ''' </summary>
    Friend WithEvents txtQVApptRemark As System.Windows.Forms.TextBox
    ''' <summary>
    ''' btnCalendarPin and btnPin are separate buttons. The blnCalendarPinned field below is a plain
    ''' Boolean that neither button changes by itself.
    ''' </summary>
    Friend WithEvents btnCalendarPin As System.Windows.Forms.Button
    Friend WithEvents bbThemeAsphalt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPatientReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuPatientHeader As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMasterPatientList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPin As System.Windows.Forms.Button
    Friend WithEvents txtQVPatientRemarks As System.Windows.Forms.TextBox
    Friend WithEvents bbRightSpacer As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbSpacer1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbSpacer2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbSpacer3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeBlue2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeCaramel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeDefault As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeImaginary As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbThemeLillian As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbZipCodes As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' txtZipCode belongs with the patient address and txtZipCodeI with the insured address.
    ''' btnAddZipCode is a DevExpress SimpleButton, which also raises Click.
    ''' </summary>
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents txtZipCodeI As System.Windows.Forms.TextBox
    Friend WithEvents btnAddZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' statusAlertCaption is static text, while the five statusAlerts items are BarButtonItems that
    ''' raise ItemClick.
    ''' </summary>
    Friend WithEvents statusAlertCaption As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents statusAlertsAppointments As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents statusAlertsPatient As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents statusAlertsGeneral As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents statusAlertsUser As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents statusAlertsExpired As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents txtPatientAlert As System.Windows.Forms.TextBox
    Friend WithEvents lblPatientAlert As System.Windows.Forms.Label
    Friend WithEvents AppointmentHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bbAppointmentHistory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PatientAlertsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bbOutOfOffice As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PatientHeaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTodaysApptsAllRpt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTodaysApptRpts As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTodaysApptsAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuApptsResourceGrp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAllResourceRptPages As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuMiscReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTransMenu As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTransAllRes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTransPageBreak As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAlertRpts As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuActivePatientAlertsRpt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAppointmentAlerts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuGeneralAlerts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuUserAlerts As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Three independent reminder CheckBoxes: telephone, email and SMS. Checking one does not
    ''' affect the others.
    ''' </summary>
    Friend WithEvents ckTeleReminders As System.Windows.Forms.CheckBox
    Friend WithEvents ckEmailReminders As System.Windows.Forms.CheckBox
    Friend WithEvents ckSMSReminders As System.Windows.Forms.CheckBox
    Friend WithEvents tabPrescriptions As System.Windows.Forms.TabPage
    Friend WithEvents tabLabs As System.Windows.Forms.TabPage
    Friend WithEvents btnUpdate4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnUpdate5 As System.Windows.Forms.Button
    ''' <summary>
    ''' lblDiagnosis, LabelControl2 and LabelControl3 are DevExpress LabelControls, which show text
    ''' and have no editing behavior.
    ''' </summary>
    Friend WithEvents lblDiagnosis As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddDiagnosis As System.Windows.Forms.Button
    ''' <summary>
    ''' gcDiagnosis has two GridView fields, GridView1 and GridView2. A GridControl displays one
    ''' MainView at a time, and any other view serves only where it is assigned, for example to a
    ''' detail level.
    ''' </summary>
    Friend WithEvents gcDiagnosis As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Grid columns show data only once a column is in a view's Columns collection and its
    ''' FieldName matches a field of the bound source.
    ''' </summary>
    Friend WithEvents colTransId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDiagnosis As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDiagDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDeleteDiagnosis As System.Windows.Forms.Button
    ''' <summary>
    ''' Menu item fields for data centre, view toggles, diagnosis, prescriptions (nuPrescriptions),
    ''' procedures and imaging. mnuDeleteProcedures and mnuDeleteProcedure are two distinct fields
    ''' with separate ItemClick events.
    ''' </summary>
    Friend WithEvents bbDataCentr As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbPatientSideBar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbDateNav As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbViewAlerts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbDiagnosis1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents bbAddDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbDeleteDiagnosis As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuScanDocuments As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDeleteProcedure As System.Windows.Forms.Button
    ''' <summary>
    ''' gcProcedures with GridView5 and GridView6, and gcPrescriptions with GridView3 and GridView4,
    ''' follow the same pattern as gcDiagnosis: only the MainView is shown directly.
    ''' </summary>
    Friend WithEvents gcProcedures As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddProcedure As System.Windows.Forms.Button
    Friend WithEvents btnDeletePrescription As System.Windows.Forms.Button
    Friend WithEvents gcPrescriptions As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddPrescription As System.Windows.Forms.Button
    ''' <summary>
    ''' Each typed dataset comes with a BindingSource and a table adapter from that dataset's own
    ''' adapters namespace. The three adapter classes share the name
    ''' usp_GetPatientActivityTableAdapter but live in different namespaces, so they are distinct,
    ''' non-interchangeable types.
    ''' </summary>
    Friend WithEvents DsActivity As Platinum.dsActivity
    Friend WithEvents Usp_GetPatientActivityBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Usp_GetPatientActivityTableAdapter As Platinum.dsActivityTableAdapters.usp_GetPatientActivityTableAdapter
    Friend WithEvents DsPrescriptions As Platinum.dsPrescriptions
    Friend WithEvents Usp_PrescriptionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Usp_PrescriptionTableAdapter As Platinum.dsPrescriptionsTableAdapters.usp_GetPatientActivityTableAdapter
    Friend WithEvents DsProcedures As Platinum.dsProcedures
    Friend WithEvents Usp_ProceduresBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Usp_ProceduresTableAdapter As Platinum.dsProceduresTableAdapters.usp_GetPatientActivityTableAdapter
    Friend WithEvents nuPrescriptions As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAddPrescription As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDeletePrescription As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuProcedures As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAddProcedure As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDeleteProcedures As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDeleteProcedure As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbScanDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bbViewDocs As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bbWaitingList As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAddToWaitingList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' RepositoryItemMemoEdit gives a grid cell a multi-line text editor. riDiagDesc, riPresDesc
    ''' and riProcDesc are separate instances, so their settings can differ.
    ''' </summary>
    Friend WithEvents riDiagDesc As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents riPresDesc As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents riProcDesc As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents btnSaveLayoutGeneral As System.Windows.Forms.Button
    Friend WithEvents cboControlTypeGeneral As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddControlGeneral As System.Windows.Forms.Button
    Friend WithEvents txtUD20 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD20 As System.Windows.Forms.Label
    Friend WithEvents txtUD19 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD19 As System.Windows.Forms.Label
    Friend WithEvents txtUD18 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD18 As System.Windows.Forms.Label
    Friend WithEvents txtUD17 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD17 As System.Windows.Forms.Label
    Friend WithEvents txtUD16 As System.Windows.Forms.TextBox
    Friend WithEvents lblUD16 As System.Windows.Forms.Label
    Friend WithEvents bbFormLetters As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ckUD12 As System.Windows.Forms.CheckBox
    Friend WithEvents ckUD11 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDate12 As System.Windows.Forms.Label
    Friend WithEvents dteUD12 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDate11 As System.Windows.Forms.Label
    Friend WithEvents dteUD11 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPh7 As System.Windows.Forms.Label
    Friend WithEvents txtPhUD7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblPh6 As System.Windows.Forms.Label
    Friend WithEvents txtPhUD6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mnuScanDocs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewDocs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuImaging As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuScanDocss As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuViewDocss As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDocCategories As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAddDocCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDeleteCategory As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAnnotation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPDFProperties As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReminders As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuSendEmailReminders As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReSendReminderEmails As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents timerMain As System.Windows.Forms.Timer
    Friend WithEvents btnMailingAddr As System.Windows.Forms.Button
    Friend WithEvents mnuBirthdayRpts As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuBirthdayReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuBirthdayLabels As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EmailRemindersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRemindersReports As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuEmailRemindersReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnViewPatientDiagInfo As System.Windows.Forms.Button
    Friend WithEvents btnAddVitals As System.Windows.Forms.Button
    ''' <summary>
    ''' A PopupContainerEdit drops down whichever PopupContainerControl is assigned to its
    ''' Properties.PopupControl. PopupContainerControl1 and PopupContainerControl2 hold the
    ''' dgvHeightWeight and dgvVitals grids declared next.
    ''' </summary>
    Friend WithEvents cboVitals As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents btnAddHeightWeight As System.Windows.Forms.Button
    Friend WithEvents cboHeightWeight As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents dgvHeightWeight As System.Windows.Forms.DataGridView
    Friend WithEvents PopupContainerControl2 As DevExpress.XtraEditors.PopupContainerControl
    Friend WithEvents dgvVitals As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' DataGridView column fields for the height/weight and vitals grids. Their HeaderText and
    ''' DataPropertyName are set separately from these declarations.
    ''' </summary>
    Friend WithEvents colRecId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHeartRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTemperature As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBloodPressure As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Eight button kinds appear five times each, first without a suffix and then with 2 to 5:
    ''' notes basic, appointment history, notes legacy, alerts, add to waiting list, view docs, scan
    ''' and patient reports, forty fields in all. One handler can list all five copies of a kind in
    ''' its Handles clause.
    ''' </summary>
    Friend WithEvents btnPatientNotesBasic As System.Windows.Forms.Button
    Friend WithEvents btnApptHistory As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesLegacy As System.Windows.Forms.Button
    Friend WithEvents btnPatientAlerts As System.Windows.Forms.Button
    Friend WithEvents btnAddWaitingList As System.Windows.Forms.Button
    Friend WithEvents btnViewDocs As System.Windows.Forms.Button
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents btnPatientReports As System.Windows.Forms.Button
    Friend WithEvents btnPatientReports2 As System.Windows.Forms.Button
    Friend WithEvents btnViewDocs2 As System.Windows.Forms.Button
    Friend WithEvents btnScan2 As System.Windows.Forms.Button
    Friend WithEvents btnAddWaitingList2 As System.Windows.Forms.Button
    Friend WithEvents btnPatientAlerts2 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesLegacy2 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesBasic2 As System.Windows.Forms.Button
    Friend WithEvents btnApptHistory2 As System.Windows.Forms.Button
    Friend WithEvents btnPatientReports3 As System.Windows.Forms.Button
    Friend WithEvents btnViewDocs3 As System.Windows.Forms.Button
    Friend WithEvents btnScan3 As System.Windows.Forms.Button
    Friend WithEvents btnAddWaitingList3 As System.Windows.Forms.Button
    Friend WithEvents btnPatientAlerts3 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesLegacy3 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesBasic3 As System.Windows.Forms.Button
    Friend WithEvents btnApptHistory3 As System.Windows.Forms.Button
    Friend WithEvents btnPatientReports4 As System.Windows.Forms.Button
    Friend WithEvents btnViewDocs4 As System.Windows.Forms.Button
    Friend WithEvents btnScan4 As System.Windows.Forms.Button
    Friend WithEvents btnAddWaitingList4 As System.Windows.Forms.Button
    Friend WithEvents btnPatientAlerts4 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesLegacy4 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesBasic4 As System.Windows.Forms.Button
    Friend WithEvents btnApptHistory4 As System.Windows.Forms.Button
    Friend WithEvents btnPatientReports5 As System.Windows.Forms.Button
    Friend WithEvents btnViewDocs5 As System.Windows.Forms.Button
    Friend WithEvents btnScan5 As System.Windows.Forms.Button
    Friend WithEvents btnAddWaitingList5 As System.Windows.Forms.Button
    Friend WithEvents btnPatientAlerts5 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesLegacy5 As System.Windows.Forms.Button
    Friend WithEvents btnPatientNotesBasic5 As System.Windows.Forms.Button
    Friend WithEvents btnApptHistory5 As System.Windows.Forms.Button
    ''' <summary>
    ''' Bar sub-items and buttons for user-defined settings, colors, lab locations and lab types. A
    ''' BarSubItem opens a submenu and raises Popup when it is shown.
    ''' </summary>
    Friend WithEvents mnuUserDefined As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuUserDefinedInsurance As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuUserDefinedTab As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuFColors As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnEditLab As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLab As System.Windows.Forms.Button
    Friend WithEvents btnAddLab As System.Windows.Forms.Button
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuLabLocation As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLabTypes As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The labs grid has one declared view, gvLabs, with columns for id, type, ordered, performed,
    ''' results-received dates, description and results. The last two use their own memo repository
    ''' items.
    ''' </summary>
    Friend WithEvents gcLabs As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvLabs As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colLabId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLabType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateOrdered As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLabDescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents riMemoEditLabDescription As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents colDatePerformed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateResultsReceived As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLabResults As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents riMemoEditLabResults As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    ''' <summary>
    ''' A GroupBox only groups its child controls visually and by parent. Hiding or disabling it
    ''' hides or disables every control inside it.
    ''' </summary>
    Friend WithEvents gbDatabaseMaintenance As System.Windows.Forms.GroupBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents ckCopyInfo As System.Windows.Forms.CheckBox
    Friend WithEvents bbRefreshOption As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuReminderCallList As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' An OpenFileDialog returns a DialogResult from ShowDialog, and FileName holds the chosen path
    ''' only after the user confirms with OK.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnTreatmentPlan As System.Windows.Forms.Button
    Friend WithEvents btnDeletePatient As System.Windows.Forms.Button
    ''' <summary>
    ''' A ComboBox's SelectedIndex is -1 when nothing is selected, and reading SelectedItem then
    ''' returns Nothing.
    ''' </summary>
    Friend WithEvents cboPatientIndex As System.Windows.Forms.ComboBox
    Friend WithEvents txtBirthCity As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents CreateTreatmentPlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Second provider pair, separate from cboReferringProvider and cboPatientProvider, so each
    ''' pair keeps its own selection.
    ''' </summary>
    Friend WithEvents cboReferringProvider2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents cboPatientProvider2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' Email campaign bar items: create and edit are separate fields with their own ItemClick.
    ''' </summary>
    Friend WithEvents mnuCreateEmailCampaign As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuEditEmailCampaign As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Booleans start False, so any check of this flag before it is set sees the form as not
    ''' loaded.
    ''' </summary>
    Private blnFormLoaded As Boolean
    ''' <summary>
    ''' Long defaults to 0 until a patient id is assigned. Because Long is 64-bit, assigning it to
    ''' an Integer, such as intSelectedResource, throws OverflowException once the value exceeds
    ''' 2,147,483,647.
    ''' </summary>
    Private lngPatientId As Long
    ''' <summary>
    ''' Held as a Long like lngPatientId and independent of it. Changing the patient does not reset
    ''' this field by itself.
    ''' </summary>
    Private lngAppointmentId As Long
    ''' <summary>
    ''' Plain flag with no link to the patient controls. It changes only when code assigns it.
    ''' </summary>
    Private blnPatientChanged As Boolean
    ''' <summary>
    ''' Both DataSets are Nothing until assigned. Calling Tables or another member before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private dsPatient As System.Data.DataSet
    Private dsSearch As System.Data.DataSet
    ''' <summary>
    ''' Private WithEvents, so Handles daPatient.RowUpdating, RowUpdated or FillError binds a
    ''' handler. Assigning a new adapter moves those handlers to it.
    ''' </summary>
    Private WithEvents daPatient As System.Data.SqlClient.SqlDataAdapter
    ''' <summary>
    ''' Long, while intSelectedResource below is Integer. Converting a value of 3,000,000,000 from
    ''' this field into that one would overflow.
    ''' </summary>
    Private lngResourceId As Long
    ''' <summary>
    ''' blnNewPatient and blnEditMode are separate flags. Both can be True at once, since nothing in
    ''' the declarations ties them together.
    ''' </summary>
    Private blnNewPatient As Boolean
    Private blnEditMode As Boolean
    ''' <summary>
    ''' Strings start as Nothing, so calling .Length or .Trim on strSearchText or strSortColumn
    ''' before assignment throws NullReferenceException.
    ''' </summary>
    Private strSearchText As String
    Private strSortColumn As String
    ''' <summary>
    ''' blnDragging and blnLayoutChanged start False and are independent. Setting one does not set
    ''' the other.
    ''' </summary>
    Private blnDragging As Boolean
    Private blnLayoutChanged As Boolean
    ''' <summary>
    ''' Starts False. Like every Boolean here, it is a plain field with no synchronization, and it
    ''' is shared by every method of this class.
    ''' </summary>
    Private blnRefreshing As Boolean
    ''' <summary>
    ''' Declared without a bound, so the array is Nothing until assigned or ReDim'd. Reading Length
    ''' or an element before then throws NullReferenceException.
    ''' </summary>
    Private strUserDefinedLabels() As String
    ''' <summary>
    ''' A plain flag, separate from both pin buttons. Clicking a button changes it only if a handler
    ''' assigns it.
    ''' </summary>
    Private blnCalendarPinned As Boolean
    ''' <summary>
    ''' The only Public field in this block. Any code holding a frmMain reference can read or
    ''' overwrite it, and no event or check runs when it changes. Its default is DateTime.MinValue.
    ''' </summary>
    Public dteStartTime As DateTime
    ''' <summary>
    ''' A DevExpress TimeInterval reference that is Nothing until assigned. It is independent of
    ''' dteSelectedStart and dteSelectedEnd, so updating one does not update the others.
    ''' </summary>
    Private tiSelectedInterval As DevExpress.XtraScheduler.TimeInterval
    ''' <summary>
    ''' DateTime is a value type, so dteSelectedStart and dteSelectedEnd start at DateTime.MinValue
    ''' rather than Nothing. Nothing in the declarations ensures start comes before end.
    ''' </summary>
    Private dteSelectedStart As DateTime
    Private dteSelectedEnd As DateTime
    ''' <summary>
    ''' Integer, narrower than lngResourceId. A resource id above 2,147,483,647 cannot be held here.
    ''' </summary>
    Private intSelectedResource As Integer
    ''' <summary>
    ''' A bare Integer starting at 0. Which view each number means is not fixed by the declaration.
    ''' </summary>
    Private intCurrentView As Integer
    ''' <summary>
    ''' Separate from the Enabled property of timerCalendar and timerMain. Starting or stopping a
    ''' timer does not change this flag.
    ''' </summary>
    Private blnTimerRunning As Boolean
    ''' <summary>
    ''' Defaults to DateTime.MinValue. A time difference such as Now minus this value is therefore
    ''' very large until the field is first set.
    ''' </summary>
    Private dteLastRefresh As DateTime
    ''' <summary>
    ''' The declaration fixes no unit. Forms.Timer.Interval is in milliseconds, so a value in
    ''' seconds, such as 30, must become 30000 before it is assigned to a timer.
    ''' </summary>
    Private intRefreshInterval As Integer
    ''' <summary>
    ''' strCurrentUser and strCurrentLocation start as Nothing, and intLocationId starts at 0. The
    ''' location name and id are separate fields that change independently.
    ''' </summary>
    Private strCurrentUser As String
    Private strCurrentLocation As String
    Private intLocationId As Integer
    ''' <summary>
    ''' SolidBrush implements IDisposable and holds a GDI+ handle. The field is Nothing until a
    ''' brush is created, and FillRectangle or another draw call with it before then throws.
    ''' </summary>
    Private brushHighlight As System.Drawing.SolidBrush
End Class
