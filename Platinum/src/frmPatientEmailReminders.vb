' Lists rows from tblAppointments in a grid, filtered by a patient picked from a combo box and, in
' appointment mode, by a From/To date range, and lets the user print the grid. On load the patient
' list is filled from a stored procedure, and setting its selection to the first entry already
' triggers the first grid query. Later queries run when the patient changes or Go is clicked. Each
' query opens the shared gConnection only if needed and closes it afterwards, also on error, where
' the exception goes to CreateErrorEMailMessage.
Imports Devexpress.XtraReports.UI
Public Class frmPatientEmailReminders

    ''' <summary>
    ''' Days before the appointment that the first reminder goes out, from the email options.
    ''' </summary>
    Private ReadOnly Property AppointmentReminder() As Integer
        Get
            ' A new options object is read on every access, so the value reflects the stored
            ' options at that moment.
            Dim options As New clsEmailOptions
            options.GetEmailOptions()
            Return options.DaysFirst
        End Get
    End Property

    Private Sub SendEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FillPatientComboBox()

        ' For example, a DaysFirst of 3 shows "3 Days Before".
        lblPatient.Text = AppointmentReminder & " Days Before"
        deFrom.EditValue = Today
        deTo.EditValue = Today

    End Sub
    Public Sub FillPatientComboBox()
        Dim strTextQuery As String = "sp_EMAIL_DDL_Patient"
        Dim intPtSqlID As Long = 0
        Dim cmd As SqlClient.SqlCommand
        Dim SQLReader As SqlClient.SqlDataReader
        Dim strName As String = ""

        Try

            cmd = New SqlClient.SqlCommand(strTextQuery, gConnection)

            'Load Blank Patient
            cboPatient.Items.Clear()
            ' cboPatientIndex never gets the "Clear Selection" entry, so its index i lines up with
            ' cboPatient index i + 1.
            cboPatientIndex.Items.Clear()
            intPtSqlID = 0
            ' Value 0 marks the no-patient entry; fillEmailReminders recognises it by its text.
            cboPatient.Items.Add(New Combo_Item(intPtSqlID, "Clear Selection"))

            cmd.CommandType = CommandType.StoredProcedure


            ' gConnection is shared and may already be open from elsewhere, so it is only opened
            ' when closed.
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()

            SQLReader = cmd.ExecuteReader


            Do While SQLReader.Read
                strName = ""
                ' A null name leaves the entry text empty but still adds the patient, keyed by
                ' column 0.
                If Not SQLReader.IsDBNull(1) Then
                    strName = String.Concat("", SQLReader.GetString(1))
                    ' Padding to 25 characters lines up the formatted number after each name.
                    strName = strName.PadRight(25)
                    If Not SQLReader.IsDBNull(2) AndAlso SQLReader.GetString(2).Length >= 10 Then
                        ' Column 2 is shown only when it holds at least 10 characters, e.g. "0123456789" shows as
                        ' "012.345.6789".
                        strName = strName & SQLReader.GetString(2).Substring(0, 3) & "." & SQLReader.GetString(2).Substring(3, 3) & "." & SQLReader.GetString(2).Substring(6, 4)
                    End If
                End If
                intPtSqlID = CLng(SQLReader.GetValue(0))

                Dim intItemIndex As Integer = cboPatient.Items.Add(New Combo_Item(intPtSqlID, strName))
                Dim intPatIndex As Integer = cboPatientIndex.Items.Add(intPtSqlID)
            Loop

            SQLReader.Close()

            cmd = Nothing

            ' The connection is closed before the selection change below, because that change
            ' fires SelectedIndexChanged, which opens it again for its own query.
            gConnection.Close()

            ' After Clear the index is -1, so setting 0 always raises SelectedIndexChanged and
            ' loads the grid.
            cboPatient.SelectedIndex = 0

        Catch ex As Exception

            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

    End Sub
    Private Sub fillEmailReminders()

        ' SelectedItem is empty while the combo is being cleared and refilled.
        If cboPatient.SelectedItem Is Nothing Then Exit Sub

        Dim intPatientID As Long = CLng(CType(cboPatient.SelectedItem, Combo_Item).Item_Value)

        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim strSQLString As String
        Dim dt As DataTable
        Dim dtmStartDate As Date
        Dim dtmEndDate As Date

        dt = New DataTable()
        ds = New DataSet
        da = New SqlClient.SqlDataAdapter
        strSQLString = ""

        dtmStartDate = deFrom.EditValue
        ' Appending 11:59 PM makes appointments later on the To day fall inside the range.
        dtmEndDate = deTo.EditValue & " 11:59 PM"

        If txtSource.Text = "Appointment" Then
            ' The no-patient entry drops the patient filter, so every appointment in the date
            ' range is listed.
            If cboPatient.Text = "Clear Selection" Then
                strSQLString = "SELECT DISTINCT * FROM tblAppointments WHERE FldAppointmentDate >= @StartDate AND FldAppointmentDate <= @EndDate ORDER BY FldAppointmentDate ASC"
            Else
                strSQLString = "SELECT DISTINCT * FROM tblAppointments WHERE FldPatientID = @PatientID AND FldAppointmentDate >= @StartDate AND FldAppointmentDate <= @EndDate ORDER BY FldAppointmentDate ASC"
            End If
        Else
            ' Outside appointment mode the date range is ignored and all of the patient's
            ' appointments are returned.
            strSQLString = "SELECT DISTINCT * FROM tblAppointments WHERE FldPatientID = @PatientID ORDER BY FldAppointmentDate ASC"
        End If

        ' Clearing the columns lets the grid build them anew from the next result table.
        gvEmailReminders.Columns.Clear()
        dt.Clear()
        ds.Clear()

        Try
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()

            da.SelectCommand = New SqlClient.SqlCommand(strSQLString, gConnection)
            da.SelectCommand.CommandType = CommandType.Text
            ' All three parameters are always supplied, even when the chosen query uses fewer of
            ' them.
            da.SelectCommand.Parameters.AddWithValue("@PatientID", CStr(intPatientID))
            da.SelectCommand.Parameters.AddWithValue("@StartDate", dtmStartDate)
            da.SelectCommand.Parameters.AddWithValue("@EndDate", dtmEndDate)
            Dim intRecordCount = da.Fill(ds, "Email Reminders")

            da.Dispose()
            gConnection.Close()


            dt = ds.Tables("Email Reminders")


            gcEmailReminders.DataSource = dt

            ' These lines look columns up by name, so a result lacking one of them fails here and
            ' is handled by the Catch below.
            gvEmailReminders.Columns("FldPatientID").Visible = False

            'Format the dates

            gvEmailReminders.Columns("FldAppointmentDate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            gvEmailReminders.Columns("FldAppointmentDate").DisplayFormat.FormatString = "dd MMMM yyyy HH:mm"

            gvEmailReminders.Columns("FldModifiedDate").DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
            gvEmailReminders.Columns("FldModifiedDate").DisplayFormat.FormatString = "dd MMMM yyyy HH:mm"

            gvEmailReminders.Columns("FldModifiedDate").Width = 130
            gvEmailReminders.Columns("FldAppointmentDate").Width = 130
            gvEmailReminders.Columns("FldAppointmentTime").Width = 50
            gvEmailReminders.Columns("FldAppointmentType").Width = 170
            gvEmailReminders.Columns("Stage Last Updated").Width = 150
            gvEmailReminders.Columns("FldPatientName").Width = 100
            gvEmailReminders.Columns("FldStage").Width = 150

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    Private Sub cboPatient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPatient.SelectedIndexChanged

        fillEmailReminders()

    End Sub

    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click

        fillEmailReminders()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Prints the grid as it is currently shown, including the hidden column and formats set
        ' above.
        gcEmailReminders.Print()

    End Sub

End Class
