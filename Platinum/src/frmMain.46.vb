' Handles main-form menu and button events for patient reminder emails and for a patient's
' height/weight and vitals records. The reminder handlers call FormAlreadyOpen, show a shared form
' instance (frmReportDates or frmPatientEmailReminders), then hide its date and group controls;
' the calendar path also locks the patient list to the selected appointment's patient. Vitals load
' through the prgetVitals stored procedure on the shared gConnection, which is opened only when
' closed and closed again afterwards. Double-clicking a height/weight or vitals row asks for
' confirmation, deletes that record by the ID in its first cell, reloads the grid and rebuilds the
' popup editor's summary from the new first row.
Imports Platinum.modGeneral
Imports Platinum.modFunctions
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Extensions
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraScheduler.Native
Imports DevExpress.Utils
Imports DevExpress.XtraTreeList
Imports Ionic.Zip
Imports word = Microsoft.Office.Interop.Word
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unique ID from GetAppointmentId, stored on each calendar-menu click and used to load the
    ''' appointment whose patient preselects the reminder list.
    ''' </summary>
    Dim intCurrentAppointmentUniqueID As Integer

    Friend WithEvents cmbPatients As System.Windows.Forms.ComboBox
    Friend WithEvents gvHeightWeight As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblFrom As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ceVitals As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents ceHeightWeight As DevExpress.XtraEditors.PopupContainerEdit
    Friend WithEvents cmbPatientIDs As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Sets frmReportDates up for a one-day run: both date editors are hidden, only the ceTo check
    ''' with its "today" text stays visible, and txtSource tells the form which action OK performs.
    ''' </summary>
    Private Sub SendPatientReminderEmailToolStripMenuItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuReSendReminderEmails.ItemClick
        FormAlreadyOpen(frmReportDates, True)
        frmReportDates.Show()
        frmReportDates.ceTo.Visible = True
        frmReportDates.ceFrom.Visible = False
        frmReportDates.LabelControl1.Visible = False
        frmReportDates.LabelControl2.Visible = True
        frmReportDates.deFrom.Visible = False
        frmReportDates.deTo.Visible = False
        ' Both dates are set to Today even while hidden, so the range the form reads covers today
        ' only.
        frmReportDates.deFrom.DateTime = Today
        frmReportDates.deTo.DateTime = Today
        frmReportDates.ceTo.Text = GetLocalResourceObject("str_SendPatientRemindersforToday")
        frmReportDates.Text = GetLocalResourceObject("str_Todaysreminders")
        ' OK sends the day's reminders again through frmEmail.
        frmReportDates.txtSource.Text = "Re Send Reminders"
    End Sub

    ''' <summary>
    ''' Handles both menu entries, and sender decides which one was clicked, so both entries share
    ''' the title setup above the sender test.
    ''' </summary>
    Private Sub sendEmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailRemindersToolStripMenuItem.Click, mnuEmailRemindersReport.ItemClick
        FormAlreadyOpen(frmPatientEmailReminders, True)
        frmPatientEmailReminders.Show()
        frmPatientEmailReminders.lblTitle.Text = GetLocalResourceObject("str_SendPatientEmail")
        ' From the Reminders Reports menu the list stays open to every patient and date; from the
        ' calendar's menu it is fixed to the selected appointment's patient.
        If sender IsNot EmailRemindersToolStripMenuItem Then Exit Sub
        ' Any exception in this block, including failure to load the appointment, ends in the
        ' message that asks the user to select an appointment on the calendar first.
        intCurrentAppointmentUniqueID = GetAppointmentId()
        Try
            Dim intRecipientID As Integer, intMatchIndex As Integer, i As Integer = 0
            Dim objAppointment As New clsAppointment
            objAppointment.GetAppointmentByUniqueID(intCurrentAppointmentUniqueID)
            intRecipientID = objAppointment.PatientId
            Try
                ' FindStringExact returns -1 when no entry matches, so the +1 turns a miss into index
                ' 0. A hit at index 4 in cboPatientIndex selects index 5 in cboPatient, so
                ' cboPatient holds one more leading entry than the ID list.
                intMatchIndex = frmPatientEmailReminders.cboPatientIndex.FindStringExact(intRecipientID) + 1
                ' A computed index beyond the list's end throws, and the Catch below then falls
                ' back to index 0.
                frmPatientEmailReminders.cboPatient.SelectedIndex = intMatchIndex
            Catch
                frmPatientEmailReminders.cboPatient.SelectedIndex = 0
            End Try

            'disable the combo box
            frmPatientEmailReminders.cboPatient.Enabled = False
            ' The date range, group filter and send button are hidden, so the form shows only the
            ' fixed patient's reminders without letting the user change the selection or send.
            frmPatientEmailReminders.deFrom.Visible = False
            frmPatientEmailReminders.deTo.Visible = False
            frmPatientEmailReminders.cmbGroups.Visible = False
            frmPatientEmailReminders.lblGroup.Visible = False
            frmPatientEmailReminders.SendEmailButton.Visible = False
        Catch ex As Exception
            CreateErrorEMailMessage(Me, GetLocalResourceObject("str_Pleaseselecttheappointmentfirstbyclickingonitinthecalendar"), ex.Message, True, "")
        End Try

    End Sub
    ''' <summary>
    ''' Sets the title and shows frmPatientEmailReminders, but skips FormAlreadyOpen and leaves its
    ''' controls in whatever state an earlier handler set.
    ''' </summary>
    Private Sub AddHeightWeightAppointmentMenuItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AddHeightWeightAppointmentMenuItem.ItemClick
        frmPatientEmailReminders.lblTitle.Text = GetLocalResourceObject("str_AddHeightandWeightAppointment")
        frmPatientEmailReminders.Show()
    End Sub

    ''' <summary>
    ''' Shows column 1 of the focused gvHeightWeight row. With no valid focused row GetDataRow
    ''' returns Nothing, and a null value cannot convert to String; either exception makes the
    ''' handler exit without a message.
    ''' </summary>
    Private Sub btnViewHeightWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewHeightWeight.Click
        Dim strValue As String
        Try
            Dim drRow As DataRow = gvHeightWeight.GetDataRow(gvHeightWeight.FocusedRowHandle)
            strValue = drRow(1)
        Catch
            Exit Sub
        End Try
        MsgBox(strValue, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub AddHeightWeightSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddHeightWeight.Click
        Dim intPatientID As Long
        ' The Item_Value of the selected Combo_Item is the patient ID; 0 is treated as no patient
        ' chosen.
        intPatientID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
        If intPatientID = 0 Then
            MsgBox(GetLocalResourceObject("str_selectPatient"), MsgBoxStyle.Exclamation, GetLocalResourceObject("str_invalidSelection"))
        Else
            FormAlreadyOpen(frmAddHeightWeight, True)
            ' The dialog result is not examined; the grid is not reloaded here.
            Dim dlResult = frmAddHeightWeight.ShowDialog
        End If
    End Sub


    Private Sub AddVitalsSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddVitals.Click
        Dim intPatientID As Long
        intPatientID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value
        If intPatientID = 0 Then
            MsgBox(GetLocalResourceObject("str_selectPatient"), MsgBoxStyle.Exclamation, GetLocalResourceObject("str_invalidSelection"))
        Else
            FormAlreadyOpen(frmVitals, True)
            Dim dlResult = frmVitals.ShowDialog
        End If
    End Sub

    ''' <summary>
    ''' Clears dgvVitals first, so each call replaces the rows with what prgetVitals returns for
    ''' this patient; on error the grid stays empty.
    ''' </summary>
    Sub GetVitals(ByVal intPatID As Integer)
        dgvVitals.Rows.Clear()
        Try
            Dim strQueryString As String = "prgetVitals "
            Dim SqlComm As New SqlClient.SqlCommand(strQueryString, gConnection)
            SqlComm.CommandType = CommandType.StoredProcedure
            SqlComm.Parameters.AddWithValue("patid", intPatID)
            Dim note As Object
            Dim ID As Integer
            Dim Date1 As String
            Dim Time As String
            Dim Value As String
            ' The shared gConnection is opened only when closed, and both the success and the error
            ' path close it again.
            If gConnection.State = ConnectionState.Closed Then SqlComm.Connection.Open()
            Dim reader As SqlClient.SqlDataReader = SqlComm.ExecuteReader()
            While reader.Read()
                ' Rows whose first column is null are skipped, so the IIf fallback for column 0 is
                ' never taken. A null date shows as an empty cell; If reads a text column only when
                ' it is not null.
                If Not reader.IsDBNull(0) Then
                    ' Columns 0 and 1 are read with GetValue, so any type is accepted. Columns 2
                    ' to 4 use GetString, which throws unless the column is a string type, and
                    ' that exception reaches the Catch.
                    ID = IIf(reader.IsDBNull(0), "", reader.GetValue(0))
                    note = IIf(reader.IsDBNull(1), "", reader.GetValue(1))
                    Date1 = If(reader.IsDBNull(2), "", reader.GetString(2))
                    Time = If(reader.IsDBNull(3), "", reader.GetString(3))
                    Value = If(reader.IsDBNull(4), "", reader.GetString(4))
                    dgvVitals.Rows.Add(ID, note, Date1, Time, Value)
                End If
            End While
            ' The reader is closed before the connection so the shared gConnection is free for the
            ' next command.
            reader.Close()
            SqlComm = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, GetLocalResourceObject("str_anerroroccurredwhileattemptingtogetvitals"), ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the height/weight record whose cell was double-clicked. The row comes from
    ''' CurrentCell, not from e, and the record ID from that row's first cell.
    ''' </summary>
    Private Sub dgvHeightWeight_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHeightWeight.CellDoubleClick

        Dim intScanID As Integer
        Dim intPatID As Long
        intPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value

        Dim intSelectedindex As Integer = dgvHeightWeight.CurrentCell.RowIndex
        Dim sVitalDescription As String
        intScanID = dgvHeightWeight.Rows.Item(intSelectedindex).Cells(0).Value
        ' The confirmation text joins cells 1 to 3 of the row with commas after the resource
        ' prefix; answering No leaves the database and grid unchanged.
        sVitalDescription = GetLocalResourceObject("str_youhaveSelectedVital") & dgvHeightWeight.Rows.Item(intSelectedindex).Cells(1).Value & ", " & dgvHeightWeight.Rows.Item(intSelectedindex).Cells(2).Value & ", " & dgvHeightWeight.Rows.Item(intSelectedindex).Cells(3).Value

        If MsgBox(sVitalDescription, MsgBoxStyle.YesNo, GetLocalResourceObject("str_deleteVital")) = MsgBoxResult.No Then Exit Sub

        'OK we want to delete this Vital from the db
        Try
            ' The command text is a resource string with the numeric ID appended, run as plain
            ' text; the value ExecuteScalar returns is discarded.
            Dim strQueryString As String = GetLocalResourceObject("str_deleteheightweightstring") & intScanID
            Dim SQLComm As New SqlClient.SqlCommand(strQueryString, gConnection)
            If gConnection.State = ConnectionState.Closed Then SQLComm.Connection.Open()
            SQLComm.ExecuteScalar()

            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, GetLocalResourceObject("str_anerroroccurredwhileattemptingtodeleteheightweight"), ex.Message, True, "")
            ' Exits on failure so the grid and summary keep showing the data they had before.
            Exit Sub
        End Try
        ' Reloads the grid for the patient read from cboPatients at entry, so the summary below
        ' reflects the remaining rows.
        GetHeightWeight(intPatID)

        If dgvHeightWeight.RowCount > 0 Then
            ' Summary from the first row: cells "A", "B", "C" give "A: B C". An empty grid shows
            ' the not-found text instead.
            ceHeightWeight.Text = dgvHeightWeight.Rows(0).Cells(1).Value & ": " + dgvHeightWeight.Rows(0).Cells(2).Value & " " & _
                dgvHeightWeight.Rows(0).Cells(3).Value
        Else
            ceHeightWeight.Text = GetLocalResourceObject("str_heightweightnotfound")
        End If

    End Sub

    ''' <summary>
    ''' Same confirm, delete and reload sequence as the height/weight handler, applied to dgvVitals
    ''' and its vitals delete string.
    ''' </summary>
    Private Sub dgvVitals_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvVitals.CellDoubleClick
        Dim intScanID As Integer
        Dim intPatID As Long
        intPatID = CType(cboPatients.SelectedItem, Combo_Item).Item_Value

        Dim intSelectedindex As Integer = dgvVitals.CurrentCell.RowIndex
        Dim sVitalDescription As String
        intScanID = dgvVitals.Rows.Item(intSelectedindex).Cells(0).Value
        sVitalDescription = GetLocalResourceObject("str_youhaveSelectedVital") & dgvVitals.Rows.Item(intSelectedindex).Cells(1).Value & ", " & dgvVitals.Rows.Item(intSelectedindex).Cells(2).Value & ", " & dgvVitals.Rows.Item(intSelectedindex).Cells(3).Value

        If MsgBox(sVitalDescription, MsgBoxStyle.YesNo, GetLocalResourceObject("str_deleteVital")) = MsgBoxResult.No Then Exit Sub

        'OK we want to delete this Vital from the db
        Try
            Dim strQueryString As String = GetLocalResourceObject("str_deletevitalsstring") & intScanID
            Dim SQLComm As New SqlClient.SqlCommand(strQueryString, gConnection)
            If gConnection.State = ConnectionState.Closed Then SQLComm.Connection.Open()
            SQLComm.ExecuteScalar()

            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, GetLocalResourceObject("str_anerroroccurredwhileattemptingtodeletevitals"), ex.Message, True, "")
            Exit Sub
        End Try
        ' GetVitals clears and refills dgvVitals, so row 0 below is the first row prgetVitals
        ' returns.
        GetVitals(intPatID)

        If dgvVitals.RowCount > 0 Then
            ' Formats cell 1 with the resource date/time format, then appends cell 2, ": ", cell
            ' 3, ", " and cell 4, giving "F B: C, D" for formatted cell 1 F.
            ceVitals.Text = Format(dgvVitals.Rows(0).Cells(1).Value, GetLocalResourceObject("str_dateTimeFormat")) & " " + dgvVitals.Rows(0).Cells(2).Value & ": " & dgvVitals.Rows(0).Cells(3).Value & _
                ", " & dgvVitals.Rows(0).Cells(4).Value
        Else
            ceVitals.Text = GetLocalResourceObject("str_notfound")
        End If
    End Sub
End Class
