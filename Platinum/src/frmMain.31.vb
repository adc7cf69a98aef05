' Checks the format of date and number text boxes on the main form as focus leaves them, using the
' WinForms Validating and Validated events in pairs. Each Validating handler either accepts the
' text or cancels the event, selects the text and attaches gcINVALID_DATE_FORMAT to that box
' through ErrorProvider1. The matching Validated handler clears that error, and WinForms raises it
' only when Validating was not cancelled. Two rules are used: the REG and PERM boxes and txtDOB
' must be blank or exactly ten characters that IsNumeric accepts, while txtDate1 to txtDate14 must
' hold the "__/__/____" placeholder or text that IsDate can parse. ErrorProvider1 is shared,
' keeping one message per control.
Imports OSSMTP_Plus
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler.Native
Imports DevExpress.XtraTreeList
Imports System.Resources
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.Data
Imports Microsoft.Office.Interop.Excel

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared message for every failure below, including the ten-character numeric checks, so
    ''' changing it changes the error icon's text for all of these boxes.
    ''' </summary>
    Private Const gcINVALID_DATE_FORMAT As String = "Please enter a valid date."

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind the Validating and Validated
    ''' handlers to these boxes.
    ''' </summary>
    Friend WithEvents txtREGPM_NUM As System.Windows.Forms.TextBox
    Friend WithEvents txtPRI_PERM_ISSUED_DATE As System.Windows.Forms.TextBox
    Friend WithEvents txtPRI_PERM_PRINTED_DATE As System.Windows.Forms.TextBox
    Friend WithEvents txtPRI_PERM_ISSUED_CANCELLED_DATE As System.Windows.Forms.TextBox
    Friend WithEvents txtPRI_PERM_APPROVED_DATE As System.Windows.Forms.TextBox
    ''' <summary>
    ''' txtDate1 to txtDate12 follow the placeholder-or-IsDate rule instead of the numeric-length
    ''' rule.
    ''' </summary>
    Friend WithEvents txtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate4 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate5 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate6 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate7 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate8 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate9 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate10 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate11 As System.Windows.Forms.TextBox
    Friend WithEvents txtDate12 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Blank or whitespace-only text passes. Otherwise Len counts the untrimmed text, so
    ''' "1234567890" passes, "12345" fails on length, and "12345abcde" fails IsNumeric.
    ''' </summary>
    Private Sub txtDOB_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDOB.Validating
        If Trim(txtDOB.Text) <> "" Then
            If Len(txtDOB.Text) <> 10 Or IsNumeric(txtDOB.Text) = False Then
                ' Cancelling keeps focus in the box and stops Validated from firing, so the error
                ' set below stays visible until the user leaves the box with a value that passes.
                e.Cancel = True
                ' Selecting the whole entry lets the next keystroke replace the rejected value.
                txtDOB.SelectAll()
                ErrorProvider1.SetError(txtDOB, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only after txtDOB_Validating let focus go, so setting an empty message removes any
    ''' error icon left by an earlier rejected attempt.
    ''' </summary>
    Private Sub txtDOB_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDOB.Validated
        ErrorProvider1.SetError(txtDOB, "")
    End Sub
    ''' <summary>
    ''' Uses the same blank-or-ten-numeric-characters rule as txtDOB_Validating, applied to
    ''' txtREGAM_NUM.
    ''' </summary>
    Private Sub txtREGAM_NUM_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Trim(txtREGAM_NUM.Text) <> "" Then
            If Len(txtREGAM_NUM.Text) <> 10 Or IsNumeric(txtREGAM_NUM.Text) = False Then
                e.Cancel = True
                txtREGAM_NUM.SelectAll()
                ErrorProvider1.SetError(txtREGAM_NUM, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears txtREGPM_NUM's error once its Validating handler has accepted the value.
    ''' </summary>
    Private Sub txtREGPM_NUM_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtREGPM_NUM.Validated
        ErrorProvider1.SetError(txtREGPM_NUM, "")
    End Sub
    ''' <summary>
    ''' Same rule as txtDOB_Validating: only whitespace-only text skips the check.
    ''' </summary>
    Private Sub txtREGPM_NUM_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtREGPM_NUM.Validating
        If Trim(txtREGPM_NUM.Text) <> "" Then
            ' Or evaluates both tests, but either one failing is enough to reject, so the entry
            ' must be exactly ten characters and numeric as a whole.
            If Len(txtREGPM_NUM.Text) <> 10 Or IsNumeric(txtREGPM_NUM.Text) = False Then
                e.Cancel = True
                txtREGPM_NUM.SelectAll()
                ErrorProvider1.SetError(txtREGPM_NUM, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the ten-character numeric rule to the primary permit issued box. A ten-character
    ''' numeric entry passes, and a nine-character one is rejected.
    ''' </summary>
    Private Sub txtPRI_PERM_ISSUED_DATE_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPRI_PERM_ISSUED_DATE.Validating
        If Trim(txtPRI_PERM_ISSUED_DATE.Text) <> "" Then
            If Len(txtPRI_PERM_ISSUED_DATE.Text) <> 10 Or IsNumeric(txtPRI_PERM_ISSUED_DATE.Text) = False Then
                e.Cancel = True
                txtPRI_PERM_ISSUED_DATE.SelectAll()
                ErrorProvider1.SetError(txtPRI_PERM_ISSUED_DATE, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same rule to the primary permit printed box.
    ''' </summary>
    Private Sub txtPRI_PERM_PRINTED_DATE_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPRI_PERM_PRINTED_DATE.Validating
        If Trim(txtPRI_PERM_PRINTED_DATE.Text) <> "" Then
            If Len(txtPRI_PERM_PRINTED_DATE.Text) <> 10 Or IsNumeric(txtPRI_PERM_PRINTED_DATE.Text) = False Then
                e.Cancel = True
                txtPRI_PERM_PRINTED_DATE.SelectAll()
                ErrorProvider1.SetError(txtPRI_PERM_PRINTED_DATE, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same rule to the primary permit issued-cancelled box.
    ''' </summary>
    Private Sub txtPRI_PERM_ISSUED_CANCELLED_DATE_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPRI_PERM_ISSUED_CANCELLED_DATE.Validating
        If Trim(txtPRI_PERM_ISSUED_CANCELLED_DATE.Text) <> "" Then
            If Len(txtPRI_PERM_ISSUED_CANCELLED_DATE.Text) <> 10 Or IsNumeric(txtPRI_PERM_ISSUED_CANCELLED_DATE.Text) = False Then
                e.Cancel = True
                txtPRI_PERM_ISSUED_CANCELLED_DATE.SelectAll()
                ErrorProvider1.SetError(txtPRI_PERM_ISSUED_CANCELLED_DATE, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same rule to the primary permit approved box.
    ''' </summary>
    Private Sub txtPRI_PERM_APPROVED_DATE_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPRI_PERM_APPROVED_DATE.Validating
        If Trim(txtPRI_PERM_APPROVED_DATE.Text) <> "" Then
            If Len(txtPRI_PERM_APPROVED_DATE.Text) <> 10 Or IsNumeric(txtPRI_PERM_APPROVED_DATE.Text) = False Then
                e.Cancel = True
                txtPRI_PERM_APPROVED_DATE.SelectAll()
                ErrorProvider1.SetError(txtPRI_PERM_APPROVED_DATE, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Applies the same blank-or-ten-numeric-characters rule to txtSEC_PERM_DATE.
    ''' </summary>
    Private Sub txtSEC_PERM_DATE_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If Trim(txtSEC_PERM_DATE.Text) <> "" Then
            If Len(txtSEC_PERM_DATE.Text) <> 10 Or IsNumeric(txtSEC_PERM_DATE.Text) = False Then
                e.Cancel = True
                txtSEC_PERM_DATE.SelectAll()
                ErrorProvider1.SetError(txtSEC_PERM_DATE, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removes the error icon from the issued box after a passing exit.
    ''' </summary>
    Private Sub txtPRI_PERM_ISSUED_DATE_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPRI_PERM_ISSUED_DATE.Validated
        ErrorProvider1.SetError(txtPRI_PERM_ISSUED_DATE, "")
    End Sub
    ''' <summary>
    ''' Removes the error icon from the printed box after a passing exit.
    ''' </summary>
    Private Sub txtPRI_PERM_PRINTED_DATE_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPRI_PERM_PRINTED_DATE.Validated
        ErrorProvider1.SetError(txtPRI_PERM_PRINTED_DATE, "")
    End Sub
    ''' <summary>
    ''' Removes the error icon from the issued-cancelled box after a passing exit.
    ''' </summary>
    Private Sub txtPRI_PERM_ISSUED_CANCELLED_DATE_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPRI_PERM_ISSUED_CANCELLED_DATE.Validated
        ErrorProvider1.SetError(txtPRI_PERM_ISSUED_CANCELLED_DATE, "")
    End Sub
    ''' <summary>
    ''' Removes the error icon from the approved box after a passing exit.
    ''' </summary>
    Private Sub txtPRI_PERM_APPROVED_DATE_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPRI_PERM_APPROVED_DATE.Validated
        ErrorProvider1.SetError(txtPRI_PERM_APPROVED_DATE, "")
    End Sub
    ''' <summary>
    ''' Clears txtREGAM_NUM's error after its Validating handler passes.
    ''' </summary>
    Private Sub txtREGAM_NUM_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        ErrorProvider1.SetError(txtREGAM_NUM, "")
    End Sub
    ''' <summary>
    ''' Clears txtSEC_PERM_DATE's error after its Validating handler passes.
    ''' </summary>
    Private Sub txtSEC_PERM_DATE_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        ErrorProvider1.SetError(txtSEC_PERM_DATE, "")
    End Sub

    ''' <summary>
    ''' The exact placeholder "__/__/____" counts as untouched and is accepted without parsing. Any
    ''' other text goes to IsDate, including an empty string, which is not equal to the placeholder.
    ''' </summary>
    Private Sub txtDate1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate1.Validating
        If txtDate1.Text = "__/__/____" Then

        Else
            ' IsDate parses with the current culture, so "03/12/2020" passes, "13/13/2020" fails
            ' because both parts exceed 12, and a partly filled "03/__/____" fails.
            If Not IsDate(txtDate1.Text) Then
                ' Cancelling holds focus here and skips txtDate1_Validated, so the error stays
                ' until a parsable date or the placeholder is entered.
                e.Cancel = True
                txtDate1.SelectAll()
                ErrorProvider1.SetError(txtDate1, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears txtDate1's error once it holds the placeholder or a parsable date.
    ''' </summary>
    Private Sub txtDate1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate1.Validated
        ErrorProvider1.SetError(txtDate1, "")
    End Sub
    ''' <summary>
    ''' Clears txtDate2's error once its Validating handler has accepted the text.
    ''' </summary>
    Private Sub txtDate2_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate2.Validated
        ErrorProvider1.SetError(txtDate2, "")
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule as txtDate1_Validating. Leading or trailing underscores from
    ''' a partial entry make the text fail.
    ''' </summary>
    Private Sub txtDate2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate2.Validating
        If txtDate2.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate2.Text) Then
                e.Cancel = True
                txtDate2.SelectAll()
                ErrorProvider1.SetError(txtDate2, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate3.
    ''' </summary>
    Private Sub txtDate3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate3.Validating
        If txtDate3.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate3.Text) Then
                e.Cancel = True
                txtDate3.SelectAll()
                ErrorProvider1.SetError(txtDate3, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate4.
    ''' </summary>
    Private Sub txtDate4_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate4.Validating
        If txtDate4.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate4.Text) Then
                e.Cancel = True
                txtDate4.SelectAll()
                ErrorProvider1.SetError(txtDate4, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate5.
    ''' </summary>
    Private Sub txtDate5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate5.Validating
        If txtDate5.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate5.Text) Then
                e.Cancel = True
                txtDate5.SelectAll()
                ErrorProvider1.SetError(txtDate5, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate6.
    ''' </summary>
    Private Sub txtDate6_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate6.Validating
        If txtDate6.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate6.Text) Then
                e.Cancel = True
                txtDate6.SelectAll()
                ErrorProvider1.SetError(txtDate6, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate7.
    ''' </summary>
    Private Sub txtDate7_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate7.Validating
        If txtDate7.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate7.Text) Then
                e.Cancel = True
                txtDate7.SelectAll()
                ErrorProvider1.SetError(txtDate7, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate8.
    ''' </summary>
    Private Sub txtDate8_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate8.Validating
        If txtDate8.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate8.Text) Then
                e.Cancel = True
                txtDate8.SelectAll()
                ErrorProvider1.SetError(txtDate8, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate9.
    ''' </summary>
    Private Sub txtDate9_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate9.Validating
        If txtDate9.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate9.Text) Then
                e.Cancel = True
                txtDate9.SelectAll()
                ErrorProvider1.SetError(txtDate9, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate10.
    ''' </summary>
    Private Sub txtDate10_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate10.Validating
        If txtDate10.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate10.Text) Then
                e.Cancel = True
                txtDate10.SelectAll()
                ErrorProvider1.SetError(txtDate10, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate11.
    ''' </summary>
    Private Sub txtDate11_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate11.Validating
        If txtDate11.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate11.Text) Then
                e.Cancel = True
                txtDate11.SelectAll()
                ErrorProvider1.SetError(txtDate11, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate12.
    ''' </summary>
    Private Sub txtDate12_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDate12.Validating
        If txtDate12.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate12.Text) Then
                e.Cancel = True
                txtDate12.SelectAll()
                ErrorProvider1.SetError(txtDate12, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate13. The comparison is exact, so the
    ''' placeholder with a trailing space would go to IsDate and fail.
    ''' </summary>
    Private Sub txtDate13_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If txtDate13.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate13.Text) Then
                e.Cancel = True
                txtDate13.SelectAll()
                ErrorProvider1.SetError(txtDate13, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same placeholder-or-IsDate rule, applied to txtDate14.
    ''' </summary>
    Private Sub txtDate14_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If txtDate14.Text = "__/__/____" Then

        Else
            If Not IsDate(txtDate14.Text) Then
                e.Cancel = True
                txtDate14.SelectAll()
                ErrorProvider1.SetError(txtDate14, gcINVALID_DATE_FORMAT)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears txtDate3's error after a passing exit. ErrorProvider1 keeps one message per control,
    ''' so other boxes' errors are left in place.
    ''' </summary>
    Private Sub txtDate3_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate3.Validated
        ErrorProvider1.SetError(txtDate3, "")
    End Sub
    ''' <summary>
    ''' Clears txtDate4's error after a passing exit.
    ''' </summary>
    Private Sub txtDate4_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate4.Validated
        ErrorProvider1.SetError(txtDate4, "")
    End Sub
    ''' <summary>
    ''' Clears txtDate5's error after a passing exit.
    ''' </summary>
    Private Sub txtDate5_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate5.Validated
        ErrorProvider1.SetError(txtDate5, "")
    End Sub
    ''' <summary>
    ''' Clears txtDate6's error after a passing exit.
    ''' </summary>
    Private Sub txtDate6_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate6.Validated
        ErrorProvider1.SetError(txtDate6, "")
    End Sub
    ''' <summary>
    ''' Clears txtDate7's error after a passing exit.
    ''' </summary>
    Private Sub txtDate7_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate7.Validated
        ErrorProvider1.SetError(txtDate7, "")
    End Sub
    ''' <summary>
    ''' Clears txtDate8's error after a passing exit.
    ''' </summary>
    Private Sub txtDate8_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDate8.Validated
        ErrorProvider1.SetError(txtDate8, "")
    End Sub
End Class
