' Fills the dgvSearch grid with patients, referring providers or insurance companies found by
' name, lets a double-clicked patient row select that patient in cboPatients, saves scheduler
' changes to the availability table, and shows or hides the patient info panel on a timer. Each
' search opens the shared gConnection if needed, reads rows through parameterised SqlCommands and
' closes gConnection again, even after a failure. Scheduler storage events write pending rows with
' adaAvailability.Update and then call AcceptChanges on dtsAvailability. Moves are detected by
' comparing an appointment's times with the OrigStartDate and OrigEndDate custom fields, so those
' fields must hold the last saved times before a change arrives. blnChangingAnAppointment is
' raised when a drag, resize or change starts and lowered when the storage reports the result.
Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set true by AppointmentChanging, AppointmentDrag and AppointmentResizing, and set false by
    ''' AppointmentsChanged, AppointmentsDeleted, AppointmentsInserted and AppointmentResized.
    ''' </summary>
    Private blnChangingAnAppointment As Boolean
    ''' <summary>
    ''' When true, a moved appointment also triggers the insurer contact lookup and the notice in
    ''' SchedulerStorage1_AppointmentsChanged.
    ''' </summary>
    Private blnDossier As Boolean
    ''' <summary>
    ''' While true, neither ShowAvailabilityView nor the grpPatient mouse-leave handler starts
    ''' tmrTool, so the info panel is not hidden automatically.
    ''' </summary>
    Private pIsAvailabilityDisplayed As Boolean
    ''' <summary>
    ''' The insurer notice and its message box run only when this is non-empty after
    ''' gLoadInsurerContact has run.
    ''' </summary>
    Private g_strInsurerContact As String = ""
    ''' <summary>
    ''' Put in front of the first search-grid header in the insurance company mode of
    ''' LoadItemSearch.
    ''' </summary>
    Private g_strWordClinic As String = ""
    ' Custom fields holding an appointment's times as last saved.
    Private Const FLD_APPOINTMENT_STARTDATE As String = "OrigStartDate"
    Private Const FLD_APPOINTMENT_ENDDATE As String = "OrigEndDate"
    ' The lists LoadItemSearch loads.
    Private Const LS_PATIENTS As String = "Patients"
    Private Const LS_PATIENT_NAME As String = "PatientName"
    Private Const LS_REFERRING_PROVIDER As String = "ReferringProvider"
    Private Const LS_INSURANCE_COMPANY As String = "InsuranceCompany"
    Private Const LS_INSURANCE_COMPANY_CLINIC As String = "InsuranceCompanyClinic"
    ' Numbers of the texts LoadResString looks up.
    Private Const LANG_APPLICATION_TITLE As Integer = 1
    Private Const LANG_BOOKED_APPOINTMENT_MOVED As Integer = 2
    Private Const LANG_BOOKED_APPOINTMENT_MOVED_CAPTION As Integer = 3
    Private Const LANG_HELP_SYSTEM_DETECTED_CHANGES As Integer = 4
    Private Const LANG_INSURER_NOTIFIED As Integer = 5
    Private Const LANG_INVALID_PHONE_NUMBER As Integer = 6
    Private Const LANG_MSG_ERROR_LOADING_LIST As Integer = 7
    Private Const LANG_NEW_DATETIME As Integer = 8
    Private Const LANG_ORIGINAL_DATETIME As Integer = 9
    Private Const LANG_UNABLE_TO_CREATE_EVENT As Integer = 10
    Private Const LANG_WORD_CLINIC As Integer = 11

#Region "Local Variables"

#End Region

