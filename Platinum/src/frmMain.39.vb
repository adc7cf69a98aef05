' Handles the appointment context menus of the main scheduler form: setting an appointment's
' status or colour category, rewriting its description with the category text, opening it for
' editing, and deleting it after recording a reason. Every action works on the appointment given
' by aptID, and after a change it sets blnCategoryChanged and calls RefreshSchedulerData so the
' view shows the stored state. Database work shares the single gConnection: each method here that
' opens it opens it only when closed and closes it before returning. The category list must be
' filled by LoadCategoryColorsToContextMenu before its entries can be shown or chosen. Status,
' label and delete writes all go through RunAppointmentCommand, which reports its own errors
' instead of throwing.
Imports System.ComponentModel
Imports DevExpress.XtraScheduler
Imports System.Data.SqlClient
Imports DevExpress.Utils


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Set when an appointment's category or status has changed, and while the category menu opens.
    Private blnCategoryChanged As Boolean
    Private blnCategoryMenuOpening As Boolean
    ''' <summary>
    ''' When True, ChangeColorIdColumn writes the chosen category's text, wrapped in the category
    ''' tags, at the front of the description; when False the old tagged text is only removed.
    ''' </summary>
    Private blnAppendCategoryToDescription As Boolean
    ''' <summary>
    ''' Sent as the account ID value of the deleted-appointment record written by
    ''' PromptAppointmentDeletion.
    ''' </summary>
    Private CurrentglngAccountID As Long

