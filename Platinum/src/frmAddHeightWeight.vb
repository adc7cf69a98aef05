Imports System.Data.SqlClient
Public Class frmAddHeightWeight

    ' True while the dialog is open.
    Private gbHeightWeightFormOpen As Boolean
    ' The database engine behind the shared connection.
    Private gcEngine As String = "SQL"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves one height/weight record for the patient selected on the main form, then refreshes the
    ''' main form's summary. Any failed check or database error exits early, so the dialog stays
    ''' open.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        'Check for valid data.
        If basic_Validate.check_if_DateTime_date_time_Picker(Me.deRecordDate, "Record Date") = False Then
            Exit Sub
        End If

        ' Either measurement may be left blank, but not both; text that is only spaces counts as
        ' blank.
        If Trim(txtHeight.Text) = "" And Trim(txtWeight.Text) = "" Then
            Dim nResponse = MsgBox("Please enter either a height or a weight measurement.", MsgBoxStyle.Exclamation, "Add Height/Weight")
            Exit Sub
        End If

        'get form data
        Dim nPatientID As Long = CType(frmMain.cboPatients.SelectedItem, Combo_Item).Item_Value
        Dim dRecordDate As Date = deRecordDate.DateTime
        ' A blank field is stored as an empty string, not NULL. For example, "  170 " becomes
        ' "170" and a blank weight becomes "".
        Dim strHeight As String = "" & Trim(txtHeight.Text)
        Dim strWeight As String = "" & Trim(txtWeight.Text)

        Dim strSQL As String
        Dim oCommand As SqlCommand
        Try
            ' The values are passed as parameters rather than joined into the SQL text.
            strSQL = "insert into patientHeightWeight (nPatientID,dRecordDate,strHeight,strWeight) values (@nPatientID,@dRecordDate,@strHeight,@strWeight)"
            oCommand = New SqlCommand(strSQL, gConnection)
            oCommand.Parameters.AddWithValue("@nPatientID", nPatientID)
            oCommand.Parameters.AddWithValue("@dRecordDate", dRecordDate)
            oCommand.Parameters.AddWithValue("@strHeight", strHeight)
            oCommand.Parameters.AddWithValue("@strWeight", strWeight)
            ' The shared connection is opened only if it is closed, and it is closed again after
            ' the insert.
            If gConnection.State = ConnectionState.Closed Then
                oCommand.Connection.Open()
            End If
            oCommand.ExecuteNonQuery()
            gConnection.Close()

        Catch ex As Exception
            ' This branch shows a connection hint and returns without sending an error email.
            ' Since gcEngine stays "SQL", the message names SQL Con.vb.
            If Err.Number = 5 Then
                Dim ConFile As String = IIf(gcEngine = "SQL", "SQL Con.vb", "DataModule.vb")
                Dim SQLorAccess As String = IIf(gcEngine = "SQL", "11", "9")
                Dim strMsg As String = "Could not connect to Database." + vbCrLf + "Check connection string in " + ConFile + " at line " + SQLorAccess
                Dim nResponse = MsgBox(strMsg, MsgBoxStyle.Exclamation, "Database Connection")
                Exit Sub
            Else
                ' Any other error closes the shared connection and sends the stack trace and
                ' message to CreateErrorEMailMessage.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End If
        End Try

        'refresh patient height and weight
        frmMain.GetHeightWeight(nPatientID)
        ' Checking for rows first keeps Rows(0) from being read on an empty grid.
        If frmMain.dgvHeightWeight.RowCount > 0 Then
            ' Cells 1 and 2 of the first grid row are joined with " / ", then cell 3 is added
            ' after a space.
            frmMain.ceHeightWeight.Text = frmMain.dgvHeightWeight.Rows(0).Cells(1).Value & " / " + frmMain.dgvHeightWeight.Rows(0).Cells(2).Value & " " & frmMain.dgvHeightWeight.Rows(0).Cells(3).Value
        Else
            frmMain.ceHeightWeight.Text = "...no data..."
        End If

        ' The dialog closes only after a successful insert and refresh, and FormClosed then clears
        ' the open flag.
        Me.Close()

    End Sub

    Private Sub frmAddHeightWeight_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Turn off the height/weight form flag.
        gbHeightWeightFormOpen = False

    End Sub

    Private Sub frmAddHeightWeight_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Turn on the height/weight form flag.
        gbHeightWeightFormOpen = True

        ' Each time the dialog opens, the date defaults to today and both measurements start
        ' empty.
        deRecordDate.DateTime = Today
        txtHeight.Text = ""
        txtWeight.Text = ""

    End Sub

End Class
