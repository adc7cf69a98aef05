' A form for editing referring provider records. ReturnNextProvCode reads the trimmed control
' values, builds either an insert or an update depending on blnNewReferringProv, and runs it with
' parameters on the shared gConnection. It then writes an audit entry and rebuilds the provider
' combo with a placeholder at the top. CheckRefProvName runs a stored procedure on the name text
' and returns its scalar result. The masked phone and NPI fields use three handlers each:
' TextChanged moves focus when the mask is filled, Validating keeps focus on a bad value, and
' Validated clears the error. Each database method opens gConnection if it is closed and closes it
' when done.
Imports System.Data.SqlClient

Partial Public Class frmReferringProvider
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    ''' <summary>
    ''' Receives the ExecuteScalar result of a save, so after an insert it holds the new row's
    ''' identity for the audit call. ReturnNextProvCode sets it back to 0 before it returns.
    ''' </summary>
    Private IntCurrentReferringProvId As Long
    ''' <summary>
    ''' Chooses between the insert and the update branch of ReturnNextProvCode. This file only reads
    ''' it.
    ''' </summary>
    Private blnNewReferringProv As Boolean

    Friend WithEvents txtUniqueRefProvID As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherAddress As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents txtReferringProvFName As System.Windows.Forms.TextBox
    Friend WithEvents txtReferringProvMName As System.Windows.Forms.TextBox
    Friend WithEvents txtReferringProvLName As System.Windows.Forms.TextBox
    Friend WithEvents cmbReferringSignature As System.Windows.Forms.ComboBox
    Friend WithEvents txtReferringTitle As System.Windows.Forms.TextBox
    Friend WithEvents mskReferringHomePhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskReferringMobile As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskReferringOffice As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskReferringFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskReferringNPI As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents er As System.Windows.Forms.ErrorProvider

    ' The program's message texts are not in the source.
    Private Const MSG10156 As String = ""
    ''' <summary>
    ''' Passed to gSetSytemSetting at the end of ReturnNextProvCode. That call runs even when the
    ''' save went to the Catch block, because the Catch does not leave the method.
    ''' </summary>
    Private Const MSG10060 As String = ""

