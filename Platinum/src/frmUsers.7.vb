' Holds the users form's check for unsaved general-tab edits, its focus and auto-advance handlers
' for several input boxes, and its buttons that make the selected user a provider or remove that
' status. UserDirty reads row 0 of the users table in myData and compares each column with its
' control, then asks Dirty_User_Locations and Dirty_User_Providers. GotFocus handlers store the
' box's text in the shared OldValue. Masked boxes move focus on once their mask is complete:
' LICENSE_STATE to CERTIFICATE_EXPIRE, and USERFIELD3 to LICENSE_EXPIRE, USERFIELD1, USERFIELD2
' and then IpadNo. Both provider buttons run a stored procedure on the shared gConnection, opening
' it if needed and closing it afterwards, then write an audit entry.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column names of the users row compared by UserDirty.
    ''' </summary>
    Private Class FIELDS
        Public Const FIRST_NAME As String = "FIRST_NAME"
        Public Const LAST_NAME As String = "LAST_NAME"
        Public Const SOCIAL_SECURITY As String = "SOCIAL_SECURITY"
        Public Const MIDDLE_INITIAL As String = "MIDDLE_INITIAL"
        Public Const TITLE As String = "TITLE"
        Public Const GENDER As String = "GENDER"
        Public Const GRADUATED As String = "GRADUATED"
        Public Const SCHOOL As String = "SCHOOL"
        Public Const LICENSE As String = "LICENSE"
        Public Const CERTIFICATE As String = "CERTIFICATE"
        Public Const BIRTH_DATE As String = "BIRTH_DATE"
        Public Const LICENSE_STATE As String = "LICENSE_STATE"
        Public Const CERTIFICATE_EXPIRE As String = "CERTIFICATE_EXPIRE"
        Public Const LICENSE_EXPIRE As String = "LICENSE_EXPIRE"
        Public Const USERFIELD1 As String = "USERFIELD1"
        Public Const USERFIELD2 As String = "USERFIELD2"
        Public Const USERFIELD3 As String = "USERFIELD3"
        Public Const ShowEnrollmentInvite As String = "ShowEnrollmentInvite"
        Public Const IpadNo As String = "IpadNo"
        Public Const TERMINATION As String = "TERMINATION"
    End Class

    ''' <summary>
    ''' Action text that both provider buttons pass to InsertAudit.
    ''' </summary>
    Private Class ACTIONS
        Public Const UPDATE As String = "Update"
    End Class

    ''' <summary>
    ''' Key handed to FillComboBox when the providers combo is reloaded after a user is made a
    ''' provider.
    ''' </summary>
    Private Class SELECT_ITEMS
        Public Const PROVIDERS As String = "Providers"
    End Class

    ''' <summary>
    ''' Trims, then capitalises the first letter of each word and lowercases the rest, so "  jOHN
    ''' smith " becomes "John Smith".
    ''' </summary>
    Private Function ProperCase(ByVal value As String) As String
        Return StrConv(Trim(value), VbStrConv.ProperCase)
    End Function

#Region "User Specific"


#Region "General"

