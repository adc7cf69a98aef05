' Designer-side half of a DevExpress form that pairs a choose-file dialog and a toolbar import
' button with a list box, a field-mapping grid and a second grid, plus an insert-or-append radio
' pair. The other half of the class shares these Friend WithEvents fields, and it also shares the
' three private fields holding a row count and table data. The constructor must build the controls
' before any of these fields is touched. Disposal releases the designer container, then the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImport
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every WithEvents field here lets a handler in the other half of the class bind with a
    ''' Handles clause, and assigning a new object to the field moves those handlers to it; each is
    ''' Nothing until the constructor's setup runs.
    ''' </summary>
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    ''' <summary>
    ''' Toolbars and the four dock controls below belong with this manager, which places bars on the
    ''' form edges.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' Toolbar button whose Click event is reachable through WithEvents; the status item below can
    ''' show a record total.
    ''' </summary>
    Friend WithEvents mnuImport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ofdChooseFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents statusTotalRecords As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lbExcelColumns As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Three text columns follow, giving each grid row a database field, an imported field and a
    ''' column index.
    ''' </summary>
    Friend WithEvents dgvDatabaseFields As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancelGrid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdateGrid As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colDatabaseFields As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImportedField As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colColIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Exactly forty-four fixed text columns follow, Column1 through Column44, so this grid shows
    ''' at most that many source columns unless more are added in code.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column44 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Both radio buttons sit in one group container, so Windows Forms keeps at most one of them
    ''' checked at a time.
    ''' </summary>
    Friend WithEvents gcImportOptions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents optInsert As System.Windows.Forms.RadioButton
    Friend WithEvents optAppend As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Private to the class and starts at 0 until the other half of the class assigns it.
    ''' </summary>
    Dim total_row_count As Integer
    ''' <summary>
    ''' Starts as Nothing, unlike dtIndexing below, so any read needs a prior assignment.
    ''' </summary>
    Dim DT As DataTable
    ''' <summary>
    ''' Created with the form, so it is never Nothing at first use even before any table is added.
    ''' </summary>
    Dim dtIndexing As New DataSet

    ''' <summary>
    ''' Control setup must happen here, before any event handler or field use relies on the
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only on an explicit dispose, not finalization, and only if a container was created, are
        ' the designer components released.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so the base form frees its own resources even when components is
        ' Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
