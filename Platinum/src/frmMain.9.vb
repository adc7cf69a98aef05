' Applies stored program and email options to the main form's scheduler control, toolbar items and
' modGlobal flags, and loads the appointment labels the scheduler colors appointments with.
' RefreshOptions reads clsProgramOptions and sets time scales, visible hours, working hours and
' work days for the day and work-week views. It then decides drag and resize rights, and calls
' LoadCategoryColors, which fills SchedulerStorage1 from a stored procedure on the shared
' gConnection. The order matters: the resize block runs after the restriction block and can
' override it. The remaining handlers open other forms, collapse split panels, and switch the
' product search between a plain and a masked text box whose Enter key runs cmdGo_Click.
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Text
Imports System.Linq
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Outlook
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting

Partial Public Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-based position, among the labels LoadCategoryColors adds, of the row flagged as default;
    ''' it stays 1 when no row is flagged.
    ''' </summary>
    Private g_DefaultCategory As Integer

#Region " Class Scoped Declarations "

	'flag set while values are assigned in code
	Dim m_blnSet As Boolean

	'holds default appointment interval
	Dim m_ApptIntervalDefault As Integer

	'holds appointment interval of the default category
	Dim m_CategoryIntervalDefault As Integer

	'holds email options
	Dim m_EmailEnabled As Boolean
	''' <summary>
	''' Send time for email alerts with seconds dropped; assigned only when email is enabled for
	''' this computer's name.
	''' </summary>
	Dim m_dtAlertTime As DateTime

	Friend WithEvents tcPatientTabs As System.Windows.Forms.TabControl
	Friend WithEvents cbScheduler As DevExpress.XtraScheduler.SchedulerControl
	Friend WithEvents cmdGo As System.Windows.Forms.Button
	Friend WithEvents mskProductType As System.Windows.Forms.MaskedTextBox
	Friend WithEvents radProductList3 As System.Windows.Forms.RadioButton
	Friend WithEvents radProductList1 As System.Windows.Forms.RadioButton
	Friend WithEvents radProductList2 As System.Windows.Forms.RadioButton
	Friend WithEvents radProductType As System.Windows.Forms.RadioButton
	Friend WithEvents txtProductType As System.Windows.Forms.TextBox
	Friend WithEvents txtFromRace As System.Windows.Forms.TextBox
	Friend WithEvents txtToRace As System.Windows.Forms.TextBox
	Friend WithEvents BarButtonItem40 As DevExpress.XtraBars.BarButtonItem
	Friend WithEvents BarButtonItem41 As DevExpress.XtraBars.BarButtonItem

#End Region

