' Declares the controls of a DevExpress treatment plan form, with a menu bar, a plan grid and
' combo boxes for plan, group, treatment type, dosage, duration and frequency, and adds helpers
' for its event code. The helpers hide the grid's overlay editors, move the current cell along the
' current row, derive the next reference number, read the patient id shown on the bar, check
' whether a plan name is stored and validate a combo box. The two query helpers share gConnection:
' each opens it only when closed and closes it in Finally, so it is left closed after either call
' whatever its state before.
#Region " Imports "
Imports Microsoft.Office.Interop
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Constructor"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from the finalizer, so managed components are not
        ' touched then.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own resources are released even when
        ' there is no component container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the form's handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents cboPlanName As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gridTreatment As System.Windows.Forms.DataGridView
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents ricboPatientTP As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblPatient As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblPatientId As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblSpacer As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents deStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnAddRow As System.Windows.Forms.Button
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents mnuAddPlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDeletePlan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAddGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuDeleteGroup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem7 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents cboTreatmentType As System.Windows.Forms.ComboBox
    Friend WithEvents cboDosage As System.Windows.Forms.ComboBox
    Friend WithEvents cboDuration As System.Windows.Forms.ComboBox
    Friend WithEvents cboFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents btnCreateTemplate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddPatientTreatmentPlan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents cboViewPlans As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboViewPlans As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTreatmentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDosage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFrequency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComments As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTreatmentId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnEnablePlan As System.Windows.Forms.Button
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem

#Region " Class Variables "

    Private m_treatmentPlanName As String
    Private m_modulePatient As Boolean
    Private m_patientId As Integer
    Private m_headerAdded As Boolean

    ' The obfuscated grid editors: the flag is set when a cell is edited; the text is the value of
    ' the cell an editor was laid over.
    Private m_gridModified As Boolean
    Private m_cellText As String
    ' The plan chosen for printing, read by frmPrintForm.
    Friend SelectedPlanName As String = ""

    ''' <summary>
    ''' Starts the grid with every inline editor hidden.
    ''' </summary>
    Private Sub HideGridEditors()
        ' Each of the six editors is hidden on its own line, so an editor added to the grid needs
        ' its own line here to start hidden too.
        cboItemComment.Visible = False
        cboItemCommentBy.Visible = False
        deItemDate.Visible = False
        cboItemGroup.Visible = False
        cboItemAssessment.Visible = False
        cboItemInterventionPlan.Visible = False
    End Sub

    ''' <summary>
    ''' Moves to the given column of the current row.
    ''' </summary>
    Private Sub SelectOption(ByVal Column As Integer)
        With dgvPlanItems
            ' CurrentCellAddress.Y is -1 when the grid has no current cell, and the Column check
            ' keeps the index in range; with 8 columns, SelectOption(8) does nothing while
            ' SelectOption(3) on row 2 moves to Rows(2).Cells(3).
            If .CurrentCellAddress.Y >= 0 AndAlso Column < .ColumnCount Then .CurrentCell = .Rows(.CurrentCellAddress.Y).Cells(Column)
        End With
    End Sub

    ''' <summary>
    ''' One more than the highest reference number saved.
    ''' </summary>
    Private Function GetReferenceNo() As Integer
        ' MAX over an empty table returns NULL, which arrives as DBNull and is counted as 0, so
        ' the first number handed out is 1.
        Dim cmd As New SqlClient.SqlCommand("SELECT MAX(recReferenceNo) FROM tblTreatmentPlans", gConnection)
        Try
            ' Opened only when closed, but the Finally below closes it in every case, including
            ' when it was already open on entry.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim Value As Object = cmd.ExecuteScalar()
            ' Val reads the leading number and CInt rounds it; with a stored maximum of 41 the
            ' result is 42.
            Return If(IsDBNull(Value) OrElse Value Is Nothing, 0, CInt(Val(Value))) + 1
        Finally
            ' Runs even when the query throws, so a failed lookup does not leave the shared
            ' connection open.
            gConnection.Close()
        End Try
    End Function

    Private Function GetCurrentPatientID() As Integer
        ' Val turns the caption into a number: "123" gives 123, "12abc" gives 12, and an empty or
        ' non-numeric caption gives 0.
        Return CInt(Val(barLblPatientId.Caption))
    End Function

    Private Function PlanNameExists(ByVal PlanName As String) As Boolean
        ' The name goes in as a parameter, so quotes or other SQL characters in a plan name cannot
        ' change the query.
        Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM Notes WHERE Record = @Record", gConnection)
        cmd.Parameters.AddWithValue("@Record", PlanName)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' Any count of one or more matching rows, duplicates included, reports the name as
            ' taken.
            Return CInt(cmd.ExecuteScalar()) > 0
        Finally
            gConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' A plan name is needed before a plan is saved or printed.
    ''' </summary>
    Private Function CheckTreatmentPlanBlock(ByVal cbo As ComboBox, ByVal Caption As String) As Boolean
        Return basic_Validate.sub_Combo_Box(cbo, Caption)
    End Function

#End Region

End Class
