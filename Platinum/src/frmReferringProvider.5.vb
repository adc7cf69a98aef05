' Lets a user edit a referring provider and add additional ones. ReferringProviderDirty detects
' unsaved edits by comparing the form's fields with row 0 of the "ReferringProviders" table in the
' form's DataSet. The add button runs a stored procedure, prompts for an address, then rebuilds
' this form's selector and the main form's referring-provider combo box. The search box runs
' spLKUP_REFERRINGPROVIDER when it is left or Enter is pressed, and its Validating handler
' separately requires a ten-digit NPI with a valid check digit. Every database call here shares
' gConnection, opening it when needed and closing it afterwards.
Imports System.Data.SqlClient
Partial Public Class frmReferringProvider
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Source of the saved values for ReferringProviderDirty, which reads only row 0 of its
    ''' "ReferringProviders" table; the DataSet starts empty when the form is created.
    ''' </summary>
    Private PracticeRepositoryDataSet As New DataSet

    ''' <summary>
    ''' Returns True when any form field differs from the stored record, or, with no stored record,
    ''' when any field holds text; it only reads the form and never changes it.
    ''' </summary>
    Public Function ReferringProviderDirty() As Boolean
        Dim rowVals As DataRow
        Dim isDirty As Boolean = False
        Dim TmpRefProviderID, Name, City, State, MedicaidNumber, ProvClinicianType, TIN, RefType, DEANumber, ProvComments, currentrefprovname, currentrefprovcity, currentrefprovstate, currentrefprovmedicaid, currentrefprovoid, currentrefprovphone As String
        Dim ActiveStatus As Boolean

        ' A missing table makes Tables(...) return Nothing, and an empty table has no row 0;
        ' either way the access throws and the Catch treats the form as a new record.
        Try
            rowVals = Me.PracticeRepositoryDataSet.Tables("ReferringProviders").Rows(0)
        Catch
            ' With no stored row, any non-blank field counts as an edit; most boxes are trimmed
            ' first, so "  " is clean, but the lookup combo and search box are compared untrimmed,
            ' so a single space there makes the form dirty.
            If Trim(Me.txtFullname.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.txtCity.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.txtState.Text) <> "" Then
                isDirty = True
            End If
            If Me.ReferringProviderLKUPComboBox.Text <> "" Then
                isDirty = True
            End If
            If Trim(Me.ReferringProviderOnReferralTextBox.Text) <> "" Then
                isDirty = True
            End If
            If Me.ReferringProviderSearchTextBox.Text <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt5.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt6.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt7.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt8.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt9.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt10.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt11.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt12.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt13.Text) <> "" Then
                isDirty = True
            End If
            If Trim(Me.TextBoxExt14.Text) <> "" Then
                isDirty = True
            End If
            Return (isDirty)
        End Try

        ' Reached only when the Try above succeeded, so row 0 exists here.
        rowVals = Me.PracticeRepositoryDataSet.Tables("ReferringProviders").Rows(0)

        'Grabs current values from database for dirty check and only compares to the following fields
        currentrefprovname = "" & rowVals("REFPROVNAME")
        ' Prefixing with "" turns a DBNull column into an empty string, so a null column matches
        ' an empty text box instead of throwing.
        currentrefprovcity = "" & rowVals("REFPROVCITY")
        currentrefprovstate = "" & rowVals("REFPROVSTATE")
        currentrefprovoid = "" & rowVals("REFPROVOTHERID")
        currentrefprovmedicaid = "" & rowVals("REFPROVMEDICAIDNUMBER")
        ' Each variable from here on is compared with the text box named in the checks below, e.g.
        ' REFPROVNPI with ReferringProviderSearchTextBox and REFPROVPAGER with TextBoxExt7; the
        ' variable names do not follow the columns.
        MedicaidNumber = "" & rowVals("REFPROVNPI")
        RefType = "" & rowVals("REFPROVCLINICIANTYPE")
        ProvClinicianType = "" & rowVals("REFPROVEMAIL")
        DEANumber = "" & rowVals("REFPROVCOMMENTS")
        ProvComments = "" & rowVals("REFPROVSPECIALTY")
        Name = "" & rowVals("REFPROVTYPE")
        City = "" & rowVals("REFPROVTIN")
        State = "" & rowVals("REFPROVDEA")
        TmpRefProviderID = "" & rowVals("REFPROVID")
        currentrefprovphone = "" & rowVals("REFPROVPHONE")
        TIN = "" & rowVals("REFPROVPAGER")
        ' Not prefixed with "", so the column value is converted directly to Boolean for the
        ' comparison with chkIsActive.
        ActiveStatus = rowVals("REFPROVACTIVESTATUS")

        ' Text boxes are compared untrimmed, so a stored "Smith" against "Smith " is dirty; every
        ' check runs even after one has set isDirty.
        If currentrefprovname <> ("" & Me.txtFullname.Text) Then
            isDirty = True
        End If

        If currentrefprovcity <> ("" & Me.txtCity.Text) Then
            isDirty = True
        End If
        If currentrefprovstate <> ("" & Me.txtState.Text) Then
            isDirty = True
        End If
        If currentrefprovoid <> ("" & Me.ReferringProviderLKUPComboBox.Text) Then
            isDirty = True
        End If
        If currentrefprovmedicaid <> ("" & Me.ReferringProviderOnReferralTextBox.Text) Then
            isDirty = True
        End If
        If MedicaidNumber <> ("" & Me.ReferringProviderSearchTextBox.Text) Then
            isDirty = True
        End If
        If RefType <> ("" & Me.TextBoxExt5.Text) Then
            isDirty = True
        End If
        If ProvClinicianType <> ("" & Me.TextBoxExt6.Text) Then
            isDirty = True
        End If
        If DEANumber <> ("" & Me.TextBoxExt8.Text) Then
            isDirty = True
        End If
        If ProvComments <> ("" & Me.TextBoxExt9.Text) Then
            isDirty = True
        End If
        If Name <> ("" & Me.TextBoxExt10.Text) Then
            isDirty = True
        End If
        If City <> ("" & Me.TextBoxExt11.Text) Then
            isDirty = True
        End If
        If State <> ("" & Me.TextBoxExt12.Text) Then
            isDirty = True
        End If
        If TmpRefProviderID <> ("" & Me.TextBoxExt13.Text) Then
            isDirty = True
        End If
        If currentrefprovphone <> ("" & Me.TextBoxExt14.Text) Then
            isDirty = True
        End If
        If TIN <> ("" & Me.TextBoxExt7.Text) Then
            isDirty = True
        End If

        If ActiveStatus <> Me.chkIsActive.Checked Then
            isDirty = True
        End If


        Return (isDirty)
    End Function
    ''' <summary>
    ''' Fills the record selector: the new-entry placeholder (ID 0), then the referring providers.
    ''' </summary>
    Public Sub LoadReferringProvidersToDropdown()
        Dim refid As Long = 0
        Dim refname As String = ""
        ' Clearing first keeps the placeholder at index 0, which addReferringProv_Click relies on
        ' when it sets SelectedIndex to 0 after a reload.
        Me.cboProviders.Items.Clear()

        refname = "Tab Here to add new referring provider."

        Me.cboProviders.Items.Add(New Combo_Item(refid, refname))
        FillComboBox(Me.cboProviders, "Referring Provider", 0)
    End Sub

    ''' <summary>
    ''' Does nothing for the placeholder (ID 0); for any other selection it confirms, runs the
    ''' stored procedure, prompts for an address, then refreshes both combo boxes.
    ''' </summary>
    Private Sub addReferringProv_Click(sender As System.Object, e As System.EventArgs) Handles btnOpenAddForm.Click
        Dim wizStr As String = "You are requesting a New Referring Provider record be created for " & txtFullname.Text & ". You will be prompted for information about this referring provider. " & vbCrLf & vbCrLf & "Hit OK to continue."
        Dim sqlCmd As System.Data.SqlClient.SqlCommand
        Dim cRow As Integer
        ' The selected item must be a Combo_Item; its value is the ID sent to the stored procedure
        ' and to the address update.
        Dim adrnewrefProv As Long = CLng(CType(cboProviders.SelectedItem, Combo_Item).Item_Value)
        Dim adrPrompt, tmprefprovloc As String
        Dim newRefProvLoc As String = ""
        Dim adrTitle As String = "New Referring Provider: Address"
        adrPrompt = "Enter the address information for " & txtFullname.Text & "."
        cRow = 0

        If adrnewrefProv = 0 Then
        Else
            If MsgBox(wizStr, MsgBoxStyle.YesNo, "New Referring Provider: Confirmation") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Ticks chkIsActive, because the ID in this branch is never 0.
            Call CheckBoxSet("ADDREFPROVCHECK", CInt(adrnewrefProv))

            sqlCmd = New System.Data.SqlClient.SqlCommand("[spINSERT_AdditionalReferringPhys]", gConnection)
            Try
                If gConnection.State <> ConnectionState.Open Then
                    gConnection.Open()
                End If

                sqlCmd.Parameters.AddWithValue("@ADDREFPROVCHECK", adrnewrefProv)
                sqlCmd.CommandType = CommandType.StoredProcedure
                ' The scalar result goes into cRow; 1 means the provider already exists and the
                ' add stops after a message, any other value continues. The connection is closed
                ' before that check, so both paths leave it closed.
                cRow = sqlCmd.ExecuteScalar
                gConnection.Close()
                sqlCmd.Dispose()

                If cRow = 1 Then
                    CreateErrorEMailMessage(Me, "Referring provider already exists. " & vbCrLf & vbCrLf & "Cursor moved to referring provider and name loaded in the referring provider dropdown. ", "Referring provider already exists. " & vbCrLf & vbCrLf & "Cursor moved to referring provider and name loaded in the referring provider dropdown. ", False, "Referring Provider Exists")
                    Exit Sub
                End If


            Catch ex As Exception
                ' On any failure the connection is closed, the stack trace and message go to
                ' CreateErrorEMailMessage, and nothing after the Try runs.
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try

            ' location call method when adding a new referring provider
            Call LoadAdrForProvider(adrTitle, adrPrompt, adrnewrefProv)

            ' Rebuilding and reselecting index 0 puts this form back on the placeholder.
            Call LoadReferringProvidersToDropdown()
            cboProviders.SelectedIndex = 0
            ' The main form's current text is saved so it can be put back after that combo box's
            ' list is rebuilt below.
            tmprefprovloc = "" & My.Forms.frmMain.ipReferringProviderDoctorComboBox.Text

            'Clear the combobox and add initial item
            My.Forms.frmMain.ipReferringProviderDoctorComboBox.Items.Clear()
            'Clear out temp location that is set when you have no referring provider loaded.
            newRefProvLoc = ""

            ' Add initial item
            My.Forms.frmMain.ipReferringProviderDoctorComboBox.Items.Add(New Combo_Item(0, newRefProvLoc))

            FillComboBox(My.Forms.frmMain.ipReferringProviderDoctorComboBox, "", 0)

            'Set the combobox back to the intial provider before adding a new provider until you update again.
            My.Forms.frmMain.ipReferringProviderDoctorComboBox.Text = tmprefprovloc
            Me.Refresh()

            FadeMessageBox("The New Referring Provider Record is now loaded on the referring provider tab.")
        End If

    End Sub

    Private Sub RefProvNameTextBox_Leave(sender As Object, e As EventArgs) Handles txtFullname.Leave
        ' If NullIfEmpty returns Nothing or DBNull, the "" prefix makes the assigned Text an empty
        ' string.
        txtFullname.Text = "" & NullIfEmpty(txtFullname.Text)
    End Sub

    Private Sub RefProvCityTextBox_Leave(sender As Object, e As EventArgs) Handles txtCity.Leave
        txtCity.Text = "" & NullIfEmpty(txtCity.Text)
    End Sub

    Private Sub RefProvStateTextBox_Leave(sender As Object, e As EventArgs) Handles txtState.Leave
        txtState.Text = "" & NullIfEmpty(txtState.Text)
    End Sub

    ' The typed zip's city and state, as the load looks them up; the state box is read-only.
    Private Sub cboZipCode_Leave(sender As Object, e As EventArgs) Handles cboZipCode.Leave
        ' A blank zip skips the lookup and leaves city and state as they are; the zip is trimmed
        ' before use.
        If Trim(cboZipCode.Text) <> "" Then SelectZipForCity(txtCity, txtState, Trim(cboZipCode.Text))
    End Sub

    Private Sub TextBoxExt5_Leave(sender As Object, e As EventArgs) Handles TextBoxExt5.Leave
        TextBoxExt5.Text = "" & NullIfEmpty(TextBoxExt5.Text)
        ' Only non-empty text is checked; the warning neither blocks leaving nor clears the value,
        ' e.g. "12 Oak St" warns but stays.
        If TextBoxExt5.Text <> "" Then
            If Not OkWithAddress(TextBoxExt5.Text) Then
                MsgBox("Warning - Value contains a potential address field. Do not enter address information in this field.")
            End If
        End If
    End Sub

    Private Sub TextBoxExt6_Leave(sender As Object, e As EventArgs) Handles TextBoxExt6.Leave
        TextBoxExt6.Text = "" & NullIfEmpty(TextBoxExt6.Text)
    End Sub

    Private Sub TextBoxExt11_Leave(sender As Object, e As EventArgs) Handles TextBoxExt11.Leave
        TextBoxExt11.Text = "" & NullIfEmpty(TextBoxExt11.Text)
    End Sub

    Private Sub TextBoxExt14_Leave(sender As Object, e As EventArgs) Handles TextBoxExt14.Leave
        TextBoxExt14.Text = "" & NullIfEmpty(TextBoxExt14.Text)
    End Sub

    Private Sub TextBoxExt7_Leave(sender As Object, e As EventArgs) Handles TextBoxExt7.Leave
        TextBoxExt7.Text = "" & NullIfEmpty(TextBoxExt7.Text)
    End Sub

    Private Sub ProviderSearchTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles ReferringProviderSearchTextBox.KeyDown
        ' Enter runs the same lookup as leaving the box, and the later Leave runs it again.
        If e.KeyCode = Keys.Enter Then ReferringProviderSearchTextBox_Leave(sender, e)
    End Sub

    Private Sub ReferringProviderSearchTextBox_Leave(sender As Object, e As EventArgs) Handles ReferringProviderSearchTextBox.Leave
        ' Cleared first so results from earlier searches don't pile up; a search with no matches
        ' leaves the list empty.
        ReferringProviderLKUPComboBox.Items.Clear()
        Dim RefProviderReader As SqlClient.SqlDataReader
        Dim SqlStmt As String = "spLKUP_REFERRINGPROVIDER"
        Dim sqlCmd As System.Data.SqlClient.SqlCommand
        Try
            sqlCmd = New System.Data.SqlClient.SqlCommand(SqlStmt, gConnection)
            Dim sp1 As SqlParameter = sqlCmd.Parameters.AddWithValue("@REFERRINGPROVIDERNAME", ReferringProviderSearchTextBox.Text)
            sqlCmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then
                sqlCmd.Connection.Open()
            End If
            RefProviderReader = sqlCmd.ExecuteReader()
            ' Each row adds its column 7 to the lookup list and overwrites the referral box with
            ' its column 3, so the box ends with the last row's value; with no rows it keeps its
            ' previous text.
            While RefProviderReader.Read()
                ReferringProviderLKUPComboBox.Items.Add("" + RefProviderReader.GetValue(7))
                Me.ReferringProviderOnReferralTextBox.Text = "" + RefProviderReader.GetValue(3)
            End While
            RefProviderReader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Closed outside the Try so it runs both on success and after an error.
        gConnection.Close()
    End Sub

    Private Sub ReferringProviderSearchTextBox_Validated(sender As Object, e As EventArgs) Handles ReferringProviderSearchTextBox.Validated
        ' Runs only when Validating did not cancel, clearing any earlier NPI error.
        ErrorProvider1.SetError(ReferringProviderSearchTextBox, "")
    End Sub

    Private Sub ReferringProviderSearchTextBox_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ReferringProviderSearchTextBox.Validating
        ' Blank text is accepted. WinForms raises Leave before Validating, so the lookup has
        ' already run with this text by the time an invalid NPI cancels here and keeps focus in
        ' the box.
        If Trim(ReferringProviderSearchTextBox.Text) <> "" Then
            If Not ValidateNPI(ReferringProviderSearchTextBox.Text) Then
                e.Cancel = True
                ReferringProviderSearchTextBox.SelectAll()
                ErrorProvider1.SetError(ReferringProviderSearchTextBox, "Value entered was not a valid NPI.")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Ticks the active box while an additional provider is being added.
    ''' </summary>
    Private Sub CheckBoxSet(ByVal checkName As String, ByVal itemID As Integer)
        ' Any nonzero ID checks the box and 0 clears it.
        chkIsActive.Checked = (itemID <> 0)
    End Sub

    ''' <summary>
    ''' Asks for the new provider's address and stores it on the row.
    ''' </summary>
    Private Sub LoadAdrForProvider(ByVal title As String, ByVal prompt As String, ByVal providerID As Long)
        ' InputBox returns an empty string on Cancel, so Cancel, like a blank entry, exits without
        ' touching the database.
        Dim address As String = Trim(InputBox(prompt, title))
        If address = "" Then Exit Sub
        ' The ID bound here is the value selected in cboProviders when the add began.
        Dim cmd As New SqlCommand("UPDATE tblReferringProvider SET ReferringAddress = @Address1 WHERE ReferringProviderID = @ResourceNumber", gConnection)
        cmd.Parameters.AddWithValue("@Address1", address)
        cmd.Parameters.AddWithValue("@ResourceNumber", providerID)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' False when the text looks like an address: a number followed by more words.
    ''' </summary>
    Private Function OkWithAddress(ByVal value As String) As Boolean
        ' "12 Oak St" and "  5 B" match and return False; "Oak 12" and a bare "12" don't, because
        ' the digits must be followed by whitespace and a word character.
        Return Not System.Text.RegularExpressions.Regex.IsMatch(value, "^\s*\d+\s+\w+")
    End Function

    ''' <summary>
    ''' A National Provider Identifier: ten digits, the last a Luhn check digit over "80840" and the first nine.
    ''' </summary>
    Private Function ValidateNPI(ByVal npi As String) As Boolean
        ' Length and digit checks come first, so the loop only ever sees ten digits behind the
        ' prefix.
        If npi.Length <> 10 OrElse Not npi.All(AddressOf Char.IsDigit) Then Return False
        Dim digits As String = "80840" & npi
        Dim sum As Integer = 0
        ' Luhn from the right: i = 0 is the check digit, and each odd i is doubled and reduced by
        ' 9 above 9. For 1234567893 the 15 digits 808401234567893 sum to 70, which is 0 mod 10, so
        ' it is valid.
        For i As Integer = 0 To digits.Length - 1
            Dim d As Integer = AscW(digits(digits.Length - 1 - i)) - 48
            If i Mod 2 = 1 Then d *= 2 : If d > 9 Then d -= 9
            sum += d
        Next
        Return sum Mod 10 = 0
    End Function
End Class
