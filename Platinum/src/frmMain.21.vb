' Handles quick-click patient entry on the main form. One menu item and two buttons all lead to
' one handler, which offers to save unsaved changes, clears both name boxes and resets the sex
' combo to its first entry. A refresh validates the names and loads either the need-names list or
' a filtered list, depending on whether the combo is at index 0. A duplicate-name check picks its
' stored procedure by that same combo index and runs it on the shared connection.
Imports System.Data.SqlClient
Imports System.Data.DataRowExtensions

Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraListView
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler.VCalendar
Imports DevExpress.XtraScheduler.Native

Imports DevExpress.XtraSpellChecker
Imports DevExpress.SpellChecker.Native
Imports DevExpress.SpellChecker

Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Export
Imports DevExpress.XtraRichEdit.Import

Imports DevExpress.XtraTabbedMdi

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private gs_AppName As String = "Platinum"

    ''' <summary>
    ''' Set True while ClearState empties the name boxes, and set back to False only by the refresh
    ''' handler.
    ''' </summary>
    Dim m_clearingFields As Boolean
    ''' <summary>
    ''' True when the last name validation failed, False when both names passed.
    ''' </summary>
    Dim m_preventChange As Boolean

    Friend WithEvents txtOTLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtOTFirstName As System.Windows.Forms.TextBox
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Any unsaved changes are offered for saving first, then the form is cleared whether the user
    ''' answers Yes or No.
    ''' </summary>
    Private Sub mnuQuickClick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuickClick.Click
        If PatientDirty() Then
            If MsgBox("The patient information has been updated." + gs_AppName + "Would you like to save before adding a quick click patient?", MsgBoxStyle.YesNo, gs_AppName + "System Tracker") = MsgBoxResult.Yes Then
                ' Yes saves the patient before the fields are cleared.
                btnSaveChk_Click(Me, e)
            End If
        End If
        ClearState()
        ' Index 0 selects the need-names load and the name-only duplicate check.
        cboSex.SelectedIndex = 0
    End Sub

    Private Sub btnQuickClick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQuickClick.Click
        mnuQuickClick_Click(Me, e)
    End Sub

    Private Sub btnNeedNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeedNames.Click
        mnuQuickClick_Click(Me, e)
    End Sub

    Private Sub mnuRefreshQuickClick_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRefreshQuickClick.Click
        ' Validation and list loading come before the combo is refilled, so they use the combo
        ' item that is still selected.
        CheckQuickClickNames()
        FillComboBoxQuickClick()

        m_clearingFields = False
        gs_GetResult()
    End Sub

    Private Sub CheckQuickClickNames()
        Dim itemId As Long = CLng(CType(cboSex.SelectedItem, Combo_Item).Item_Value)
        Dim patientId As Long = 0
        Dim rowVersion As String = ""

        ' Checks the first name first; if it fails, the last name is not checked.
        If Not basic_Validate.sub_Text_Box(txtOTFirstName, "First Name") Then
            m_preventChange = True
        ElseIf Not basic_Validate.sub_Text_Box(txtOTLastName, "Last Name") Then
            m_preventChange = True
        Else
            m_preventChange = False
            If cboSex.SelectedIndex = 0 Then
                LoadQuickClickNeedNames()
            Else
                LoadQuickClickFilter()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the procedure counts any match, so a count of 2 gives True and 0 gives
    ''' False; after an exception the error is reported and the result stays False.
    ''' </summary>
    Public Function DuplicatePatientName() As Boolean
        Dim isDuplicate As Boolean
        Dim count As Integer
        Dim firstName, lastName As String
        Dim procName As String = ""
        ' Concatenating with an empty string gives a String even if the box text is Nothing.
        firstName = "" & Trim(txtOTFirstName.Text)
        lastName = "" & Trim(txtOTLastName.Text)
        count = 0
        Dim cmd As SqlCommand
        Try
            If cboSex.SelectedIndex = 0 Then
                procName = "sp_CheckDuplicatePatientName"
            Else
                procName = "sp_CheckDuplicatePatientNameByItem"
            End If
            cmd = New SqlCommand(procName, gConnection)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@FirstName", firstName)
            cmd.Parameters.AddWithValue("@LastName", lastName)
            ' Only the item-filtered procedure receives @ItemID, taken from the selected
            ' Combo_Item.
            If Not cboSex.SelectedIndex = 0 Then
                Dim itemParam As SqlParameter = cmd.Parameters.AddWithValue("@ItemID", CType(cboSex.SelectedItem, Combo_Item).Item_Value)
            End If
            ' Opens the shared connection only if it is closed, so an already open connection is
            ' reused.
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            count = CInt(cmd.ExecuteScalar())
            isDuplicate = CBool(IIf(count = 0, False, True))
            cmd = Nothing
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "DuplicatePatientName", ex.Message, True, "")
        End Try
        ' Closes the shared connection after both success and failure, even if it was already open
        ' before the call.
        gConnection.Close()
        Return isDuplicate
    End Function

    ' Empties the quick-click name fields for a new entry.
    Private Sub ClearState()
        m_clearingFields = True
        txtOTFirstName.Text = ""
        txtOTLastName.Text = ""
    End Sub

End Class