#Region " Public Procedures "

	''' <summary>
	''' Any exception is reported through CreateErrorEMailMessage and skips every setting after the
	''' failing line, so a refresh can be left partly applied.
	''' </summary>
	Public Sub RefreshOptions()
		Try

			'Refresh Program Options object
			Dim clsProgramOpt As New clsProgramOptions
			Dim strDayList As String
			clsProgramOpt.GetProgramOptions()
			BackupComputerName = UCase(clsProgramOpt.BackupComputer) ' the computer Options has the automatic backup ticked on

			'set Grid intervals and times.
			Me.cbScheduler.WorkWeekView.TimeScale = New TimeSpan(0, clsProgramOpt.AppointmentGridInterval, 0)
			' Only the hour and minute of each option time are used and seconds are set to zero,
			' so 8:15:40 becomes 08:15:00.
			Me.cbScheduler.WorkWeekView.VisibleTime.Start = New TimeSpan(Hour(clsProgramOpt.GridStartTime), Minute(clsProgramOpt.GridStartTime), 0)
			Me.cbScheduler.WorkWeekView.VisibleTime.End = New TimeSpan(Hour(clsProgramOpt.GridEndTime), Minute(clsProgramOpt.GridEndTime), 0)
			Me.cbScheduler.WorkWeekView.WorkTime.Start = New TimeSpan(Hour(clsProgramOpt.WorkStartTime), Minute(clsProgramOpt.WorkStartTime), 0)
			Me.cbScheduler.WorkWeekView.WorkTime.End = New TimeSpan(Hour(clsProgramOpt.WorkEndTime), Minute(clsProgramOpt.WorkEndTime), 0)

			' The day view gets the same scale and hours as the work-week view above.
			Me.cbScheduler.DayView.TimeScale = New TimeSpan(0, clsProgramOpt.AppointmentGridInterval, 0)
			Me.cbScheduler.DayView.VisibleTime.Start = New TimeSpan(Hour(clsProgramOpt.GridStartTime), Minute(clsProgramOpt.GridStartTime), 0)
			Me.cbScheduler.DayView.VisibleTime.End = New TimeSpan(Hour(clsProgramOpt.GridEndTime), Minute(clsProgramOpt.GridEndTime), 0)
			Me.cbScheduler.DayView.WorkTime.Start = New TimeSpan(Hour(clsProgramOpt.WorkStartTime), Minute(clsProgramOpt.WorkStartTime), 0)
			Me.cbScheduler.DayView.WorkTime.End = New TimeSpan(Hour(clsProgramOpt.WorkEndTime), Minute(clsProgramOpt.WorkEndTime), 0)

			'get work days from options

			strDayList = clsProgramOpt.Weekdays

			' BeginUpdate and EndUpdate bracket Clear and the Add calls so the work-day collection
			' is rebuilt as one change.
			Me.cbScheduler.WorkDays.BeginUpdate()

			Me.cbScheduler.WorkDays.Clear()

			' Weekdays is read as seven flag characters starting at Sunday, with T marking a work
			' day; for example FTTTTTF gives Monday through Friday. Any character other than
			' uppercase T counts as off, and a string shorter than seven characters makes
			' Substring throw, ending the refresh in the Catch.
			If strDayList.Substring(0, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Sunday)
			If strDayList.Substring(1, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Monday)
			If strDayList.Substring(2, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Tuesday)
			If strDayList.Substring(3, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Wednesday)
			If strDayList.Substring(4, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Thursday)
			If strDayList.Substring(5, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Friday)
			If strDayList.Substring(6, 1) = "T" Then Me.cbScheduler.WorkDays.Add(DevExpress.XtraScheduler.WeekDays.Saturday)

			Me.cbScheduler.WorkDays.EndUpdate()

			'set whether appointments opened in scheduler may be moved or resized
			If clsProgramOpt.AppointmentRestriction = 1 Then
				' Mode 1 leaves dragging, dragging between resources and resizing to the control's
				' Custom handling; a value other than 1, 2 or 3 leaves these options and
				' blnCustomRestriction as they were.
				Me.cbScheduler.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.Custom
				Me.cbScheduler.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.Custom
				Me.cbScheduler.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.Custom
				modGlobal.blnCustomRestriction = False
			Else
				' Mode 2 blocks every drag and resize on the control.
				If clsProgramOpt.AppointmentRestriction = 2 Then
					Me.cbScheduler.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.None
					Me.cbScheduler.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.None
					Me.cbScheduler.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.None
					modGlobal.blnCustomRestriction = False
				Else
					' In mode 3 the control itself allows nothing, and per-user rights live in the
					' modGlobal flags. These flags are only set to True here, never cleared, so
					' a right granted by an earlier refresh stays on.
					If clsProgramOpt.AppointmentRestriction = 3 Then
						If clsProgramOpt.AllowDragging = True Then
							modGlobal.blnAllowDragging = True
						End If
						If clsProgramOpt.AllowDraggingResources = True Then
							modGlobal.blnAllowDraggingResources = True
						End If
						If clsProgramOpt.AllowResizing = True Then
							modGlobal.blnAllowResizing = True
						End If
						modGlobal.blnCustomRestriction = True

						Me.cbScheduler.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.None
						Me.cbScheduler.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.None
						Me.cbScheduler.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.None
					End If
				End If
			End If

			' LoadCategoryColors closes gConnection on both success and failure.
			LoadCategoryColors()

			'Set whether user can change Business Type declaration
			modGlobal.intBusinessType = clsProgramOpt.BusinessType

			'Set whether allowed to resize appointments
			modGlobal.blnEnforcePatientTypeDurations = clsProgramOpt.EnforcePatientTypeDurations
			' This runs after the AppointmentRestriction block. Enforced type durations always turn
			' resizing off; otherwise resizing returns to Custom unless restriction 2 or 3 is active.
			If modGlobal.blnEnforcePatientTypeDurations = True Then
				modGlobal.blnAllowResizing = False
				Me.cbScheduler.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.None
			ElseIf clsProgramOpt.AppointmentRestriction <> 2 And Not modGlobal.blnCustomRestriction Then
				modGlobal.blnAllowResizing = True
				Me.cbScheduler.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.Custom
			End If

			'Set whether Patient Numbers, if autogenerated, is editible.
			If clsProgramOpt.AutoGeneratePatientNumbers = True Then
				' This only turns read-only on; nothing here makes the box editable again when the
				' option is off.
				Me.txtPatientNumber.ReadOnly = True
			End If

			'Set visibility for Patient TabPages
			If clsProgramOpt.EnableUserDefinedFields = False Then
				Dim intTabCount As Integer
				Dim iTab As Object

				intTabCount = 0
				' intTabCount tracks the index of the current page so the page named xtpUserFields
				' can be removed by position.
				For Each iTab In Me.tcPatientTabs.TabPages
					If iTab.Name = "xtpUserFields" Then Me.tcPatientTabs.Controls.Remove(Me.tcPatientTabs.TabPages(intTabCount))
					intTabCount += 1
				Next
				' BarSubItem5 is hidden or shown in step with the user-defined fields tab.
				Me.BarSubItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
			Else
				Me.BarSubItem5.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
			End If

			' Set Appointment Settings
			If clsProgramOpt.DisplayAddrOnAppt = True Then
				modGlobal.blnDisplayAddrOnAppt = True
			End If
			modGlobal.blnDisplayAddrOnAppt = clsProgramOpt.DisplayAddrOnAppt
			modGlobal.blnDisplayPhOnAppt = clsProgramOpt.DisplayPhOnAppt
			modGlobal.blnDisplayApptTypeOnAppt = clsProgramOpt.DisplayApptTypeOnAppt
			' Stores the grid interval in minutes, the same value used for both TimeScale settings
			' above.
			m_ApptIntervalDefault = clsProgramOpt.AppointmentGridInterval

			'Set Alerts Cancelled/No Show Options
			modGlobal.blnAlertsCancelled = clsProgramOpt.AlertsCancelled
			modGlobal.blnAlertsNoShow = clsProgramOpt.AlertsNoShow
			modGlobal.intAlertCancelledNum = clsProgramOpt.AlertCancelledNum
			modGlobal.intAlertsNoShowNum = clsProgramOpt.AlertsNoShowNum

			Dim clsEmail As New clsEmailOptions
			clsEmail.GetEmailOptions()
			m_EmailEnabled = clsEmail.EmailEnabled
			' Email stays enabled only on the workstation named in the email options; both names
			' are upper-cased first, so letter case doesn't affect the match.
			If m_EmailEnabled = True Then
				Dim strTemp, strWorkstation As String
				strTemp = UCase(clsEmail.Workstation)
				strWorkstation = UCase(My.Computer.Name)

				'compare to current workstation
				If strTemp = strWorkstation Then
					m_EmailEnabled = True

					'Set Alert Time
					Dim dtTime As DateTime
					dtTime = TimeValue(clsEmail.SendTime)
					' Formatting with the short time pattern and parsing back drops the seconds,
					' e.g. 17:30:45 becomes 17:30 in a culture whose short pattern has no seconds.
					m_dtAlertTime = CDate(dtTime.ToString("t"))

				Else
					m_EmailEnabled = False
				End If
			End If

			'Disable/Enable Create Notes Button
			If modGlobal.intUseClinicalNotes = 0 Then
				' The buttons are only disabled here; when clinical notes are in use they keep
				' whatever state they already had.
				Me.BarButtonItem40.Enabled = False
				Me.BarButtonItem41.Enabled = False
			End If

			'Set maxlength of "From Race" & "To Race" text boxes based on international option, since race is state based.
			If modGlobal.blnIsFormatInternational = True Then	'set maxlengths to 7
				Me.txtFromRace.MaxLength = 7
				Me.txtToRace.MaxLength = 7
			Else
				Me.txtFromRace.MaxLength = 5
				Me.txtToRace.MaxLength = 5
			End If

		Catch ex As Exception
			CreateErrorEMailMessage(Me, My.Resources.StrRefreshOptErr, ex.Message, True, "")
		End Try

	End Sub

	''' <summary>
	''' Rebuilds SchedulerStorage1's label list from the SQLSelectAppointmentLabels stored
	''' procedure, resetting g_DefaultCategory to 1 before reading.
	''' </summary>
	Public Sub LoadCategoryColors()
		'This procedure loads the pre-existing user Categories 
		Dim sqlCmd As System.Data.SqlClient.SqlCommand

		Dim strSQL As String = My.Resources.SQLSelectAppointmentLabels
		sqlCmd = New SqlClient.SqlCommand(strSQL, gConnection)
		Dim intColor As Integer = 0
		Dim strCategory As String = ""
		' iCount rises only for rows actually added, so it equals the one-based position of the
		' label being added.
		Dim iCount As Integer = 1
		g_DefaultCategory = 1

		'Remove any existing categories
		Me.SchedulerStorage1.Appointments.Labels.Clear()

		sqlCmd.CommandType = CommandType.StoredProcedure
		' The connection is opened only when its state is Closed; an already open gConnection is
		' reused by the command.
		Try

			'Open connection.
			If gConnection.State = ConnectionState.Closed Then sqlCmd.Connection.Open()

			'Execute query.
			Dim sqlReader As SqlDataReader = sqlCmd.ExecuteReader()

			'Iterate through categories
			While sqlReader.Read()
				'only take ones that exist
				If Not sqlReader.IsDBNull(0) Then
					' Column 0 is only tested for null; the name comes from column 1, a packed
					' ARGB color from column 2, the interval from column 3 and the default flag
					' from column 4. Example: row A, a row with null column 0, then row C flagged
					' default give labels A and C with g_DefaultCategory 2; if several rows are
					' flagged, the last one wins.
					strCategory = sqlReader.GetString(1)
					intColor = sqlReader.GetValue(2)
					If sqlReader.GetValue(4) = True Then
						g_DefaultCategory = iCount
						' m_CategoryIntervalDefault changes only when a flagged row is read, so
						' with no default row it keeps its earlier value.
						m_CategoryIntervalDefault = sqlReader.GetValue(3)
					End If
					' The category name is passed as both the display name and the menu caption of
					' the label.
					Me.SchedulerStorage1.Appointments.Labels.Add(New AppointmentLabel(Color.FromArgb(intColor), strCategory, strCategory))
					iCount += 1
				End If
			End While

			sqlReader.Close()
			sqlCmd = Nothing
			gConnection.Close()
		Catch ex As Exception
			' Labels were cleared before the query, so a failure leaves the list empty or holding
			' only the rows added before the error.
			gConnection.Close()
			CreateErrorEMailMessage(Me, My.Resources.StrLoadCatColorsErr, ex.Message, True, "")
		End Try

		sqlCmd = Nothing

	End Sub

