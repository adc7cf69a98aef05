' Saves a patient entered on this form as a new row of tblPatientDetails, with small helpers for
' quick entry, the red-med flag, redisplay and info messages. SaveNewPatient checks the names and
' picks the patient number from the program options. Inside one transaction on the shared
' gConnection, it inserts the row, reads the new identity into NewPatientID and then updates that
' same row with the remaining fields. After the commit it writes an audit entry, refills
' cboPatients and selects the new patient. NewPatientID carries the identity between these steps
' and is set back to 0 once the selection is made.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' Identity of the patient row SaveNewPatient has just inserted; 0 when none.
    Private NewPatientID As Long

    ''' <summary>
    ''' Runs in two SQL steps that share one command and one transaction, so the insert and the
    ''' update are committed together or both rolled back. On any exception inside the Try, it rolls
    ''' back, closes the connection, reports the error and leaves, so no audit entry, list refresh
    ''' or "Patient saved" message happens.
    ''' </summary>
    Private Sub SaveNewPatient()
        Dim lngPatientID As Long
        Dim strStatus As String
        Dim programoptions As clsProgramOptions

        ' The audit strings are built from the user name and the raw first and last names before
        ' validation. CaseLogString joins the user name straight to the first name, then a space
        ' and the last name: user "admin" with "Ann" and "Lee" gives "adminAnn Lee".
        Dim SaveString As String = gUserName
        Dim CaseLogString As String = "" & gUserName & "" & txtFirstName.Text & Chr(32) & txtLastName.Text
        ' Stays Nothing until BeginTransaction succeeds, so the Catch can tell whether there is
        ' anything to roll back.
        Dim transaction As SqlClient.SqlTransaction = Nothing
        Dim ActivityString As String = (Trim(txtFirstName.Text) & Chr(32) & Trim(txtLastName.Text)) + IIf(Trim(txtTitle.Text) <> "", " " & txtTitle.Text, "")

        Dim strSQL As String
        Dim PatientNumber As String

        'Test to see if required fields are filled in
        If Not basic_Validate.sub_Text_Box(txtFirstName, "First Name") Then Exit Sub
        ' A False from either check ends the save before the cursor changes or the connection is
        ' touched.
        If Not basic_Validate.sub_Text_Box(txtLastName, "Last Name") Then Exit Sub

        ' Both the Catch and the end of the normal path put the cursor back to Default.
        Me.Cursor = Cursors.WaitCursor

        lngPatientID = 0
        strStatus = ""
        ' A fresh options object is filled by GetProgramOptions before AutoGeneratePatientNumbers
        ' is read, so the setting is current for each save.
        programoptions = New clsProgramOptions
        PatientNumber = ""

        'Get default options
        programoptions.GetProgramOptions()

        'If automatically numbered patient, create patient number here
        '----------------------------------------------------------------------------------------------------------------------------
        If programoptions.AutoGeneratePatientNumbers = True Then
            ' The generated number comes from the trimmed first name. The "" & prefix turns a
            ' Nothing result into an empty string rather than leaving PatientNumber as Nothing.
            PatientNumber = "" & GetNewPatientNumber(Trim(txtFirstName.Text))
        Else
            ' Without auto-numbering, the typed patient number is used after trimming, and it may
            ' be empty.
            PatientNumber = "" & Trim(txtPatientNumber.Text)
        End If

        'Insert new patient
        '----------------------------------------------------------------------------------------------------------------------------
        strSQL = "INSERT INTO tblPatientDetails (BatchFlag, Password, Firstname, " &
            "Lastname, Title, ProfessionID, Work, " &
            "Home, Mobile, Email, Counselling, " &
            "Couns, Rebate, Rebate2, CounsContDB, CounsMOB, " &
            "ReferralDate, Referrer, ReferrerID, AuthorisationStatus, PaymentTypeID, FundingIPIPIndicator, RedMedNo, " &
            "AuthNo, ReviewDate, MedicareNo, MedicareNoExpiry, MedicareIndex, " &
            "DVA, DVANo, DVAIndex, DVAExpiry, " &
            "DVAContactNumber, DVAFirstname, DVALastname, ProviderLocationID, FolderNo, " &
            "InsCorpClassName, AuthNumber, AuthRefDate, AltRefNumber, " &
            "WCNumber, WCRefDate, " &
            "ConsultingStatus, PaymentProfileID, " &
            "MVANo, MVAExpiryDate, MVAIndex, ScriptGPLocationID, ScriptSpecialistLocationID, RedMedIssuedByGP," &
            "AccidentDate, AccidentTime, AtWork, WithoutFault, HealthInsuranceNumber, HealthInsuranceExpiry, AccidentCompanyID, " &
            "IsHitAndRun, ReferralTypeID " &
            ") VALUES ( " &
            "@BatchFlag, @Password, @Firstname, " &
            "@Lastname, @Title, @ProfessionID, @Work, " &
            "@Home, @Mobile, @Email, @Counselling, " &
            "@Couns, @Rebate, @Rebate2, @CostContainmentDB, @CostContainmentMOB, " &
            "@ReferralDate, @Referrer, @ReferrerID, @AuthorisationStatus, @PaymentTypeID, @FundingIPIPIndicator, @RedMedNo, " &
            "@AuthNo, @ReviewDate, @MedicareNo, @MedicareExpiryDate, @MedicareIndex, " &
            "@DVA, @DVANo, @DVAIndex, @DVAExpiryDate, " &
            "@DVAContactNumber, @DVAFirstname, @DVALastname, @ProviderLocationID, @FolderNo, " &
            "@InsCorpClassName, @AuthNumber, @AuthRefDate, @AltRefNumber, " &
            "@WCNumber, @WCRefDate, " &
            "@ConsultingStatus, @PaymentProfileID, " &
            "@MVANo, @MVAExpiryDate, @MVAIndex, @ScriptGPLocationID, @ScriptSpecialistLocationID,  @RedMedIssuedByGP, " &
            "@AccidentDate, @AccidentTime, @AtWork, @WithoutFault, @HealthInsuranceNumber, @HealthInsuranceExpiry, @AccidentCompanyID, " &
            "@IsHitAndRun, @ReferralTypeID " &
            ");" & vbNewLine &
            "SELECT SCOPE_IDENTITY();" & vbNewLine

        ' The connection is opened only when it is Closed; in any other state the shared
        ' connection is used as it is.
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            ' While this transaction is pending, each command run on gConnection must have its
            ' Transaction property set to it, which is why it is assigned before both executions.
            transaction = gConnection.BeginTransaction

            ' Parameters are matched by name, so the order of the AddWithValue calls does not
            ' matter. AddWithValue takes the SQL type from the .NET type of each value, so
            ' checkbox Booleans go as bit values.
            Dim cmdInsert As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, gConnection)


            cmdInsert.Parameters.AddWithValue("@BatchFlag", chxBatchFlag.Checked)
            ' The patient number chosen above is stored in the Password column.
            cmdInsert.Parameters.AddWithValue("@Password", PatientNumber)
            cmdInsert.Parameters.AddWithValue("@Lastname", NullIfEmpty(txtLastName.Text))
            cmdInsert.Parameters.AddWithValue("@Firstname", NullIfEmpty(txtFirstName.Text))
            cmdInsert.Parameters.AddWithValue("@Title", NullIfEmpty(txtTitle.Text))
            cmdInsert.Parameters.AddWithValue("@ProfessionID", NullIfEmpty(tbxProfession.Text))
            cmdInsert.Parameters.AddWithValue("@Work", NullIfEmpty(txtWorkPhone.Text))
            cmdInsert.Parameters.AddWithValue("@Home", NullIfEmpty(txtHomePhone.Text))
            cmdInsert.Parameters.AddWithValue("@Mobile", NullIfEmpty(txtMobilePhone.Text))
            cmdInsert.Parameters.AddWithValue("@Email", NullIfEmpty(txtEmail.Text))
            cmdInsert.Parameters.AddWithValue("@Counselling", NullIfEmpty(tbxCounselling.Text))
            cmdInsert.Parameters.AddWithValue("@Couns", NullIfEmpty(tbxCouns.Text))
            cmdInsert.Parameters.AddWithValue("@Rebate", NullIfEmpty(tbxRebate.Text))
            cmdInsert.Parameters.AddWithValue("@Rebate2", NullIfEmpty(tbxRebate2.Text))
            ' In the INSERT, columns pair with values by position, so CounsContDB receives
            ' @CostContainmentDB and CounsMOB receives @CostContainmentMOB. A column added to one
            ' list needs its parameter at the same place in the other.
            cmdInsert.Parameters.AddWithValue("@CostContainmentDB", NullIfEmpty(tbxCostContainmentDB.Text))
            cmdInsert.Parameters.AddWithValue("@CostContainmentMOB", NullIfEmpty(tbxCostContainmentMOB.Text))
            cmdInsert.Parameters.AddWithValue("@Referrer", NullIfEmpty(tbxReferrer.Text))
            ' Some date fields go through DateOrNull, while others such as ReviewDate,
            ' MedicareExpiryDate and the DVA, WorkCover and MVA dates go through NullIfEmpty, so
            ' those are sent in whatever form NullIfEmpty returns.
            cmdInsert.Parameters.AddWithValue("@ReferralDate", DateOrNull(tbxRefDate.Text))
            cmdInsert.Parameters.AddWithValue("@PaymentTypeID", NullIfEmpty(tbxPayment.Text))
            ' FundingIPIPIndicator, and AltRefNumber below, go through DecimalOrNull rather than
            ' NullIfEmpty.
            cmdInsert.Parameters.AddWithValue("@FundingIPIPIndicator", DecimalOrNull(tbxFundingIPIPIndicator.Text))
            cmdInsert.Parameters.AddWithValue("@RedMedNo", NullIfEmpty(tbxRedMedNoMedicare.Text))      'RedMedNo,

            cmdInsert.Parameters.AddWithValue("@AuthNo", NullIfEmpty(tbxAuthNo.Text))                  'AuthNo, 
            cmdInsert.Parameters.AddWithValue("@ReviewDate", NullIfEmpty(tbxReviewDate.Text))          'ReviewDate,
            cmdInsert.Parameters.AddWithValue("@MedicareNo", NullIfEmpty(tbxAuthMedicareNo.Text))      'MedicareNo,
            cmdInsert.Parameters.AddWithValue("@MedicareExpiryDate", NullIfEmpty(tbxAuthMedicareExpiry.Text))
            cmdInsert.Parameters.AddWithValue("@MedicareIndex", NullIfEmpty(tbxAuthMedicareIndex.Text))

            ' An index of 0 or -1 counts as no choice and sends DBNull. Any later item sends its
            ' Combo_Item.Item_Value. The same rule is used below for the authorisation status,
            ' consulting status, payment profile, accident company and referral type.
            If cboReferringProvider.SelectedIndex > 0 Then
                cmdInsert.Parameters.AddWithValue("@ReferrerID", CType(cboReferringProvider.SelectedItem, Combo_Item).Item_Value)
            Else
                cmdInsert.Parameters.AddWithValue("@ReferrerID", DBNull.Value)
            End If

            If ddlAuthorisationStatus.SelectedIndex > 0 Then
                cmdInsert.Parameters.AddWithValue("@AuthorisationStatus", CType(ddlAuthorisationStatus.SelectedItem, Combo_Item).Item_Value)
            Else
                cmdInsert.Parameters.AddWithValue("@AuthorisationStatus", DBNull.Value)
            End If

            cmdInsert.Parameters.AddWithValue("@DVA", NullIfEmpty(tbxDVA.Text))            'DVA,
            cmdInsert.Parameters.AddWithValue("@DVANo", NullIfEmpty(tbxDVANo.Text))          'DVANo, 
            cmdInsert.Parameters.AddWithValue("@DVAIndex", NullIfEmpty(tbxDVAIndex.Text))         'DVAIndex, 
            cmdInsert.Parameters.AddWithValue("@DVAExpiryDate", NullIfEmpty(tbxDVAExpiryDate.Text))     'DVAExpiry, 

            cmdInsert.Parameters.AddWithValue("@DVAContactNumber", NullIfEmpty(tbxDVAContact.Text))     'DVAContactNumber, 
            cmdInsert.Parameters.AddWithValue("@DVAFirstname", NullIfEmpty(tbxDVAFirstname.Text))      'DVAFirstname, 
            cmdInsert.Parameters.AddWithValue("@DVALastname", NullIfEmpty(tbxDVALastname.Text))        'DVALastname, 

            cmdInsert.Parameters.AddWithValue("@ProviderLocationID", NullIfEmpty(tbxEnteredInLocation.Text))         'ProviderLocationID, 

            cmdInsert.Parameters.AddWithValue("@FolderNo", NullIfEmpty(tbxFolderNo.Text))          'FolderNo, 

            cmdInsert.Parameters.AddWithValue("@InsCorpClassName", NullIfEmpty(tbxInsCorpClassName.Text))      'InsCorpClassName, 
            cmdInsert.Parameters.AddWithValue("@AuthNumber", NullIfEmpty(tbxAuthNumber.Text))          'AuthNumber, 
            cmdInsert.Parameters.AddWithValue("@AuthRefDate", DateOrNull(tbxAuthRefDate.Text))        'AuthRefDate, 
            cmdInsert.Parameters.AddWithValue("@AltRefNumber", DecimalOrNull(tbxAltRef.Text))            'AltRefNumber, 

            'WorkCover#, WCRefDate

            cmdInsert.Parameters.AddWithValue("@WCNumber", NullIfEmpty(tbxWorkCoverNo.Text))           'WCNumber, 
            cmdInsert.Parameters.AddWithValue("@WCRefDate", NullIfEmpty(tbxWCRefDate.Text))            'WCRefDate, 

            If ddlConsultingStatus.SelectedIndex > 0 Then
                cmdInsert.Parameters.AddWithValue("@ConsultingStatus", CType(ddlConsultingStatus.SelectedItem, Combo_Item).Item_Value)        'client status"
            Else
                cmdInsert.Parameters.AddWithValue("@ConsultingStatus", DBNull.Value)        'client status"
            End If


            'Default payment type
            If ddlPaymentProfile.SelectedIndex > 0 Then
                cmdInsert.Parameters.AddWithValue("@PaymentProfileID", CType(ddlPaymentProfile.SelectedItem, Combo_Item).Item_Value)
            Else
                cmdInsert.Parameters.AddWithValue("@PaymentProfileID", DBNull.Value)
            End If

            cmdInsert.Parameters.AddWithValue("@MVANo", NullIfEmpty(tbxMVANo.Text))        'MVANo
            cmdInsert.Parameters.AddWithValue("@MVAExpiryDate", NullIfEmpty(tbxMVAExpiryDate.Text))        'MVAExpiryDate
            cmdInsert.Parameters.AddWithValue("@MVAIndex", NullIfEmpty(tbxMVAIndex.Text))      'MVAIndex

            cmdInsert.Parameters.AddWithValue("@ScriptGPLocationID", NullIfEmpty(tbxScriptGPLocationID.Text))          'ScriptGPLocationID, 

            cmdInsert.Parameters.AddWithValue("@AccidentDate", DateOrNull(tbxDOA.Text))                   'AccidentDate
            cmdInsert.Parameters.AddWithValue("@AccidentTime", DateOrNull(tbxAccTime.Text))               'AccidentTime

            cmdInsert.Parameters.AddWithValue("@ScriptSpecialistLocationID", NullIfEmpty(tbxScriptSpecialist.Text))    'ScriptSpecialistLocationID
            ' The red-med flag comes from GetRedMedIssuedByGP rather than from the checkbox
            ' directly, so the INSERT takes its value from that function.
            cmdInsert.Parameters.AddWithValue("@RedMedIssuedByGP", GetRedMedIssuedByGP())      'RedMedIssuedByGP

            cmdInsert.Parameters.AddWithValue("@HealthInsuranceNumber", NullIfEmpty(tbxPrivateHealthFundNumber.Text))               'HealthInsuranceNumber
            cmdInsert.Parameters.AddWithValue("@AtWork", chkAtWork.Checked)                   'AtWork
            cmdInsert.Parameters.AddWithValue("@WithoutFault", chkWithoutFault.Checked)       'WithoutFault
            cmdInsert.Parameters.AddWithValue("@IsHitAndRun", chkIsHitAndRun.Checked)
            cmdInsert.Parameters.AddWithValue("@HealthInsuranceExpiry", NullIfEmpty(tbxPrivateHealthFundExpiry.Text))               '@HealthInsuranceExpiry
            If ddlAccidentCompany.SelectedIndex > 0 Then
                cmdInsert.Parameters.AddWithValue("@AccidentCompanyID", CType(ddlAccidentCompany.SelectedItem, Combo_Item).Item_Value)        'AccidentCompanyID
            Else
                cmdInsert.Parameters.AddWithValue("@AccidentCompanyID", DBNull.Value)        'AccidentCompanyID
            End If

            If ddlReferralType.SelectedIndex > 0 Then
                cmdInsert.Parameters.AddWithValue("@ReferralTypeID", CType(ddlReferralType.SelectedItem, Combo_Item).Item_Value)
            Else
                cmdInsert.Parameters.AddWithValue("@ReferralTypeID", DBNull.Value)
            End If

            ' Assigning the transaction here makes the INSERT run inside it; without this the
            ' command would be rejected while the transaction is pending.
            cmdInsert.Transaction = transaction

            ' ExecuteScalar returns the first column of the first row of the first result set. The
            ' INSERT returns no rows, so the value comes from SELECT SCOPE_IDENTITY(), the
            ' identity made in this scope. If the server issues 1234, NewPatientID becomes 1234,
            ' converted from the numeric value SCOPE_IDENTITY returns.
            NewPatientID = cmdInsert.ExecuteScalar()

            'Update Patient Status
            strSQL = "UPDATE tblPatientDetails SET PatientStatus = 'Patient', StatusComment = '', " &
                "AddressLine1 = @AddressLine1, AddressLine2 = @AddressLine2, Suburb = @Suburb, Postcode = @Postcode, State = @State, " &
                "CorrespondenceAddressLine1 = @CorrespondenceAddressLine1, CorrespondenceAddressLine2 = @CorrespondenceAddressLine2, " &
                "CorrespondenceSuburb = @CorrespondenceSuburb, CorrespondencePostcode = @CorrespondencePostcode, CorrespondenceState = @CorrespondenceState, " &
                "Gender = @Gender, LocationID = @LocationID, ClientTypeID = @ClientTypeID, TypeOfClient = @TypeOfClient, ClientType = @ClientType, " &
                "NumberhistoryScheduled = @NumberhistoryScheduled, ScheduledLocation = @ScheduledLocation, AcceptingCharges = @AcceptingCharges, " &
                "ReferrerFirstname = @ReferrerFirstname, ReferrerLastname = @ReferrerLastname, ReferrerTitle = @ReferrerTitle, ReferrerPhone = @ReferrerPhone, " &
                "DoNotPhone = @DoNotPhone, DoNotSendAccountings = @DoNotSendAccountings, DoNotSendMarketingInfo = @DoNotSendMarketingInfo, " &
                "DoNotSendSMS = @DoNotSendSMS, ReceiveMonthlySatisfactionSurvey = @ReceiveMonthlySatisfactionSurvey, " &
                "IsOHSReferral = @IsOHSReferral, RegardsTo = @RegardsTo, AtFault = @AtFault, AtFaultAgreed = @AtFaultAgreed, " &
                "SettlementReceived = @SettlementReceived, FromQBE = @FromQBE, Reversal = @Reversal, " &
                "Diagnosis = @Diagnosis, Prognosis = @Prognosis, MedicareCardName = @MedicareCardName, DVACardName = @DVACardName, " &
                "ACDNo = @ACDNo, ACDPaymentProfileID = @ACDPaymentProfileID, DNRComment = @DNRComment, " &
                "DateOfBirth = @DateOfBirth, InitialContactDate = @InitialContactDate, AppointmentDate = @AppointmentDate, " &
                "LastWorkoverCostContainmentDate = @LastWorkoverCostContainmentDate, DNRDate = @DNRDate, ACDExpiryDate = @ACDExpiryDate, " &
                "ReceivedCompleteFiles = @ReceivedCompleteFiles, ReceivedIncompleteFiles = @ReceivedIncompleteFiles, " &
                "ReceivedMedNotes = @ReceivedMedNotes, RemovedNotes = @RemovedNotes, " &
                "BrokenAppointment = @BrokenAppointment, RescheduledAppointment = @RescheduledAppointment " &
                "WHERE PatientID = @PatientID"
            ' Only the text is replaced; the insert's parameters stay in the collection beside the
            ' ones added next. Every name added for the update differs from the insert's names, so
            ' none is declared twice.
            cmdInsert.CommandText = strSQL
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            ' The WHERE clause uses the identity just read, so the update touches only the row
            ' inserted by this save, still inside the same transaction.
            cmdInsert.Parameters.AddWithValue("@PatientID", NewPatientID)
            cmdInsert.Parameters.AddWithValue("@AddressLine1", NullIfEmpty(txtAddress1.Text))
            cmdInsert.Parameters.AddWithValue("@AddressLine2", NullIfEmpty(txtAddress2.Text))
            cmdInsert.Parameters.AddWithValue("@Suburb", NullIfEmpty(txtCity.Text))
            cmdInsert.Parameters.AddWithValue("@Postcode", NullIfEmpty(txtZipCode.Text))
            cmdInsert.Parameters.AddWithValue("@State", NullIfEmpty(txtState.Text))
            cmdInsert.Parameters.AddWithValue("@CorrespondenceAddressLine1", NullIfEmpty(tbxCorrespondenceAddressLine1.Text))
            cmdInsert.Parameters.AddWithValue("@CorrespondenceAddressLine2", NullIfEmpty(tbxCorrespondenceAddressLine2.Text))
            cmdInsert.Parameters.AddWithValue("@CorrespondenceSuburb", NullIfEmpty(tbxCorrespondenceSuburb.Text))
            cmdInsert.Parameters.AddWithValue("@CorrespondencePostcode", NullIfEmpty(tbxCorrespondencePostcode.Text))
            cmdInsert.Parameters.AddWithValue("@CorrespondenceState", NullIfEmpty(tbxCorrespondenceState.Text))
            ' Gender is taken from the combo's Text rather than its selected item, so typed text
            ' is saved as well.
            cmdInsert.Parameters.AddWithValue("@Gender", NullIfEmpty(cboGender.Text))
            cmdInsert.Parameters.AddWithValue("@LocationID", NullIfEmpty(tbxLocationDesc.Text))
            cmdInsert.Parameters.AddWithValue("@ClientTypeID", NullIfEmpty(tbxClientTypeDesc.Text))
            cmdInsert.Parameters.AddWithValue("@TypeOfClient", NullIfEmpty(tbxTypeOfClient.Text))
            cmdInsert.Parameters.AddWithValue("@ClientType", NullIfEmpty(tbxClientType.Text))
            cmdInsert.Parameters.AddWithValue("@NumberhistoryScheduled", NullIfEmpty(tbxHistoryScheduled.Text))
            cmdInsert.Parameters.AddWithValue("@ScheduledLocation", NullIfEmpty(tbxScheduledLocation.Text))
            cmdInsert.Parameters.AddWithValue("@AcceptingCharges", NullIfEmpty(tbxAcceptingCharges.Text))
            cmdInsert.Parameters.AddWithValue("@ReferrerFirstname", NullIfEmpty(tbxRefFirstname.Text))
            cmdInsert.Parameters.AddWithValue("@ReferrerLastname", NullIfEmpty(tbxRefLastname.Text))
            cmdInsert.Parameters.AddWithValue("@ReferrerTitle", NullIfEmpty(tbxRefTitle.Text))
            cmdInsert.Parameters.AddWithValue("@ReferrerPhone", NullIfEmpty(tbxRefPhone.Text))
            ' The Do-not and other flag checkboxes are sent as Booleans, so an unchecked box
            ' stores False rather than NULL.
            cmdInsert.Parameters.AddWithValue("@DoNotPhone", chkDoNotPhone.Checked)
            cmdInsert.Parameters.AddWithValue("@DoNotSendAccountings", chkDoNotSendAccounts.Checked)
            cmdInsert.Parameters.AddWithValue("@DoNotSendMarketingInfo", chkDoNotSendMarketing.Checked)
            cmdInsert.Parameters.AddWithValue("@DoNotSendSMS", chkDoNotSendSMS.Checked)
            cmdInsert.Parameters.AddWithValue("@ReceiveMonthlySatisfactionSurvey", chkReceiveMonthlySatisfactionSurvey.Checked)
            cmdInsert.Parameters.AddWithValue("@IsOHSReferral", chkIsOHSReferral.Checked)
            cmdInsert.Parameters.AddWithValue("@RegardsTo", cbxRegardsTo.Checked)
            cmdInsert.Parameters.AddWithValue("@AtFault", chkAtFault.Checked)
            cmdInsert.Parameters.AddWithValue("@AtFaultAgreed", chkAtFaultAgreed.Checked)
            cmdInsert.Parameters.AddWithValue("@SettlementReceived", chkSettlementReceived.Checked)
            cmdInsert.Parameters.AddWithValue("@FromQBE", chkFromQBE.Checked)
            cmdInsert.Parameters.AddWithValue("@Reversal", chkReversal.Checked)

            cmdInsert.Parameters.AddWithValue("@Diagnosis", NullIfEmpty(tbxDiagnosis.Text))
            cmdInsert.Parameters.AddWithValue("@Prognosis", NullIfEmpty(tbxPrognosis.Text))
            cmdInsert.Parameters.AddWithValue("@MedicareCardName", NullIfEmpty(tbxMedicareCardName.Text))
            cmdInsert.Parameters.AddWithValue("@DVACardName", NullIfEmpty(tbxDVACardName.Text))
            cmdInsert.Parameters.AddWithValue("@ACDNo", NullIfEmpty(tbxACD.Text))
            cmdInsert.Parameters.AddWithValue("@ACDPaymentProfileID", NullIfEmpty(tbxACDType.Text))
            cmdInsert.Parameters.AddWithValue("@DNRComment", NullIfEmpty(tbxDNRComments.Text))

            ' Birth, contact, appointment and file-tracking dates all go through DateOrNull.
            cmdInsert.Parameters.AddWithValue("@DateOfBirth", DateOrNull(txtDOB.Text))
            cmdInsert.Parameters.AddWithValue("@InitialContactDate", DateOrNull(tbxInitialContactDate.Text))
            cmdInsert.Parameters.AddWithValue("@AppointmentDate", DateOrNull(tbxApptDate.Text))
            cmdInsert.Parameters.AddWithValue("@LastWorkoverCostContainmentDate", DateOrNull(tbxLastWorkoverCostContainmentDate.Text))
            cmdInsert.Parameters.AddWithValue("@DNRDate", DateOrNull(tbxDNRDate.Text))
            cmdInsert.Parameters.AddWithValue("@ACDExpiryDate", DateOrNull(tbxACDExpiry.Text))
            cmdInsert.Parameters.AddWithValue("@ReceivedCompleteFiles", DateOrNull(tbxReceivedCompleteFiles.Text))
            cmdInsert.Parameters.AddWithValue("@ReceivedIncompleteFiles", DateOrNull(tbxReceivedIncompleteFiles.Text))
            cmdInsert.Parameters.AddWithValue("@ReceivedMedNotes", DateOrNull(tbxReceivedMedNotes.Text))
            cmdInsert.Parameters.AddWithValue("@RemovedNotes", DateOrNull(tbxRemovedNotes.Text))
            cmdInsert.Parameters.AddWithValue("@BrokenAppointment", DateOrNull(tbxBrokenAppointment.Text))
            cmdInsert.Parameters.AddWithValue("@RescheduledAppointment", DateOrNull(tbxRescheduledAppointment.Text))

            cmdInsert.Transaction = transaction

            Dim result = cmdInsert.ExecuteScalar

            ' The commit is reached only if both statements ran without an exception. Any failure
            ' before it lands in the Catch with nothing made permanent.
            transaction.Commit()

        Catch ex As Exception
            ' The transaction is Nothing when the failure came from opening the connection or
            ' beginning the transaction; then there is no rollback to do.
            If transaction IsNot Nothing Then
                transaction.Rollback()
            End If
            Me.Cursor = Cursors.Default
            gConnection.Close()
            ' The error text from the exception is passed on through CreateErrorEMailMessage. Exit
            ' Sub then skips the audit, the list refresh and the reset of NewPatientID.
            CreateErrorEMailMessage(Me, "An error has occured while attempting to add new patient.", ex.Message, True, "")
            Exit Sub
        End Try

        'Update case log
        '----------------------------------------------------------------------------------------------------------------------------
        InsertAudit(SaveString, CaseLogString, NewPatientID)

        ' The connection stays open through InsertAudit and is closed only after it.
        gConnection.Close()

        ' This reruns the selection handler for the patient selected before the list is refilled.
        ' It does nothing when no patient is selected.
        LoadPatientDetails()


        ' The list is cleared and rebuilt so that the new patient appears in it.
        cboPatients.Items.Clear()
        FillPatientComboBox()

        With cboPatients.Items
            ' A linear search for the new identity. With NewPatientID 1234 found at position 57,
            ' SelectedIndex becomes 57, and that change raises cboPatients' SelectedIndexChanged.
            ' If no item matches, the selection is left as the refill set it.
            For intCounter = 0 To cboPatients.Items.Count - 1
                If CType(cboPatients.Items(intCounter), Combo_Item).Item_Value = NewPatientID Then
                    cboPatients.SelectedIndex = intCounter
                    Exit For
                End If
            Next
        End With

        ' Back to 0 now that the new row has been inserted and selected, matching the field's
        ' "none" value.
        NewPatientID = 0

        Me.Cursor = Cursors.Default

        Me.Refresh()

        ShowInfoMessageBox("Patient saved")

    End Sub

    ' Add Patient: the quick entry form, which adds the patient to this window's lists.
    Private Sub btnAddPatient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddPatient.Click
        ' txtSource is set to "Patient" before the form is shown. Show is modeless, so this
        ' handler returns at once while the quick form stays open.
        frmAddPatientQuick.txtSource.Text = "Patient"
        frmAddPatientQuick.Show()
    End Sub

    ' Value of the RedMedIssuedByGP column of a new patient.
    Private Function GetRedMedIssuedByGP() As Boolean
        Return chkRedMedIssuedByGP.Checked
    End Function

    ' Shows the details of the patient picked in the list again, as picking it does.
    Private Sub LoadPatientDetails()
        ' Calls the SelectedIndexChanged handler directly with empty event args. Index 0 or -1 is
        ' taken as no patient, the same rule the save uses for its combo boxes.
        If cboPatients.SelectedIndex > 0 Then cboPatients_SelectedIndexChanged(cboPatients, EventArgs.Empty)
    End Sub

    Private Sub ShowInfoMessageBox(ByVal message As String)
        ' The window's own title is used as the caption, with a single OK button and the
        ' information icon.
        MessageBox.Show(message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


End Class
