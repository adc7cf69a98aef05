' Drives the treatment plan form's editable grid and its patient plan picker. On load, the plan
' combo holds only a placeholder entry, all seven grid columns are made unsortable, and one blank
' row is added with the modified flag cleared. GetPatientTreatmentPlans refills the combo from a
' query keyed on the patient ID shown in the bar caption. Entering a grid cell floats the matching
' editor (a combo box or the date picker) over it and hides the others; the date picker writes its
' value back when it closes. m_gridModified is shared state: cell edits and date picks set it, and
' load clears it.
Imports Platinum.cfbd43079190f1b9b012c97af55cc23a9.c340e492c34b880e1f497af6b8825d291
Imports c9655463c49ab9f112456787c2d9028c4

Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The three combo boxes declared here are positioned over grid columns 3 to 5 by
    ''' dgvPlanItems_CellEnter, which copies the cell's text into them.
    ''' </summary>
    Friend WithEvents cboItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cboItemInterventionPlan As System.Windows.Forms.ComboBox
    Friend WithEvents cboItemAssessment As System.Windows.Forms.ComboBox
    Friend WithEvents c28d67445e99857a39a00db70fcddd04e As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveTreatmentPlan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents c4bba8e36255edacbd4fe48b8bb06c5e5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents c93194a37c07af314980b9ddf1eca77da As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' The bar edit item shows its value through the repository combo ricboPatientPlans, whose
    ''' Combo_Item list is filled by PlanItems_Load and GetPatientTreatmentPlans.
    ''' </summary>
    Friend WithEvents cboPatientPlans As DevExpress.XtraBars.BarEditItem
    Friend WithEvents ricboPatientPlans As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents colItemComment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemCommentBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemAssessment As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemInterventionPlan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItemServiceSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c0e2da7c9e9649594be842b07bc2faca1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c91f912bfe2f392ccb49ba1ca7be27dc1 As System.Windows.Forms.Button
    Friend WithEvents c7d8cce9ddba81ff088c90a635fa4f585 As DevExpress.XtraBars.BarButtonItem

