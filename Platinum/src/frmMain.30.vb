' Handles input on one group of the main form's boxes: free-text fields are cleaned as focus
' leaves them, and number and date fields are checked before focus may move on. Text fields copy
' their current text into the shared strFocus slot on GotFocus and hand KeyDown to
' RestoreTextOnEscape. Each number or date field pairs a Validating handler, which refuses bad
' text by cancelling the focus change, selecting the text and setting an alert message on ep, with
' a Validated handler that clears that field's mark on ep once the text passes. Blank or all-space
' text passes every check here.
Imports Platinum.modGeneral
Imports Platinum.modDatabaseConnection
Imports Platinum.clsGeneral
Imports Microsoft.VisualBasic

Imports System
Imports System.Data.DataTableExtensions
Imports System.Windows.Forms
Imports System.Math
Imports Microsoft.Office.Interop
Imports DevExpress
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraRichEdit

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The text a field had when it got the focus, which Escape puts back (RestoreTextOnEscape).
    Private Property strFocus() As String
        Get
            ' Reads and writes go straight through to OldValue, so the whole form shares one slot.
            ' Whichever field got the focus last overwrites what an earlier field stored.
            Return OldValue
        End Get
        Set(ByVal value As String)
            OldValue = value
        End Set
    End Property

    ''' <summary>
    ''' These boxes each run their text through CleanInput when focus leaves, and most also save
    ''' their starting text and react to Escape.
    ''' </summary>
    Friend WithEvents txtJobTitle_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOccupation_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEmployerName_1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine1_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine2_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine3_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddressLine4_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks1_3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPost3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These boxes only take numbers. Some take any numeric text and others exactly ten numeric
    ''' characters.
    ''' </summary>
    Friend WithEvents txtYearsOfService As System.Windows.Forms.TextBox
    Friend WithEvents txtYearsOfService1 As System.Windows.Forms.TextBox
    Friend WithEvents txtYearsOfService2 As System.Windows.Forms.TextBox
    Friend WithEvents txtYearOfServiece As System.Windows.Forms.TextBox
    Friend WithEvents txtYearOfServiece2 As System.Windows.Forms.TextBox
    Friend WithEvents txtYearOfServieceRank As System.Windows.Forms.TextBox
    Friend WithEvents txtYearOfServieceRank2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared as MaskedTextBox, so the date checks below test the Text each box produces,
    ''' whatever their prefix.
    ''' </summary>
    Friend WithEvents mtbExpiryDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpLTADecisionDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpRegistrationDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dtpIssueDate As System.Windows.Forms.MaskedTextBox


