''' <summary>
''' A dialog for attaching a coded activity (a diagnosis, prescription or procedure) with a date to
''' a patient. A caller fills cboCode through one of the three Load methods and sets txtPatientId
''' and txtActivityTypeId before showing it. btnUpdate_Click passes those values, the selected code
''' and the date to spUpdateAllocatedActivities. On success it audits the save, refreshes frmMain's
''' three patient lists and closes. Every database call shares the global gConnection: it opens the
''' connection only if it is closed and closes it again afterwards, so each call leaves it closed.
''' </summary>
Public Class frmDiagnosis

    ' True while the dialog is open.
    Private FormIsOpen As Boolean
    ' "Dental" names the allocations "tracking" in the duplicate message.
    Private systemType As String = ""

    Private Sub LogUserAction(ByVal Action As String)
        ' CLng throws if the patient id text is empty or not numeric, so txtPatientId must be
        ' filled before any audited action.
        InsertAudit(Me.Text, Action, CLng(txtPatientId.Text))
    End Sub

    Private Sub frmDiagnosis_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FormIsOpen = False
    End Sub

    Private Sub frmDiagnosis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        FormIsOpen = True
        ' Defaulting to today means the empty-date check in btnUpdate_Click only fires if the user
        ' clears the date.
        deDiagDate.DateTime = Today

    End Sub

    ''' <summary>
    ''' Clears the list first, so repeated calls replace the codes rather than append to them. Each
    ''' row becomes a Combo_Item whose value is column 0 and whose text is column 1.
    ''' </summary>
    Public Sub LoadDiagnosis(ByVal intActivityId As Integer)

        cboCode.Items.Clear()

        Dim strSQL As String = "spGetCodes_Activity_Version"

        Dim myCommand As SqlClient.SqlCommand
        myCommand = New SqlClient.SqlCommand(strSQL, gConnection)
        myCommand.CommandType = CommandType.StoredProcedure
        Dim p1 As SqlClient.SqlParameter = myCommand.Parameters.AddWithValue("x_id", intActivityId)

        Try
            ' Another open caller may already hold gConnection open; opening it a second time
            ' would throw.
            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If

            Dim myReader As SqlClient.SqlDataReader
            myReader = myCommand.ExecuteReader()

            While myReader.Read()
                ' Rows with a null id are skipped, because a Combo_Item without a value could not
                ' be saved later.
                If Not myReader.IsDBNull(0) Then
                    With cboCode
                        .Items.Add(New Combo_Item(myReader.GetValue(0), myReader.GetString(1)))
                    End With
                End If
            End While

            myReader.Close()
            myCommand = Nothing
            gConnection.Close()

        Catch ex As Exception
            ' On any failure the error is reported and the combo keeps whatever rows were read
            ' before it.
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub
    ''' <summary>
    ''' Same query as LoadDiagnosis, with the activity type fixed at 2.
    ''' </summary>
    Public Sub LoadPrescriptions()

        cboCode.Items.Clear()

        Dim strSQL As String = "spGetCodes_Activity_Version"

        Dim myCommand As SqlClient.SqlCommand
        myCommand = New SqlClient.SqlCommand(strSQL, gConnection)
        myCommand.CommandType = CommandType.StoredProcedure
        myCommand.Parameters.AddWithValue("x_id", 2) 'prescriptions

        Try
            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If

            Dim myReader As SqlClient.SqlDataReader
            myReader = myCommand.ExecuteReader()

            While myReader.Read()
                If Not myReader.IsDBNull(0) Then
                    With cboCode
                        .Items.Add(New Combo_Item(myReader.GetValue(0), myReader.GetString(1)))
                    End With
                End If
            End While

            myReader.Close()
            myCommand = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Same query again, with the activity type fixed at 3.
    ''' </summary>
    Public Sub LoadProcedures()

        cboCode.Items.Clear()

        Dim strSQL As String = "spGetCodes_Activity_Version"

        Dim myCommand As SqlClient.SqlCommand
        myCommand = New SqlClient.SqlCommand(strSQL, gConnection)
        myCommand.CommandType = CommandType.StoredProcedure
        Dim p1 As SqlClient.SqlParameter = myCommand.Parameters.AddWithValue("x_id", 3) 'procedures

        Try
            If gConnection.State = ConnectionState.Closed Then
                myCommand.Connection.Open()
            End If

            Dim myReader As SqlClient.SqlDataReader
            myReader = myCommand.ExecuteReader()

            While myReader.Read()
                If Not myReader.IsDBNull(0) Then
                    With cboCode
                        .Items.Add(New Combo_Item(myReader.GetValue(0), myReader.GetString(1)))
                    End With
                End If
            End While

            myReader.Close()
            myCommand = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim y As Integer
        Dim strSQL As String
        Dim myCmd As SqlClient.SqlCommand
        Dim p1 As SqlClient.SqlParameter
        Dim p2 As SqlClient.SqlParameter
        Dim p3 As SqlClient.SqlParameter

        ' Both checks run before any database work, so a rejected save leaves the dialog open with
        ' nothing written.
        If cboCode.Text = "" Then
            MsgBox("Sorry, you must select a diagnosis", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        ElseIf deDiagDate.DateTime = Nothing Then
            MsgBox("Sorry, you must pick a date", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End If

        ' The patient id text is converted implicitly to Integer and becomes the inv_id parameter.
        Dim intMainID As Integer = txtPatientId.Text
        Dim tActivityTypeId As Integer = CType(cboCode.SelectedItem, Combo_Item).Item_Value
        Dim tdate As DateTime = Me.deDiagDate.DateTime

        Try
            ' txtActivityTypeId holds the category (1, 2 or 3, as in Button5_Click) and goes in as
            ' track_activity_id, while the chosen code's value goes in as alternative_id.
            Dim valActivity As Integer = CInt(txtActivityTypeId.Text)
            strSQL = "spUpdateAllocatedActivities"
            myCmd = New SqlClient.SqlCommand(strSQL, gConnection)
            myCmd.CommandType = CommandType.StoredProcedure
            myCmd.Parameters.AddWithValue("inv_id", intMainID)
            p1 = myCmd.Parameters.AddWithValue("track_activity_id", valActivity)
            p2 = myCmd.Parameters.AddWithValue("alternative_id", tActivityTypeId)
            p3 = myCmd.Parameters.AddWithValue("date_exam", tdate)

            If gConnection.State = ConnectionState.Closed Then
                myCmd.Connection.Open()
            End If

            y = myCmd.ExecuteNonQuery

            gConnection.Close()
        Catch exSQL As Exception
            ' When the server refuses a second allocation (duplicate key, error 2627) the user is
            ' told to delete the existing one, and the dialog stays open.
            If TypeOf exSQL Is SqlClient.SqlException AndAlso CType(exSQL, SqlClient.SqlException).Number = 2627 Then
                Dim sTable As String = IIf(systemType = "Dental", "tracking", "tbl_activities")
                Dim strMain As String = IIf(systemType = "Dental", "Activity", "Activity")
                Dim errMsg As String = "Please delete allocated " & sTable & " before adding another activity of " & strMain
                MsgBox(errMsg, MsgBoxStyle.Exclamation, "Error")
                Exit Sub
            End If

            ' Any other error is reported, and the sub exits before the audit and refresh steps.
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, exSQL.StackTrace, exSQL.Message, True, "")
            Exit Sub
        End Try

        ' Reached only after the stored procedure succeeds. All three frmMain lists are refreshed
        ' because the saved activity may belong to any of them.
        LogUserAction("Save")
        frmMain.GetPatientDiagnosis()
        frmMain.GetPatientPrescriptions()
        frmMain.GetPatientProcedures()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the category to frmRecentCodes and picks its caption. The text is compared with whole
    ''' numbers, so "2" matches Case 2 and gives "Recent Prescriptions". Any other value blanks the
    ''' caption. The dialog is then shown modally.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        frmRecentCodes.txtActivityTypeId.Text = txtActivityTypeId.Text
        Dim patType As String = txtActivityTypeId.Text

        Select Case patType

            Case 1

                frmRecentCodes.Text = "Recent Diagnosis"

            Case 2

                frmRecentCodes.Text = "Recent Prescriptions"

            Case 3

                frmRecentCodes.Text = "Against Claims"

            Case Else

                frmRecentCodes.Text = ""

        End Select

        Dim obj As DialogResult = frmRecentCodes.ShowDialog

    End Sub


End Class
