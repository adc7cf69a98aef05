' Drives a custom appointment editor: values are copied from a controller into WinForms and
' DevExpress editors, the date and time editors follow the all-day flag, and a location combo
' fills the subject, description and transportation address. A nesting counter
' (SuspendUpdate/ResumeUpdate) brackets bulk edits so that change events raised by those edits do
' not start a second refresh. On load, the location combo is rebuilt, the spin step is taken from
' the main scheduler, and the recurrence and read-only options are applied. Choosing a location
' looks up a record by the item's value and appends its address and phones to an empty
' description.
Imports System.Data.SqlClient

Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents deDateBox As DevExpress.XtraEditors.DateEdit
    Friend WithEvents teStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents teEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents deDateBoxEnd As DevExpress.XtraEditors.DateEdit
    Friend WithEvents cbeAllDay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbeStatus As DevExpress.XtraScheduler.UI.AppointmentStatusEdit
    Friend WithEvents cbeLabel As DevExpress.XtraScheduler.UI.AppointmentLabelEdit
    Friend WithEvents txtCustomName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustomStatus As System.Windows.Forms.TextBox
    Friend WithEvents ceTransportation As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtTransportationRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtTransportationAddress As System.Windows.Forms.TextBox
    Friend WithEvents ceAlerts As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceAlertsActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ceSingle As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnRecurr As System.Windows.Forms.Button
    Friend WithEvents ceExcludeHoliday As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Its Storage is handed to the status and label editors in UpdateFormControls, so it must be
    ''' assigned before that method runs.
    ''' </summary>
    Private startControl As DevExpress.XtraScheduler.SchedulerControl

    ''' <summary>
    ''' Nesting depth of SuspendUpdate calls; each SuspendUpdate needs a matching ResumeUpdate,
    ''' which is why callers put ResumeUpdate in a Finally block.
    ''' </summary>
    Private updateLockCount As Integer

    ''' <summary>
    ''' Spin step for the start-time editor, read in Load from the main scheduler's work-week time
    ''' scale.
    ''' </summary>
    Private minuteInterval As Short

