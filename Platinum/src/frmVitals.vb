''' <summary>
''' Records one vitals entry (blood pressure, heart rate, temperature) for the patient selected in
''' frmMain's patient combo. Load resets the fields and defaults the date and time to now. Update
''' validates the input, inserts a row into pnrpvs over the shared gConnection, then has frmMain
''' reload its vitals grid and summary text before closing.
''' </summary>
Public Class frmVitals

    ' True while the dialog is open.
    Private VitalsFormOpen As Boolean
    ' The database behind the shared connection.
    Private g_DbType As String = "SQL"
    ''' <summary>
    ''' Clears the flag that Load sets, so VitalsFormOpen is True only between Load and close.
    ''' </summary>
    Private Sub frmVitals_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        VitalsFormOpen = False
    End Sub
    Private Sub frmVitals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Flag form open
        VitalsFormOpen = True

        'Set default date and time to current
        deRecordDate.DateTime = Today
        ' Today carries no time of day, so the time comes only from teTime and the two are
        ' combined on Update.
        teTime.Time = Now

        'Clear text
        txtBloodPressure.Text = ""
        txtHeartRate.Text = ""
        txtTemperature.Text = ""
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Exit screen
        Me.Close()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim dtRecordDate As Date
        Dim iPnrSid As Long
        Dim sHeartRate As String
        Dim sTemperature As String
        Dim sBloodPressure As String

        'Validate form
        If basic_Validate.check_if_DateTime_date_time_Picker(Me.deRecordDate, "Date") = False Then Exit Sub
        ' Any one non-blank field is enough to save; blank fields are stored as empty strings.
        If Trim$(txtBloodPressure.Text) = "" And _
            Trim$(txtHeartRate.Text) = "" And _
            Trim$(txtTemperature.Text) = "" Then
            MsgBox("Please enter at least one vital to add an entry.", _
                MsgBoxStyle.Exclamation, "Add Vitals")
            Exit Sub
        End If

        'Get variables
        iPnrSid = CType(frmMain.cboPatients.SelectedItem, Combo_Item).Item_Value
        ' The date part plus the time picker's time of day, e.g. a date of midnight plus 14:30:00
        ' gives 14:30 that day.
        dtRecordDate = deRecordDate.DateTime + teTime.Time.TimeOfDay
        sBloodPressure = "" & Trim$(txtBloodPressure.Text)
        sHeartRate = "" & Trim$(txtHeartRate.Text)
        sTemperature = "" & Trim$(txtTemperature.Text)

        'Attempt to add the record
        Try
            ' Status is fixed at 1, and the vitals go in the changed* columns: changedorig holds
            ' blood pressure, changednew heart rate, changedprompt temperature.
            Dim sSql As String = "insert into pnrpvs(pnrsid, createddate, status, changedorig, changednew, changedprompt) values(@pnrsid, @createddate, 1, @changedorig, @changednew, @changedprompt)"
            Dim oCmd As New SqlClient.SqlCommand(sSql, gConnection)
            oCmd.Parameters.AddWithValue("pnrsid", iPnrSid)
            oCmd.Parameters.AddWithValue("createddate", dtRecordDate)
            oCmd.Parameters.AddWithValue("changednew", sHeartRate)
            oCmd.Parameters.AddWithValue("changedprompt", sTemperature)
            oCmd.Parameters.AddWithValue("changedorig", sBloodPressure)

            ' The connection is opened only if closed, and every path below closes it again.
            If gConnection.State = ConnectionState.Closed Then
                oCmd.Connection.Open()
            End If

            oCmd.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            If Err.Number = 5 Then
                ' g_DbType is set only to "SQL" here, so these messages name SQL Server and its
                ' Management Studio.
                Dim sServer As String = IIf(g_DbType = "SQL", "SQL Server", "a MySQL database")
                Dim sTool As String = IIf(g_DbType = "SQL", "SQL Server Management Studio", "MySQL")
                Dim sError As String = "Cannot add data to " & sServer & "." & vbCr & "Ensure the logged in user can change the database using " & sTool
                MsgBox(sError, MsgBoxStyle.Exclamation, "Database Error")
                gConnection.Close()
                Exit Sub
            Else
                gConnection.Close()
                ' On either failure path the dialog stays open, so the entry can be retried.
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End If
        End Try

        'Refresh the patient's vitals list
        frmMain.GetVitals(iPnrSid)

        'Set the most recent vitals
        If frmMain.dgvVitals.RowCount > 0 Then
            ' Row 0 is taken as the latest entry: cell 1 as a MM/dd/yyyy date, cells 2 and 3
            ' joined by " / ", then cell 4.
            frmMain.ceVitals.Text = Format(frmMain.dgvVitals.Rows(0).Cells(1).Value, "MM/dd/yyyy") & "                  " + frmMain.dgvVitals.Rows(0).Cells(2).Value & " / " & frmMain.dgvVitals.Rows(0).Cells(3).Value & "                  " & frmMain.dgvVitals.Rows(0).Cells(4).Value
        Else
            frmMain.ceVitals.Text = "<<No Vitals Found>>"
        End If

        ' Reached only after a successful insert.
        Me.Close()
    End Sub
End Class