#Region "Declarations"

    ''' <summary>
    ''' Not cached: GetAppointmentId runs on every read, and one action such as a category change
    ''' reads it several times (description read, description write, label write), each read getting
    ''' the value at that moment.
    ''' </summary>
    Private ReadOnly Property aptID() As Integer
        Get
            Return GetAppointmentId()
        End Get
    End Property
    Friend WithEvents cmbCategory As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents cmsAppointmentStatus As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiScheduled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPatientArrived As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCanceled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiNoShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCheckedOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbContextMenuCategory As System.Windows.Forms.ToolStripComboBox
#End Region

    ''' <summary>
    ''' Runs after the category menu is shown, putting keyboard focus on the category combo box.
    ''' </summary>
    Private Sub xfmSchedule_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsCategory.Opened
        cmbCategory.Focus()
    End Sub

    ''' <summary>
    ''' Opening fires before Opened, so the flag is set and the list reset to its first entry before
    ''' focus moves to it; the reset needs the list to hold at least one entry.
    ''' </summary>
    Private Sub xfmSchedule_BeforeLoseFocus(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmsCategory.Opening
        blnCategoryMenuOpening = True
        cmbCategory.SelectedIndex = 0
    End Sub


#Region "Context Menu Category"

    ''' <summary>
    ''' The five status handlers store 0 Scheduled, 1 Patient arrived, 2 Canceled, 3 No show and 4
    ''' Checked out; AppointmentStatusMenu reads back the same codes to tick the matching item.
    ''' </summary>
    Private Sub tsmiScheduled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiScheduled.Click
        Try
            ' ChangeAppointmentStatus reports its own database errors and does not throw, so the
            ' refresh below still runs after a failed write and this Catch sees only failures from
            ' aptID or the refresh.
            ChangeAppointmentStatus(aptID, 0)
            blnCategoryChanged = True
            RefreshSchedulerData()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))

        End Try
    End Sub

    Private Sub tsmiPatientArrived_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPatientArrived.Click
        Try
            ChangeAppointmentStatus(aptID, 1)
            blnCategoryChanged = True
            RefreshSchedulerData()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))

        End Try
    End Sub

    Private Sub tsmiCanceled_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCanceled.Click
        Try
            ChangeAppointmentStatus(aptID, 2)
            blnCategoryChanged = True
            RefreshSchedulerData()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))

        End Try

    End Sub

    Private Sub tsmiNoShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiNoShow.Click
        Try
            ChangeAppointmentStatus(aptID, 3)
            blnCategoryChanged = True
            RefreshSchedulerData()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))

        End Try

    End Sub

    ''' <summary>
    ''' Also handles CompleteToolStripMenuItem, so both items store code 4.
    ''' </summary>
    Private Sub tsmiCheckedOut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCheckedOut.Click, CompleteToolStripMenuItem.Click
        Try
            ChangeAppointmentStatus(aptID, 4)
            blnCategoryChanged = True
            RefreshSchedulerData()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))

        End Try

    End Sub

    ''' <summary>
    ''' Loads the stored appointment each time the menu opens and ticks one item; a status outside 0
    ''' to 4 matches no Case and leaves the ticks from the previous opening.
    ''' </summary>
    Private Sub AppointmentStatusMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAppointmentStatus.DropDownOpened
        Dim selectedApt As clsAppointment
        Try
            selectedApt = New clsAppointment
            selectedApt.GetAppointmentByUniqueID(aptID)

            Select Case selectedApt.Status
                Case 0
                    Me.tsmiScheduled.Checked = True
                    Me.tsmiPatientArrived.Checked = False
                    Me.tsmiCanceled.Checked = False
                    Me.tsmiNoShow.Checked = False
                    Me.tsmiCheckedOut.Checked = False

                Case 1
                    Me.tsmiScheduled.Checked = False
                    Me.tsmiPatientArrived.Checked = True
                    Me.tsmiCanceled.Checked = False
                    Me.tsmiNoShow.Checked = False
                    Me.tsmiCheckedOut.Checked = False

                Case 2
                    Me.tsmiScheduled.Checked = False
                    Me.tsmiPatientArrived.Checked = False
                    Me.tsmiCanceled.Checked = True
                    Me.tsmiNoShow.Checked = False
                    Me.tsmiCheckedOut.Checked = False
                Case 3
                    Me.tsmiScheduled.Checked = False
                    Me.tsmiPatientArrived.Checked = False
                    Me.tsmiCanceled.Checked = False
                    Me.tsmiNoShow.Checked = True
                    Me.tsmiCheckedOut.Checked = False
                Case 4
                    Me.tsmiScheduled.Checked = False
                    Me.tsmiPatientArrived.Checked = False
                    Me.tsmiCanceled.Checked = False
                    Me.tsmiNoShow.Checked = False
                    Me.tsmiCheckedOut.Checked = True
            End Select
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))
        End Try
    End Sub


    ''' <summary>
    ''' Refills the category combo from a stored procedure whose name comes from the resource
    ''' strings, adding one entry per row whose first column is not null.
    ''' </summary>
    Public Sub LoadCategoryColorsToContextMenu()
        Dim SQLLoadCategoryItems As String
        SQLLoadCategoryItems = rs.GetString("strLoadCategoryItems")
        Dim cmdLoadCategoryItems As New SqlCommand(SQLLoadCategoryItems, gConnection)
        Dim nColorIndex As Integer = 0
        Dim readerdata As SqlDataReader
        Dim valuedata As String = ""
        Dim nCategoryCount As Integer = 0
        With Me.cmbContextMenuCategory
            .Items.Clear()
        End With
        cmdLoadCategoryItems.CommandType = CommandType.StoredProcedure
        Try
            ' Opens only when closed; the connection is closed both at the end of the Try and
            ' after it, so it is closed on return even if it was open on entry.
            If gConnection.State = ConnectionState.Closed Then cmdLoadCategoryItems.Connection.Open()
            readerdata = cmdLoadCategoryItems.ExecuteReader
            Do While readerdata.Read
                If Not readerdata.IsDBNull(0) Then
                    valuedata = readerdata.GetString(1)
                    nColorIndex = CType(readerdata.GetValue(2), Integer)
                    ' The value passed is the running count of added rows, not a database key: if
                    ' the second of three rows has a null first column, the two entries get 0 and
                    ' 1. ToolStripComboBox1_DropDownOpened uses the stored Label as a list index,
                    ' so labels and positions line up only while these values stay sequential.
                    Me.cmbContextMenuCategory.Items.Add(New Combo_Item(nCategoryCount, valuedata))
                    nCategoryCount = nCategoryCount + 1
                End If
            Loop
            readerdata.Close()
            cmdLoadCategoryItems = Nothing
            gConnection.Close()
        Catch ex As Exception
            ' A failure part-way through the read keeps the entries already added.
            CreateErrorEMailMessage(Me, rs.GetString("strAppointmentCategory"), ex.Message, True, "")
        End Try
        cmdLoadCategoryItems = Nothing
        gConnection.Close()
    End Sub

    Private Sub cmbContextMenuCategory_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContextMenuCategory.DropDownClosed
        ' Picking a category from the drop-down closes the whole status context menu as well.
        Me.cmsAppointmentStatus.Close()
    End Sub

    Private Sub cmbContextMenuCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbContextMenuCategory.SelectedIndexChanged
        Try
            ' The description is rewritten first, using the text of the newly selected item, then
            ' the Label column gets that item's value. Setting SelectedIndex in
            ' ToolStripComboBox1_DropDownOpened to a different index also raises this handler,
            ' writing the stored category back.
            ChangeColorIdColumn()
            ChangeColorIdColumn2(aptID, CInt(CType(Me.cmbContextMenuCategory.SelectedItem, Combo_Item).Item_Value))
            blnCategoryChanged = True
            RefreshSchedulerData()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))
        End Try
    End Sub

    Private Sub ChangeColorIdColumn()
        ' Any failing statement below is skipped and the next one runs, so a failed cut or a
        ' missing selection leaves strBody as it was at that point and the update still happens.
        On Error Resume Next
        Dim strStartTag, strEndTag, strEndPos, strStartPos, strOldCategory As String
        Dim strBody As String = GetAppointmentDescription()
        ' A failed read leaves the stored description as it is.
        If strBody Is Nothing Then Exit Sub
        strStartTag = rs.GetString("strCategoryStartTag")
        strEndTag = rs.GetString("strCategoryEndTag")
        ' InStr is 1-based and gives 0 when a tag is absent.
        strStartPos = CStr(InStr(strBody, strStartTag))
        strEndPos = CStr(InStr(strBody, strEndTag))
        ' The cut starts at the start tag with length end - start + 3: with the start tag at
        ' position 4 and the end tag at 10 it takes 9 characters from index 3, covering positions
        ' 4 to 12, two characters past the end tag's first character. With a tag missing the start
        ' index is negative, Substring fails, strOldCategory stays Nothing and the Replace is
        ' skipped too, so the body is kept whole.
        strOldCategory = strBody.Substring(CInt(CDbl(strStartPos) - 1), CInt(CDbl(strEndPos) - (CDbl(strStartPos) - 3)))
        ' Replace removes every occurrence of the cut text, not only the first.
        strBody = strBody.Replace(strOldCategory, "")
        'The category description is put in front of the appointment body.
        If blnAppendCategoryToDescription Then
            strBody = rs.GetString("strCategoryStartTag") & CType(Me.cmbContextMenuCategory.SelectedItem, Combo_Item).Item_Text & rs.GetString("strCategoryEndTag") & strBody
        End If
        UpdateAppointmentDescription(strBody)
    End Sub

    ''' <summary>
    ''' The SQL is the resource text with the appointment ID appended; the description itself goes
    ''' in as a parameter and ExecuteScalar's result is ignored. Errors are reported, not thrown, so
    ''' the caller carries on.
    ''' </summary>
    Private Sub UpdateAppointmentDescription(ByVal strDescription As String)
        Dim SQL As String = rs.GetString("strUpdateAppointmentDescription") & CStr(aptID)
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmdUpdateDescription As New SqlCommand(SQL, gConnection)
            cmdUpdateDescription.CommandType = CommandType.Text
            cmdUpdateDescription.Parameters.AddWithValue(rs.GetString("strDescriptionParameter"), strDescription)
            cmdUpdateDescription.ExecuteScalar()
            cmdUpdateDescription = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, rs.GetString("strUpdateDescriptionFailed"), ex.Message, True, "")
        End Try
    End Sub

    Private Function GetAppointmentDescription() As String
        Dim strDescription As String
        ' Built the same way as in UpdateAppointmentDescription: resource text followed by the
        ' appointment ID.
        Dim SQL As String = rs.GetString("strGetAppointmentDescription") & CStr(aptID)
        strDescription = ""
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmdGetDescription As New SqlCommand(SQL, gConnection)
            cmdGetDescription.CommandType = CommandType.Text
            ' Concatenating with "" turns a Nothing or DBNull result into an empty string. Nothing
            ' is returned when the read fails.
            strDescription = CStr("" & cmdGetDescription.ExecuteScalar())
            cmdGetDescription = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, rs.GetString("strGetDescriptionFailed"), ex.Message, True, "")
            strDescription = Nothing
        End Try
        Return strDescription
    End Function

    Private Sub ToolStripComboBox1_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles AppointmentTypeToolStripMenuItem.DropDownOpened
        Try
            Dim apt As New clsAppointment
            apt.GetAppointmentByUniqueID(aptID)
            ' Label is used directly as a list index; a value beyond the list raises an exception
            ' shown as the modification-failed message, and a value different from the current
            ' selection raises cmbContextMenuCategory_SelectedIndexChanged.
            Me.cmbContextMenuCategory.SelectedIndex = apt.Label
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))
        End Try
    End Sub