#Region "Validating, Validated"
    Private Sub txtPhoneNumber_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhoneNumber.Validated
        ' Clear out errorprovider once the phone number is valid.
        ErrorProvider1.SetError(txtPhoneNumber, "")
    End Sub

    ''' <summary>
    ''' Blank or all-space text passes. Any other text must be exactly 9 characters, counted before
    ''' trimming, so "12345678" and "123456789 " both fail. A failure cancels the focus change,
    ''' selects the text and sets the error icon, which Validated clears once the text passes.
    ''' </summary>
    Private Sub txtPhoneNumber_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPhoneNumber.Validating
        ' Check to ensure a valid phone number!
        If Trim(txtPhoneNumber.Text) <> "" Then
            If Len(txtPhoneNumber.Text) <> 9 Then
                e.Cancel = True
                txtPhoneNumber.SelectAll()
                ErrorProvider1.SetError(txtPhoneNumber, LoadResString(LANG_INVALID_PHONE_NUMBER))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one SELECT per mode and sets the grid headers to match. It then reads each row into
    ''' fixed locals (code, description, key, address, province, city, phone) and adds one grid row
    ''' whose column order depends on the mode.
    ''' </summary>
    Private Sub LoadItemSearch(ByVal pMode As String)
        ' Load items into the Items
        ' pMode : the load mode, specifying whether patient, referring provider or insurance company
        '           are being loaded.

        Dim strSQL As String = ""
        Dim strWhere As String = ""
        Dim reader As SqlDataReader
        Dim strItemCode, strItemDescription As String
        Dim strItemAddress As String
        Dim strItemCity, strItemProvince As String
        Dim strPhone As String
        Dim lngKey As Long
        Dim lngDisplay As Long
        Dim intPos As Integer
        Dim strName As String
        Dim strParam1 As String = ""
        Dim strParam2 As String = ""

        ' An item must be selected in cboSearchItem before any call, whatever the mode, because
        ' its value is read here before the Try. Only the patient mode uses it, as the PatientType
        ' filter.
        lngDisplay = CLng(CType(cboSearchItem.SelectedItem, Combo_Item).Item_Value)
        strItemCode = ""
        strItemDescription = ""
        strItemProvince = ""
        strItemAddress = ""
        lngKey = 0
        strItemCity = ""
        strPhone = ""
        ' Clearing first makes each search replace the grid's rows instead of adding to them.
        dgvSearch.Rows.Clear()

        Select Case pMode
            Case LS_PATIENTS
                ' Set grid columns
                dgvSearch.Columns(1).HeaderText = LoadResString(7982)
                dgvSearch.Columns(1).Width = 70
                dgvSearch.Columns(2).HeaderText = LoadResString(3410)
                dgvSearch.Columns(2).Width = 70

                ' This mode filters on both the surname box and the other-names box, and its query
                ' has no Top limit, so every matching patient of that type is listed.
                strParam1 = txtSurname.Text
                strParam2 = txtOtherNames.Text
                strWhere = "PatientCode, PatientSurname, PatientID, AddressLine1, Province, City, Phone " & _
                          "FROM [Patients] " & _
                          "WHERE " & _
                          "PatientSurname LIKE @Param1 + '%' AND " & _
                          "PatientOtherNames LIKE @Param2 + '%' AND " & _
                          "PatientType = " & lngDisplay

            Case LS_PATIENT_NAME
                ' Set grid columns
                dgvSearch.Columns(1).HeaderText = LoadResString(7982)
                dgvSearch.Columns(1).Width = 70
                dgvSearch.Columns(2).HeaderText = LoadResString(3410)
                dgvSearch.Columns(2).Width = 70

                ' Only the text before the first comma is searched as the surname, so "Smith,
                ' John" searches "Smith".
                strName = "" & Trim(AutoComplete1.Text)
                intPos = strName.IndexOf(",")
                If intPos <> -1 Then strName = strName.Substring(0, intPos)
                strParam1 = strName
                strWhere = "Top 500 PatientCode, PatientSurname, PatientID, AddressLine1, Province, City, Phone " & _
                          "FROM [Patients] " & _
                          "WHERE " & _
                          "PatientSurname LIKE @Param1 + '%'"

            Case LS_REFERRING_PROVIDER
                ' Set grid columns
                dgvSearch.Columns(1).HeaderText = LoadResString(3410)
                dgvSearch.Columns(1).Width = 70
                dgvSearch.Columns(2).HeaderText = LoadResString(7982)
                dgvSearch.Columns(2).Width = 70

                strParam1 = Trim(AutoComplete1.Text)
                strWhere = "Top 500 ProviderCode, " & _
                    "ProviderName, " & _
                    "ReferringProviderID, " & _
                    "AddressLine1, " & _
                    "Province, " & _
                    "City, " & _
                    "Phone " & _
                    "FROM [Referring_Providers] " & _
                    "WHERE " & _
                    "ProviderName LIKE @Param1 + '%'"

            Case LS_INSURANCE_COMPANY
                ' Set grid columns
                dgvSearch.Columns(1).HeaderText = g_strWordClinic & LoadResString(7982)
                dgvSearch.Columns(1).Width = 100
                dgvSearch.Columns(2).HeaderText = LoadResString(3410)
                dgvSearch.Columns(2).Width = 120

                strParam1 = Trim(AutoComplete1.Text)
                strWhere = "Top 500 CompanyCode, " & _
                    "CompanyName, " & _
                    "InsuranceCompanyID, " & _
                    "AddressLine1, " & _
                    "Province, " & _
                    "City, " & _
                    "Phone " & _
                    "FROM [Insurance_Companies] " & _
                    "WHERE " & _
                    "CompanyName LIKE @Param1 + '%'"

            ' This mode sets three headers, and its query is built after the Select, from
            ' txtClinicSearch.
            Case LS_INSURANCE_COMPANY_CLINIC
                ' Set grid columns
                dgvSearch.Columns(1).HeaderText = LoadResString(LANG_WORD_CLINIC)
                dgvSearch.Columns(1).Width = 80
                dgvSearch.Columns(2).HeaderText = LoadResString(7982)
                dgvSearch.Columns(2).Width = 70
                dgvSearch.Columns(3).HeaderText = LoadResString(3410)
                dgvSearch.Columns(3).Width = 70

        End Select

        ' The selected columns keep the order the row loop expects. Column 0 is the clinic code, 1
        ' the clinic name, 2 the insurer key and 3 the insurer's company name, which the loop
        ' reads into the address slot.
        If pMode = LS_INSURANCE_COMPANY_CLINIC Then
            strParam1 = Trim(txtClinicSearch.Text)
            strSQL = "SELECT " & _
                   "Top 500 InsClinicStreetAddress.CompanyCode, InsClinicStreetAddress.CompanyName, Insurance_Companies.InsuranceCompanyID, " & _
                   "Insurance_Companies.CompanyName, Insurance_Companies.Province, Insurance_Companies.City, Insurance_Companies.Phone FROM " & _
                   "Insurance_Companies INNER JOIN InsClinicStreetAddress ON " & _
                   "Insurance_Companies.InsClinicID = InsClinicStreetAddress.CompanyID WHERE " & _
                   "InsClinicStreetAddress.CompanyName LIKE @Param1 + '%' OR " & _
                   "InsClinicStreetAddress.CompanyCode LIKE @Param1 + '%' OR " & _
                   "InsClinicStreetAddress.[Desc] LIKE @Param1 + '%' OR " & _
                   "Insurance_Companies.CompanyName LIKE @Param1 + '%' OR " & _
                   "Insurance_Companies.CompanyCode LIKE @Param1 + '%' " & _
                   "ORDER BY InsClinicStreetAddress.CompanyName"
        Else
            ' Any mode not handled above leaves strWhere empty, so the bare "SELECT " fails when
            ' run and is reported by the Catch.
            strSQL = "SELECT " & strWhere
        End If

        ' Now execute the statement.
        Try
            ' Set up new command to execute select 
            Dim cmd As New SqlCommand(strSQL, gConnection)
            ' Both parameters are always added, even to queries that name only @Param1. Empty text
            ' makes LIKE '' + '%' match every row, up to 500 rows in the Top queries.
            cmd.Parameters.AddWithValue("@Param1", strParam1)
            cmd.Parameters.AddWithValue("@Param2", strParam2)

            ' Open the connection
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            ' Execute the command 
            reader = cmd.ExecuteReader()

            ' Fetch each row out from the reader to the grid    
            While reader.Read()
                strItemCode = "" & reader.GetString(0)
                strItemDescription = "" & reader.GetString(1)
                ' Every query puts the record's ID in column 2, and it becomes the grid's first
                ' cell, which dgvSearch_CellDoubleClick later matches against the patient list.
                lngKey = reader.GetValue(2)

                If Not reader.IsDBNull(3) Then
                    strItemAddress = reader.GetString(3)
                Else
                    strItemAddress = ""
                End If

                If Not reader.IsDBNull(4) Then
                    strItemProvince = reader.GetString(4)
                Else
                    strItemProvince = ""
                End If

                ' Only a non-empty code is turned into a name by GetProvinceName, so a NULL
                ' province stays blank.
                If strItemProvince <> "" Then
                    strItemProvince = Front_End_Utilities.GetProvinceName(strItemProvince)
                End If

                If Not reader.IsDBNull(5) Then
                    strItemCity = reader.GetString(5)
                Else
                    strItemCity = ""
                End If

                If Not reader.IsDBNull(6) Then
                    strPhone = reader.GetString(6)
                Else
                    strPhone = ""
                End If

                ' Row layouts differ by mode. With code "P001" and an empty city, Trim("P001" & ",
                ' " & "") gives "P001," for the patient and provider rows.
                If pMode = LS_INSURANCE_COMPANY Then
                    With dgvSearch
                        .Rows.Add(lngKey, _
                           strPhone, _
                           strItemCode & ", " & strItemDescription, _
                           strItemProvince, _
                           strItemAddress)
                        .ClearSelection()
                    End With

                ElseIf pMode = LS_PATIENT_NAME Or pMode = LS_PATIENTS Then
                    With dgvSearch
                        .Rows.Add(lngKey, _
                           strItemDescription, _
                           Trim(strItemCode & ", " & strItemCity), _
                           strItemProvince, _
                           strItemAddress)
                        .ClearSelection()
                    End With

                ElseIf pMode = LS_REFERRING_PROVIDER Then
                    With dgvSearch
                        .Rows.Add(lngKey, _
                           Trim(strItemCode & ", " & strItemCity), _
                           strItemDescription, _
                           strItemProvince, _
                           strItemAddress)
                        .ClearSelection()
                    End With

                ElseIf pMode = LS_INSURANCE_COMPANY_CLINIC Then
                    With dgvSearch
                        .Rows.Add(lngKey, _
                                  strItemProvince, _
                                  strItemDescription, _
                                  Trim(strItemCode & ", " & strItemCity), _
                                  strItemAddress)
                        .ClearSelection()
                    End With
                End If

            End While
            ' Close the reader
            reader.Close()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, LANG_MSG_ERROR_LOADING_LIST, ex.Message, True, "")
        End Try
        ' This runs after both success and failure, so each call leaves the shared connection
        ' closed.
        gConnection.Close()
    End Sub
