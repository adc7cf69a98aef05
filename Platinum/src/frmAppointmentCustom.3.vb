' Drives the custom appointment form's date, time and recurrence controls through a shared
' controller (form1) and scheduler (acl1). Button1 resets the recurrence fields on the default
' form instance. It then loads a stored recurrence string by the controller's RecurrenceId,
' spreads its pipe-separated fields onto checkboxes and text boxes, and shows that instance
' modally. DoRecurrenceEdit hands the controller's prepared appointment to
' AppointmentRecurrenceForm and applies or removes the recurrence according to the dialog result.
' The start and end editors push their combined date and time into the controller's DisplayStart
' and DisplayEnd unless updates are suspended, and the end editors reject an end earlier than the
' start.
Option Strict On
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports OSSMTP_Plus
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Partial Public Class frmAppointmentCustom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scheduler whose SupportsRecurrence and FirstDayOfWeek settings gate and configure the
    ''' recurrence dialog.
    ''' </summary>
    Dim acl1 As SchedulerControl
    ''' <summary>
    ''' Controller holding the edited appointment, its display start and end, and the recurrence id;
    ''' the handlers below read or write through it.
    ''' </summary>
    Dim form1 As frmAppointmentCustomController

    Friend WithEvents DateEdit4 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TimeEdit2 As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents TimeEdit3 As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents DateEdit6 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button