#Region " Handles"
    ''' <summary>
    ''' RestoreTextOnEscape gets the box and the key arguments, so it decides from e whether to act
    ''' and which text goes back into this box.
    ''' </summary>
    Private Sub txtJobTitle_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJobTitle_1.KeyDown
        RestoreTextOnEscape(txtJobTitle_1, e)
    End Sub

    Private Sub txtJobTitle_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobTitle_1.Leave
        ' The text is passed through CleanInput every time focus leaves, so the box keeps that
        ' result rather than what was typed. Prefixing "" turns a Nothing result into an empty
        ' string.
        txtJobTitle_1.Text = "" & CleanInput(txtJobTitle_1.Text)
    End Sub

    ''' <summary>
    ''' Taken before any key is pressed in the box, so this is the text RestoreTextOnEscape has for
    ''' this field while it keeps the focus.
    ''' </summary>
    Private Sub txtOccupation_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOccupation_1.GotFocus
        strFocus = "" & txtOccupation_1.Text
    End Sub

    Private Sub txtOccupation_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOccupation_1.KeyDown
        RestoreTextOnEscape(txtOccupation_1, e)
    End Sub

    ''' <summary>
    ''' WinForms raises Leave before Validating, so any later check of this box would see the
    ''' cleaned text.
    ''' </summary>
    Private Sub txtOccupation_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOccupation_1.Leave
        txtOccupation_1.Text = "" & CleanInput(txtOccupation_1.Text)
    End Sub

    ''' <summary>
    ''' The employer, address, remarks and post boxes below repeat the same three steps: save on
    ''' focus, Escape on KeyDown, clean on Leave.
    ''' </summary>
    Private Sub txtEmployerName_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployerName_1.GotFocus
        strFocus = "" & txtEmployerName_1.Text
    End Sub

    Private Sub txtEmployerName_1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmployerName_1.KeyDown
        RestoreTextOnEscape(txtEmployerName_1, e)
    End Sub

    Private Sub txtEmployerName_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployerName_1.Leave
        txtEmployerName_1.Text = "" & CleanInput(txtEmployerName_1.Text)
    End Sub

    Private Sub txtAddressLine1_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine1_3.GotFocus
        strFocus = "" & txtAddressLine1_3.Text
    End Sub

    Private Sub txtAddressLine1_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddressLine1_3.KeyDown
        RestoreTextOnEscape(txtAddressLine1_3, e)
    End Sub

    Private Sub txtAddressLine1_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine1_3.Leave
        txtAddressLine1_3.Text = "" & CleanInput(txtAddressLine1_3.Text)
    End Sub

    Private Sub txtAddressLine2_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine2_3.GotFocus
        strFocus = "" & txtAddressLine2_3.Text
    End Sub

    Private Sub txtAddressLine2_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddressLine2_3.KeyDown
        RestoreTextOnEscape(txtAddressLine2_3, e)
    End Sub

    Private Sub txtAddressLine2_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine2_3.Leave
        txtAddressLine2_3.Text = "" & CleanInput(txtAddressLine2_3.Text)
    End Sub

    Private Sub txtAddressLine3_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine3_3.GotFocus
        strFocus = "" & txtAddressLine3_3.Text
    End Sub

    Private Sub txtAddressLine3_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddressLine3_3.KeyDown
        RestoreTextOnEscape(txtAddressLine3_3, e)
    End Sub

    Private Sub txtAddressLine3_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine3_3.Leave
        txtAddressLine3_3.Text = "" & CleanInput(txtAddressLine3_3.Text)
    End Sub

    Private Sub txtAddressLine4_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine4_3.GotFocus
        strFocus = "" & txtAddressLine4_3.Text
    End Sub

    Private Sub txtAddressLine4_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddressLine4_3.KeyDown
        RestoreTextOnEscape(txtAddressLine4_3, e)
    End Sub

    Private Sub txtAddressLine4_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddressLine4_3.Leave
        txtAddressLine4_3.Text = "" & CleanInput(txtAddressLine4_3.Text)
    End Sub

    ''' <summary>
    ''' Remarks text gets the same CleanInput pass on Leave as the name and address fields.
    ''' </summary>
    Private Sub txtRemarks1_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemarks1_3.GotFocus
        strFocus = "" & txtRemarks1_3.Text
    End Sub

    Private Sub txtRemarks1_3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks1_3.KeyDown
        RestoreTextOnEscape(txtRemarks1_3, e)
    End Sub

    Private Sub txtRemarks1_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemarks1_3.Leave
        txtRemarks1_3.Text = "" & CleanInput(txtRemarks1_3.Text)
    End Sub

    Private Sub txtPost3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPost3.GotFocus
        strFocus = "" & txtPost3.Text
    End Sub

    Private Sub txtPost3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPost3.KeyDown
        RestoreTextOnEscape(txtPost2, e)
    End Sub

    Private Sub txtPost3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPost3.Leave
        txtPost3.Text = "" & CleanInput(txtPost3.Text)
    End Sub

    ''' <summary>
    ''' The number fields also save their starting text on focus, like the free-text fields.
    ''' </summary>
    Private Sub txtYearsOfService_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearsOfService.GotFocus
        strFocus = "" & txtYearsOfService.Text
    End Sub

    ''' <summary>
    ''' Validated is raised only when Validating was not cancelled, so the mark on ep is cleared
    ''' only after the text has passed.
    ''' </summary>
    Private Sub txtYearsOfService_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearsOfService.Validated
        ep.SetError(txtYearsOfService, "")
    End Sub

    Private Sub txtYearsOfService_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearsOfService.Validating

        If Trim(txtYearsOfService.Text) <> "" Then
            ' Any text IsNumeric accepts passes here, whatever its length. "12" passes and "12
            ' yrs" is refused.
            If Not IsNumeric(txtYearsOfService.Text) Then
                ' Cancelling keeps the focus in this box and stops Validated, so the user cannot
                ' tab away until the text is fixed or blanked.
                e.Cancel = True
                ' Selecting the whole text lets the next keystrokes replace the bad value
                ' outright.
                txtYearsOfService.SelectAll()
                ' The message comes from strAlert.AlertBox for InvalidInput and is set against
                ' this box on ep, where it stays until Validated clears it.
                ep.SetError(txtYearsOfService, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub txtYearsOfService1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearsOfService1.GotFocus
        strFocus = "" & txtYearsOfService1.Text
    End Sub

    Private Sub txtYearsOfService1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearsOfService1.Validated
        ep.SetError(txtYearsOfService1, "")
    End Sub

    Private Sub txtYearsOfService1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearsOfService1.Validating

        ' Same rule as txtYearsOfService: blank or numeric text of any length.
        If Trim(txtYearsOfService1.Text) <> "" Then
            If Not IsNumeric(txtYearsOfService1.Text) Then
                e.Cancel = True
                txtYearsOfService1.SelectAll()
                ep.SetError(txtYearsOfService1, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub txtYearsOfService2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearsOfService2.Validating

        If Trim(txtYearsOfService2.Text) <> "" Then
            ' Both the length and IsNumeric must hold. "2023" has length 4 and is refused;
            ' "0000002023" is ten digits and passes. Len counts the untrimmed text, so surrounding
            ' spaces count toward the ten.
            If Not (Len(txtYearsOfService2.Text) = 10) Or Not IsNumeric(txtYearsOfService2.Text) Then
                e.Cancel = True
                txtYearsOfService2.SelectAll()
                ep.SetError(txtYearsOfService2, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub txtYearsOfService2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearsOfService2.Validated
        ' Reached only once the ten-character rule above held or the box was blank.
        ep.SetError(txtYearsOfService2, "")
    End Sub

    Private Sub txtYearOfServiece_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearOfServiece.Validated
        ep.SetError(txtYearOfServiece, "")
    End Sub

    Private Sub txtYearOfServiece_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearOfServiece.Validating

        If Trim(txtYearOfServiece.Text) <> "" Then
            ' Same ten-character numeric rule as txtYearsOfService2, with its own mark on ep.
            If Not (Len(txtYearOfServiece.Text) = 10) Or Not IsNumeric(txtYearOfServiece.Text) Then
                e.Cancel = True
                txtYearOfServiece.SelectAll()
                ep.SetError(txtYearOfServiece, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub txtYearOfServiece2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearOfServiece2.Validated
        ' Clears only this box's mark; each field keeps its own mark on ep.
        ep.SetError(txtYearOfServiece2, "")
    End Sub

    Private Sub txtYearOfServiece2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearOfServiece2.Validating

        If Trim(txtYearOfServiece2.Text) <> "" Then
            ' Same ten-character numeric rule, so a short value such as "15" is refused here even
            ' though it is numeric.
            If Not (Len(txtYearOfServiece2.Text) = 10) Or Not IsNumeric(txtYearOfServiece2.Text) Then
                e.Cancel = True
                txtYearOfServiece2.SelectAll()
                ep.SetError(txtYearOfServiece2, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub txtYearOfServieceRank_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearOfServieceRank.Validating

        If Trim(txtYearOfServieceRank.Text) <> "" Then
            ' The rank fields use the same ten-character numeric rule as the other
            ' txtYearOfServiece boxes.
            If Not (Len(txtYearOfServieceRank.Text) = 10) Or Not IsNumeric(txtYearOfServieceRank.Text) Then
                e.Cancel = True
                txtYearOfServieceRank.SelectAll()
                ep.SetError(txtYearOfServieceRank, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub txtYearOfServieceRank_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearOfServieceRank.Validated
        ep.SetError(txtYearOfServieceRank, "")
    End Sub

    Private Sub txtYearOfServieceRank2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYearOfServieceRank2.Validated
        ep.SetError(txtYearOfServieceRank2, "")
    End Sub

    Private Sub txtYearOfServieceRank2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtYearOfServieceRank2.Validating

        If Trim(txtYearOfServieceRank2.Text) <> "" Then
            ' Same check as txtYearOfServieceRank. An empty box still lets focus move on.
            If Not (Len(txtYearOfServieceRank2.Text) = 10) Or Not IsNumeric(txtYearOfServieceRank2.Text) Then
                e.Cancel = True
                txtYearOfServieceRank2.SelectAll()
                ep.SetError(txtYearOfServieceRank2, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub mtbExpiryDate_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles mtbExpiryDate.MaskInputRejected

    End Sub

    Private Sub mtbExpiryDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mtbExpiryDate.Validating
        ' Trim lets a box holding only spaces through, and then neither the length nor the date
        ' test runs.
        If Trim(mtbExpiryDate.Text) <> "" Then
            ' The masked box takes a ten-character date, such as 31/12/2027.
            If Not (Len(mtbExpiryDate.Text) = 10) Or Not IsDate(mtbExpiryDate.Text) Then
                ' Refusing keeps the user in the expiry box with the whole text selected and the
                ' InvalidInput message set on ep.
                e.Cancel = True
                mtbExpiryDate.SelectAll()
                ep.SetError(mtbExpiryDate, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub mtbExpiryDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtbExpiryDate.Validated
        ' Runs after a passing or blank expiry date, removing any earlier InvalidInput mark.
        ep.SetError(mtbExpiryDate, "")
    End Sub

    Private Sub dtpLTADecisionDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpLTADecisionDate.Validating
        If Trim(dtpLTADecisionDate.Text) <> "" Then
            ' The date controls take a ten-character date in their Text. Blank text is still allowed.
            If Not (Len(dtpLTADecisionDate.Text) = 10) Or Not IsDate(dtpLTADecisionDate.Text) Then
                e.Cancel = True
                dtpLTADecisionDate.SelectAll()
                ep.SetError(dtpLTADecisionDate, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub dtpLTADecisionDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpLTADecisionDate.Validated
        ' Cleared only after the decision date passed the length and IsDate test, or was blank.
        ep.SetError(dtpLTADecisionDate, "")
    End Sub

    Private Sub dtpRegistrationDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpRegistrationDate.Validating
        If Trim(dtpRegistrationDate.Text) <> "" Then
            ' IsDate reads the text by the current culture's date order, so the same ten
            ' characters can pass on one machine and be refused on another.
            If Not (Len(dtpRegistrationDate.Text) = 10) Or Not IsDate(dtpRegistrationDate.Text) Then
                e.Cancel = True
                dtpRegistrationDate.SelectAll()
                ep.SetError(dtpRegistrationDate, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub dtpRegistrationDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpRegistrationDate.Validated
        ' Clears the registration date's mark once Validating let focus move on.
        ep.SetError(dtpRegistrationDate, "")
    End Sub

    Private Sub dtpIssueDate_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dtpIssueDate.Validating
        If Trim(dtpIssueDate.Text) <> "" Then
            ' Issue dates follow the same rule as the other date boxes: blank, or ten characters
            ' that IsDate accepts.
            If Not (Len(dtpIssueDate.Text) = 10) Or Not IsDate(dtpIssueDate.Text) Then
                e.Cancel = True
                dtpIssueDate.SelectAll()
                ep.SetError(dtpIssueDate, strAlert.AlertBox(clsAlert.AlertEnum.InvalidInput))
            End If
        End If
    End Sub

    Private Sub dtpIssueDate_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpIssueDate.Validated
        ' Runs only after the issue date was accepted, so the mark on ep goes away only then.
        ep.SetError(dtpIssueDate, "")
    End Sub

#End Region


End Class