#End Region

    ''' <summary>
    ''' Saves the form to tblReferringProvider, audits the change, reloads the provider list and
    ''' resets the selection. The work stays in this order because the reload clears
    ''' cmbReferringSignature, and the selected item must be read before that happens.
    ''' </summary>
    Private Sub ReturnNextProvCode()
        Dim blnActive As Boolean
        Dim intTitleCode, intBlankRefProvId As Long
        Dim strRegistryDesc, strRefProvLName, strRefProvMName, strSignature As String
        Dim strOtherAddress, strFaxNo, strState, strMobileNo, strNPI As String
        Dim strSQL, strAddress, strHomePhoneNo As String
        Dim strRefProvFName As String
        Dim strUniqueRefProv, strRefProv As String
        Dim strAddress2 As String
        Dim strReferringTitle, strOfficeNo As String
        Dim strEmailAddress As String
        Dim strScreenName As String

        ' Concatenating with "" keeps each value a String even when a control's Text is Nothing.
        strRefProvFName = "" & Trim(txtReferringProvFName.Text)
        strRefProvLName = "" & Trim(txtReferringProvLName.Text)
        strRefProvMName = "" & Trim(txtReferringProvMName.Text)
        strSignature = "" & Trim(cmbTitle.Text)
        strAddress2 = "" & Trim(txtAddress2.Text)
        strEmailAddress = "" & Trim(txtEmailAddress.Text)
        strOtherAddress = "" & Trim(txtOtherAddress.Text)
        strOfficeNo = "" & Trim(mskReferringOffice.Text)
        strMobileNo = "" & Trim(mskReferringMobile.Text)
        strNPI = "" & Trim(mskReferringNPI.Text)
        strFaxNo = "" & Trim(mskReferringFax.Text)
        blnActive = chkActive.Checked
        strHomePhoneNo = "" & Trim(mskReferringHomePhone.Text)
        strReferringTitle = "" & Trim(txtReferringTitle.Text)
        strState = "" & Trim(txtState.Text)
        strUniqueRefProv = "" & Trim(txtUniqueRefProvID.Text)
        strAddress = "" & Trim(txtAddress.Text)
        strSQL = ""

        ' An item must be selected here. If SelectedItem is Nothing, reading Item_Value throws
        ' before the Try begins, and nothing is saved. The value becomes the row key in the update
        ' branch and the audit key for updates.
        intTitleCode = CLng(DirectCast(cmbReferringSignature.SelectedItem, Combo_Item).Item_Value)

        strScreenName = "Referring Provider"
        intBlankRefProvId = 0
        strRefProv = ""

        If blnNewReferringProv = True Then
            'Insert records
            strRegistryDesc = "Added Referring Provider: " & strRefProvFName
            ' The batch ends with SELECT SCOPE_IDENTITY(), so ExecuteScalar returns the identity
            ' created by this insert rather than a row count.
            strSQL = "insert into tblReferringProvider " &
                    " (UniqueReferringProvID, ReferringProvFName, ReferringProvMName, ReferringProvLName, ReferringTitle, " &
                    " ReferringSignature, ReferringAddress, ReferringAddress2, ReferringState, ReferringOtherAddress, ReferringEmail, " &
                    " ReferringNPI, ReferringHomePhone, ReferringMobilePhone, ReferringOfficePhone, ReferringFax, ReferringActive ) " &
                    " Values " &
                    " (@UniqueRefProvID, @ReferringProvFName, @ReferringProvMName, @ReferringProvLName, " &
                    " @RefTitle, @RefSignature, @RefAddress, @RefAddress2, @RefState, @RefOtherAddress, @RefEmail, " &
                    " @RefNPI, @HomePhoneNo, @MobilePhoneNo, @OfficePhoneNo, @FaxNo, @RefProvActive); Select SCOPE_IDENTITY() "
        Else
            'Update records
            strRegistryDesc = "Updated Referring Provider: " & strRefProvFName
            ' The key is concatenated rather than bound. It comes from a Long, so only digits
            ' reach the SQL. For example, a selected item with value 42 gives "Where
            ' ReferringProviderID = 42".
            strSQL = "Update tblReferringProvider Set UniqueReferringProvID = @UniqueRefProvID, ReferringProvFName= @ReferringProvFName, ReferringProvMName = @ReferringProvMName , ReferringProvLName = @ReferringProvLName, " &
                    " ReferringTitle = @RefTitle, ReferringSignature = @RefSignature, " &
                    " ReferringAddress = @RefAddress, ReferringAddress2 = @RefAddress2, ReferringState = @RefState, ReferringOtherAddress = @RefOtherAddress, ReferringEmail = @RefEmail, " &
                    " ReferringNPI = @RefNPI, ReferringHomePhone = @HomePhoneNo, ReferringMobilePhone = @MobilePhoneNo, ReferringOfficePhone = @OfficePhoneNo, ReferringFax = @FaxNo, " &
                    " ReferringActive = @RefProvActive " &
                    " Where ReferringProviderID = " & CStr(intTitleCode)
        End If
        Try
            ' gConnection is shared by the whole form and may already be open, so it is only
            ' opened when its state is Closed.
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()

            Dim cmdDb As New SqlCommand(strSQL, gConnection)

            ' Both statements use the same 17 named parameters. The order of the AddWithValue
            ' calls therefore does not matter, but any column added to one statement needs its
            ' parameter here too. Every text value goes through NullIfEmpty, while the active flag
            ' is bound as a plain Boolean.
            Dim pmrt As SqlParameter = cmdDb.Parameters.AddWithValue("@ReferringProvFName", (NullIfEmpty(strRefProvFName)))
            cmdDb.Parameters.AddWithValue("@ReferringProvLName", (NullIfEmpty(strRefProvLName)))
            Dim pmrt2 As SqlParameter = cmdDb.Parameters.AddWithValue("@ReferringProvMName", (NullIfEmpty(strRefProvMName)))
            Dim pmrt3 As SqlParameter = cmdDb.Parameters.AddWithValue("@RefSignature", (NullIfEmpty(strSignature)))
            Dim pmrt4 As SqlParameter = cmdDb.Parameters.AddWithValue("@RefAddress2", (NullIfEmpty(strAddress2)))
            cmdDb.Parameters.AddWithValue("@RefEmail", (NullIfEmpty(strEmailAddress)))
            Dim pmrt5 As SqlParameter = cmdDb.Parameters.AddWithValue("@RefProvActive", blnActive)
            Dim pmrt6 As SqlParameter = cmdDb.Parameters.AddWithValue("@OfficePhoneNo", (NullIfEmpty(strOfficeNo)))
            cmdDb.Parameters.AddWithValue("@MobilePhoneNo", (NullIfEmpty(strMobileNo)))
            cmdDb.Parameters.AddWithValue("@RefNPI", (NullIfEmpty(strNPI)))
            cmdDb.Parameters.AddWithValue("@FaxNo", (NullIfEmpty(strFaxNo)))
            cmdDb.Parameters.AddWithValue("@HomePhoneNo", (NullIfEmpty(strHomePhoneNo)))
            cmdDb.Parameters.AddWithValue("@RefTitle", (NullIfEmpty(strReferringTitle)))
            Dim pmrt7 As SqlParameter = cmdDb.Parameters.AddWithValue("@RefState", (NullIfEmpty(strState)))
            cmdDb.Parameters.AddWithValue("@UniqueRefProvID", (NullIfEmpty(strUniqueRefProv)))
            Dim pmrt8 As SqlParameter = cmdDb.Parameters.AddWithValue("@RefAddress", (NullIfEmpty(strAddress)))
            cmdDb.Parameters.AddWithValue("@RefOtherAddress", (NullIfEmpty(strOtherAddress)))

            ' An update returns no result set, so ExecuteScalar gives Nothing, which VB converts
            ' to 0. Only an insert leaves a real identity here.
            IntCurrentReferringProvId = cmdDb.ExecuteScalar()
            cmdDb.Dispose()
            ' A new row is audited under its fresh identity, and an edited row under the key taken
            ' from the combo selection.
            If blnNewReferringProv = True Then
                Call InsertAudit(strScreenName, strRegistryDesc, IntCurrentReferringProvId)
            Else
                Call InsertAudit(strScreenName, strRegistryDesc, intTitleCode)
            End If

        Catch ex As Exception

            ' A failed save closes the connection and sends an error report. Execution then falls
            ' through to the reload and message below.
            gConnection.Close()

            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        gConnection.Close()

        ' Clearing the id means a stale key from this save cannot leak into the next one.
        IntCurrentReferringProvId = 0
        FillReferringProvider()

        ' The list filled just above is cleared again. It is rebuilt with a placeholder of value 0
        ' at index 0, followed by whatever FillComboBox adds.
        cmbReferringSignature.Items.Clear()
        strRefProv = "[Select a Referring Provider]"
        Dim u As Integer
        u = cmbReferringSignature.Items.Add(New Combo_Item(intBlankRefProvId, strRefProv))

        FillComboBox(cmbReferringSignature, "Referring Provider", 0)
        ' Selecting index 0 shows the placeholder, so the next save must start from a fresh
        ' choice.
        cmbReferringSignature.SelectedIndex = 0

        Refresh()

        gSetSytemSetting(MSG10060)
    End Sub

    ''' <summary>
    ''' Counts the providers of the name being saved. It returns 0 when the call fails.
    ''' </summary>
    Public Function CheckRefProvName() As Long

        Dim strSQL, strRefProvFName As String
        Dim cmdDB As SqlCommand
        Dim intUniqueRefProvId As Long

        ' The name comes from txtFullname, not from the separate first, middle and last name
        ' boxes.
        strRefProvFName = "" & Trim(txtFullname.Text)


        Try

            strSQL = "spCheckRefProvName"

            cmdDB = New SqlCommand(strSQL, gConnection)
            cmdDB.CommandType = CommandType.StoredProcedure

            Dim parm As SqlParameter = cmdDB.Parameters.AddWithValue("@ReferringProvFName", strRefProvFName)

            ' cmdDB.Connection is gConnection itself, so this opens the shared connection.
            If gConnection.State = ConnectionState.Closed Then cmdDB.Connection.Open()
            ' ExecuteScalar's Object result is converted to Long. If the conversion throws, the
            ' variable keeps its default of 0 and the Catch handles the error.
            intUniqueRefProvId = cmdDB.ExecuteScalar()

            cmdDB = Nothing
        Catch ex As Exception

            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        ' The connection is closed on both the success path and the failure path.
        gConnection.Close()

        Return intUniqueRefProvId

    End Function

    ''' <summary>
    ''' Completing a mask moves focus along a fixed chain: NPI to Fax, Fax to Office, and Office to
    ''' Title. Mobile moves to Home Phone, and Home Phone to Address.
    ''' </summary>
    Private Sub mskReferringNPI_TextChanged(sender As Object, e As EventArgs) Handles mskReferringNPI.TextChanged

        If mskReferringNPI.MaskCompleted = True Then

            mskReferringFax.Focus()

        End If

    End Sub

    Private Sub mskReferringNPI_Validated(sender As Object, e As EventArgs) Handles mskReferringNPI.Validated

        ' Runs only after Validating has not cancelled, so it removes any error icon left by an
        ' earlier failed attempt.
        er.SetError(mskReferringNPI, "")

    End Sub

    Private Sub mskReferringNPI_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mskReferringNPI.Validating

        ' An empty or blank field passes. Otherwise the text must be exactly 10 characters long
        ' and numeric. For example, "12345" fails on length, so e.Cancel keeps focus in the field
        ' and the text is selected for retyping.
        If Trim(mskReferringNPI.Text) <> "" AndAlso (Len(mskReferringNPI.Text) <> 10 Or Not IsNumeric(mskReferringNPI.Text)) Then
            e.Cancel = True
            mskReferringNPI.SelectAll()

            er.SetError(mskReferringNPI, MSG10156)
        End If

    End Sub

    ''' <summary>
    ''' Leads to the Office field when the Fax mask is complete.
    ''' </summary>
    Private Sub mskReferringFax_TextChanged(sender As Object, e As EventArgs) Handles mskReferringFax.TextChanged

        If mskReferringFax.MaskCompleted = True Then

            mskReferringOffice.Focus()

        End If

    End Sub

    Private Sub mskReferringFax_Validated(sender As Object, e As EventArgs) Handles mskReferringFax.Validated

        er.SetError(mskReferringFax, "")

    End Sub

    Private Sub mskReferringFax_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mskReferringFax.Validating

        ' Uses the same blank-or-10-numeric-characters rule as the NPI field.
        If Trim(mskReferringFax.Text) <> "" AndAlso (Len(mskReferringFax.Text) <> 10 Or Not IsNumeric(mskReferringFax.Text)) Then
            e.Cancel = True
            mskReferringFax.SelectAll()

            er.SetError(mskReferringFax, MSG10156)
        End If

    End Sub

    ''' <summary>
    ''' Leads to txtReferringTitle when the Office mask is complete.
    ''' </summary>
    Private Sub mskReferringOffice_TextChanged(sender As Object, e As EventArgs) Handles mskReferringOffice.TextChanged

        If mskReferringOffice.MaskCompleted = True Then txtReferringTitle.Focus()

    End Sub

    Private Sub mskReferringOffice_Validated(sender As Object, e As EventArgs) Handles mskReferringOffice.Validated

        er.SetError(mskReferringOffice, "")

    End Sub

    Private Sub mskReferringOffice_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mskReferringOffice.Validating

        ' Uses the same rule as the other masked fields. A cancelled Validating stops focus from
        ' leaving until the value passes or is cleared.
        If Trim(mskReferringOffice.Text) <> "" AndAlso (Len(mskReferringOffice.Text) <> 10 Or Not IsNumeric(mskReferringOffice.Text)) Then
            e.Cancel = True
            mskReferringOffice.SelectAll()

            er.SetError(mskReferringOffice, MSG10156)
        End If

    End Sub

    ''' <summary>
    ''' Leads to txtAddress when the Home Phone mask is complete.
    ''' </summary>
    Private Sub mskReferringHomePhone_TextChanged(sender As Object, e As EventArgs) Handles mskReferringHomePhone.TextChanged

        If mskReferringHomePhone.MaskCompleted = True Then

            txtAddress.Focus()

        End If

    End Sub

    Private Sub mskReferringHomePhone_Validated(sender As Object, e As EventArgs) Handles mskReferringHomePhone.Validated

        er.SetError(mskReferringHomePhone, "")

    End Sub

    Private Sub mskReferringHomePhone_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mskReferringHomePhone.Validating

        ' Applies the 10-character numeric rule to the home phone.
        If Trim(mskReferringHomePhone.Text) <> "" AndAlso (Len(mskReferringHomePhone.Text) <> 10 Or Not IsNumeric(mskReferringHomePhone.Text)) Then
            e.Cancel = True
            mskReferringHomePhone.SelectAll()

            er.SetError(mskReferringHomePhone, MSG10156)
        End If

    End Sub

    ''' <summary>
    ''' Leads to Home Phone when the Mobile mask is complete.
    ''' </summary>
    Private Sub mskReferringMobile_TextChanged(sender As Object, e As EventArgs) Handles mskReferringMobile.TextChanged

        If mskReferringMobile.MaskCompleted = True Then

            mskReferringHomePhone.Focus()

        End If

    End Sub

    Private Sub mskReferringMobile_Validated(sender As Object, e As EventArgs) Handles mskReferringMobile.Validated

        er.SetError(mskReferringMobile, "")

    End Sub

    Private Sub mskReferringMobile_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mskReferringMobile.Validating

        ' Applies the 10-character numeric rule to the mobile number. Like the others, it shows
        ' the same MSG10156 text through er.
        If Trim(mskReferringMobile.Text) <> "" AndAlso (Len(mskReferringMobile.Text) <> 10 Or Not IsNumeric(mskReferringMobile.Text)) Then
            e.Cancel = True
            mskReferringMobile.SelectAll()

            er.SetError(mskReferringMobile, MSG10156)
        End If

    End Sub


    ''' <summary>
    ''' Reloads the referring provider list of cmbReferringSignature from tblReferringProvider.
    ''' </summary>
    Private Sub FillReferringProvider()
        ' The old items are cleared first, so a reload never duplicates entries.
        cmbReferringSignature.Items.Clear()
        Dim cmd As New SqlCommand("SELECT ReferringProviderID, ReferringProvFName, ReferringProvLName FROM tblReferringProvider ORDER BY ReferringProvLName", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                ' Each item pairs the row's ID with "First Last". Trim removes the stray space
                ' when one of the name parts is empty, and concatenating with "" turns a DBNull
                ' into text.
                cmbReferringSignature.Items.Add(New Combo_Item(reader.GetValue(0), Trim("" & reader.GetValue(1) & " " & reader.GetValue(2))))
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' The reader is closed inside the Try, and the connection is closed here whether or not
        ' the read failed.
        gConnection.Close()
    End Sub

    Private Sub gSetSytemSetting(ByVal message As String)
        ' Every completion message in this file goes through this wrapper to FadeMessageBox.
        FadeMessageBox(message)
    End Sub
End Class
