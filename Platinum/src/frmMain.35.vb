' Event handlers for the main form's DevExpress scheduler and toolbar. Before the custom
' appointment dialog opens, the code checks edit rights, the calendar lock, and that a patient
' with a home phone is picked. Mouse moves over the calendar fill the patient panel. Key presses
' change shared flags: F2 sets blnFreezePatientInformation, which the mouse handler reads and any
' key-up clears, and holding F4 enables dragging until release. The side-bar button switches
' between a maximized calendar and the patient panel, using pIsPatientInformationDisplayed and
' blnPinClicked set by other handlers, while the toolbar items open maintenance forms.
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraEditors

Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Set True on F2 key-down and cleared on any key-up; while True, moving the mouse over the
    ''' calendar leaves the patient panel as it is.
    ''' </summary>
    Private blnFreezePatientInformation As Boolean
    ''' <summary>
    ''' Set each time the editor opens: True when the appointment already has a subject, False when
    ''' its subject is empty.
    ''' </summary>
    Private blnInvalidSubject As Boolean
    ''' <summary>
    ''' True after the calendar pin has turned tmrAutoHide off; the side-bar handler then clicks
    ''' HTAbtn when it shows patient information.
    ''' </summary>
    Private blnPinClicked As Boolean
    ''' <summary>
    ''' Starts True; when False the mouse-move handler returns before reading any appointment.
    ''' </summary>
    Private gShowPatientInformation As Boolean = True
    ' Tag of the pin while the patient panel is pinned open, and the captions of the side bar button.
    Private Const cAutoHide0815 As String = "btnPinned"
    Private Const gRestoreAppointmentViewText As String = "Restore Appt View"
    Private Const gMaximizeAppointmentViewText As String = "Maximize Appointment View"
    Private Const gViewPatientInformationText As String = "Patient Information"
    ' Text a phone box shows while its number is not valid.
    Private Const gPhoneInvalidText As String = "Invalid phone number"

    ''' <summary>
    ''' Runs in place of the scheduler's built-in editor. LoadAllFiles runs before any check, and
    ''' each failed check sets e.Handled so the scheduler opens no form at all.
    ''' </summary>
    Private Sub schedulerControl_EditAppointmentFormShowing(ByVal sender As Object, ByVal e As AppointmentFormEventArgs) Handles SchedulerControl1.EditAppointmentFormShowing

        LoadAllFiles()

        ' A read-only user or a locked calendar gets no editor, as below.
        If IsReadOnly() Then
            e.Handled = True
            Exit Sub
        End If

        If IsCalendarLocked() Then
            e.Handled = True
            Exit Sub
        End If
        ' The patient picked in cboPatients and the home phone on file for them are checked (clsAppointment
        ' reads it by the patient id). A phone still holding gPhoneInvalidText counts as empty.
        Dim picked As New clsAppointment
        ' Index 0 counts as no patient, so the lookup runs only for index 1 and up; otherwise
        ' picked stays a fresh clsAppointment.
        If cboPatients.SelectedIndex > 0 Then picked.GetAppointmentByID(CType(cboPatients.SelectedItem, Combo_Item).Item_Value)
        ' Any one of the three conditions blocks the editor: no patient, a phone showing the
        ' invalid text, or an empty phone.
        If cboPatients.SelectedIndex <= 0 Or
            picked.HomePhone = gPhoneInvalidText Or
            picked.HomePhone = "" Then
            e.Handled = True
            MsgBox("Please insure the Patient Name and Phone fields are Populated." & vbCrLf & vbCrLf &
                   "An appointment cannot be made without them.", MsgBoxStyle.Exclamation, "Cannot Make Appointment")
            Exit Sub
        End If

        ' From here errors are skipped, so a failure while building or showing the dialog still
        ' reaches Refresh and the final e.Handled = True.
        On Error Resume Next

        Dim apt As Appointment = e.Appointment
        If apt.Subject = "" Then
            blnInvalidSubject = False
        Else
            blnInvalidSubject = True
        End If
        Dim DetailsMode As Boolean
        ' Details mode applies only to a new recurring appointment; an existing series or a new
        ' single appointment opens with DetailsMode False.
        If apt.IsRecurring = True AndAlso SchedulerStorage1.Appointments.IsNewAppointment(apt) = True Then
            DetailsMode = True
        Else
            DetailsMode = False
        End If
        Dim frmAppt As New frmAppointmentCustom(CType(sender, SchedulerControl), apt, DetailsMode)
        ' The dialog's result goes back to the scheduler through e.DialogResult, and Handled keeps
        ' the built-in form from opening as well.
        e.DialogResult = frmAppt.ShowDialog()

        SchedulerControl1.Refresh()
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Fills the patient panel from the appointment under the pointer, as found by
    ''' GetAppointmentInformation(e). It returns early when the panel is switched off, when either
    ''' splitter's Panel2 is collapsed, or while F2 holds the panel frozen.
    ''' </summary>
    Private Sub schedulerControl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SchedulerControl1.MouseMove
        Dim mApp As clsAppointment
        Dim dteDate As Date

        Try
            If gShowPatientInformation = False Then
                Exit Sub
            End If

            If Me.splcPatientInformation.Panel2Collapsed Then Exit Sub
            If Me.splcPatientInformationMaximized.Panel2Collapsed Then Exit Sub
            If blnFreezePatientInformation Then Exit Sub

            mApp = New clsAppointment
            mApp.GetAppointmentInformation(e)
            Me.txtPatientName.Text = mApp.PatientName
            Me.txtPatientAddress.Text = mApp.Address
            Me.txtCityStateZip.Text = mApp.CityStateZip
            Me.txtHomePhone.Text = mApp.HomePhone
            Me.txtCellPhone.Text = mApp.CellPhone
            Me.txtWorkPhone.Text = mApp.WorkPhone
            Me.txtPhoneOther.Text = mApp.OtherPhone
            Me.txtEmailAddress.Text = mApp.Email
            Me.txtInsuranceName.Text = mApp.InsuranceName
            Me.txtInsuranceGroup.Text = mApp.InsuranceGroup
            Me.txtInsurancePolicy.Text = mApp.InsurancePolicy
            Me.txtInsuranceCoPay.Text = mApp.CoPay
            Me.txtInsuranceDeduct.Text = mApp.Deduct
            ' The entry date is shown only when IsDate accepts it, in month/day/year form with no
            ' leading zeros, so a single-digit month prints as one digit; otherwise the box is
            ' cleared.
            If IsDate(mApp.DateEntered) Then
                dteDate = mApp.DateEntered
                Me.txtDateEntered.Text = Format(dteDate, "M/d/yyyy")
            Else
                Me.txtDateEntered.Text = ""
            End If
            Me.txtApptEnteredBy.Text = mApp.EnteredBy
            Me.txtTransportation.Text = mApp.Transportation
            Me.txtTransportationAddress.Text = mApp.TransportationAddress
            Me.txtApptType.Text = mApp.ApptType
            Me.txtApptStatus.Text = mApp.AppointmentStatus
            Me.txtApptRemarks.Text = mApp.ApptRemarks
            Me.txtPatientRemarks.Text = mApp.PatientRemarks

            ' The labels are shown only after every field has been set. The empty Catch swallows
            ' any error, leaving whatever fields were already filled.
            lblPatientName.Visible = True
            lblPatientAddress.Visible = True
            lblCityStateZip.Visible = True
            lblHomePhone.Visible = True
        Catch
        End Try
    End Sub


    Private Sub cmdAppointments_Click(sender As System.Object, e As System.EventArgs)
        frmAppointments.Show()
    End Sub

    ''' <summary>
    ''' FormAlreadyOpen is called with False before Show, and the provider picked on this form, if
    ''' any, is copied into the opened form's combo.
    ''' </summary>
    Private Sub cmdReferringProviders_Click(sender As System.Object, e As System.EventArgs) Handles btnReferredBy.Click
        FormAlreadyOpen(frmReferringProvider, False)
        frmReferringProvider.Show()
        If cboReferringProvider.Text <> "" Then frmReferringProvider.cboProviders.Text = cboReferringProvider.Text
    End Sub

    ''' <summary>
    ''' Shares frmInsuranceCompany with the primary button below; each copies only its own combo's
    ''' text into the company box.
    ''' </summary>
    Private Sub cmdInsuranceCompanies2_Click(sender As System.Object, e As System.EventArgs) Handles btnSecondaryInsuranceCompany.Click
        FormAlreadyOpen(frmInsuranceCompany, False)
        frmInsuranceCompany.Show()
        If cboSecondaryInsuranceCompany.Text <> "" Then frmInsuranceCompany.txtInsuranceCompany.Text = cboSecondaryInsuranceCompany.Text
    End Sub

    Private Sub cmdInsuranceCompanies_Click(sender As System.Object, e As System.EventArgs) Handles btnInsuranceCompany.Click
        FormAlreadyOpen(frmInsuranceCompany, False)
        frmInsuranceCompany.Show()
        If cboPrimaryInsuranceCompany.Text <> "" Then frmInsuranceCompany.txtInsuranceCompany.Text = cboPrimaryInsuranceCompany.Text
    End Sub

    ''' <summary>
    ''' Each click flips tmrAutoHide. blnPinClicked records that the timer is now off, and the image
    ''' shows which state the next click will bring.
    ''' </summary>
    Private Sub chkAutoHide0815_Click(sender As System.Object, e As System.EventArgs) Handles btnCalendarPin.Click

        If tmrAutoHide.Enabled Then
            tmrAutoHide.Enabled = False      'unpin screen
            blnPinClicked = True
            btnCalendarPin.Image = My.Resources.pin_black

        Else
            tmrAutoHide.Enabled = True      'pin screen
            blnPinClicked = False
            btnCalendarPin.Image = My.Resources.unpin1616
        End If

    End Sub

    ''' <summary>
    ''' F2 freezes the patient panel until a key is released, and F3 opens the appointment pop-up.
    ''' F4 unlocks dragging and resizing only under blnCustomRestriction. Delete is suppressed, so
    ''' the control does not act on it.
    ''' </summary>
    Private Sub schedulerControl_keydown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles SchedulerControl1.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.F2 Then

                blnFreezePatientInformation = True
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F3 Then
                GetAppointmentInformationPopUp()
            ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 Then '>>Enable Drag Resize For Appointments

                ' F4 enables only what each flag allows; for example, with blnAllowDragging True
                ' and blnAllowResizing False, dragging becomes Custom and resizing keeps its
                ' current setting.
                If modGlobal.blnCustomRestriction Then
                    If modGlobal.blnAllowDragging Then
                        SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.Custom
                    End If
                    If modGlobal.blnAllowDraggingResources Then
                        SchedulerControl1.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.Custom
                    End If
                    If modGlobal.blnAllowResizing Then
                        SchedulerControl1.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.Custom
                    End If
                    SchedulerControl1.Refresh()
                End If


            ElseIf e.KeyCode = System.Windows.Forms.Keys.Delete Then
                e.SuppressKeyPress = True
            End If
        Catch
        End Try
    End Sub

    Private Sub schedulerControl_keyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles SchedulerControl1.KeyUp
        Try
            ' Any key-up unfreezes the panel, not only F2.
            blnFreezePatientInformation = False
            ' Releasing F4 sets all three options to None, whichever ones key-down enabled, so
            ' dragging works only while F4 is held.
            If e.KeyCode = System.Windows.Forms.Keys.F4 Then '>>Disable Drag Resize For Appointments
                If modGlobal.blnCustomRestriction Then
                    SchedulerControl1.OptionsCustomization.AllowAppointmentDrag = UsedAppointmentType.None
                    SchedulerControl1.OptionsCustomization.AllowAppointmentDragBetweenResources = UsedAppointmentType.None
                    SchedulerControl1.OptionsCustomization.AllowAppointmentResize = UsedAppointmentType.None

                    SchedulerControl1.Refresh()
                End If

            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when panelLeft's Panel2 is collapsed, then opens the patient panel with the same
    ''' three splitter settings as the bbPatientInformation handler.
    ''' </summary>
    Private Sub pnlClick(sender As System.Object, e As System.EventArgs)
        If panelLeft.Panel2Collapsed = False Then
            Exit Sub
        End If

        splcPatientInformationMaximized.Panel2Collapsed = False
        splcPatientInformation.Panel2Collapsed = False
        splcPatientInformation.Panel1Collapsed = True
    End Sub

    ''' <summary>
    ''' The Options and Out of Office items both open frmOptions.
    ''' </summary>
    Private Sub barDisplayPatientInfo_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbOptions.ItemClick, bbOutOfOffice.ItemClick
        FormAlreadyOpen(frmOptions, False)
        frmOptions.Show()
    End Sub

    ''' <summary>
    ''' Switches the side bar between the maximized calendar and patient information, using the
    ''' button's current caption to pick the direction. panelLeft stays hidden while its splitters
    ''' change and is shown again at the end.
    ''' </summary>
    Private Sub barMaximizeAppointments_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbPatientSideBar.ItemClick
        Call LoadAllFiles()
        If IsReadOnly() Then
            Exit Sub
        End If
        If IsCalendarLocked() Then
            Exit Sub
        End If

        panelLeft.Visible = False
        ' If Panel1 is already collapsed, Panel2 is collapsed too; otherwise Panel1 and the
        ' patient panel are collapsed.
        If panelLeft.Panel1Collapsed Then
            panelLeft.Panel2Collapsed = True
        Else
            panelLeft.Panel1Collapsed = True
            splcPatientInformationMaximized.Panel2Collapsed = True
        End If

        ' The restore caption switches the button to maximize. Any other caption switches it to
        ' the patient-information caption and may reopen the panel.
        If bbPatientSideBar.Caption = gRestoreAppointmentViewText Or bbPatientSideBar.Caption = "Restore Appt View" Then
            bbPatientSideBar.Caption = gMaximizeAppointmentViewText
            bbPatientSideBar.Glyph = My.Resources.Period_16x16
            bbPatientSideBar.SuperTip.Items.Clear()
            Dim SuperToolTipItem1 As DevExpress.Utils.ToolTipItem = bbPatientSideBar.SuperTip.Items.Add("Maximize Appointment View")
        Else
            bbPatientSideBar.Glyph = My.Resources.Persons
            bbPatientSideBar.SuperTip.Items.Clear()
            Dim SuperToolTipItem1 As DevExpress.Utils.ToolTipItem = bbPatientSideBar.SuperTip.Items.Add(gRestoreAppointmentViewText & " to View " & gViewPatientInformationText)
            bbPatientSideBar.Caption = gViewPatientInformationText

            ' pIsPatientInformationDisplayed is set by the bbPatientInformation handler; when it
            ' is set, the panel reopens with the pin shown as pinned.
            If pIsPatientInformationDisplayed = True Then
                splcPatientInformationMaximized.Panel2Collapsed = False
                splcPatientInformation.Panel2Collapsed = False
                splcPatientInformation.Panel1Collapsed = True
                chkAutoHidePatientInfo.Tag = cAutoHide0815
                chkAutoHidePatientInfo.Image = My.Resources.pin_black
            End If
            ' HTAbtn is clicked only when the calendar pin last turned the auto-hide timer off.
            If blnPinClicked Then
                HTAbtn.PerformClick()
            End If
        End If
        ' DisableButtons runs on both branches, before panelLeft is shown again.
        DisableButtons()
        panelLeft.Visible = True
    End Sub

    ''' <summary>
    ''' Handles bbPatientInformation. Sets pIsPatientInformationDisplayed, which the restore
    ''' path above reads.
    ''' </summary>
    Private Sub barMaximizeAppointments_ItemClick_OLD(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbPatientInformation.ItemClick
        Call LoadAllFiles()

        ' Does nothing unless panelLeft's Panel2 is collapsed, so a second click while the panel
        ' is open changes nothing.
        If panelLeft.Panel2Collapsed = False Then
            Exit Sub
        End If

        splcPatientInformationMaximized.Panel2Collapsed = False
        splcPatientInformation.Panel2Collapsed = False
        splcPatientInformation.Panel1Collapsed = True
        chkAutoHidePatientInfo.Tag = cAutoHide0815
        chkAutoHidePatientInfo.Image = My.Resources.pin_black
        pIsPatientInformationDisplayed = True
    End Sub

    Private Sub barLocations_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbLocations.ItemClick
        FormAlreadyOpen(frmLocations, False)
        ' Here the wait cursor covers Show only; FormAlreadyOpen runs before it.
        Me.Cursor = Cursors.WaitCursor
        frmLocations.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The Colors and Provider Colors items both open frmProviderColors, without FormAlreadyOpen.
    ''' </summary>
    Private Sub bbProviderColors_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbColors.ItemClick, bbProviderColors.ItemClick
        frmProviderColors.Show()
    End Sub

    Private Sub bbDataImport_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbDataImport.ItemClick
        frmImport.Show()
    End Sub

    Private Sub mnuReminderCallList_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuReminderCallList.ItemClick
        frmAppointmentReminders.Show()
    End Sub

    Private Sub bbFormLetters_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbFormLetters.ItemClick
        frmFormLetters.Show()
    End Sub

    Private Sub barProviders_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbResources.ItemClick
        FormAlreadyOpen(frmProviders, False)
        Me.Cursor = Cursors.WaitCursor
        frmProviders.Show()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub barUsers_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbUsers.ItemClick
        ' Here the wait cursor covers both FormAlreadyOpen and Show.
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmUsers, False)
        frmUsers.Show()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub barReferringProvider_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbReferringResources.ItemClick
        ' The wait cursor is set before FormAlreadyOpen and reset after Show.
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmReferringProvider, False)
        frmReferringProvider.Show()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub barInsuranceCompany_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbInsuranceCompanies.ItemClick
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmInsuranceCompany, False)
        frmInsuranceCompany.Show()

        Me.Cursor = Cursors.Default
    End Sub

    ' The calendar takes no new or changed appointments: editing them is switched off.
    Private Function IsReadOnly() As Boolean
        Return SchedulerControl1.OptionsCustomization.AllowAppointmentEdit = UsedAppointmentType.None
    End Function

    ' The calendar is locked while it is switched off, as in scheduler-only mode.
    Private Function IsCalendarLocked() As Boolean
        Return Not SchedulerControl1.Enabled
    End Function
End Class
