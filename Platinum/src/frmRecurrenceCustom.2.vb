' A custom recurring billing schedule dialog: the user picks daily, weekly, monthly or quarterly
' recurrence and a billing type, confirms, and the OK handler calls a matching stored procedure on
' the shared connection. Each recurrence choice selects both the procedure name and the set of SQL
' parameters it sends, always ending with the bill type and the login id. After a save it writes
' audit entries, sets UserAppChange, refreshes the main scheduler and closes both the appointment
' form and this dialog. The two CheckedChanged handlers keep the quarter date pickers enabled or
' disabled to match the radio and rolling choices.
Partial Public Class frmRecurrenceCustom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked together with the quarter option, only the first date is used and the rolling
    ''' quarter is saved through the monthly procedure.
    ''' </summary>
    Friend WithEvents cbkRolling As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Quarter end date: its Text gets "1900" appended before CDate converts it for the non-rolling
    ''' quarterly procedure.
    ''' </summary>
    Friend WithEvents dtpSecond As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpFirst As System.Windows.Forms.DateTimePicker
    Friend WithEvents rbDay As System.Windows.Forms.RadioButton
    Friend WithEvents rbQuarter As System.Windows.Forms.RadioButton
    Friend WithEvents rbMonth As System.Windows.Forms.RadioButton
    Friend WithEvents rbWeek As System.Windows.Forms.RadioButton
    Friend WithEvents cmbMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtBillingType As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Validates the choices, asks for confirmation, then builds parameters per recurrence, runs
    ''' the stored procedure, audits and closes the forms; answering No to any prompt exits without
    ''' touching the database.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK1.Click
        ' With no schedule id selected, the handler returns silently without any message.
        If UserScheduleId = 0 Then
            Exit Sub
        End If
        Dim RecurrenceStoredProc As String = ""
        Dim RecurrenceText As String = ""

        If Not rbDay.Checked And Not rbWeek.Checked And Not rbMonth.Checked And Not rbQuarter.Checked Then
            Dim msg As MsgBoxResult = MsgBox("Please select one of the recurrence buttons", vbInformation, "Select a Recurrence")
        Else
            'Make sure a Type is selected
            If Trim(txtBillingType.Text) = "" Then
                MsgBox("Please Select a Billing Type", vbInformation, "Select Billing Type")

                'Validate Daily Recurrence and adjust as necessary
            ElseIf rbDay.Checked Then
                Dim msg As MsgBoxResult = MsgBox("Create A Daily Recurring Billing Schedule?", MsgBoxStyle.YesNo, "Are You Sure?")
                If msg = MsgBoxResult.Yes Then
                    RecurrenceStoredProc = "dbo.spinsertBillingDateDaily"
                Else
                    Exit Sub
                End If

                'Validate Weekly Recurrence
            ElseIf rbWeek.Checked Then

                Dim msg As MsgBoxResult = MsgBox("Create a Weekly Recurring Billng Schedule?", MsgBoxStyle.YesNo, "Are you sure?")
                If msg = MsgBoxResult.Yes Then
                    RecurrenceStoredProc = "dbo.spinsertBillingDateWeekly"
                Else
                    Exit Sub
                End If

                'Validate Monthly Recurrence
            ElseIf rbMonth.Checked Then
                Dim msg As MsgBoxResult = MsgBox("Do you wish to create a recurring Monthly Billing Schedule?", MsgBoxStyle.YesNo, "Monthly Recurring Schedule")
                If msg = MsgBoxResult.Yes Then
                    ' The conversion runs before the Try block, so month text that CDate cannot
                    ' parse fails here rather than in the error-mail handler below.
                    Dim msgdate As Date = CDate(cmbMonth.Text)
                    RecurrenceStoredProc = "dbo.spinsertBillingDateMonthly"
                Else
                    Exit Sub
                End If

                'Validate Quarterly Recurrence
            ElseIf rbQuarter.Checked Then
                ' Both dates are converted before the rolling check, so dtpSecond must hold
                ' convertible text even when it is disabled for a rolling quarter.
                Dim quarterstartdate As Date = CDate(dtpFirst.Text)
                Dim quarterseconddate As Date = CDate(dtpSecond.Text & "1900")
                If cbkRolling.Checked Then

                    Dim msg As MsgBoxResult = MsgBox("Create A Rolling Quarter That Starts " + dtpFirst.Text + "?", MsgBoxStyle.YesNo, "Monthly Recurring Schedule")
                    If msg = MsgBoxResult.Yes Then
                        ' A rolling quarter reuses the monthly procedure, passing the first
                        ' picker's date as @fldmonth below.
                        RecurrenceStoredProc = "dbo.spinsertBillingDateMonthly"

                    Else
                        Exit Sub
                    End If
                Else 'else statement for cbkRolling.Checked = false
                    ' The two pickers' Text values are compared as strings; when the second sorts
                    ' before the first the save stops here.
                    If dtpSecond.Text < dtpFirst.Text Then
                        MsgBox("Invalid date range, please make sure start date is before ending date", MsgBoxStyle.Exclamation, "")
                        Exit Sub
                    Else

                        Dim msg As MsgBoxResult = MsgBox("You are creating a Monthly Recurring Quarter that Starts " + dtpFirst.Text + " and ends " + dtpSecond.Text + "?", MsgBoxStyle.YesNo, "Monthly Recurring Schedule")

                        If msg = MsgBoxResult.Yes Then
                            RecurrenceStoredProc = "dbo.spinsertBillingQuarterly"
                        Else
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' These values are only passed to InsertAudit as a description of the action, never
            ' executed.
            Dim cmdName As String
            Dim cmdText As String

            cmdName = "spinsertBillingDaily"
            cmdText = "INSERT INTO billingDate VALUES(" & gUserName

            Dim SqlComm As New SqlClient.SqlCommand(RecurrenceStoredProc, gConnection)
            Try
                'Open sql connection
                If gConnection.State <> ConnectionState.Open Then gConnection.Open()

                'Add parameters to the sql command
                If rbDay.Checked Then
                    ' Daily recurrence sends the customer id, while every other choice sends the
                    ' schedule id.
                    Dim sqlParam As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldCustomerId", UserCustomerId)
                    cmdText = "INSERT INTO billingDate VALUES(" & gUserName
                End If

                If rbWeek.Checked Then
                    Dim sqlParam As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldScheduleId", UserScheduleId)
                    cmdText = "INSERT INTO billingDate VALUES(" & gUserName
                End If

                If rbMonth.Checked Then
                    Dim sqlParam As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldScheduleId", UserScheduleId)
                    Dim sqlparam1 As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldmonth", CDate(cmbMonth.Text))
                    cmdText = "INSERT INTO billingDate VALUES(" & CStr(CDate(dtpFirst.Text)) & ", " & gUserName
                End If

                If rbQuarter.Checked Then
                    If cbkRolling.Checked Then
                        Dim sqlParam As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldScheduleId", UserScheduleId)
                        Dim sqlParam3 As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldmonth", CDate(dtpFirst.Text))
                        cmdText = "INSERT INTO billingDate VALUES(" & CStr(CDate(dtpFirst.Text)) & ", " & gUserName
                    Else
                        Dim sqlParam As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldScheduleId", UserScheduleId)
                        Dim sqlParam2 As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldmonth", CDate(dtpFirst.Text))
                        Dim sqlParam3 As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldquarterEnd", CDate(dtpSecond.Text & "1900"))
                        cmdText = "INSERT INTO billingDate VALUES(" & CStr(CDate(dtpFirst.Text)) & ", " & CStr(CDate(dtpSecond.Text)) & ", " & gUserName
                    End If
                End If

                ' Bill type and login id are added for every recurrence, after the choice-specific
                ' parameters.
                Dim SqlParam4 As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldBillType", txtBillingType.Text)
                Dim SqlParam5 As SqlClient.SqlParameter = SqlComm.Parameters.AddWithValue("@fldUserID", gLoginID)

                'Specify command type
                SqlComm.CommandType = CommandType.StoredProcedure
                SqlComm.CommandText = RecurrenceStoredProc

                ' Any scalar result is discarded; only completion without an exception matters.
                SqlComm.ExecuteScalar()
                gConnection.Close()
                SqlComm.Dispose()
            Catch ex As Exception
                ' On failure, an error report is sent and the handler exits before any audit,
                ' refresh or form close.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try

            InsertAudit(cmdName, cmdText, UserCustomerId)

            Me.Refresh()

            ' UserAppChange is set before the scheduler refresh, so the main form sees that data
            ' changed.
            UserAppChange = True
            'Refresh the schedule in the appointment manager
            frmMain.RefreshSchedulerData()
            ' The appointment form is closed and this dialog is disposed before the final audit
            ' entry is written.
            clsFormsLibrary.frmApptCust.Close()
            Me.Dispose()
            InsertAudit("Recurring billing schedule saved", "", UserCustomerId)

        End If
    End Sub

    ''' <summary>
    ''' Checking the quarter option enables both pickers without consulting cbkRolling, so dtpSecond
    ''' can be enabled while rolling is still checked until the checkbox changes again.
    ''' </summary>
    Private Sub rbQuarter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbQuarter.CheckedChanged
        'sets form parameters for the event below

        If rbQuarter.Checked Then
            dtpFirst.Enabled = True
            dtpSecond.Enabled = True
        Else
            dtpFirst.Enabled = False
            dtpSecond.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' The rolling checkbox only changes dtpSecond while quarterly recurrence is selected;
    ''' otherwise the quarter handler controls both pickers.
    ''' </summary>
    Private Sub cbkRolling_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbkRolling.CheckedChanged
        If rbQuarter.Checked Then
            If cbkRolling.Checked Then
                dtpSecond.Enabled = False
            Else
                dtpSecond.Enabled = True
            End If
        End If
    End Sub

End Class