#Region "Dirty Check"

    ''' <summary>
    ''' Returns True when any general-tab control differs from the stored users row, or when the
    ''' locations or providers checks report a change.
    ''' </summary>
    Public Function UserDirty() As Boolean

        Dim dr As DataRow
        Dim bReturn As Boolean = False

        'General
        Dim lname As String
        Dim fname As String
        Dim ssn As String
        Dim license As String
        Dim title As String
        Dim initials As String
        Dim certificate As String
        Dim gender As String
        Dim birthdate As String
        Dim school As String
        Dim graduated As String
        Dim license_state As String
        Dim certificate_expire As String
        Dim license_expire As String
        Dim userfield1 As String
        Dim userfield2 As String
        Dim userfield3 As String
        Dim ipadNo As String
        Dim ShowEnrollmentInvite As Boolean
        Dim termination As String


        ' This Try only tests whether row 0 exists. If the table is missing or empty, the indexing
        ' throws and the Catch treats the form as a new user, which is dirty when any box holds
        ' non-blank text.
        Try
            dr = myData.Tables(STR_USERS_TABLE_NAME).Rows(0)
        Catch
            If Trim(tbFNAME.Text) <> "" Then bReturn = True
            If Trim(tbLNAME.Text) <> "" Then bReturn = True
            If Trim(tbSSN.Text) <> "" Then bReturn = True
            If Trim(tbINITIALS.Text) <> "" Then bReturn = True
            If Trim(tbGRADUATED.Text) <> "" Then bReturn = True
            If Trim(tbSCHOOL.Text) <> "" Then bReturn = True
            ' Unlike its neighbours, this check and the birth-date check compare untrimmed text,
            ' so a box holding only spaces counts as entered.
            If tbLICENSE.Text <> "" Then bReturn = True
            If Trim(tbCERTIFICATE.Text) <> "" Then bReturn = True
            If tbBIRTHDATE.Text <> "" Then bReturn = True
            If Trim(tbLICENSE_STATE.Text) <> "" Then bReturn = True
            If Trim(tbCERTIFICATE_EXPIRE.Text) <> "" Then bReturn = True
            If Trim(tbUSERFIELD3.Text) <> "" Then bReturn = True
            If Trim(tbLICENSE_EXPIRE.Text) <> "" Then bReturn = True
            If Trim(tbUSERFIELD1.Text) <> "" Then bReturn = True
            If Trim(tbUSERFIELD2.Text) <> "" Then bReturn = True
            If Trim(tbIpadNo.Text) <> "" Then bReturn = True
            If Trim(tbTerminationDate.Text) <> "" Then bReturn = True
            If Trim(cboGENDER.Text) <> "" Then bReturn = True

            ' A new user returns here, so the locations and providers checks run only when a
            ' stored row exists.
            Return bReturn
        End Try

        Try
            dr = myData.Tables(STR_USERS_TABLE_NAME).Rows(0)

            ' Concatenating with "" turns a DBNull column into an empty string, so a null column
            ' matches an empty box. Any non-string column is converted to text and must match the
            ' box text exactly.
            fname = "" & dr(FIELDS.FIRST_NAME)
            lname = "" & dr(FIELDS.LAST_NAME)
            ssn = "" & dr(FIELDS.SOCIAL_SECURITY)
            initials = "" & dr(FIELDS.MIDDLE_INITIAL)
            title = "" & dr(FIELDS.TITLE)
            gender = "" & dr(FIELDS.GENDER)
            graduated = "" & dr(FIELDS.GRADUATED)
            school = "" & dr(FIELDS.SCHOOL)
            license = "" & dr(FIELDS.LICENSE)
            certificate = "" & dr(FIELDS.CERTIFICATE)
            birthdate = "" & dr(FIELDS.BIRTH_DATE)
            license_state = "" & dr(FIELDS.LICENSE_STATE)
            certificate_expire = "" & dr(FIELDS.CERTIFICATE_EXPIRE)
            license_expire = "" & dr(FIELDS.LICENSE_EXPIRE)
            userfield1 = "" & dr(FIELDS.USERFIELD1)
            userfield2 = "" & dr(FIELDS.USERFIELD2)
            userfield3 = "" & dr(FIELDS.USERFIELD3)
            ' A null in this column is read as unticked.
            If Not IsDBNull(dr(FIELDS.ShowEnrollmentInvite)) Then ShowEnrollmentInvite = CBool(dr(FIELDS.ShowEnrollmentInvite))
            ipadNo = "" & dr(FIELDS.IpadNo)
            termination = "" & dr(FIELDS.TERMINATION)


            ' The comparisons use the box text untrimmed. Each check can only set the flag, never
            ' clear it, so their order does not change the result.
            If fname <> "" & tbFNAME.Text Then bReturn = True
            If lname <> "" & tbLNAME.Text Then bReturn = True
            If ssn <> "" & tbSSN.Text Then bReturn = True
            If initials <> "" & tbINITIALS.Text Then bReturn = True
            If gender <> "" & cboGENDER.Text Then bReturn = True
            If graduated <> "" & tbGRADUATED.Text Then bReturn = True
            If school <> "" & tbSCHOOL.Text Then bReturn = True
            If license <> "" & tbLICENSE.Text Then bReturn = True
            If certificate <> "" & tbCERTIFICATE.Text Then bReturn = True
            If birthdate <> "" & tbBIRTHDATE.Text Then bReturn = True
            If license_state <> "" & tbLICENSE_STATE.Text Then bReturn = True
            If certificate_expire <> "" & tbCERTIFICATE_EXPIRE.Text Then bReturn = True
            If userfield3 <> "" & tbUSERFIELD3.Text Then bReturn = True
            If license_expire <> "" & tbLICENSE_EXPIRE.Text Then bReturn = True
            If userfield1 <> "" & tbUSERFIELD1.Text Then bReturn = True
            If userfield2 <> "" & tbUSERFIELD2.Text Then bReturn = True
            ' A null column was left as False above, so ticking the box against a null row counts
            ' as a change.
            If ShowEnrollmentInvite <> chkShowEnrollmentInvite.Checked Then bReturn = True
            If ipadNo <> "" & tbIpadNo.Text Then bReturn = True
            If termination <> "" & tbTerminationDate.Text Then bReturn = True


            ' These child checks run only after every field comparison above has passed without
            ' throwing.
            If Dirty_User_Locations() Then bReturn = True
            If Dirty_User_Providers() Then bReturn = True

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try


        Return bReturn

    End Function