#Region "Custom Form"

    Private Sub cbeAllDay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbeAllDay.CheckedChanged
        ' Writes the flag back first so that UpdateIntervalControls hides or shows the time
        ' editors from the controller's new value.
        controller.AllDay = Me.cbeAllDay.Checked
        UpdateIntervalControls()
    End Sub

    ' Methods
    Protected Sub SuspendUpdate()
        Me.updateLockCount += 1
    End Sub

    Protected Sub ResumeUpdate()
        ' The guard keeps the count at zero or above, so an extra ResumeUpdate does nothing.
        If Me.updateLockCount > 0 Then
            Me.updateLockCount -= 1
        End If
    End Sub

    Private Sub UpdateFormControls()
        ' Setting cbeAllDay.Checked below raises CheckedChanged, which calls
        ' UpdateIntervalControls; holding the lock makes that nested call return early, so the
        ' date and time editors are only refreshed once, at the end.
        Me.SuspendUpdate()
        Try
            CurrentColorIndexStatus = 0
            CurrentColorIndexType = 0

            Me.txtSubject.Text = Me.controller.Subject
            Me.cbeStatus.Status = Me.Appointments.Statuses(Me.controller.StatusId)
            Me.cbeLabel.Label = Me.Appointments.Labels(Me.controller.LabelId)

            Me.deDateBox.DateTime = Me.controller.DisplayStart.Date
            Me.deDateBoxEnd.DateTime = Me.controller.DisplayEnd.Date

            ' The time editors hold only a time of day, so the controller's time is rebuilt on the
            ' minimum date: a start of 14:30 becomes 01/01/0001 14:30.
            Me.teStart.Time = New Date(Me.controller.DisplayStart.TimeOfDay.Ticks)
            Me.teEnd.Time = New Date(Me.controller.DisplayEnd.TimeOfDay.Ticks)

            Me.cbeAllDay.Checked = Me.controller.AllDay

            Me.cbeStatus.Storage = Me.startControl.Storage
            Me.cbeLabel.Storage = Me.startControl.Storage

            Me.txtDescription.Text = Me.controller.Description.ToString()

            Me.txtCustomName.Text = Me.controller.CustomName
            Me.txtCustomStatus.Text = Me.controller.CustomStatus
            ' The controller stores these options as numbers; 0 clears the box and any other value
            ' ticks it.
            Me.ceTransportation.Checked = IIf(Me.controller.Transportation = 0, False, True)
            Me.txtTransportationAddress.Text = Me.controller.TransportationAddress
            Me.txtTransportationRemarks.Text = Me.controller.TransportationRemarks
            Me.ceAlerts.Checked = IIf(Me.controller.Alert = 0, False, True)
            Me.ceAlertsActive.Checked = IIf(Me.controller.AlertActive = 0, False, True)
            Me.txtAlertRemarks.Text = Me.controller.AlertRemarks

            ' The colour indexes are reset to 0 at the top and reassigned here, so a failure in
            ' the lines above leaves them at 0.
            CurrentColorIndexType = RecurrYear()

            CurrentColorIndexStatus = Me.controller.RecurrenceId
        Finally
            Me.ResumeUpdate()
        End Try
        ' Called only after the lock is released, because UpdateIntervalControls does nothing
        ' while updates are suspended.
        Me.UpdateIntervalControls()
    End Sub

    Protected Overridable Sub UpdateIntervalControls()
        ' Skipped while IsUpdateSuspended is true, which stops this method from running again when
        ' its own EditValue changes raise events.
        If Me.IsUpdateSuspended Then
        Else
            Me.SuspendUpdate()
            Try
                Me.deDateBox.EditValue = Me.controller.DisplayStart.Date
                Me.deDateBoxEnd.EditValue = Me.controller.DisplayEnd.Date
                Me.teStart.EditValue = New Date(Me.controller.DisplayStart.TimeOfDay.Ticks)
                Me.teEnd.EditValue = New Date(Me.controller.DisplayEnd.TimeOfDay.Ticks)

                ' All-day appointments show only dates: both time editors are hidden and disabled
                ' together.
                Me.teStart.Visible = Not Me.controller.AllDay
                Me.teEnd.Visible = Not Me.controller.AllDay

                Me.teStart.Enabled = Not Me.controller.AllDay
                Me.teEnd.Enabled = Not Me.controller.AllDay

            Finally
                Me.ResumeUpdate()
            End Try
        End If
    End Sub

    Private Sub UpdateControllerStatus()
        Dim newStatus = cbeStatus.Status
        ' The controller may return a different status than requested; the editor is written back
        ' only when the returned object differs, which avoids a redundant change event.
        Dim updatedStatus = Me.controller.UpdateAppointmentStatus(newStatus)
        If updatedStatus IsNot newStatus Then
            Me.cbeStatus.Status = updatedStatus
        End If
    End Sub


    Private Sub fAppointmentForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Shared flag paired with the one set in Load, telling other code whether this editor is
        ' open.
        blnAppOpen = False
    End Sub


    Private Sub fAppointmentForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        blnAppOpen = True

        Dim lngTherapistID As Long
        Dim strPreviousName As String = ""
        lngTherapistID = 0

        blnFindPatient = False

        ' The recurrence state is reset on every open, and StatusActive and RecurrYear further
        ' down may change it again.
        ceSingle.CheckState = CheckState.Checked
        strRecurrSelection = ""
        strRecurrColor = ""

        clsFormsLibrary.frmApptCust = Me

        Me.cmbLocation.Items.Clear()
        strPreviousName = Language.GetString(60093)
        ' The first entry, with value 0 and the localized text, is a special choice that
        ' cmbLocation_SelectedIndexChanged handles by opening an input dialog instead of a record
        ' lookup.
        Me.cmbLocation.Items.Add(New Combo_Item(lngTherapistID, strPreviousName))
        Dim intCurrentYear As Integer
        FillComboBox(Me.cmbLocation, Language.GetString(53802), 0)

        minuteInterval = CType(My.Forms.frmMain.SchedulerControl1.WorkWeekView.TimeScale.Minutes, Short)

        If blnReadOnly = True Then
            Me.deDateBoxEnd.Enabled = False
            Me.teEnd.Enabled = False
            Me.cbeAllDay.Enabled = False
        Else
            Me.deDateBoxEnd.Enabled = True
            Me.teEnd.Enabled = True
            Me.cbeAllDay.Enabled = True
        End If

        ' The location is taken from the subject, so an existing appointment reopens on its saved
        ' location and CheckTransportationAddressOptions can run with it.
        Me.cmbLocation.Text = "" & Me.txtSubject.Text

        CheckTransportationAddressOptions()

        Me.txtTransportationAddress.Text = Me.controller.TransportationAddress

        If Me.controller.Subject = "" Then
            ' New appointments (empty subject) get the configured default label;
            ' intDefaultLabelIndex is one-based and SelectedIndex is zero-based.
            Me.cbeLabel.SelectedIndex = intDefaultLabelIndex - 1
        End If

        cbeStatus_SelectedValueChanged(sender, e)

        If Me.cmbLocation.Text <> "" Then
            ' Once a location is filled in, the combo is locked, so an existing appointment keeps
            ' its location.
            Me.cmbLocation.Enabled = False
        End If

        If strSQL = Language.GetString(49065) Then
            Me.Label27.Text = Language.GetString(54179)
        End If

        If StatusActive() Then
            Me.ceSingle.CheckState = CheckState.Unchecked
        End If

        If ExcludeHoliday() Then
            Me.ceExcludeHoliday.CheckState = CheckState.Checked
        End If

        If blnUseRecurrYear Then
            Me.btnRecurr.Visible = True
            intCurrentYear = RecurrYear()
            ' A year of 0 means no recurrence selection; otherwise SetRecurrYear restores it, and
            ' a non-empty selection marks the button green.
            If intCurrentYear = 0 Then
                strRecurrSelection = ""
                strRecurrColor = ""
            Else
                SetRecurrYear(intCurrentYear)
            End If

            If strRecurrSelection <> "" Then
                btnRecurr.BackColor = Drawing.Color.LightGreen
            End If
        Else
            Me.btnRecurr.Visible = False
        End If

    End Sub

    Private Sub CheckTransportationAddressOptions()

        ' Without a location there is no item to look up, so the current address is left
        ' untouched.
        If Me.cmbLocation.Text = "" Then
            Exit Sub
        End If

        Me.txtTransportationAddress.Clear()
        Dim strSQL As String = Language.GetString(60116)
        Dim cmdCurrentTrans As SqlCommand
        Try
            cmdCurrentTrans = New SqlCommand(strSQL, gConnection)
            cmdCurrentTrans.CommandType = CommandType.StoredProcedure
            Dim params As SqlParameterCollection = cmdCurrentTrans.Parameters
            ' The stored procedure takes the Item_Value of the selected Combo_Item.
            params.AddWithValue(Language.GetString(823), CType(Me.cmbLocation.SelectedItem, Combo_Item).Item_Value)

            ' The shared connection is opened only when it is closed, but it is closed again on
            ' both the success and the error path.
            If gConnection.State = ConnectionState.Closed Then
                cmdCurrentTrans.Connection.Open()
            End If

            Dim rdrCurrentTrans As SqlDataReader = cmdCurrentTrans.ExecuteReader()
            ' Every row is read, and the last non-null first column wins: rows "A", NULL, "B"
            ' leave "B"; if all rows are null, the address stays cleared.
            While rdrCurrentTrans.Read()
                If Not rdrCurrentTrans.IsDBNull(0) Then
                    Me.txtTransportationAddress.Text = rdrCurrentTrans.GetString(0)
                End If
            End While
            rdrCurrentTrans.Close()
            cmdCurrentTrans = Nothing

            gConnection.Close()
        Catch e As Exception
            gConnection.Close()
            ' Any failure here, including a failed cast of the selected item, is reported through
            ' CreateErrorEMailMessage and leaves the address empty.
            CreateErrorEMailMessage(Me, e.StackTrace, e.Message, True, "")
        End Try


    End Sub

