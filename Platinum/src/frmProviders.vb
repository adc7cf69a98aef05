' Declares a Windows Forms dialog as a partial class whose controls are Friend WithEvents fields,
' so handlers elsewhere in the class can attach to their events through Handles clauses. Next to
' the controls it keeps a DataSet, a SqlDataAdapter, a string array and a few flags as per-form
' state. The constructor runs the base Form constructor and then InitializeComponent, in that
' order. Dispose releases the components container and then always hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents tabProvider As System.Windows.Forms.TabControl
    Friend WithEvents tab1 As System.Windows.Forms.TabPage
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtOExt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The phone and fax inputs are MaskedTextBox controls rather than plain text boxes, so their
    ''' entry is shaped by whatever mask is set on them.
    ''' </summary>
    Friend WithEvents txtFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOfficePhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtProvider As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tab2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboProvider As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtOPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckedListBox lets each item be checked on its own, so any number of entries, including
    ''' none, can be selected at once.
    ''' </summary>
    Friend WithEvents lbLocations As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents optCustom As System.Windows.Forms.RadioButton
    Friend WithEvents optDefault As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The weekday controls come in matched sets of seven, Mon through Sun: the dtpS, dtpE, dtpSB
    ''' and dtpEB picker groups, plus the ck and ckB checkbox groups. Adding or renaming a day means
    ''' touching every set.
    ''' </summary>
    Friend WithEvents dtpSMon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSTue As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSWed As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSThur As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSFri As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSSat As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSSun As System.Windows.Forms.DateTimePicker
    Friend WithEvents ckThur As System.Windows.Forms.CheckBox
    Friend WithEvents ckFri As System.Windows.Forms.CheckBox
    Friend WithEvents ckSat As System.Windows.Forms.CheckBox
    Friend WithEvents ckWed As System.Windows.Forms.CheckBox
    Friend WithEvents ckTue As System.Windows.Forms.CheckBox
    Friend WithEvents ckMon As System.Windows.Forms.CheckBox
    Friend WithEvents ckSun As System.Windows.Forms.CheckBox
    Friend WithEvents ckThurB As System.Windows.Forms.CheckBox
    Friend WithEvents ckFriB As System.Windows.Forms.CheckBox
    Friend WithEvents ckSatB As System.Windows.Forms.CheckBox
    Friend WithEvents ckWedB As System.Windows.Forms.CheckBox
    Friend WithEvents ckTueB As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonB As System.Windows.Forms.CheckBox
    Friend WithEvents ckSunB As System.Windows.Forms.CheckBox
    Friend WithEvents dtpEBMon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEBTue As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEBWed As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEBThur As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEBFri As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEBSat As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEBSun As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBMon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBTue As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBWed As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBThur As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBFri As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBSat As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSBSun As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEMon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpETue As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEWed As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEThur As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEFri As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpESat As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpESun As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' An ErrorProvider shows an icon beside a control once SetError is called on it with non-empty
    ''' text, and clears it when the text is set back to empty.
    ''' </summary>
    Friend WithEvents ErrorProviderProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the other buttons, this one is a DevExpress SimpleButton, so the project needs the
    ''' DevExpress editors assembly to build and run.
    ''' </summary>
    Friend WithEvents btnAddZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As System.Windows.Forms.Button

    ''' <summary>
    ''' Fields declared with Dim at class level are Private. VB runs these initializers after
    ''' MyBase.New and before the rest of the constructor, so both objects exist by the time
    ''' InitializeComponent runs.
    ''' </summary>
    Dim oTables As New DataSet
    Dim oAdapt As New SqlClient.SqlDataAdapter
    ''' <summary>
    ''' The bound 1000 is an upper index, so the array has 1001 slots, 0 through 1000, each Nothing
    ''' until assigned. Index 1001 throws IndexOutOfRangeException.
    ''' </summary>
    Dim sExtTable(1000) As String

    ''' <summary>
    ''' These start at their defaults: nLoc at 0, and bExt and bLoading at False.
    ''' </summary>
    Dim nLoc As Long
    Dim bExt As Boolean
    Dim bLoading As Boolean

    Public Sub New()
        ' MyBase.New has to be the first statement of the constructor, so the base Form is set up
        ' before any field initializer or designer code runs.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs if disposing the components throws.
        Try
            ' Managed components are released only when disposing is True. The check against
            ' Nothing covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form choose between full cleanup and the
            ' finalizer-only path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