#End Region

    Private Sub tbFNAME_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbFNAME.GotFocus

        ' Keeps the field's text from when it gained focus in the shared OldValue.
        OldValue = tbFNAME.Text

    End Sub

    ''' <summary>
    ''' Among the handlers here, only the first-name box forwards KeyDown to RestoreTextOnEscape.
    ''' </summary>
    Private Sub tbFNAME_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbFNAME.KeyDown

        RestoreTextOnEscape(tbFNAME, e)

    End Sub

    Private Sub tbFNAME_Leave(sender As System.Object, e As System.EventArgs) Handles tbFNAME.Leave

        ' Normalises the name on leaving the box. Because this can change its case, UserDirty can
        ' report a change when the stored name was in a different case.
        tbFNAME.Text = "" & ProperCase(tbFNAME.Text)

    End Sub

    ''' <summary>
    ''' The last name records OldValue, but unlike the first name it is not proper-cased on leave.
    ''' </summary>
    Private Sub tbLNAME_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbLNAME.GotFocus

        OldValue = tbLNAME.Text

    End Sub

    Private Sub tbLICENSE_STATE_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbLICENSE_STATE.TextChanged

        ' Moves on automatically as soon as the masked state entry is filled.
        If tbLICENSE_STATE.MaskCompleted Then tbCERTIFICATE_EXPIRE.Focus()

    End Sub

    Private Sub tbUSERFIELD3_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbUSERFIELD3.GotFocus

        ' Selecting the whole text means typing replaces the value rather than inserting into it.
        tbUSERFIELD3.SelectAll()
        OldValue = tbUSERFIELD3.Text

    End Sub

    Private Sub tbUSERFIELD3_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbUSERFIELD3.TextChanged

        If tbUSERFIELD3.MaskCompleted Then
            ' The result of Focus is stored but never read.
            Dim bFocus As Boolean = tbLICENSE_EXPIRE.Focus()
        End If

    End Sub

    Private Sub tbLICENSE_EXPIRE_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbLICENSE_EXPIRE.GotFocus

        tbLICENSE_EXPIRE.SelectAll()
        OldValue = tbLICENSE_EXPIRE.Text

    End Sub

    Private Sub tbLICENSE_EXPIRE_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbLICENSE_EXPIRE.TextChanged

        If tbLICENSE_EXPIRE.MaskCompleted Then
            Dim bFocus As Boolean = tbUSERFIELD1.Focus()
        End If

    End Sub

    Private Sub tbUSERFIELD1_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbUSERFIELD1.GotFocus

        tbUSERFIELD1.SelectAll()
        OldValue = tbUSERFIELD1.Text

    End Sub

    Private Sub tbUSERFIELD1_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbUSERFIELD1.TextChanged

        If tbUSERFIELD1.MaskCompleted Then
            Dim bFocus As Boolean = tbUSERFIELD2.Focus()
        End If

    End Sub

    Private Sub tbUSERFIELD2_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbUSERFIELD2.GotFocus

        tbUSERFIELD2.SelectAll()
        OldValue = tbUSERFIELD2.Text

    End Sub

    Private Sub tbUSERFIELD2_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbUSERFIELD2.TextChanged

        ' This is the last step of the auto-advance chain. It ends at the iPad number box.
        If tbUSERFIELD2.MaskCompleted Then tbIpadNo.Focus()

    End Sub

#End Region 'General