#Region "Event"

    ''' <summary>
    ''' Resets the recurrence controls on the default form instance first, so when the stored string
    ''' lacks a field the control keeps this baseline rather than an earlier value.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.frmAppointmentCustom.RadioButton8.Checked = True
        My.Forms.frmAppointmentCustom.CheckBox24.Checked = True
        My.Forms.frmAppointmentCustom.CheckBox27.Checked = True
        My.Forms.frmAppointmentCustom.TextBox56.Text = ""
        My.Forms.frmAppointmentCustom.TextBox57.Text = CStr(1)
        My.Forms.frmAppointmentCustom.TextBox58.Text = ""
        My.Forms.frmAppointmentCustom.TextBox59.Text = ""
        My.Forms.frmAppointmentCustom.TextBox60.Text = ""
        My.Forms.frmAppointmentCustom.CheckBox21.Checked = True
        My.Forms.frmAppointmentCustom.TextBox25.Text = CStr(1)
        My.Forms.frmAppointmentCustom.TextBox27.Text = CStr(1)
        My.Forms.frmAppointmentCustom.TextBox29.Text = ""
        My.Forms.frmAppointmentCustom.TextBox31.Text = ""
        My.Forms.frmAppointmentCustom.TextBox55.Text = CStr(1)
        My.Forms.frmAppointmentCustom.TextBox13.Text = CStr(1)
        ' Joins this instance's date text and start time text with no separator, before DateEdit4
        ' on the default instance is cleared.
        My.Forms.frmAppointmentCustom.TextBox65.Text = DateEdit4.Text & "" & TimeEdit2.Text
        My.Forms.frmAppointmentCustom.DateEdit4.Text = ""
        My.Forms.frmAppointmentCustom.TextBox38.Text = ""
        My.Forms.frmAppointmentCustom.TextBox39.Text = ""
        blnRecurrenceChanged = False
        My.Forms.frmAppointmentCustom.TimeEdit2.Time = TimeEdit2.Time
        My.Forms.frmAppointmentCustom.TimeEdit3.Time = TimeEdit3.Time

        Dim clsrecurrence1 As New clsRecurrence
        Dim str1 As String = clsrecurrence1.GetRecurrenceInformation(form1.RecurrenceId)
        ' VB string comparison treats Nothing and an empty string alike, so both skip parsing and
        ' the dialog opens with the defaults set above.
        If str1 <> Nothing Then
            Dim p1() As String = str1.Split(CChar("|"))
            ' The record type is the first two characters of the whole string, which is also the
            ' start of field 0.
            Dim type1 As String = str1.Substring(0, 2)
            Dim str2 As String
            Dim str3 As String
            Dim str4 As String
            Dim str5 As String
            Dim str6 As String
            Dim str7 As String
            Dim str8 As String
            str2 = ""
            str3 = ""
            str4 = ""
            str5 = ""
            str6 = ""
            str7 = ""
            str8 = ""
            My.Forms.frmAppointmentCustom.Button1.Visible = True
            ' Fields are filled in order, and the empty Catch stops at the first missing index; a
            ' string with five fields leaves str7 and str8 empty.
            Try
                str2 = p1(0)
                str3 = p1(1)
                str4 = p1(2)
                str5 = p1(3)
                str6 = p1(4)
                str7 = p1(5)
                str8 = p1(6)
            Catch ex As Exception

            End Try


            ' Fields 4 to 6 mean different things for each type; ES and EC use none of them.
            Select Case type1
                Case "ES"
                    My.Forms.frmAppointmentCustom.RadioButton8.Checked = True
                Case "ED"
                    My.Forms.frmAppointmentCustom.CheckBox17.Checked = True
                    My.Forms.frmAppointmentCustom.DateEdit5.Text = str6
                Case "EC"
                    My.Forms.frmAppointmentCustom.CheckBox18.Checked = True
                Case "WD"
                    My.Forms.frmAppointmentCustom.CheckBox19.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox13.Text = str6
                    ' Field 5 is read as seven flag characters: a '1' at positions 0 to 6 checks
                    ' CheckBox8 to CheckBox14 respectively, so '1010000' checks CheckBox8 and
                    ' CheckBox10.
                    If str7.Substring(0, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox8.Checked = True
                    If str7.Substring(1, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox9.Checked = True
                    If str7.Substring(2, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox10.Checked = True
                    If str7.Substring(3, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox11.Checked = True
                    If str7.Substring(4, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox12.Checked = True
                    If str7.Substring(5, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox13.Checked = True
                    If str7.Substring(6, 1) = "1" Then My.Forms.frmAppointmentCustom.CheckBox14.Checked = True
                Case "DD"
                    My.Forms.frmAppointmentCustom.CheckBox20.Checked = True
                    My.Forms.frmAppointmentCustom.CheckBox21.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox25.Text = str6
                    My.Forms.frmAppointmentCustom.TextBox27.Text = str7
                Case "WE"
                    My.Forms.frmAppointmentCustom.CheckBox20.Checked = True
                    My.Forms.frmAppointmentCustom.CheckBox22.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox29.Text = str6
                    My.Forms.frmAppointmentCustom.TextBox31.Text = str7
                    My.Forms.frmAppointmentCustom.TextBox55.Text = str8
                Case "MP"
                    My.Forms.frmAppointmentCustom.CheckBox23.Checked = True
                    My.Forms.frmAppointmentCustom.CheckBox26.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox56.Text = str6
                    My.Forms.frmAppointmentCustom.TextBox57.Text = str7
                Case "YD"
                    My.Forms.frmAppointmentCustom.CheckBox23.Checked = True
                    My.Forms.frmAppointmentCustom.CheckBox27.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox58.Text = str6
                    My.Forms.frmAppointmentCustom.TextBox59.Text = str7
                    My.Forms.frmAppointmentCustom.TextBox60.Text = str8
            End Select
            ' Field 1 becomes the start date whatever the type.
            My.Forms.frmAppointmentCustom.DateEdit4.Text = str3

            Dim str9 As String = str4
            ' Field 2 selects how the series ends and field 3 supplies its value: EN fills
            ' TextBox38, EV fills TextBox39, and any other code leaves the end controls at their
            ' reset values.
            Select Case str9
                Case "EN"
                    My.Forms.frmAppointmentCustom.CheckBox24.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox38.Text = str5
                Case "EV"
                    My.Forms.frmAppointmentCustom.CheckBox25.Checked = True
                    My.Forms.frmAppointmentCustom.TextBox39.Text = str5
            End Select
            ' These buttons are disabled only when a stored recurrence was loaded.
            My.Forms.frmAppointmentCustom.Button6.Enabled = False
            My.Forms.frmAppointmentCustom.Button9.Enabled = False
            My.Forms.frmAppointmentCustom.Button10.Enabled = False
            My.Forms.frmAppointmentCustom.Button11.Enabled = False
            My.Forms.frmAppointmentCustom.Button12.Enabled = False
            My.Forms.frmAppointmentCustom.Button13.Enabled = False
            My.Forms.frmAppointmentCustom.Button14.Enabled = False

        End If

        ' Shows the default instance modally; the result is not used.
        Dim str10 As DialogResult = My.Forms.frmAppointmentCustom.ShowDialog()
    End Sub

    Private Sub AppointmentForm_Load()
        DoRecurrenceEdit()
    End Sub

    Private Sub DoRecurrenceEdit()
        Dim acopernew As Appointment

        If Not acl1.SupportsRecurrence Then
        Else
            ' Holds the appointment reference from before the dialog, so that a replaced copy can
            ' be detected afterwards by reference comparison.
            acopernew = form1.EditedAppointmentCopy
            Dim acopold As Appointment = form1.EditedPattern

            Dim control2 As Appointment = form1.PrepareToRecurrenceEdit()
            Dim form2 As New AppointmentRecurrenceForm(control2, acl1.OptionsView.FirstDayOfWeek, form1)
            Dim dia1 As DialogResult = form2.ShowDialog(Me)

            ' The dialog is disposed right after its result is read, before the result is acted
            ' on.
            form2.Dispose()
            ' Abort removes the recurrence and OK applies the edited pattern; any other result
            ' changes nothing but still refreshes the interval controls.
            If dia1 = DialogResult.Abort Then
                form1.RemoveRecurrence()
            ElseIf dia1 = DialogResult.OK Then
                form1.ApplyRecurrence(control2)

                'the series changed, so the remaining appointments are deleted as well
                If Not form1.EditedAppointmentCopy Is acopernew Then
                    DeleteRestAppointent()
                End If
            End If
            UpdateIntervalControls()
        End If
    End Sub

    Private Sub DateEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit4.EditValueChanged
        If Not IsUpdateSuspended Then
            ' Combines only the date part of DateEdit4 with the time of day of TimeEdit2; for
            ' example, 5 March plus 14:30 gives 5 March 14:30. UpdateIntervalControls runs even
            ' while updates are suspended.
            form1.DisplayStart = CType(DateEdit4.DateTime.Date + TimeEdit2.Time.TimeOfDay, DateTime)
        End If
        UpdateIntervalControls()
    End Sub
    Private Sub TimeEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit2.EditValueChanged
        If Not IsUpdateSuspended Then
            ' Mirrors the DateEdit4 handler, so a change to either half of the start recomputes
            ' the same DisplayStart.
            form1.DisplayStart = CType(DateEdit4.DateTime.Date + TimeEdit2.Time.TimeOfDay, DateTime)
        End If
        UpdateIntervalControls()
    End Sub
    Private Sub TimeEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeEdit3.EditValueChanged
        ' Any error in the body jumps to L0, which places the end time 15 minutes after the start
        ' time.
        On Error GoTo L0
        If IsUpdateSuspended Then
            Return
        End If
        If IsEndAfterBeginTime() Then

            form1.DisplayEnd = DateEdit6.DateTime.Date + TimeEdit3.Time.TimeOfDay
        Else
            ' Reverts to the controller's stored end time; New Date built from the TimeOfDay ticks
            ' gives that time on the minimum date, so only the time matters. With a start of
            ' 10:00, choosing 09:30 on the same day lands here.
            TimeEdit3.EditValue = New Date(form1.DisplayEnd.TimeOfDay.Ticks)

        End If
        Return
L0:
        ' For example, a start of 09:50 gives an end of 10:05.
        TimeEdit3.Time = DateAdd(DateInterval.Minute, 15, TimeEdit2.Time)

    End Sub
    Private Sub DateEdit6_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateEdit6.EditValueChanged
        If IsUpdateSuspended Then
            Return
        End If
        If IsEndAfterBeginTime() Then
            form1.DisplayEnd = DateEdit6.DateTime.Date + TimeEdit3.Time.TimeOfDay
        Else
            ' Rejects an end date before the start by restoring the date part of the controller's
            ' DisplayEnd; unlike the start handlers, no interval refresh follows.
            DateEdit6.EditValue = form1.DisplayEnd.Date
        End If

    End Sub
    Private Function IsEndAfterBeginTime() As Boolean
        Dim beginTime As DateTime = CType(DateEdit4.DateTime + TimeEdit2.Time.TimeOfDay, DateTime)
        Dim endTime As DateTime = CType(DateEdit6.DateTime + TimeEdit3.Time.TimeOfDay, DateTime)
        ' An end equal to the start passes, so 10:00 to 10:00 on the same day returns True and a
        ' zero-length appointment is accepted.
        Return endTime >= beginTime
    End Function

#End Region

End Class