#End Region

#Region "Click Events"
    ' Patient search: the active patients whose last name, first name, patient number or (from the
    ' phone box) phone starts with the text typed, as the option buttons choose, fill the grid.
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' The checks run in order, so with more than one option checked, the phone option wins
        ' over the patient number and first name options.
        Dim strColumn As String = "LastName"
        Dim strParam As String = Trim(txtNameSearch.Text)
        If optFirstName.Checked Then strColumn = "FirstName"
        If optPatientNumber.Checked Then strColumn = "ISNULL(PatientNumber, Password)"
        If optPhone.Checked Then
            strColumn = "ISNULL(HomePhone, Home)"
            strParam = Trim(txtPhoneSearch.Text)
        End If
        dgvSearch.Rows.Clear()
        ' Only the fixed column text above is built into the SQL, and the typed text goes in as
        ' @Param1. Inactive patients are never listed.
        Dim cmd As New SqlCommand("SELECT PatientID, LastName, FirstName, ISNULL(HomePhone, Home), ISNULL(Address1, AddressLine1) FROM Patient " &
            "WHERE Active = 1 AND " & strColumn & " LIKE @Param1 + '%' ORDER BY LastName, FirstName", gConnection)
        cmd.Parameters.AddWithValue("@Param1", strParam)
        Try
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader()
            While reader.Read()
                ' A NULL column turns into "" through ToString, so missing phone or address values
                ' show as blank cells.
                dgvSearch.Rows.Add(reader.GetValue(0), "" & reader(1).ToString, "" & reader(2).ToString, "" & reader(3).ToString, "" & reader(4).ToString)
            End While
            reader.Close()
            dgvSearch.ClearSelection()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, LANG_MSG_ERROR_LOADING_LIST, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    ' A patient chosen in the search grid is picked in the patient list.
    Private Sub dgvSearch_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvSearch.CellDoubleClick
        ' A header click has RowIndex -1 and is ignored, and so is the empty new-row line.
        If e.RowIndex < 0 OrElse dgvSearch.Rows(e.RowIndex).IsNewRow Then Exit Sub
        For intCounter = 0 To cboPatients.Items.Count - 1
            ' The first combo item whose value equals the row's ID is selected. If none matches,
            ' the selection stays as it was.
            If CLng(CType(cboPatients.Items(intCounter), Combo_Item).Item_Value) = CLng(dgvSearch.Rows(e.RowIndex).Cells(0).Value) Then
                cboPatients.SelectedIndex = intCounter
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the frmReferringProvider default instance after passing it to FormAlreadyOpen.
    ''' </summary>
    Private Sub ModifyReferringContactInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Modify Referring contact information.
        FormAlreadyOpen(frmReferringProvider, False)
        frmReferringProvider.Show()

    End Sub

    Private Sub RefreshViews(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only shows the message and reloads nothing.
        MsgBox(LoadResString(LANG_HELP_SYSTEM_DETECTED_CHANGES), vbOKOnly)
    End Sub

    Private Sub ModifyInsuranceContactInfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Modify Insurance company contact information.
        FormAlreadyOpen(frmInsuranceCompany, False)
        frmInsuranceCompany.Show()
    End Sub

#End Region

#Region "Scheduler"
    Private Sub SchedulerStorage1_AppointmentChanging(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectCancelEventArgs) Handles SchedulerStorage1.AppointmentChanging
        ' Ensures that a change to an appointment is not continually displayed!
        blnChangingAnAppointment = True
    End Sub

    Private Sub SchedulerStorage1_AppointmentsChanged(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsChanged
        ' Update the database. 
        blnChangingAnAppointment = False

        Dim appointment As DevExpress.XtraScheduler.Appointment
        Dim lngInsurerCompanyId As Integer
        Dim strMessage As String
        Dim strCaption As String
        Dim lngResult As Integer
        Try
            ' Only the first object in the event is checked for a move, but the Update below
            ' writes every pending row.
            appointment = DirectCast(e.Objects(0), DevExpress.XtraScheduler.Appointment)

            ' If either custom field is Nothing, ToString throws, so control jumps to the Catch
            ' and the save below is skipped.
            If CDate(appointment.CustomFields(FLD_APPOINTMENT_STARTDATE).ToString) <> appointment.Start Or _
               CDate(appointment.CustomFields(FLD_APPOINTMENT_ENDDATE).ToString) <> appointment.End Then
                ' The booked appointment was moved: notify the insurer.
                strCaption = LoadResString(LANG_BOOKED_APPOINTMENT_MOVED_CAPTION)
                ' The message is the moved text, then a line with the original-time label and the
                ' saved start " - " end, then a line with the new-time label and the current start
                ' " - " end.
                strMessage = LoadResString(LANG_BOOKED_APPOINTMENT_MOVED) & vbNewLine & LoadResString(LANG_ORIGINAL_DATETIME) & _
                                   appointment.CustomFields(FLD_APPOINTMENT_STARTDATE).ToString & " - " & appointment.CustomFields(FLD_APPOINTMENT_ENDDATE).ToString & _
                                   vbNewLine & LoadResString(LANG_NEW_DATETIME) & appointment.Start & " - " & appointment.End
                lngInsurerCompanyId = GetInsurerCompanyId(appointment)
                SendEmailMessage(strCaption, strMessage, lngInsurerCompanyId)
                ' The insurer ID is looked up again here for the contact load and the notice.
                If blnDossier Then
                    lngResult = GetInsurerCompanyId(appointment)
                    gLoadInsurerContact(lngResult)
                    If g_strInsurerContact <> "" Then
                        gNotifyInsurer(lngResult)
                        MsgBox(LoadResString(LANG_INSURER_NOTIFIED), MsgBoxStyle.Exclamation, LoadResString(LANG_APPLICATION_TITLE))
                    End If
                End If
            End If

            ' Storing the new times only after the comparison makes the next change compare
            ' against these values, so a later move is still detected.
            appointment.CustomFields(FLD_APPOINTMENT_STARTDATE) = appointment.Start
            appointment.CustomFields(FLD_APPOINTMENT_ENDDATE) = appointment.End

            ' AcceptChanges runs only after Update succeeds. If Update throws, the rows stay
            ' marked as changed and the grid is not refreshed.
            Me.adaAvailability.Update(Me.dtsAvailability)
            dtsAvailability.AcceptChanges()
            ' Refresh grid 
            gSchedulingRefreshAvailabilityGrid()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, LANG_UNABLE_TO_CREATE_EVENT, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' A failure here is shown in a message box, while insert and change failures go through
    ''' CreateErrorEMailMessage.
    ''' </summary>
    Private Sub SchedulerStorage1_AppointmentsDeleted(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsDeleted
        ' Update the database. 
        blnChangingAnAppointment = False
        Try
            Dim lngUpdate As Integer
            ' A failed save is reported here, and the deleted rows stay pending in dtsAvailability
            ' and are retried by the next Update.
            lngUpdate = adaAvailability.Update(dtsAvailability)
            dtsAvailability.AcceptChanges()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, LoadResString(LANG_APPLICATION_TITLE))
        End Try

    End Sub

    ''' <summary>
    ''' Saves new appointments the same way as deletions, writing through Update first and marking
    ''' the rows unchanged afterwards.
    ''' </summary>
    Private Sub SchedulerStorage1_AppointmentsInserted(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectsEventArgs) Handles SchedulerStorage1.AppointmentsInserted
        ' Update the database. 
        blnChangingAnAppointment = False
        Try
            Dim lngUpdate As Integer
            ' A failed save is reported here, and the inserted rows stay pending and are retried
            ' by the next Update.
            lngUpdate = adaAvailability.Update(dtsAvailability)
            dtsAvailability.AcceptChanges()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, LANG_UNABLE_TO_CREATE_EVENT, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Acts only when splMainView's second panel is collapsed. It shows the info panel with the
    ''' navigation pane's first panel and starts the auto-hide timer.
    ''' </summary>
    Private Sub ShowAvailabilityView(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Show the patient info panel with the navigation panel.
        If Not splMainView.Panel2Collapsed Then
        Else
            ' navScheduling is hidden while its panels are switched and shown again afterwards.
            navScheduling.Visible = False
            splPatientInfo.Panel2Collapsed = False
            navScheduling.Panel1Collapsed = False

            navScheduling.Panel2Collapsed = True
            navScheduling.Visible = True
            If Not pIsAvailabilityDisplayed Then
                ' The panel hides 5000 ms after being shown unless the pointer rests on grpPatient
                ' first.
                tmrTool.Interval = 5000
                tmrTool.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires once, because it disables tmrTool itself, and the panel stays collapsed until shown
    ''' again.
    ''' </summary>
    Private Sub tmrTool_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTool.Tick
        ' Hide the info panel.
        splPatientInfo.Panel2Collapsed = True
        tmrTool.Enabled = False
        ' If the patient information view is on, clicking its button is meant to turn that view
        ' off as well.
        If pIsPatientInformationDisplayed Then bbPatientInformation.PerformClick()
    End Sub

    ''' <summary>
    ''' Handles grpPatient's hover, which stops a pending auto-hide while the pointer rests there.
    ''' </summary>
    Private Sub pnlPatientInfo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpPatient.MouseHover
        ' Used to determine whether to hide the info panel.
        tmrTool.Enabled = False
    End Sub

    Private Sub pnlPatientInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grpPatient.MouseLeave
        ' Used to determine whether to hide the info panel.
        If Not pIsAvailabilityDisplayed Then
            ' On leaving grpPatient the panel hides after 2000 ms, a shorter wait than the 5000 ms
            ' used when it is first shown.
            tmrTool.Interval = 2000
            tmrTool.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Like ShowAvailabilityView, this acts only when splMainView's second panel is collapsed. It
    ''' shows the navigation pane's second panel instead of the first and starts no timer.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Show the patient info panel.
        If Not splMainView.Panel2Collapsed Then
        Else
            splPatientInfo.Panel2Collapsed = False
            navScheduling.Panel2Collapsed = False
            navScheduling.Panel1Collapsed = True
        End If
    End Sub

#End Region

#Region "Setup the Workweek view"

    Private Sub DayRangeCompressedBarButtonItem_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The work-week view then shows only working days.
        SchedulerControl1.WorkWeekView.ShowFullWeek = False
    End Sub

#End Region

#Region "Scheduler Validation"
    ''' <summary>
    ''' A drag raises the flag, which the storage's change, insert or delete handler lowers.
    ''' </summary>
    Private Sub ctlMainView_AppointmentDrag(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentDragEventArgs) Handles SchedulerControl1.AppointmentDrag
        blnChangingAnAppointment = True

    End Sub

    ''' <summary>
    ''' The end of a resize lowers the flag that AppointmentResizing raised.
    ''' </summary>
    Private Sub ctlMainView_AppointmentResized(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentResizeEventArgs) Handles SchedulerControl1.AppointmentResized
        blnChangingAnAppointment = False

    End Sub

    ''' <summary>
    ''' Raised for the whole resize, until AppointmentResized or a storage handler lowers it.
    ''' </summary>
    Private Sub ctlMainView_AppointmentResizing(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.AppointmentResizeEventArgs) Handles SchedulerControl1.AppointmentResizing
        blnChangingAnAppointment = True
    End Sub
#End Region


End Class
