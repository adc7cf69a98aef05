' Declares, for the main form, the fields that hold its editing and picture toolbar items, two
' picture grids with their views and columns, buttons, labels, binding sources and two table
' adapters. Each is Friend WithEvents, so any method of the form that names one in a Handles
' clause is wired to that field's events when an object is assigned to it, and reassigning the
' field moves that wiring to the new object.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraSpellChecker
Imports Platinum.frmSearchNew
Imports DevExpress.XtraEditors.Controls


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend makes these fields reachable from any code in the same assembly, not only from this
    ''' form.
    ''' </summary>
    Friend WithEvents cPicNew As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CstSaveButton As System.Windows.Forms.Button
    Friend WithEvents cstnewbutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ComparePicturesToolStripMenuItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cstUndotoolstripbutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cstredotoolstripbutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CstCutToolStripButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cstcopytoolstripbutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PictureToolStripMenuItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cstpastebutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PictureButton1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PictureButton2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bttnSave11 As System.Windows.Forms.Button
    ''' <summary>
    ''' A GridControl shows its rows through a GridView, so each picture grid here comes with view
    ''' fields declared beside it.
    ''' </summary>
    Friend WithEvents grdPicture11 As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdPictureView11 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cNoPicText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView11 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblSample As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents bttnBrowse_Picture As System.Windows.Forms.Button
    Friend WithEvents grdPicture12 As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdPictureView12 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cNoPicArcPrescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cNoTextArcPrescription As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView12 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblSample2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnDeleteImage As System.Windows.Forms.Button
    Friend WithEvents BsActivity As System.Windows.Forms.BindingSource
    Friend WithEvents BsPrescriptions As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Both adapters share the class name usp_GetPatientActivityTableAdapter but come from
    ''' different typed-dataset namespaces, so they are distinct types, and only their full
    ''' qualification tells them apart.
    ''' </summary>
    Friend WithEvents usp_GetPatientActivityTableAdapter1 As Platinum.dsPrescriptionsTableAdapters.usp_GetPatientActivityTableAdapter
    Friend WithEvents BsProcedures As System.Windows.Forms.BindingSource
    Friend WithEvents usp_GetPatientActivityTableAdapter11 As Platinum.dsProceduresTableAdapters.usp_GetPatientActivityTableAdapter
    Friend WithEvents ArchiveTreatmentsToolStripMenuItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cstarchivebutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cstunarchivebutton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeletePrescriptionToolStripMenuItem As DevExpress.XtraBars.BarSubItem
    Friend WithEvents DeletePrescriptionButton As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents UnDoDeleteToolStripMenuItem As DevExpress.XtraBars.BarButtonItem


End Class
