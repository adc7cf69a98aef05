' Patient-ledger handlers for the main form: starting a new patient, saving the one on the tabs,
' and moving between fields with Enter. The new-patient button offers to save unsaved edits
' through the same handler the update buttons use, then clears the fields and picks entry 0 so the
' next save inserts rather than updates.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraBars
Imports DevExpress.XtraSchedulerDemos
Imports DevExpress.Utils
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DevExpress.XtraPrinting
Imports System.Math
Imports OSSMTP_Plus
Imports System.Net.Mail
Imports DevExpress.XtraTreeList.Nodes
Imports AxSCANNERLib
Imports DevExpress.Office

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last-name text as it stood when the field gained focus; prefixing "" turns a Nothing Text
    ''' into an empty string.
    ''' </summary>
    Private LedgerSearchText As String = ""
    Private Const PatientLabel As String = "patient"

    Friend WithEvents rbTemporary As System.Windows.Forms.RadioButton
    Friend WithEvents rbPop3User As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomer As System.Windows.Forms.RadioButton
    Friend WithEvents rbOauth2User As System.Windows.Forms.RadioButton
    Friend WithEvents cbCustLedger As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Maps the checked radio button to a code: temporary 0, POP3 user 1, customer 2, OAuth2 user
    ''' 3; with none checked it falls back to 0, the same as temporary.
    ''' </summary>
    Private Function GetuserType() As Integer
        If rbTemporary.Checked Then
            Return 0
        ElseIf rbCustomer.Checked Then
            Return 2
        ElseIf rbPop3User.Checked Then
            Return 1
        ElseIf rbOauth2User.Checked Then
            Return 3
        End If
        Return 0
    End Function

#Region "Patient Ledger"
    Private Sub btnNewPatient_Click(ByVal sender As Object, ByVal e As EventArgs)
        If PatientDirty() Then
            If MsgBox("There are unsaved changes to this " & PatientLabel & ". Save Changes?", MsgBoxStyle.YesNo, PatientLabel & " Save Work") = MsgBoxResult.Yes Then
                ' Saving has to happen before ClearPatientDetails below, or the edits would be
                ' wiped; answering No discards them.
                btnSaveChk_Click(Me, e)
            End If
        End If
        ClearPatientDetails()
        ' Entry 0 of the patient list is the blank one: no patient is picked, so the save adds one.
        cboPatients.SelectedIndex = 0
        txtLastName.Focus()
    End Sub

    ''' <summary>
    ''' Saves the patient on the tabs: a new patient while none (or the blank entry 0) is picked in
    ''' cboPatient, else the picked one.
    ''' </summary>
    Private Sub btnSaveChk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.Click, btnUpdate2.Click, btnUpdate3.Click, btnUpdate4.Click, btnUpdate5.Click
        ' An index of -1 (nothing picked) and 0 (the blank entry) both lead to an insert.
        If cboPatient.SelectedIndex <= 0 Then
            SaveNewPatient()
        Else
            UpdatePatient()
        End If
    End Sub

    Private Sub txtLastName_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLastName.GotFocus
        LedgerSearchText = "" & txtLastName.Text
    End Sub

    Private Sub txtLastName_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtLastName.KeyDown
        handlekeys(txtLastName, e)
    End Sub

    Private Sub txtLastName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtLastName.Leave

    End Sub

    Private Sub txtFirstName_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtFirstName.Leave

    End Sub
#End Region

    ' Enter in a field moves on to the next one.
    Private Sub handlekeys(ByVal field As Control, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Moves forward over tab stops only, including nested controls, wrapping from the last
            ' control back to the first.
            Me.SelectNextControl(field, True, True, True, True)
            ' Suppressing the key press keeps the Enter from also reaching the field itself.
            e.SuppressKeyPress = True
        End If
    End Sub
End Class