#End Region

#Region "Edit Appointment"

    Private Sub ttsmiEditAppointmentOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenAppointmentToolStripMenuItem.Click
        Try
            ' Only the first selected appointment is edited; with none selected Item(0) throws and
            ' the message is shown.
            Dim apt As DevExpress.XtraScheduler.Appointment = Me.SchedulerControl1.SelectedAppointments.Item(0)
            Dim isNewAppointment As Boolean = apt.IsRecurring AndAlso Me.schedulerStorage1.Appointments.IsNewAppointment(apt)

            Dim form As New frmAppointmentCustom(Me.SchedulerControl1, apt, True)
            ' Modal, so the refresh runs only after the editor closes.
            form.ShowDialog()
            Me.SchedulerControl1.Refresh()
        Catch ex As Exception
            MsgBox(rs.GetString("strModificationFailed"), MsgBoxStyle.Information, rs.GetString("strPlatinumScheduler"))
        End Try
    End Sub


#End Region

#Region "Delete Appointment"
    Private Sub DeleteAppointment(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteAppointmentToolStripMenuItem.Click, btnDeleteAppt.Click
        ' Deletion stops only when the prompt returns False, which happens only for a blank or
        ' cancelled reason; an error while archiving still returns True, so the row is then
        ' deleted without an archived copy.
        If Not PromptAppointmentDeletion() Then
            Exit Sub
        End If

        ' Goes through RunAppointmentCommand, which reports and swallows errors, so the refresh
        ' runs even if the delete failed.
        DeleteAppointmentByUniqueID(aptID)
        blnCategoryChanged = True
        RefreshSchedulerData()
    End Sub

    Private Function PromptAppointmentDeletion() As Boolean
        Dim strReason As String = ""
        Try
            ' InputBox returns an empty string on Cancel, so Cancel counts as a blank reason.
            strReason = InputBox(rs.GetString("strDeleteReasonForDeletion"), rs.GetString("strFinalizing"))
            If Trim(strReason) = "" Then
                MsgBox(rs.GetString("strDeleteReasonRequired"), MsgBoxStyle.Exclamation, rs.GetString("strAppointmentDeletion"))
                Return False
            End If
            ' Reasons longer than 50 characters keep only their first 50, so a 60-character reason
            ' is stored as 50.
            If Len(strReason) > 50 Then strReason = strReason.Substring(0, 50)

            Dim CurrentAppointment As New clsAppointment
            CurrentAppointment.GetAppointmentByUniqueID(aptID)

            ' Copies the appointment as currently stored, plus the reason and account ID, into a
            ' record written before the delete; the command text and every parameter name come
            ' from resources, and CommandType stays at its default of Text.
            Dim SQL As String = rs.GetString("strStoredDeletedAppointment")
            Dim cmdStoreDeletedAppointment As New SqlCommand(SQL, gConnection)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strUniqueID"), aptID)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strAppointmentStartDate"), CDate(CurrentAppointment.AppointmentStartDate))
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strAppointmentEndDate"), CDate(CurrentAppointment.AppointmentEndDate))
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strAllDay"), CurrentAppointment.AllDay)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strPatientName"), CurrentAppointment.PatientName)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strDescription"), CurrentAppointment.Description)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strStatus"), CurrentAppointment.Status)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strLabel"), CurrentAppointment.Label)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strResourceId"), CurrentAppointment.ResourceId)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strPatientId"), CurrentAppointment.PatientId)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strEnteredBy"), CurrentAppointment.EnteredByUserId)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strDateEntered"), CDate(CurrentAppointment.DateEntered))
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strTransportation"), CurrentAppointment.Transportation)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strRecurrenceId"), CurrentAppointment.RecurrenceId)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strLocationId"), CurrentAppointment.LocationId)

            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strReasonToDelete"), strReason)
            cmdStoreDeletedAppointment.Parameters.AddWithValue(rs.GetString("strAccountID"), CurrentglngAccountID)
            If gConnection.State = ConnectionState.Closed Then cmdStoreDeletedAppointment.Connection.Open()
            Dim exec1 As Integer = cmdStoreDeletedAppointment.ExecuteNonQuery
            gConnection.Close()
            Return True
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, rs.GetString("strErrorInDeletion"), ex.Message, True, "")
            Return True
        End Try
    End Function


#End Region

    ' Stores an appointment's status, its category (colour label), or deletes it.
    Private Sub ChangeAppointmentStatus(ByVal uniqueId As Integer, ByVal status As Integer)
        RunAppointmentCommand("UPDATE Appointments SET Status = @Value WHERE UniqueID = @UniqueID", uniqueId, status)
    End Sub

    Private Sub ChangeColorIdColumn2(ByVal uniqueId As Integer, ByVal label As Integer)
        RunAppointmentCommand("UPDATE Appointments SET Label = @Value WHERE UniqueID = @UniqueID", uniqueId, label)
    End Sub

    Private Sub DeleteAppointmentByUniqueID(ByVal uniqueId As Integer)
        RunAppointmentCommand("DELETE FROM Appointments WHERE UniqueID = @UniqueID", uniqueId, 0)
    End Sub

    Private Sub RunAppointmentCommand(ByVal sql As String, ByVal uniqueId As Integer, ByVal value As Integer)
        Dim command As New SqlCommand(sql, gConnection)
        command.Parameters.AddWithValue("@UniqueID", uniqueId)
        command.Parameters.AddWithValue("@Value", value)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            command.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        Finally
            gConnection.Close()
        End Try
    End Sub

End Class