#End Region


#Region "cbeLabel"

    Private Sub cmbLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLocation.SelectedIndexChanged

        Dim lngTherapistID As Integer = 0
        Dim strPreviousName As String = ""

        ' Unless the appointment was added from an interval, any description is wiped so the
        ' lookup below can rebuild it.
        If blnAddFromInterval = False Then
            Me.txtDescription.Text = ""
        End If

        ' The special first entry opens the input dialog modally, then the combo is rebuilt so
        ' that new entries appear, and its text is set to strAddress.
        If Me.cmbLocation.Text = Language.GetString(60093) Then
            My.Forms.frmInput.txtInput.Text = Language.GetString(52141)
            Dim thing As System.Windows.Forms.DialogResult = My.Forms.frmInput.ShowDialog()
            Me.cmbLocation.Items.Clear()
            strPreviousName = Language.GetString(60093)
            Me.cmbLocation.Items.Add(New Combo_Item(lngTherapistID, strPreviousName))
            FillComboBox(Me.cmbLocation, Language.GetString(53802), 0)
            Me.cmbLocation.Text = strAddress
        Else

            If Me.cmbLocation.Text = "" Then
                Exit Sub
            End If
            ' The chosen location becomes the subject, which Load later reads to restore the
            ' combo.
            Me.txtSubject.Text = Me.cmbLocation.Text

            ' add the patient's address
            Dim oAppt As New clsAppointment

            Dim index As Integer = CInt(CType(Me.cmbLocation.SelectedItem, Combo_Item).Item_Value)
            oAppt.GetAppointmentByID(index)

            ' Lookup details are only appended to an empty description. Each part adds a separator
            ' first when text already exists, so label, address and phones appear in that order.
            If Me.txtDescription.Text = "" Then
                If blnLabelInDescription Then
                    Me.txtDescription.Text = Language.GetString(60197) & Me.cbeLabel.Text & Language.GetString(60204)
                End If

                If homecare = True Then
                    If Trim(oAppt.Address) <> "" Then
                        If Trim(Me.txtDescription.Text) <> "" Then
                            Me.txtDescription.Text = Me.txtDescription.Text & Language.GetString(46496)
                        End If
                        Me.txtDescription.Text = Me.txtDescription.Text & oAppt.Address & Language.GetString(46505) & oAppt.CityStateZip
                    End If
                End If

                If HC_Use_Phone_Numbers = True Then
                    If Trim(oAppt.HomePhone) <> "" Or Trim(oAppt.CellPhone) <> "" Or Trim(oAppt.WorkPhone) <> "" Then
                        If Trim(Me.txtDescription.Text) <> "" Then
                            Me.txtDescription.Text = Me.txtDescription.Text & Language.GetString(46496)
                        End If
                        Me.txtDescription.Text = Me.txtDescription.Text & Language.GetString(46510) & _
                            oAppt.HomePhone & Language.GetString(46525) & _
                            oAppt.CellPhone & Language.GetString(46544) & oAppt.WorkPhone
                    End If
                End If


            End If

            oAppt = Nothing

            ' Enables the per-appointment options for a real location and disables them otherwise.
            If Me.cmbLocation.Text <> "" And Me.cmbLocation.Text <> Language.GetString(60093) Then
                Me.ceTransportation.Enabled = True
                Me.ceAlerts.Enabled = True
                Me.ceAlertsActive.Enabled = True
                Me.ceSingle.Enabled = True
                Me.ceExcludeHoliday.Enabled = True
            Else
                Me.ceTransportation.Enabled = False
                Me.ceAlerts.Enabled = False
                Me.ceAlertsActive.Enabled = False
                Me.ceSingle.Enabled = False
                Me.ceExcludeHoliday.Enabled = False
            End If
        End If

    End Sub

    Private Sub teStart_Spin(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.SpinEventArgs) Handles teStart.Spin
        Dim ctrl As DevExpress.XtraEditors.TimeEdit = TryCast(sender, DevExpress.XtraEditors.TimeEdit)
        On Error GoTo GetOut
        ' Each spin moves the time by minuteInterval; with 30, 09:00 spun up gives 09:30, and
        ' e.Handled stops the editor's own default step.
        ctrl.Time = ctrl.Time.AddMinutes(If(e.IsSpinUp, minuteInterval, -minuteInterval))
        e.Handled = True
        Exit Sub
GetOut:
        ' On any error in the spin, the end is set 15 minutes after the start and the end date is
        ' copied from the start date.
        teEnd.Time = DateAdd(DateInterval.Minute, 15, teStart.Time)
        deDateBoxEnd.DateTime = deDateBox.DateTime


    End Sub

#End Region


#Region "txtDescription"

    ''' <summary>
    ''' Resets only the description and transportation fields; the alert options and the location
    ''' are kept.
    ''' </summary>
    Private Sub ClearDescriptionFields()
        Me.txtDescription.Clear()
        Me.txtTransportationRemarks.Clear()
        Me.ceTransportation.Checked = False
        Me.txtTransportationAddress.Clear()
    End Sub

#End Region

End Class
