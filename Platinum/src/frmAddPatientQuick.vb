''' <summary>
''' Collects a new patient's name, address and phone details, then saves them as one record on the
''' shared gConnection. The record is written by two stored procedures inside one transaction,
''' followed by an audit entry. Load clears every field and sets the zip length from
''' gDisplayWorkPhone. That same flag drives the zip validation, the automatic focus moves and the
''' city/state lookup run when the zip box is left. Each database step opens gConnection only if it
''' is closed and closes it afterward. gFormIsActive is true from Load until the form closes.
''' </summary>
Public Class frmAddPatientQuick
    Private CalFromSearchClick As Boolean

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' gMsg is cleared so that a failed name check leaves it empty; a save attempt sets it to
        ' the composed patient name.
        gMsg = ""

        'Test to see if required fields are filled in
        If Not basic_Validate.sub_Text_Box(txtFirstName, "First Name") Then Exit Sub
        If Not basic_Validate.sub_Text_Box(txtLastName, "Last Name") Then Exit Sub
        ' txtSource picks the save mode; any value other than these two does nothing and the form
        ' stays open.
        If txtSource.Text = "Patient" Then
            AddToPatientTable("Patient")
        ElseIf txtSource.Text = "New Patient" Then
            AddToPatientTable("New Patient")
        End If

    End Sub

    ''' <summary>
    ''' Saves the patient, writes the audit entry, refreshes the main form's patient lists and then
    ''' disposes this form; CodePatientName only decides whether the appointment form is also
    ''' closed.
    ''' </summary>
    Private Sub AddToPatientTable(ByVal CodePatientName As String)


        Dim MyPatientID As Int32
        Dim TheNextPatientNumber As Int64
        Dim MyUserName As String = gUserName
        Dim MyString As String = "User " & gUserName & " added patient " & txtLastName.Text & " " & txtFirstName.Text & "."
        Dim cnTemp As SqlClient.SqlTransaction = Nothing
        Dim cmdTemp As SqlClient.SqlCommand
        Dim SQL As String

        ' The middle initial is appended as typed, only when its trimmed text is non-empty:
        ' "Smith", "Ann", "J" gives "Smith Ann J", and an empty MI gives "Smith Ann".
        Dim CodeNewName As String = Trim(txtLastName.Text) + " " + Trim(txtFirstName.Text) + IIf((Trim(txtMI.Text) <> ""), " " + txtMI.Text, "")
        gMsg = CodeNewName
        Cursor = Cursors.WaitCursor

        TheNextPatientNumber = 0
        Dim objProgramOptions As New clsProgramOptions
        Dim NewPatientNumber As String = ""

        ' Options are read on every save; when auto-generation is on, the number comes from
        ' GetNewPatientNumber using the last name, otherwise from the trimmed text box.
        objProgramOptions.GetProgramOptions()
        If objProgramOptions.AutoGeneratePatientNumbers = True Then
            NewPatientNumber = GetNewPatientNumber(txtLastName.Text)
        Else
            NewPatientNumber = Trim(txtPatientNumber.Text)
        End If

        SQL = "procAddToTablePatients"

        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            ' Both procedures run in this transaction, so a failure in either undoes the insert.
            cnTemp = gConnection.BeginTransaction
            cmdTemp = New SqlClient.SqlCommand(SQL, gConnection)
            cmdTemp.CommandType = CommandType.StoredProcedure

            ' The flag is passed as True on every call, whichever branch above produced the
            ' number.
            cmdTemp.Parameters.AddWithValue("@AutoGeneratePatientNumber", True)
            cmdTemp.Parameters.AddWithValue("@PatientNumber", NewPatientNumber)
            cmdTemp.Parameters.AddWithValue("@FirstName", NullIfEmpty(txtFirstName.Text))
            cmdTemp.Parameters.AddWithValue("@LastName", NullIfEmpty(txtLastName.Text))
            cmdTemp.Parameters.AddWithValue("@MI", NullIfEmpty(txtMI.Text))
            cmdTemp.Parameters.AddWithValue("@Address", NullIfEmpty(txtAddress.Text))
            cmdTemp.Parameters.AddWithValue("@City", NullIfEmpty(cboPatientCity.Text))
            cmdTemp.Parameters.AddWithValue("@State", NullIfEmpty(txtPatientState.Text))
            cmdTemp.Parameters.AddWithValue("@ZipCode", NullIfEmpty(txtPatientZipCode.Text))
            cmdTemp.Parameters.AddWithValue("@Apt", NullIfEmpty(txtApt.Text))
            cmdTemp.Parameters.AddWithValue("@HPhone", NullIfEmpty(txtHPhone.Text))
            cmdTemp.Parameters.AddWithValue("@CPhone", NullIfEmpty(txtCPhone.Text))
            cmdTemp.Parameters.AddWithValue("@WPhone", NullIfEmpty(txtWPhone.Text))
            cmdTemp.Parameters.AddWithValue("@WPhoneExt", NullIfEmpty(txtWorkExtension.Text))
            cmdTemp.Parameters.AddWithValue("@Email", NullIfEmpty(txtEmail.Text))

            cmdTemp.Transaction = cnTemp
            ' The first column of the insert's result becomes the new ID, which the second
            ' procedure and InsertAudit both use.
            MyPatientID = CInt(cmdTemp.ExecuteScalar)
            ' The same command object is reused, so the second procedure receives every earlier
            ' parameter plus @PatientID.
            SQL = "procUpdatePatientXYPos"
            cmdTemp.CommandText = SQL
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            cmdTemp.Parameters.AddWithValue("@PatientID", MyPatientID)
            cmdTemp.Transaction = cnTemp
            cmdTemp.ExecuteScalar()
            cnTemp.Commit()
        Catch ex As Exception
            If cnTemp IsNot Nothing Then cnTemp.Rollback()
            Cursor = Cursors.Default
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' The audit runs only after a successful commit and lies outside the transaction.
        InsertAudit(MyUserName, MyString, MyPatientID)
        gConnection.Close()
        Cursor = Cursors.Default
        ' Both modes refill the main form's quick-click and patient combo boxes; the New Patient
        ' mode also closes the appointment form.
        If CodePatientName = "Patient" Then
            frmMain.FillComboBoxQuickClick()
            frmMain.FillPatientComboBox()
        Else
            frmMain.FillComboBoxQuickClick()
            frmMain.FillPatientComboBox()
            clsFormsLibrary.frmApptCust.Close()
        End If

        ' The form is released here, so nothing after the save should use its controls.
        Dispose()
        MyPatientID = 0


    End Sub

    ''' <summary>
    ''' Clears the flag that Load set, whether the form is cancelled or closed after saving.
    ''' </summary>
    Private Sub frmAddPatientQuick_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        gFormIsActive = False
    End Sub

    ''' <summary>
    ''' The field reset guarantees an empty form on each load. Zip MaxLength follows
    ''' gDisplayWorkPhone (7 or 5) to match ValidateZipCode and the auto-advance in
    ''' txtZipCode_Enter.
    ''' </summary>
    Private Sub frmAddPatientQuick_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gFormIsActive = True
        cboPatientCity.Items.Clear()
        txtMI.Text = ""
        txtPatientNumber.Text = ""
        txtPatientState.Text = ""
        txtPatientZipCode.Text = ""
        txtWorkExtension.Text = ""
        txtWPhone.Text = ""
        txtAddress.Text = ""
        txtApt.Text = ""
        txtCPhone.Text = ""
        txtEmail.Text = ""
        txtFirstName.Text = ""
        txtHPhone.Text = ""
        txtLastName.Text = ""
        If gDisplayWorkPhone = True Then
            txtPatientZipCode.MaxLength = 7
        Else
            txtPatientZipCode.MaxLength = 5
        End If

        ' Only when gTable is "Patients" are the title and number label changed; otherwise the
        ' designer text stays.
        If gTable = "Patients" Then
            Me.Text = "Add New Patient Information"
            lblPatient.Text = "New Patient Number"
        End If

    End Sub

    ''' <summary>
    ''' Wired to the zip box, so pressing Enter there runs the same city/state lookup as leaving it.
    ''' </summary>
    Private Sub cboPatientCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPatientZipCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboPatientCity_Enter(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' An empty zip clears the city list and state. Otherwise each row from the lookup adds column
    ''' 7 to the city list, and column 3 overwrites the state each time, so the last row's state
    ''' remains.
    ''' </summary>
    Private Sub cboPatientCity_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPatientZipCode.Leave

        Dim SQL As String
        Dim SqlCmd As SqlClient.SqlCommand
        Dim MyReader As SqlClient.SqlDataReader

        If Trim(txtPatientZipCode.Text) = "" Then
            cboPatientCity.Items.Clear()
            txtPatientState.Text = ""
        Else
            cboPatientCity.Items.Clear()
            SQL = "procGetCityStateByZipCode"
            Try
                SqlCmd = New SqlClient.SqlCommand(SQL, gConnection)
                Dim ZipCodeParam As SqlClient.SqlParameter = SqlCmd.Parameters.AddWithValue("@ZipCode", Trim(txtPatientZipCode.Text))
                SqlCmd.CommandType = CommandType.StoredProcedure
                If gConnection.State = ConnectionState.Closed Then
                    SqlCmd.Connection.Open()
                End If
                MyReader = SqlCmd.ExecuteReader

                While MyReader.Read()
                    Dim i As Integer = cboPatientCity.Items.Add("" + MyReader.GetValue(7))
                    txtPatientState.Text = "" + MyReader.GetValue(3)
                End While

                MyReader.Close()
                gConnection.Close()
            Catch ex As Exception
                ' A lookup failure closes the connection and reports the error, leaving the city
                ' list cleared.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub txtPhoneAreaCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtPatientZipCode.Validated
        ' Clears the zip error once validation succeeds.
        ErrorProvider1.SetError(txtPatientZipCode, "")
    End Sub

    Private Sub txtPhoneAreaCode_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _
    txtPatientZipCode.Validating
        ' An empty zip is allowed. A non-empty one that fails ValidateZipCode cancels validation,
        ' which keeps focus in the box with its text selected.
        If Trim(txtPatientZipCode.Text) <> "" Then
            If ValidateZipCode(txtPatientZipCode.Text) = False Then
                e.Cancel = True
                txtPatientZipCode.SelectAll()
                ErrorProvider1.SetError(txtPatientZipCode, "The zip code you entered is not correct.")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs when the last name box is left; the message offers only OK, so it informs but never
    ''' stops the add.
    ''' </summary>
    Private Sub txtAddress_Leave(sender As Object, e As EventArgs) Handles txtLastName.Leave
        If IsItExistInTable() = True Then
            Dim Response As MsgBoxResult = MsgBox(gUserName & " exist in your Table. Do you want to continue to add this patient?", vbOKOnly, "Already Exist in your Table")
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the procedure's scalar is nonzero. On an exception the error is reported
    ''' and the function returns its default of False.
    ''' </summary>
    Private Function IsItExistInTable() As Boolean
        Dim SQL As String
        Dim MyFirstName As String
        Dim MyLastName As String
        Dim MyExistingName As Integer

        SQL = "[procCheckForExistingPatient]"

        ' Prefixing "" and trimming gives the procedure plain strings; the first name may still be
        ' empty if the last name is entered first.
        MyFirstName = "" & Trim(txtFirstName.Text)
        MyLastName = "" & Trim(txtLastName.Text)
        MyExistingName = 0

        Try
            Dim SqlCmd As New SqlClient.SqlCommand(SQL, gConnection)
            SqlCmd.CommandType = CommandType.StoredProcedure

            SqlCmd.Parameters.AddWithValue("@FirstName", MyFirstName)
            Dim LastNameTimeParam As SqlClient.SqlParameter = SqlCmd.Parameters.AddWithValue("@LastName", MyLastName)

            If gConnection.State = ConnectionState.Closed Then
                SqlCmd.Connection.Open()
            End If

            MyExistingName = CInt(SqlCmd.ExecuteScalar)
            IsItExistInTable = IIf(MyExistingName = 0, False, True)
            SqlCmd = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Each completed phone mask moves focus on, taking the order from home to cell to work to
    ''' extension.
    ''' </summary>
    Private Sub txtHPhone_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHPhone.TextChanged
        If txtHPhone.MaskCompleted Then
            txtCPhone.Focus()
        End If
    End Sub

    Private Sub txtCPhone_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCPhone.TextChanged
        If txtCPhone.MaskCompleted Then
            txtWPhone.Focus()
        End If
    End Sub

    Private Sub txtWorkPhone_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWPhone.TextChanged
        If txtWPhone.MaskCompleted Then
            txtWorkExtension.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Focus jumps to the city list once the trimmed zip reaches the length Load set as its
    ''' maximum.
    ''' </summary>
    Private Sub txtZipCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPatientZipCode.TextChanged
        If gDisplayWorkPhone = False Then
            If Len(Trim(txtPatientZipCode.Text)) = 5 Then
                cboPatientCity.Focus()
            End If
        Else
            If Len(Trim(txtPatientZipCode.Text)) = 7 Then
                cboPatientCity.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' A zip passes at the length Load allows: 5 digits, or 7 characters where gDisplayWorkPhone is set.
    ''' </summary>
    Private Function ValidateZipCode(ByVal ZipCode As String) As Boolean
        ZipCode = Trim(ZipCode)
        ' With the flag set, any 7 characters pass. Without it, "12345" passes, "1234A" fails on
        ' the digit check and "1234" fails on length.
        If gDisplayWorkPhone Then Return ZipCode.Length = 7
        Return ZipCode.Length = 5 AndAlso ZipCode.All(AddressOf Char.IsDigit)
    End Function

End Class