#End Region

#Region " Class Scoped Events & Methods "

	Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbAbout.ItemClick
		My.Forms.frmAbout.Show()
	End Sub

	''' <summary>
	''' SplitContainer2 is hidden while panels collapse. A SplitContainer can't have both panels
	''' collapsed, so setting Panel2Collapsed while Panel1 is collapsed expands Panel1. Repeated
	''' clicks therefore alternate: the first collapses Panel1 (and SplitContainer1's Panel2), the
	''' next shows Panel1 and collapses Panel2.
	''' </summary>
	Private Sub cmdTogglePanels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Me.SplitContainer2.Visible = False
		If Me.SplitContainer2.Panel1Collapsed Then
			Me.SplitContainer2.Panel2Collapsed = True
		Else
			Me.SplitContainer2.Panel1Collapsed = True
			Me.SplitContainer1.Panel2Collapsed = True
		End If
		Me.SplitContainer2.Visible = True
	End Sub

	Private Sub mnuLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Show uses the default My.Forms instance, so repeated clicks reach the same form object
		' while it stays open.
		FormAlreadyOpen(My.Forms.frmLocations, False)
		Me.Cursor = Cursors.WaitCursor
		My.Forms.frmLocations.Show()
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub cmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		My.Forms.frmAbout.Show()
	End Sub

	Private Sub mnuProviders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		FormAlreadyOpen(My.Forms.frmProviders, False)
		Me.Cursor = Cursors.WaitCursor
		My.Forms.frmProviders.Show()
		Me.Cursor = Cursors.Default
	End Sub

	Private Sub mnuUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Here the wait cursor is set before FormAlreadyOpen, unlike the Locations and Providers
		' handlers.
		Me.Cursor = Cursors.WaitCursor
		FormAlreadyOpen(My.Forms.frmUsers, False)
		My.Forms.frmUsers.Show()
		Me.Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Product type, list 1 and list 3 all use the plain text box, cleared and focused; only list 2
	''' switches to the masked box.
	''' </summary>
	Private Sub cheProducts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radProductType.CheckedChanged
		'Property does not exist in drug table, will be left blank for the time being.

		If Me.radProductType.Checked = True Then
			Me.txtProductType.Text = ""
			Me.txtProductType.Visible = True
			Me.mskProductType.Visible = False
			Me.txtProductType.Focus()
		End If

	End Sub

	Private Sub radProductList1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radProductList1.CheckedChanged

		If Me.radProductList1.Checked = True Then
			Me.txtProductType.Text = ""
			Me.txtProductType.Visible = True
			Me.mskProductType.Visible = False
			Me.txtProductType.Focus()
		End If

	End Sub

	Private Sub radProductList2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radProductList2.CheckedChanged
		If Me.radProductList2.Checked = True Then
			Me.mskProductType.Text = ""
			Me.txtProductType.Visible = False
			Me.mskProductType.Visible = True
			Me.mskProductType.Focus()
		End If

	End Sub

	Private Sub radProductList3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radProductList3.CheckedChanged
		If Me.radProductList3.Checked = True Then
			Me.txtProductType.Text = ""
			Me.txtProductType.Visible = True
			Me.mskProductType.Visible = False
			Me.txtProductType.Focus()
		End If

	End Sub

	Private Sub txtProductType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProductType.KeyDown
		' Enter runs the same search as the Go button, passing the KeyEventArgs through as the
		' event argument.
		If e.KeyCode = Keys.Enter Then cmdGo_Click(sender, e)
	End Sub

	''' <summary>
	''' Returns early while m_blnSet is True; otherwise it moves focus to cmdGo once every required
	''' mask position is filled.
	''' </summary>
	Private Sub mskProductType_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskProductType.TextAlignChanged

		'test whether set in designer
		If m_blnSet = True Then Exit Sub
		'ensure mask is correct before hopping to next control
		If mskProductType.MaskCompleted Then
			Me.cmdGo.Focus()
			Exit Sub
		End If

	End Sub

	Private Sub mskProductType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskProductType.KeyDown
		If e.KeyCode = Keys.Enter Then cmdGo_Click(sender, e)
	End Sub


#End Region

End Class