#Region "Providers"


    ''' <summary>
    ''' Handles btnAddNew and assumes cboProviders has a Combo_Item selected. Its Item_Value is
    ''' taken as the user id, and a value of 0 means there is nothing to act on.
    ''' </summary>
    Private Sub btnNewProvider_Click(sender As System.Object, e As System.EventArgs) Handles btnAddNew.Click

        Dim msg As String = "This will make " + tbFNAME.Text + " " + tbLNAME.Text + " a Provider." + vbCrLf _
                     + "Do you wish to continue ?"
        ' The id comes from the combo, while both messages use the names typed in the form's
        ' boxes.
        Dim userid As Long = CType(cboProviders.SelectedItem, Combo_Item).Item_Value
        Dim retVal As String = "" : Dim provider As Long = 0
        Dim action As String = ACTIONS.UPDATE
        Dim msg2 As String = "Made " + tbFNAME.Text + " " + tbLNAME.Text + " a Provider"

        If userid <> 0 Then

            If MsgBox(msg, MsgBoxStyle.YesNo, "Add Provider") = MsgBoxResult.No Then Exit Sub

            Dim rCmd As New SqlCommand("cp_provider_create", gConnection)
            Try
                ' Opens the shared connection only when it is not already open. It is closed again
                ' on both the success path and the error path.
                If Not gConnection.State = ConnectionState.Open Then gConnection.Open()
                Dim rParm As SqlParameter = rCmd.Parameters.AddWithValue("@userid", userid)
                rCmd.CommandType = CommandType.StoredProcedure
                rCmd.ExecuteNonQuery()
                gConnection.Close()
                rCmd.Dispose()

            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try

            ' Reached only on success, because the Catch exits the sub.
            InsertAudit(action, msg2, userid)

            ' After the clear, the placeholder item gets provider, which is still 0 here. The
            ' userid <> 0 guard in both buttons ignores that item.
            cboProviders.Items.Clear()
            retVal = "Providers"
            Dim idx As Integer = cboProviders.Items.Add(New Combo_Item(provider, retVal))

            With cboProviders

                ' Reloads the combo from the providers list and selects the first entry.
                FillComboBox(cboProviders, SELECT_ITEMS.PROVIDERS, 0)
                .SelectedIndex = 0

            End With


            ' Switches to the provider tab so the new status is visible.
            tabbedUsers.SelectedTab = tbpgProvider
            Me.Refresh()

            FadeMessageBox("Update Complete !")

        End If

    End Sub

    ''' <summary>
    ''' Removes provider status from the user selected in cboProviders, guarded by the same non-zero
    ''' id check and confirmation as the add button.
    ''' </summary>
    Private Sub btnProviderDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click

        Dim userid As Long = CType(cboProviders.SelectedItem, Combo_Item).Item_Value
        Dim action As String = ACTIONS.UPDATE
        Dim msg2 As String = "This user is no longer a Provider"
        ' The status is sent to the procedure encrypted with gEncryptionKey, not as plain text.
        Dim provStatus As String = clsSecurity.EncryptString("Un-Selected", gEncryptionKey)

        If userid <> 0 Then

            If MsgBox("This will remove " + tbFNAME.Text + " " + tbLNAME.Text + "'s Provider status." + vbCrLf _
                       + "Do you wish to continue ?", MsgBoxStyle.YesNo, "Remove Provider") = MsgBoxResult.No Then Exit Sub
            Dim rCmd As New SqlCommand("cp_provider_delete", gConnection)

            Try
                If Not gConnection.State = ConnectionState.Open Then gConnection.Open()
                rCmd.Parameters.AddWithValue("@userid", userid)
                ' Passes the encrypted status built above as the procedure's @prov argument.
                Dim rparmprov As SqlParameter = rCmd.Parameters.AddWithValue("@prov", provStatus)
                rCmd.CommandType = CommandType.StoredProcedure
                ' The scalar result is captured but never used.
                Dim rRet As Object = rCmd.ExecuteScalar
                gConnection.Close()
                rCmd.Dispose()
            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                Exit Sub
            End Try

            ' The audit entry is written only after the procedure succeeds. Unlike the add path,
            ' the providers combo is not reloaded here.
            InsertAudit(action, msg2, userid)

            Me.Refresh()

            FadeMessageBox("Update Complete !")

        End If

    End Sub

#End Region 'Providers

#End Region 'User Specific
End Class
