' Windows Forms designer half of a tabbed user-maintenance form. It declares the form's controls:
' name, address and phone fields, location and provider checklists, login and permission boxes,
' action buttons, and a DevExpress grid on a logout tab. It also holds the form-wide state: a SQL
' data adapter with its DataSet, fixed-size string arrays for task names and codes, a counter and
' two mode flags. The constructor builds the controls, and Dispose releases the component
' container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

#Region "Form Variables"

    ''' <summary>
    ''' Field initializers run before the constructor body, so the adapter and DataSet already exist
    ''' when InitializeComponent is called.
    ''' </summary>
    Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter
    Dim myData As DataSet = New DataSet

    ''' <summary>
    ''' VB array bounds are upper indexes, so String(1000) gives 1001 slots, indexes 0 through 1000;
    ''' any index above 1000 throws IndexOutOfRangeException.
    ''' </summary>
    Private rowTaskChecks() As String = New String(1000) {}      ' task name holder
    ''' <summary>
    ''' Same bound as rowTaskChecks: 1001 entries, indexes 0 to 1000.
    ''' </summary>
    Private rowTaskCodes() As String = New String(1000) {}       ' task code holder for dropdown in Schedule control
    ''' <summary>
    ''' Declared as Long, so it starts at 0 and can count far past the 1001-slot arrays above.
    ''' </summary>
    Private nCount As Long                          ' general purpose counter
    Private boolNew As Boolean                      ' are we adding or changing a record?
    Private blnSearching As Boolean

#End Region

    ''' <summary>
    ''' By the time this body starts, the data fields and arrays are already set by their
    ''' initializers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' When disposing is False, the call comes from finalization and managed components are
            ' left alone. The Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the form's code attach to these controls' events.
    ''' Reassigning a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents tabUser As System.Windows.Forms.TabControl
    Friend WithEvents tab1 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' A CheckedListBox keeps a checked state for each item, so several locations can be ticked at
    ''' once.
    ''' </summary>
    Friend WithEvents lbLocations As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' MaskedTextBox applies an input mask, so the Text it returns can include the mask's literal
    ''' characters.
    ''' </summary>
    Friend WithEvents txtOPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHPhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtOExt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOfficePhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ckActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtAddr1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tab2 As System.Windows.Forms.TabPage
    Friend WithEvents cboUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lblUserProviders As System.Windows.Forms.Label
    Friend WithEvents lbProviders As System.Windows.Forms.CheckedListBox
    Friend WithEvents txtLName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtMI As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtLogin As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPermissions As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteUser As System.Windows.Forms.Button
    Friend WithEvents btnResetPassword As System.Windows.Forms.Button
    ''' <summary>
    ''' An ErrorProvider shows an error icon beside whichever control it is given an error string
    ''' for.
    ''' </summary>
    Friend WithEvents ErrorProviderUser As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents btnAddZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabUserLogout As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The GridControl is the DevExpress host, and gvUserLogout is the GridView that supplies the
    ''' rows and columns for the logout tab.
    ''' </summary>
    Friend WithEvents gridUserLogout As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvUserLogout As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colUserName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWorkstation As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colScanOperator As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colScanViewer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
End Class
