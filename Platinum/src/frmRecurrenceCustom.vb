' A dialog for entering a custom recurrence: a start date, a daily, weekly, monthly or yearly
' pattern, and an end condition, plus a panel for choosing how a saved recurrence is deleted. OK
' runs its checks in a fixed order and stops at the first failure. Only when all pass does it set
' CancelButtonClicked to True and hide the form, so the caller reads the result from the flag and
' the controls. The four pattern options each show or hide their own group panel. Remove either
' opens the delete panel or closes the dialog, depending on SelectedAppointmentID.
Partial Public Class frmRecurrenceCustom
    Inherits System.Windows.Forms.Form

    Friend WithEvents dteStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents dteEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents seOccurrences As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents optDailyEvery As System.Windows.Forms.RadioButton
    Friend WithEvents optDaily0 As System.Windows.Forms.RadioButton
    Friend WithEvents ckSunday As System.Windows.Forms.CheckBox
    Friend WithEvents ckMonday As System.Windows.Forms.CheckBox
    Friend WithEvents ckTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents ckWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents ckThursday As System.Windows.Forms.CheckBox
    Friend WithEvents ckFriday As System.Windows.Forms.CheckBox
    Friend WithEvents ckSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents optMonthly0 As System.Windows.Forms.RadioButton
    Friend WithEvents optMonthlyEvery As System.Windows.Forms.RadioButton
    Friend WithEvents gcDelete As DevExpress.XtraEditors.GroupControl

    ' Set by the caller before the dialog opens; OK sets CancelButtonClicked.
    Public SelectedAppointmentID, UserScheduleId, UserCustomerId As Integer
    Public CancelButtonClicked, UserAppChange As Boolean

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ' When the start date check fails, nothing else happens here; the form stays open with no
        ' flag set.
        If Not basic_Validate.check_if_DateTime_date_time_Picker(dteStartDate, "") Then
        ElseIf Not optDaily.Checked And Not optWeekly.Checked And Not optMonthly.Checked And Not optYearly.Checked Then
            MsgBox("", MsgBoxStyle.OkOnly)
        ElseIf Not optEndAfter.Checked And Not optEndBy.Checked And Not optNoEndDate.Checked Then
            MsgBox("", MsgBoxStyle.OkOnly)
        ElseIf optEndBy.Checked And Not IsDate(dteEndDate.Text) Then
            MsgBox("", MsgBoxStyle.OkOnly)
        ElseIf optEndAfter.Checked And CDbl(seOccurrences.Text) < 1 Then
            MsgBox("", MsgBoxStyle.OkOnly)
        Else
            If optWeekly.Checked Then
                ' Weekly is only accepted with at least one day ticked.
                If Not ckSaturday.Checked And Not ckFriday.Checked And Not ckThursday.Checked And Not ckWednesday.Checked And Not ckTuesday.Checked And Not ckMonday.Checked And Not ckSunday.Checked Then
                    MsgBox("", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            ' Daily needs one of its two patterns chosen, since clicking Daily clears both.
            If optDaily.Checked Then
                If Not optDailyEvery.Checked And Not optDaily0.Checked Then
                    MsgBox("", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            ' Monthly is held to the same rule as Daily: one of its two sub-patterns must be
            ' chosen.
            If optMonthly.Checked Then
                If Not optMonthlyEvery.Checked And Not optMonthly0.Checked Then
                    MsgBox("", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            CancelButtonClicked = True
            ' Hides the form rather than calling Close as Cancel does.
            Me.Visible = False
        End If
    End Sub

    Private Sub optDaily_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDaily.CheckedChanged
        ' CheckedChanged fires on both checking and unchecking, so the group panel tracks the
        ' option either way.
        If optDaily.Checked Then
            gcDaily.Visible = True
        Else
            gcDaily.Visible = False
        End If
    End Sub

    Private Sub optWeekly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optWeekly.CheckedChanged
        If optWeekly.Checked Then
            gcWeekly.Visible = True
        Else
            gcWeekly.Visible = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub optMonthly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optMonthly.CheckedChanged
        If optMonthly.Checked Then
            gcMonthly.Visible = True
        Else
            gcMonthly.Visible = False
        End If
    End Sub

    Private Sub optYearly_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optYearly.CheckedChanged
        If optYearly.Checked Then
            gcYearly.Visible = True
        Else
            gcYearly.Visible = False
        End If
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRemove.Click
        ' A positive ID means there is a saved appointment to delete from; otherwise Remove just
        ' closes the dialog.
        If SelectedAppointmentID > 0 Then
            optDeleteAll.Checked = False
            optDeleteAllFuture.Checked = False
            optDeleteFromTo.Checked = False
            optDeleteOne.Checked = False

            dtpFrom.Text = Today()
            dtpTo.Text = Today()

            ckEndofSeries.Checked = False

            ' Raised above the other controls so the panel covers them.
            gcDelete.BringToFront()
            gcDelete.Visible = True

            ' With the main buttons disabled, the user can only leave the panel through its own
            ' cancel button.
            btnRemove.Enabled = False
            btnOK.Enabled = False
            btnCancel.Enabled = False

        Else
            ' Closing here reports False, the same value a plain Cancel leaves unchanged.
            CancelButtonClicked = False
            Close()
        End If
    End Sub

    Private Sub btnCancelDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelRec.Click
        ' Hides the panel and re-enables the buttons that Remove disabled; the delete choices
        ' already made are kept.
        gcDelete.Visible = False

        btnCancel.Enabled = True
        btnRemove.Enabled = True
        btnOK.Enabled = True
    End Sub

    Private Sub optDaily_Click(ByVal sender As Object, ByVal e As EventArgs) Handles optDaily.Click
        ' Runs on every click, even when Daily is already checked, so re-clicking Daily discards
        ' the chosen daily pattern.
        optDaily0.Checked = False
        optDailyEvery.Checked = False
    End Sub
End Class
