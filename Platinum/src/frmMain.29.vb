' Handles the main form's patient-editing events: saving from a button or a menu, switching to a
' patient double-clicked in a grid, and tidying field text as focus moves. Each Leave handler
' trims its field. List fields drop down their lists on typing through DoListSearch. Several
' GotFocus handlers record the field's starting text in sMyOldText. Switching patients first
' checks PatientDirty and offers to save through btnSaveChk_Click, then PopulatePatientList
' rebuilds the list and the matching cmbList entry is selected.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.iCalendar.Components
Imports DevExpress.XtraGrid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used in both the unsaved-changes prompt and its title, so the title reads "Platinum -
    ''' Unsaved Changes".
    ''' </summary>
    Private gsSystemName As String = "Platinum"
    ' A field's text when it got the focus.
    Private sMyOldText As String = ""

    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Column 0 of each row holds the value that is compared with Combo_Item.Item_Value of the
    ''' entries in cmbList.
    ''' </summary>
    Friend WithEvents dgList As System.Windows.Forms.DataGridView
    Friend WithEvents cmbLastName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFirstName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbClinician As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMiddleName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbEthnicity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtPreviousName As System.Windows.Forms.TextBox
    Friend WithEvents txtKnownAs As System.Windows.Forms.TextBox
    Friend WithEvents cmbRefClinician As System.Windows.Forms.ComboBox
    Friend WithEvents txtNationality As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTown As System.Windows.Forms.TextBox
    Friend WithEvents txtPostcode As System.Windows.Forms.TextBox
    Friend WithEvents txtHomePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtWorkPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtMobilePhone As System.Windows.Forms.TextBox
    Friend WithEvents txtOccupation As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployer As System.Windows.Forms.TextBox
    Friend WithEvents txtNextOfKin As System.Windows.Forms.TextBox
    Friend WithEvents txtNOKRelationship As System.Windows.Forms.TextBox
    Friend WithEvents txtNOKPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtNOKAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtInsurer As System.Windows.Forms.TextBox
    Friend WithEvents txtPolicyNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthorisationCode As System.Windows.Forms.TextBox
    Friend WithEvents txtSchemeName As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents cmbRefGP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGPPractice As System.Windows.Forms.ComboBox
    Friend WithEvents cmbReferralSource As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The button and the menu item share one save path. Both pass Me rather than their own sender,
    ''' so btnSaveChk_Click sees the form as sender whichever was used.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        btnSaveChk_Click(Me, e)
    End Sub

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        btnSaveChk_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Switches the form to the patient in the double-clicked row by selecting that patient's entry
    ''' in cmbList, after offering to save pending edits.
    ''' </summary>
    Private Sub dgList_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgList.CellDoubleClick

        Dim rowIndex As Integer
        Dim colIndex As Integer
        ' The row is taken from the grid's current cell rather than from e, and the patient key is
        ' read from column 0 of that row.
        rowIndex = dgList.CurrentCellAddress.Y
        colIndex = dgList.CurrentCellAddress.X

        ' Double-clicking the patient already selected in cmbList does nothing, so no save prompt
        ' appears in that case.
        If CType(cmbList.SelectedItem, Combo_Item).Item_Value = dgList.Item(0, rowIndex).Value Then
            Exit Sub
        End If

        ' The save offer comes before the list is rebuilt, so changes saved here appear in the
        ' refreshed list. Answering No goes on to switch without saving.
        If PatientDirty() = True Then
            If MsgBox("There are unsaved changes in " & gsSystemName & ", save them now?", MsgBoxStyle.YesNo, gsSystemName & " - Unsaved Changes") = MsgBoxResult.Yes Then
                btnSaveChk_Click(Me, e)
            End If
        End If

        Try
            ' There is no Finally block, so the cursor is reset separately on the success path and
            ' on the error path.
            Me.Cursor = Cursors.WaitCursor

            ' The list is rebuilt before the search, so a patient added since the last load can
            ' still be found.
            PopulatePatientList()

            ' Select the entry in cmbList that matches the clicked row
            With cmbList.Items
                ' A linear scan by Item_Value. If no entry matches, cmbList keeps whatever
                ' selection PopulatePatientList left.
                For i As Integer = 0 To cmbList.Items.Count - 1
                    If CType(cmbList.Items(i), Combo_Item).Item_Value = dgList.Item(0, rowIndex).Value Then

                        ' Exit For stops at the first match, so a later entry with the same value
                        ' cannot replace it.
                        cmbList.SelectedIndex = i
                        Exit For
                    End If
                Next
            End With

            cmbList.Focus()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Any failure while rebuilding or selecting is passed to CreateErrorEMailMessage with
            ' the exception's message and the form.
            CreateErrorEMailMessage(Me, "Error whilst retrieving Clinician list.", ex.Message, True, "")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cmbLastName_GotFocus(sender As Object, e As EventArgs) Handles cmbLastName.GotFocus
        ' One shared field serves every handler of this kind, so it holds only the starting text
        ' of the most recently focused field among those that set it. The "" prefix keeps it from
        ' becoming Nothing.
        sMyOldText = "" & cmbLastName.Text
    End Sub

    Private Sub cmbLastName_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbLastName.KeyDown
        ' Opens the surname list on ordinary keys; DoListSearch skips Alt and Ctrl combinations.
        DoListSearch(cmbLastName, e)
    End Sub

    Private Sub cmbLastName_Leave(sender As Object, e As EventArgs) Handles cmbLastName.Leave
        ' Every Leave handler follows this pattern. Prefixing "" to the result of Trim means
        ' the Text property is never set to Nothing.
        cmbLastName.Text = "" & Trim(cmbLastName.Text)
    End Sub

    Private Sub cmbFirstName_Leave(sender As Object, e As EventArgs) Handles cmbFirstName.Leave
        cmbFirstName.Text = "" & Trim(cmbFirstName.Text)
    End Sub

    Private Sub cmbClinician_Leave(sender As Object, e As EventArgs) Handles cmbClinician.Leave
        cmbClinician.Text = "" & Trim(cmbClinician.Text)
    End Sub

    Private Sub cmbMiddleName_Leave(sender As Object, e As EventArgs) Handles cmbMiddleName.Leave
        cmbMiddleName.Text = "" & Trim(cmbMiddleName.Text)
    End Sub

    Private Sub cmbEthnicity_GotFocus(sender As Object, e As EventArgs) Handles cmbEthnicity.GotFocus
    End Sub

    Private Sub cmbEthnicity_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbEthnicity.KeyDown
        DoListSearch(cmbEthnicity, e)
    End Sub

    Private Sub cmbEthnicity_Leave(sender As Object, e As EventArgs) Handles cmbEthnicity.Leave
        ' Like the sex field, the ethnicity field is trimmed on leaving, but its text is not
        ' checked against any list of allowed values.
        cmbEthnicity.Text = "" & Trim(cmbEthnicity.Text)
    End Sub

    Private Sub cmbSex_Leave(sender As Object, e As EventArgs) Handles cmbSex.Leave
        ' Trimming first means a value such as " m " is tested as "m".
        cmbSex.Text = "" & Trim(cmbSex.Text)
        ' An empty field is allowed and skips validation.
        If cmbSex.Text <> "" Then
            If IsValidSex(cmbSex.Text) = False Then
                ' This only warns: the invalid text is kept and focus still moves on.
                MsgBox("Invalid data.", MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    Private Sub txtTitle_GotFocus(sender As Object, e As EventArgs) Handles txtTitle.GotFocus
        sMyOldText = "" & txtTitle.Text
    End Sub

    Private Sub txtTitle_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTitle.KeyDown
        ' txtTitle is a TextBox, so DoListSearch has no effect here, because it acts only on
        ' ComboBox fields.
        DoListSearch(txtTitle, e)
    End Sub

    Private Sub txtTitle_Leave(sender As Object, e As EventArgs) Handles txtTitle.Leave
        txtTitle.Text = "" & Trim(txtTitle.Text)
    End Sub

    Private Sub txtPreviousName_Leave(sender As Object, e As EventArgs) Handles txtPreviousName.Leave
        txtPreviousName.Text = "" & Trim(txtPreviousName.Text)
    End Sub

    Private Sub txtKnownAs_Leave(sender As Object, e As EventArgs) Handles txtKnownAs.Leave
        txtKnownAs.Text = "" & Trim(txtKnownAs.Text)
    End Sub

    Private Sub cmbRefClinician_GotFocus(sender As Object, e As EventArgs) Handles cmbRefClinician.GotFocus
        sMyOldText = "" & cmbRefClinician.Text
    End Sub

    Private Sub cmbRefClinician_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbRefClinician.KeyDown
        DoListSearch(cmbRefClinician, e)
    End Sub

    Private Sub cmbRefClinician_Leave(sender As Object, e As EventArgs) Handles cmbRefClinician.Leave
        cmbRefClinician.Text = "" & Trim(cmbRefClinician.Text)
    End Sub

    Private Sub txtNationality_Leave(sender As Object, e As EventArgs) Handles txtNationality.Leave
        txtNationality.Text = "" & Trim(txtNationality.Text)
    End Sub

    Private Sub txtAddress1_Leave(sender As Object, e As EventArgs) Handles txtAddress1.Leave
        txtAddress1.Text = "" & Trim(txtAddress1.Text)
    End Sub

    Private Sub txtAddress2_Leave(sender As Object, e As EventArgs) Handles txtAddress2.Leave
        txtAddress2.Text = "" & Trim(txtAddress2.Text)
    End Sub

    Private Sub txtAddress3_Leave(sender As Object, e As EventArgs) Handles txtAddress3.Leave
        txtAddress3.Text = "" & Trim(txtAddress3.Text)
    End Sub

    Private Sub txtTown_Leave(sender As Object, e As EventArgs) Handles txtTown.Leave
        txtTown.Text = "" & Trim(txtTown.Text)
    End Sub

    Private Sub txtCounty_Leave(sender As Object, e As EventArgs) Handles txtCounty.Leave
        txtCounty.Text = "" & Trim(txtCounty.Text)
    End Sub

    Private Sub txtPostcode_Leave(sender As Object, e As EventArgs) Handles txtPostcode.Leave
        txtPostcode.Text = "" & Trim(txtPostcode.Text)
    End Sub

    Private Sub txtHomePhone_Leave(sender As Object, e As EventArgs) Handles txtHomePhone.Leave
        txtHomePhone.Text = "" & Trim(txtHomePhone.Text)
    End Sub

    Private Sub txtWorkPhone_Leave(sender As Object, e As EventArgs) Handles txtWorkPhone.Leave
        txtWorkPhone.Text = "" & Trim(txtWorkPhone.Text)
    End Sub

    Private Sub txtMobilePhone_Leave(sender As Object, e As EventArgs) Handles txtMobilePhone.Leave
        txtMobilePhone.Text = "" & Trim(txtMobilePhone.Text)
    End Sub

    Private Sub txtEmail_Leave(sender As Object, e As EventArgs) Handles txtEmail.Leave
        txtEmail.Text = "" & Trim(txtEmail.Text)
    End Sub

    Private Sub txtOccupation_Leave(sender As Object, e As EventArgs) Handles txtOccupation.Leave
        txtOccupation.Text = "" & Trim(txtOccupation.Text)
    End Sub

    Private Sub txtEmployer_Leave(sender As Object, e As EventArgs) Handles txtEmployer.Leave
        txtEmployer.Text = "" & Trim(txtEmployer.Text)
    End Sub

    Private Sub txtNextOfKin_Leave(sender As Object, e As EventArgs) Handles txtNextOfKin.Leave
        txtNextOfKin.Text = "" & Trim(txtNextOfKin.Text)
    End Sub

    Private Sub txtNOKRelationship_Leave(sender As Object, e As EventArgs) Handles txtNOKRelationship.Leave
        txtNOKRelationship.Text = "" & Trim(txtNOKRelationship.Text)
    End Sub

    Private Sub txtNOKPhone_Leave(sender As Object, e As EventArgs) Handles txtNOKPhone.Leave
        txtNOKPhone.Text = "" & Trim(txtNOKPhone.Text)
    End Sub

    Private Sub txtNOKAddress_Leave(sender As Object, e As EventArgs) Handles txtNOKAddress.Leave
        txtNOKAddress.Text = "" & Trim(txtNOKAddress.Text)
    End Sub

    Private Sub txtInsurer_Leave(sender As Object, e As EventArgs) Handles txtInsurer.Leave
        txtInsurer.Text = "" & Trim(txtInsurer.Text)
    End Sub

    Private Sub txtPolicyNumber_Leave(sender As Object, e As EventArgs) Handles txtPolicyNumber.Leave
        txtPolicyNumber.Text = "" & Trim(txtPolicyNumber.Text)
    End Sub

    Private Sub txtAuthorisationCode_Leave(sender As Object, e As EventArgs) Handles txtAuthorisationCode.Leave
        txtAuthorisationCode.Text = "" & Trim(txtAuthorisationCode.Text)
    End Sub

    Private Sub txtSchemeName_Leave(sender As Object, e As EventArgs) Handles txtSchemeName.Leave
        txtSchemeName.Text = "" & Trim(txtSchemeName.Text)
    End Sub

    Private Sub txtComments_Leave(sender As Object, e As EventArgs) Handles txtComments.Leave
        txtComments.Text = "" & Trim(txtComments.Text)
    End Sub

    Private Sub cmbRefGP_GotFocus(sender As Object, e As EventArgs) Handles cmbRefGP.GotFocus
        sMyOldText = "" & cmbRefGP.Text
    End Sub

    Private Sub cmbRefGP_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbRefGP.KeyDown
        DoListSearch(cmbRefGP, e)
    End Sub

    Private Sub cmbRefGP_Leave(sender As Object, e As EventArgs) Handles cmbRefGP.Leave
        cmbRefGP.Text = "" & Trim(cmbRefGP.Text)
    End Sub

    Private Sub cmbGPPractice_GotFocus(sender As Object, e As EventArgs) Handles cmbGPPractice.GotFocus
        sMyOldText = "" & cmbGPPractice.Text
    End Sub

    Private Sub cmbGPPractice_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbGPPractice.KeyDown
        DoListSearch(cmbGPPractice, e)
    End Sub

    Private Sub cmbGPPractice_Leave(sender As Object, e As EventArgs) Handles cmbGPPractice.Leave
        cmbGPPractice.Text = "" & Trim(cmbGPPractice.Text)
    End Sub

    Private Sub cmbReferralSource_GotFocus(sender As Object, e As EventArgs) Handles cmbReferralSource.GotFocus
        sMyOldText = "" & cmbReferralSource.Text
    End Sub

    ' Typing in a list field opens its list, so that the entry typed can be found in it.
    Private Sub DoListSearch(ByVal field As Control, ByVal e As KeyEventArgs)
        ' Alt and Ctrl combinations are left alone so shortcuts do not open the list. Any other
        ' key, such as a letter or an arrow, sets DroppedDown so the typed entry can be found.
        If TypeOf field Is ComboBox AndAlso Not (e.Alt OrElse e.Control) Then CType(field, ComboBox).DroppedDown = True
    End Sub

    ''' <summary>
    ''' The check ignores case and surrounding spaces: " female " becomes "FEMALE" and passes, while
    ''' "X" or "Fem" returns False.
    ''' </summary>
    Private Function IsValidSex(ByVal sex As String) As Boolean
        Select Case UCase(Trim(sex))
            Case "M", "F", "MALE", "FEMALE"
                Return True
        End Select
        ' Any value not listed above falls through to False, and so does an empty string, since
        ' Trim and UCase leave it empty.
        Return False
    End Function

End Class
