' Declares the controls and state of a DevExpress form that shows images: a pair of patient combo
' boxes, several bar toolbars of buttons including page navigation, zoom, fit and print, an
' output-type selector with save-to-desktop and copy-to-clipboard buttons, and labels for scan
' details and remarks. Along with the controls, each instance holds an integer array of image IDs,
' a file name and a description. The constructor creates the ID array before InitializeComponent
' builds the controls, and Dispose releases the designer's component container before calling the
' base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmViewer
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because every control is declared WithEvents, handlers in other parts of this partial class
    ''' can attach to it through Handles clauses.
    ''' </summary>
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents bb90 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb180 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb270 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bb25 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb33 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb50 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb75 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb100 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bb150 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ricboPatient As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents bb200 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbFit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbAspect As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cboPatient2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents bbNextPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents statusPage As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents statusPages As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents bbPrevPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbFirstPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbLastPage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbZoomIn As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbZoomOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bbZoomWidth As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbZoomHeight As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cboOutputType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnSaveToDesktop As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyToClipboard As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents statusDescription As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EditImageNameDescriptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblScanBy As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblScanDate As System.Windows.Forms.Label
    Friend WithEvents cboPatientIndex As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' This array always has 201 slots, indexed 0 to 200, because the constructor fills it.
    ''' </summary>
    Private m_ImageIDs As Integer()
    ''' <summary>
    ''' These two strings start as Nothing, since nothing in this part of the class assigns them.
    ''' </summary>
    Private m_FileName As String
    Private m_Description As String

#Region " Constructor and dispose for memory freeing "

    ''' <summary>
    ''' The array is created before InitializeComponent, so it already exists while the controls are
    ''' being set up.
    ''' </summary>
    Public Sub New()
        ' In Visual Basic the 200 is the upper bound rather than the length, so the array holds
        ' 201 integers, all zero at first.
        m_ImageIDs = New Integer(200) {}
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when no container-owned components were added. When disposing
        ' is False, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so XtraForm can release its own resources on either path.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
