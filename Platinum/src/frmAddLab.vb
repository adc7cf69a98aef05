''' <summary>
''' Lets the user record a new lab for a patient, or edit an existing one, in the ClientLabs table.
''' Load fills the lab type and location combos behind a blank first entry, and btnUpdate_Click
''' requires a real choice in both before AddLabs runs. AddLabs inserts when txtLabId is empty and
''' otherwise updates the row whose ClientLabId it holds, so txtLabId and txtPatientId decide what
''' gets written. After saving it resets the fields, closes the form and asks frmMain to reload its
''' labs. Two more buttons open the lab type and lab location forms.
''' </summary>
Public Class frmAddLab

    ''' <summary>
    ''' A choice past the blank first entry is required.
    ''' </summary>
    Private Function EnsureValidData(ByVal cbo As ComboBox, ByVal Caption As String) As Boolean
        ' Index 0 is the blank entry that Load adds, and -1 means nothing is selected, so both
        ' fail; on failure the focus goes back to the combo so the user can pick straight away.
        If cbo.SelectedIndex > 0 Then Return True
        MsgBox(Caption & " is required", MsgBoxStyle.Exclamation, basic_Validate.Message_title)
        cbo.Select()
        Return False
    End Function

    Private Sub DisplayMessageWithoutButton(ByVal Message As String)
        ' Uses the form's own caption as the title, unlike the validation message.
        MsgBox(Message, MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub frmAddLab_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Clearing both IDs on close means that if this form is used again, it starts in insert
        ' mode with no patient until the IDs are set again.
        txtLabId.Text = ""
        txtPatientId.Text = ""
    End Sub

    Private Sub frmAddLab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PatientId As Long = 0
        Dim UserName As String = ""
        Try
            cboLabType.Items.Clear()
            ' This blank item at index 0 is what SelectedIndex = 0 shows and what EnsureValidData
            ' rejects.
            cboLabType.Items.Add("")
            LoadLabCombo(cboLabType, "cboLabType", 0)
            cboLabType.SelectedIndex = 0

            cboLabLocation.Items.Clear()
            cboLabLocation.Items.Add("")
            LoadLabCombo(cboLabLocation, "LabLocation", 0)
            cboLabLocation.SelectedIndex = 0

            ' Only the ordered date gets a default here; the performed and results dates keep
            ' whatever they hold.
            deDateOrdered.DateTime = Today

        Catch ex As Exception
            ' A failure while filling the combos is reported, and the form still opens.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click


        'Check for empty values
        If Not EnsureValidData(cboLabType, "Lab Type") Then
            Return
        End If

        If Not EnsureValidData(cboLabLocation, "Lab Location") Then
            Return

        End If

        AddLabs()

    End Sub

    Private Sub AddLabs()
        Dim query As String = ""
        Try
            ' The cast expects a Combo_Item, so the blank first entry must already have been
            ' rejected by the checks in btnUpdate_Click.
            Dim LabId As Integer = CType(cboLabType.SelectedItem, Combo_Item).Item_Value
            Dim LabLocationId As Integer = CType(cboLabLocation.SelectedItem, Combo_Item).Item_Value
            Dim LabDescription As String = "" & Trim(txtLabDescription.Text)
            Dim LabDateOrdered As Date = deDateOrdered.DateTime
            Dim LabDatePerformed As Date = deDatePerformed.DateTime
            Dim LabDateResultsRecieved As Date = deDateResultsRecieved.DateTime
            Dim LabResults As String = "" & Trim(txtLabResults.Text)

            ' The text is converted implicitly, so a blank or non-numeric patient ID throws here
            ' and the Catch below reports it before anything is written.
            Dim PatientId As Integer = txtPatientId.Text

            ' An empty txtLabId selects INSERT; otherwise its number is the ClientLabId to update,
            ' so "57" rewrites row 57. The UPDATE text does not set PatientId, so @PatientId is
            ' used only by the INSERT and the Rels step.
            If txtLabId.Text = "" Then
                query = "INSERT INTO dbo.ClientLabs (LabId, LabLocationId, LabDescription, LabDateOrdered, " & _
                "LabDatePerformed, LabDateResultsRecieved, LabResults, PatientId) " & _
                "VALUES (@LabId, @LabLocationId, @LabDescription, @LabDateOrdered, " & _
                "@LabDatePerformed, @LabDateResultsRecieved, @LabResults, @PatientId)"
            Else

                ' Uses the same implicit conversion as PatientId; non-numeric text throws and is
                ' reported by the Catch.
                Dim LabIdLookup As Integer = txtLabId.Text
                query = "UPDATE dbo.ClientLabs SET LabId = @LabId, LabLocationId=@LabLocationId,  " & _
                "LabDescription = @LabDescription, LabDateOrdered = @LabDateOrdered,   " & _
                " LabDatePerformed = @LabDatePerformed, LabDateResultsRecieved=@LabDateResultsRecieved, " & _
                " LabResults = @LabResults WHERE ClientLabId = " & LabIdLookup

            End If

            Dim Command As New SqlClient.SqlCommand(query, gConnection)

            'add the params to the command
            Dim paramLabId As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabId", LabId)
            Dim paramLabLocationId As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabLocationId", LabLocationId)
            Dim paramLabDescription As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDescription", LabDescription)
            ' Comparing a Date to Nothing tests for the default value 1/1/0001 00:00, so an unset
            ' date is stored as NULL instead of that value. The next two dates follow the same
            ' rule.
            If LabDateOrdered = Nothing Then
                Dim paramLabDateOrdered As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDateOrdered", DBNull.Value)
            Else
                Dim paramLabDateOrdered As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDateOrdered", LabDateOrdered)
            End If
            If LabDatePerformed = Nothing Then
                Dim paramLabDatePerformed As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDatePerformed", DBNull.Value)

            Else

                Dim paramLabDatePerformed As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDatePerformed", LabDatePerformed)
            End If

            If LabDateResultsRecieved = Nothing Then
                Dim paramLabDateResultsRecieved As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDateResultsRecieved", DBNull.Value)
            Else

                Dim paramLabDateResultsRecieved As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabDateResultsRecieved", LabDateResultsRecieved)

            End If

            Dim paramLabResults As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@LabResults", LabResults)
            Dim paramPatientId As SqlClient.SqlParameter = Command.Parameters.AddWithValue("@PatientId", PatientId)
            ' The shared connection is opened only if it is closed, and both the success path and
            ' the error path below close it again.
            If gConnection.State = ConnectionState.Closed Then
                Command.Connection.Open()
            End If

            Dim NumberOfRows As Integer = Command.ExecuteNonQuery
            ' A new lab gets its entry in the list of records, which its removal flags.
            If txtLabId.Text = "" Then
                ' MAX(ClientLabId) for this patient is taken as the row just inserted. For
                ' example, if the patient's labs have IDs 12 and 40 after the insert, Rels gets
                ' 40.
                Dim cmdRel As New SqlClient.SqlCommand("INSERT INTO Rels (idx) SELECT MAX(ClientLabId) FROM ClientLabs WHERE PatientId = @PatientId", gConnection)
                cmdRel.Parameters.AddWithValue("@PatientId", PatientId)
                cmdRel.ExecuteNonQuery()
            End If
            gConnection.Close()

        Catch ex As Exception
            ' After reporting the error, the method returns early, so the form stays open with the
            ' user's entries intact.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
            Return
        End Try


        DisplayMessageWithoutButton("Updated Successfully")

        ' The fields are reset before closing so the controls are blank if the form is shown
        ' again.
        cboLabType.SelectedIndex = 0
        cboLabLocation.SelectedIndex = 0

        txtLabDescription.Text = ""
        txtLabResults.Text = ""

        txtPatientId.Text = ""
        txtLabId.Text = ""

        deDateOrdered.DateTime = Today
        deDatePerformed.EditValue = Nothing
        deDateResultsRecieved.EditValue = Nothing

        Me.Close()
        ' GetLabs runs after the row is saved, so the main form's list includes it.
        frmMain.GetLabs()

    End Sub

    Private Sub btnAddDiagnosis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDiagnosis.Click
        FormAlreadyOpen(frmLabTypes, False)
        ' The wait cursor covers the call to Show. The opened form's txtSource is emptied each
        ' time it is opened from here.
        Me.Cursor = Cursors.WaitCursor
        frmLabTypes.Show()
        frmLabTypes.txtSource.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Follows the same pattern as btnAddDiagnosis_Click, for lab locations.
        FormAlreadyOpen(frmLabLocation, False)
        Me.Cursor = Cursors.WaitCursor
        frmLabLocation.Show()
        frmLabLocation.txtSource.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

End Class
