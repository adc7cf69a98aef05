' Turns recurrence labels and weekday checkboxes into DevExpress scheduler values, and handles
' events that resize the appointment form, open a patient detail dialog and blank a stored reason.
' The label mappers and GetSelectedWeeks read only UI text or the uMonthlyRecurring checkboxes.
' GetWeekEvery and Save_Reason use the shared gConnection: each opens it when closed and closes it
' afterwards, also on error. chkRecurring reuses the chkAlert handler, so both checkboxes produce
' one combined layout. Database errors go to CreateErrorEMailMessage instead of being rethrown.
Imports DevExpress.XtraScheduler

Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are declared WithEvents so the Handles clauses below can bind to them;
    ''' chkAlert and chkRecurring drive the layout, and cboPhone supplies the record ID for the
    ''' browse button.
    ''' </summary>
    Friend WithEvents cboPhone As System.Windows.Forms.ComboBox
    Friend WithEvents chkAlert As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSpanNum As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents chkRecurring As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtPatientFullName As System.Windows.Forms.TextBox
    Friend WithEvents chkBlocked As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' Maps a weekday label to a numeric code from 1 to 12. The argument is an Object compared
    ''' against string literals, and any unmatched value, including Nothing, falls through to the
    ''' Integer default of 0.
    ''' </summary>
    Private Function fGetRecurranceType(ByVal sWeekOfMonth As Object) As Integer
        Select Case sWeekOfMonth
            Case "All"
                Return 1
            Case "Mon-Fri"
                Return 2
            Case "Sat-Sun"
                Return 3
            Case "Sun"
                Return 4
            Case "Mon"
                Return 5
            Case "Tue"
                Return 6
            Case "Wed"
                Return 7
            Case "Thu"
                Return 8
            Case "Fri"
                Return 9
            Case "Sat"
                Return 10
            Case "Weekdays"
                Return 11
            Case "Weekends"
                Return 12
        End Select
    End Function

    ''' <summary>
    ''' Maps the same labels as fGetRecurranceType to WeekDays flags, but has no case for "Weekdays"
    ''' or "Weekends", so those and any other text return the enum default of 0.
    ''' </summary>
    Private Function GetWeeksInMonth(ByVal sMonth As String) As WeekDays
        Select Case sMonth
            Case "All"
                Return WeekDays.EveryDay
            Case "Mon-Fri"
                Return WeekDays.WorkDays
            Case "Sat-Sun"
                Return WeekDays.WeekendDays
            Case "Sun"
                Return WeekDays.Sunday
            Case "Mon"
                Return WeekDays.Monday
            Case "Tue"
                Return WeekDays.Tuesday
            Case "Wed"
                Return WeekDays.Wednesday
            Case "Thu"
                Return WeekDays.Thursday
            Case "Fri"
                Return WeekDays.Friday
            Case "Sat"
                Return WeekDays.Saturday
        End Select
    End Function

    ''' <summary>
    ''' Maps ordinal text such as "3rd" to WeekOfMonth; unmatched text returns the enum's zero
    ''' value.
    ''' </summary>
    Private Function fGetWeekOfMonth(ByVal sWeekOfMonth As String) As WeekOfMonth
        Select Case sWeekOfMonth
            Case "1st"
                Return WeekOfMonth.First
            Case "2nd"
                Return WeekOfMonth.Second
            Case "3rd"
                Return WeekOfMonth.Third
            Case "4th"
                Return WeekOfMonth.Fourth
            Case "Last"
                Return WeekOfMonth.Last
        End Select
    End Function

    ''' <summary>
    ''' Builds a WeekDays value from the seven uMonthlyRecurring day checkboxes, from Sunday through
    ''' Saturday. With only Sunday checked the result is WeekDays.Sunday; with none checked it is 0.
    ''' </summary>
    Private Function GetSelectedWeeks() As WeekDays
        Dim rVal As WeekDays
        If uMonthlyRecurring.ckSunday.Checked = True Then
            rVal = WeekDays.Sunday
        End If

        If uMonthlyRecurring.ckMonday.Checked = True Then
            ' The Len test chooses between OR-ing the day into the value built so far and
            ' replacing that value with this day alone.
            If Len(rVal) > 1 Then
                rVal = rVal Or WeekDays.Monday
            Else
                rVal = WeekDays.Monday
            End If
        End If

        If uMonthlyRecurring.ckTuesday.Checked = True Then
            If Len(rVal) > 1 Then
                rVal = rVal Or WeekDays.Tuesday
            Else
                rVal = WeekDays.Tuesday
            End If
        End If

        If uMonthlyRecurring.ckWednesday.Checked = True Then
            If Len(rVal) > 1 Then
                rVal = rVal Or WeekDays.Wednesday
            Else
                rVal = WeekDays.Wednesday
            End If
        End If

        If uMonthlyRecurring.ckThursday.Checked = True Then
            If Len(rVal) > 1 Then
                rVal = rVal Or WeekDays.Thursday
            Else
                rVal = WeekDays.Thursday
            End If
        End If

        If uMonthlyRecurring.ckFriday.Checked = True Then
            If Len(rVal) > 1 Then
                rVal = rVal Or WeekDays.Friday
            Else
                rVal = WeekDays.Friday
            End If
        End If

        If uMonthlyRecurring.ckSaturday.Checked = True Then
            If Len(rVal) > 1 Then
                rVal = rVal Or WeekDays.Saturday
            Else
                rVal = WeekDays.Saturday
            End If
        End If
        Return rVal
    End Function

    ''' <summary>
    ''' Reads the current user's BookingWeek string from the agents row whose Code equals gUserName,
    ''' and treats characters 0 to 6 as Sunday to Saturday flags, where "Y" means booked. For
    ''' example, "YNNNNNN" yields WeekDays.Sunday.
    ''' </summary>
    Private Function GetWeekEvery() As WeekDays
        Dim rVal As WeekDays
        Dim sSQL As String
        sSQL = "SELECT BookingWeek FROM agents WHERE Code = @Code"

        Try

            Dim mySqlCommand As New SqlClient.SqlCommand(sSQL, gConnection)
            mySqlCommand.CommandType = CommandType.Text
            ' The code is bound as a parameter, not joined into the SQL text.
            mySqlCommand.Parameters.AddWithValue("@Code", gUserName)

            ' The connection is opened only if closed, but it is closed at the end whatever its
            ' earlier state.
            If gConnection.State = ConnectionState.Closed Then
                mySqlCommand.Connection.Open()
            End If

            Dim Response As String
            ' If no row matches, Response is Nothing and the Substring call below throws. A string
            ' shorter than seven characters also throws. Either way the Catch returns whatever
            ' days were gathered so far.
            Response = mySqlCommand.ExecuteScalar

            Dim s As String
            s = Response.Substring(0, 1)

            ' Position 0 is Sunday. It is the first flag checked, so it is assigned directly and
            ' never OR-ed.
            If s = "Y" Then
                rVal = WeekDays.Sunday
            End If

            s = Response.Substring(1, 1)
            If s = "Y" Then
                If Len(rVal) > 1 Then
                    rVal = rVal Or WeekDays.Monday
                Else
                    rVal = WeekDays.Monday
                End If
            End If

            s = Response.Substring(2, 1)
            If s = "Y" Then
                If Len(rVal) > 1 Then
                    rVal = rVal Or WeekDays.Tuesday
                Else
                    rVal = WeekDays.Tuesday
                End If
            End If

            s = Response.Substring(3, 1)
            If s = "Y" Then
                If Len(rVal) > 1 Then
                    rVal = rVal Or WeekDays.Wednesday
                Else
                    rVal = WeekDays.Wednesday
                End If
            End If

            s = Response.Substring(4, 1)
            If s = "Y" Then
                If Len(rVal) > 1 Then
                    rVal = rVal Or WeekDays.Thursday
                Else
                    rVal = WeekDays.Wednesday
                End If
            End If

            s = Response.Substring(5, 1)
            If s = "Y" Then
                If Len(rVal) > 1 Then
                    rVal = rVal Or WeekDays.Friday
                Else
                    rVal = WeekDays.Wednesday
                End If
            End If

            s = Response.Substring(6, 1)
            If s = "Y" Then
                If Len(rVal) > 1 Then
                    rVal = rVal Or WeekDays.Saturday
                Else
                    rVal = WeekDays.Wednesday
                End If
            End If
            mySqlCommand = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        Return rVal
    End Function

    Public Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The recurrence sub-form is closed before this form closes.
        uMonthlyRecurring.Close()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lays out the form from both checkboxes. With alert on, the notes and span fields sit at 255
    ''' and 280 and the height is 430, or 475 when recurring also shows the patient name at 345.
    ''' With alert off, the notes and span fields are hidden and cleared, and the height is 360, or
    ''' 410 with the name at 275.
    ''' </summary>
    Private Sub chkAlert_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlert.CheckedChanged
        If chkAlert.Checked = True Then
            Me.Height = 430
            txtNotes.Visible = True
            txtSpanNum.Visible = True
            Label5.Visible = True
            Label13.Visible = True
            btnSearch.Visible = True
            chkRecurring.Top = 320 'next checkbox
            chkBlocked.Top = 320 'next checkbox
            txtNotes.Top = 255
            Label5.Top = 257
            txtSpanNum.Top = 280
            Label13.Top = 282
            If chkRecurring.Checked = True Then
                Me.Height = 475
                Label9.Visible = True
                txtPatientFullName.Visible = True
                txtPatientFullName.Top = 345
                Label9.Top = 347
            Else
                txtPatientFullName.Visible = False
                Label9.Visible = False
            End If
        Else
            Me.Height = 360
            txtNotes.Visible = False
            ' Clearing the hidden fields means notes and span number typed before the alert was
            ' turned off are discarded.
            txtNotes.Clear()
            txtSpanNum.Visible = False
            txtSpanNum.Clear()
            Label5.Visible = False
            Label13.Visible = False
            btnSearch.Visible = False
            chkRecurring.Top = 250 'next checkbox
            chkBlocked.Top = 250 'next checkbox
            ' The patient-name field is hidden first, then shown again below only if recurring is
            ' checked.
            Label9.Visible = False
            txtPatientFullName.Visible = False
            If chkRecurring.Checked = True Then
                Me.Height = 410
                chkRecurring.Top = 250
                chkBlocked.Top = 250
                Label9.Visible = True
                txtPatientFullName.Visible = True
                txtPatientFullName.Top = 275
                Label9.Top = 277
            End If
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Patient lookup is delegated entirely to ShowPatientDetail.
        Call ShowPatientDetail()
    End Sub

    Private Sub cboPhone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainBrowse.Click
        If cboPhone.Text <> "" AndAlso cboPhone.SelectedItem IsNot Nothing Then
            Dim sID As Integer
            ' This handler runs on btnMainBrowse.Click. It reads the patient ID from the selected
            ' ComboboxItem, not from the typed text, so typed text with no entry picked does nothing.
            sID = CType(cboPhone.SelectedItem, Combo_Item).Item_Value

            ' Loads the record by ID and copies its fields into the shared
            ' frmScheduleAppointmentInfo instance. The "" & prefix turns Nothing values into empty
            ' strings.
            Dim oPatient As New clsAppointment
            Try
                Call oPatient.GetAppointmentByID(sID)
                frmScheduleAppointmentInfo.MaskPhone1.Text = "" & oPatient.PatientName
                frmScheduleAppointmentInfo.MaskPhone2.Text = "" & oPatient.Address
                frmScheduleAppointmentInfo.MaskPhone3.Text = "" & oPatient.CityStateZip
                frmScheduleAppointmentInfo.MaskPhone4.Text = "" & oPatient.HomePhone
                frmScheduleAppointmentInfo.MaskPhone5.Text = "" & oPatient.WorkPhone
                frmScheduleAppointmentInfo.MaskPhone6.Text = "" & oPatient.CellPhone
                frmScheduleAppointmentInfo.MaskPhone7.Text = "" & oPatient.Email
                frmScheduleAppointmentInfo.txtInsurance.Text = "" & oPatient.InsuranceName
                frmScheduleAppointmentInfo.txtGroup.Text = "" & oPatient.InsuranceGroup
                frmScheduleAppointmentInfo.txtPolicy.Text = "" & oPatient.InsurancePolicy
                frmScheduleAppointmentInfo.txtCoPay.Text = "" & oPatient.CoPay
                frmScheduleAppointmentInfo.txtDeductible.Text = "" & oPatient.Deduct
                ' The entered-by and entered-on captions are blanked so values from an earlier
                ' display do not remain.
                frmScheduleAppointmentInfo.barStaticUserEntered.Caption = ""
                frmScheduleAppointmentInfo.barStaticDateEntered.Caption = ""
                frmScheduleAppointmentInfo.ShowDialog()
            Catch
            End Try
        End If
    End Sub

    Private Sub chkRecurring_Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRecurring.CheckedChanged
        ' Sends recurring changes through the alert handler so one routine owns every layout
        ' position.
        chkAlert_CheckedChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Sets AptReasonNotes to an empty string for appointment iID. Both branches build the same
    ''' statement, so bUpdate does not change the SQL that runs.
    ''' </summary>
    Private Sub Save_Reason(ByVal bUpdate As Boolean, ByVal iID As Integer)
        Dim sSql As String = ""

        If bUpdate = True Then
            ' iID is an Integer, so only a number can be joined into the statement.
            sSql = "UPDATE appointment SET AptReasonNotes = '' WHERE AptNum =" & iID
        Else
            sSql = "UPDATE appointment SET AptReasonNotes = '' WHERE AptNum =" & iID & ""
        End If

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim mySqlCommand As New SqlClient.SqlCommand(sSql, gConnection)
            ' ExecuteScalar runs the UPDATE, and its return value is ignored.
            mySqlCommand.ExecuteScalar()
            mySqlCommand = Nothing
            gConnection.Close()
        Catch ex As Exception
            ' On failure the connection is closed, the error is reported, and no exception reaches
            ' the caller.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

End Class