#Region "Functions"

    Private Sub PlanItems_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sText As String = ""


        ' Starts the plan list with a single placeholder entry whose ID is 0. EditValue is set to
        ' the placeholder's text, not to the Combo_Item itself.
        ricboPatientPlans.Items.Clear()
        Dim nID As Integer = 0
        sText = NumberedStrings.GetString(162686)
        Dim nIndex As Integer = ricboPatientPlans.Items.Add(New Combo_Item(nID, sText))
        cboPatientPlans.EditValue = NumberedStrings.GetString(162686)


        ' Sorting is switched off for columns 0 to 6, so a header click cannot reorder the rows.
        Me.dgvPlanItems.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dgvPlanItems.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dgvPlanItems.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dgvPlanItems.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dgvPlanItems.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dgvPlanItems.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.dgvPlanItems.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable

        HideGridEditors()

        ' The blank row is added before the flag is reset, so a freshly opened form counts as
        ' unmodified.
        Me.dgvPlanItems.Rows.Add()
        m_gridModified = False
    End Sub

    Public Sub GetPatientTreatmentPlans()
        ' The caption is converted to Integer implicitly. A non-numeric caption throws here,
        ' before the Try, so the caller sees that exception.
        Dim nPatientID As Integer = barLblPatientId.Caption
        ' The patient ID is appended directly to the end of the query text.
        Dim sSQL As String = NumberedStrings.GetString(219426) & nPatientID

        ricboPatientPlans.Items.Clear()
        ' This refill starts with the same placeholder text as load, but with ID -1 rather than 0.
        ricboPatientPlans.Items.Add(New Combo_Item(-1, NumberedStrings.GetString(162686)))

        Dim lcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, c1a5f6184e573d28d1024ab8c9e47e98c.SharedConnection)

        Try
            lcmd.CommandType = CommandType.Text

            ' The shared connection is opened only when it is found closed. It is still closed
            ' unconditionally at the end of the method.
            If c1a5f6184e573d28d1024ab8c9e47e98c.SharedConnection.State = ConnectionState.Closed Then lcmd.Connection.Open()
            Dim lread As SqlClient.SqlDataReader
            lread = lcmd.ExecuteReader
            With ricboPatientPlans
                Dim nID As Long
                Dim sName As String
                While lread.Read = True
                    ' Rows with a null first column are skipped. Each remaining row gives an ID
                    ' from column 0 and display text built from column 1, a separator string and
                    ' column 2.
                    If Not lread.IsDBNull(0) Then
                        nID = lread.GetValue(0)
                        sName = "" & lread.GetString(1) & NumberedStrings.GetString(219668) & lread.GetValue(2)
                        Dim nItemIndex As Integer = .Items.Add(New Combo_Item(nID, sName))
                    End If
                End While
            End With
            ' The reader is closed only on the success path. On an exception, the error is passed
            ' to CreateErrorEMailMessage instead.
            lread.Close()
        Catch ex As Exception
            Call CreateErrorEMailMessage(Me, NumberedStrings.GetString(219679), ex.Message, True, "")
        End Try
        lcmd = Nothing

        ' Runs after both success and a caught error, and also closes a connection that was
        ' already open before this method ran.
        c1a5f6184e573d28d1024ab8c9e47e98c.SharedConnection.Close()
    End Sub

    ''' <summary>
    ''' The formatted date is written straight into the cell, and setting Value in code does not
    ''' raise CellEndEdit. Picking a date therefore sets the modified flag here.
    ''' </summary>
    Private Sub deItemDate_Closed(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles deItemDate.Closed
        Dim nCurrCol As Integer = Me.dgvPlanItems.CurrentCellAddress.X
        Dim nCurrRow As Integer = Me.dgvPlanItems.CurrentCellAddress.Y
        ' Only the date column (index 2) receives the picked value. For any other column, the
        ' picker is just hidden.
        If nCurrCol = 2 Then
            If deItemDate.DateTime.Date <> Date.MinValue Then
                With Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol)
                    ' The parts are joined without zero padding. For example, 7 March 2024 becomes
                    ' "3", separator, "7", separator, "2024", which is the layout that CellEnter
                    ' splits back into three parts.
                    .Value = deItemDate.DateTime.Month & NumberedStrings.GetString(219728) & deItemDate.DateTime.Day & NumberedStrings.GetString(219728) & deItemDate.DateTime.Year
                End With
                m_gridModified = True
            Else
                ' Clearing the cell this way does not set m_gridModified, unlike a picked date.
                Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value = ""
            End If
        End If
        deItemDate.Visible = False
    End Sub

    ''' <summary>
    ''' Fires for a committed edit in any column, including column 6, which has no floating editor.
    ''' </summary>
    Private Sub dgvPlanItems_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPlanItems.CellEndEdit
        ' to determine if the grid has been modified
        m_gridModified = True
    End Sub

    Private Sub dgvPlanItems_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPlanItems.CellEnter
        Dim nCurrCol As Integer
        Dim nCurrRow As Integer
        Dim nLeft As Integer
        Dim nTop As Integer
        Try
            nCurrCol = Me.dgvPlanItems.CurrentCellAddress.X
            nCurrRow = Me.dgvPlanItems.CurrentCellAddress.Y
            ' The cell's rectangle is relative to the grid, so adding the grid's Left and Top
            ' converts it into the coordinates of the grid's container, where the editors are
            ' placed.
            nLeft = Me.dgvPlanItems.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Left + Me.dgvPlanItems.Left
            nTop = Me.dgvPlanItems.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Top + Me.dgvPlanItems.Top

            ' Each case shows at most one floating editor and hides all the others, so only one
            ' overlay is ever visible.
            Select Case nCurrCol
                Case 0
                    ' m_cellText holds the cell value before editing. An empty cell leaves it
                    ' Nothing, which shows as empty text in the combo.
                    m_cellText = Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value
                    cboItemComment.Left = nLeft
                    cboItemComment.Top = nTop
                    cboItemComment.Width = Me.dgvPlanItems.Columns(nCurrCol).Width
                    cboItemComment.Visible = True
                    cboItemComment.Text = m_cellText
                    cboItemCommentBy.Visible = False
                    deItemDate.Visible = False
                    cboItemGroup.Visible = False
                    cboItemAssessment.Visible = False
                    cboItemInterventionPlan.Visible = False

                Case 1
                    m_cellText = Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value
                    cboItemCommentBy.Left = nLeft
                    cboItemCommentBy.Top = nTop
                    cboItemCommentBy.Width = Me.dgvPlanItems.Columns(nCurrCol).Width
                    cboItemCommentBy.Text = m_cellText
                    cboItemCommentBy.Visible = True
                    cboItemComment.Visible = False
                    deItemDate.Visible = False
                    cboItemGroup.Visible = False
                    cboItemAssessment.Visible = False
                    cboItemInterventionPlan.Visible = False

                ' This case loads the cell's date into the date picker, or clears the picker when
                ' the cell holds no date.
                Case 2
                    ' Concatenating with "" turns a Nothing value into an empty string before the
                    ' split.
                    Dim sDate As String = "" & Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value
                    Dim aParts() As String = sDate.Split(New String() {NumberedStrings.GetString(219728)}, StringSplitOptions.None)
                    ' A value split into "3", "7" and "2024" gives Date(2024, 3, 7): year from
                    ' part 2, month from part 0, day from part 1. An empty cell splits into one
                    ' part, so the picker is cleared instead.
                    If aParts.Length = 3 Then
                        ' CInt throws on a non-numeric part. That exception lands in the Catch
                        ' below, and the picker is left unmoved.
                        deItemDate.EditValue = New Date(CInt(aParts(2)), CInt(aParts(0)), CInt(aParts(1)))
                    Else
                        deItemDate.EditValue = Nothing
                    End If

                    deItemDate.Left = nLeft
                    deItemDate.Top = nTop
                    deItemDate.Width = Me.dgvPlanItems.Columns(nCurrCol).Width
                    deItemDate.Visible = True
                    cboItemComment.Visible = False
                    cboItemCommentBy.Visible = False
                    cboItemGroup.Visible = False
                    cboItemAssessment.Visible = False
                    cboItemInterventionPlan.Visible = False

                Case 3
                    m_cellText = Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value
                    cboItemGroup.Left = nLeft
                    cboItemGroup.Top = nTop
                    cboItemGroup.Width = Me.dgvPlanItems.Columns(nCurrCol).Width
                    cboItemGroup.Text = m_cellText
                    cboItemGroup.Visible = True
                    cboItemComment.Visible = False
                    cboItemCommentBy.Visible = False
                    deItemDate.Visible = False
                    cboItemAssessment.Visible = False
                    cboItemInterventionPlan.Visible = False

                Case 4
                    m_cellText = Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value
                    cboItemAssessment.Left = nLeft
                    cboItemAssessment.Top = nTop
                    cboItemAssessment.Width = Me.dgvPlanItems.Columns(nCurrCol).Width
                    cboItemAssessment.Text = m_cellText
                    cboItemAssessment.Visible = True
                    cboItemComment.Visible = False
                    cboItemCommentBy.Visible = False
                    deItemDate.Visible = False
                    cboItemGroup.Visible = False
                    cboItemInterventionPlan.Visible = False

                Case 5
                    m_cellText = Me.dgvPlanItems.Rows(nCurrRow).Cells(nCurrCol).Value
                    cboItemInterventionPlan.Left = nLeft
                    cboItemInterventionPlan.Top = nTop
                    cboItemInterventionPlan.Width = Me.dgvPlanItems.Columns(nCurrCol).Width
                    cboItemInterventionPlan.Text = m_cellText
                    cboItemInterventionPlan.Visible = True
                    cboItemComment.Visible = False
                    cboItemCommentBy.Visible = False
                    deItemDate.Visible = False
                    cboItemGroup.Visible = False
                    cboItemAssessment.Visible = False
                ' Column 6 gets no overlay editor, so all six editors are hidden and the grid's
                ' own cell editing applies.
                Case 6
                    cboItemInterventionPlan.Visible = False
                    cboItemComment.Visible = False
                    cboItemCommentBy.Visible = False
                    deItemDate.Visible = False
                    cboItemGroup.Visible = False
                    cboItemAssessment.Visible = False
            End Select

        Catch ex As Exception
            ' Only the stack trace is reported, for example from a failed date parse. Whatever
            ' editor state was already set before the failure is kept.
            Call CreateErrorEMailMessage(Me, ex.StackTrace, "", True, CStr(True))
        End Try
    End Sub

#End Region

End Class
