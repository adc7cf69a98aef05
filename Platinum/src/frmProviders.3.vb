Imports System.Data.SqlClient
Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    ' The affiliation saved last, and whether a previous credential check asked for a new provider.
    Private lng_ProviderID As Long
    ''' <summary>
    ''' Chooses which statement pair cmdAddAffiliation_Click builds and whether the linked items are
    ''' saved under the ID that the insert returns or under the affiliation picked in
    ''' cboAffiliation.
    ''' </summary>
    Private bln_PrevCredCheck As Boolean

    ''' <summary>
    ''' Saves the affiliation tab in one pass. It reads every field, runs one insert built from a
    ''' lookup, runs a follow-up statement keyed by an ID, and links the checked items of
    ''' clbAffiliationGeneric. When bln_PrevCredCheck is False it also adds a blank provider row. It
    ''' then resets the tab and the affiliation list. A failed insert is reported through
    ''' CreateErrorEMailMessage, and the steps after the Try still run.
    ''' </summary>
    Private Sub cmdAddAffiliation_Click()
        ' Trim strips outer spaces, so "  Acme " is stored as "Acme". Prefixing "" keeps the
        ' result a String.
        Dim str_LevelName As String = "" & Trim(txtAffiliationName.Text)
        Dim str_Address As String = "" & Trim(txtAffiliationAddress.Text)
        Dim str_State As String = "" & Trim(txtAffiliationState.Text)
        Dim str_Zip As String = "" & Trim(txtAffiliationZip.Text)
        Dim str_Phone As String = "" & Trim(txtAffiliationPhone.Text)
        Dim str_Fax As String = "" & Trim(txtAffiliationFax.Text)
        Dim str_ContactTitle As String = "" & Trim(txtAffiliationContactTitle.Text)


        Dim str_Email As String = "" & Trim(txtAffiliationEmail.Text)
        Dim str_Notes As String = "" & Trim(txtAffiliationNotes.Text)
        Dim str_AgreementType As String = "" & Trim(txtAffiliationAgreementType.Text)


        ' Check boxes go to the command as Boolean values, which AddWithValue sends as bit
        ' parameters.
        Dim bit_isActive As Boolean = chkAffiliationIsActive.Checked

        Dim str_AffiliationContractType As String = "" & Trim(txtAffiliationContractType.Text)
        Dim str_Contact As String = "" & Trim(txtAffiliationContact.Text)
        Dim str_City As String = "" & Trim(cboAffiliationCity.Text)
        Dim str_StaffRatio As String = "" & Trim(txtAffiliationStaffRatio.Text)


        Dim bit_Critic As Boolean
        Dim bit_Consumer As Boolean
        Dim bit_Traveler As Boolean
        Dim bit_Cred As Boolean
        Dim bit_NewEmployee As Boolean
        Dim bit_Reinstatement As Boolean
        Dim bit_FullPanel As Boolean
        Dim bit_SingleSource As Boolean
        Dim bit_NoECF As Boolean
        Dim bit_ECFOnly As Boolean
        Dim bit_StaffPrivilege As Boolean
        Dim bit_MedicalStaff As Boolean
        Dim bit_NoStaffPrivelege As Boolean
        Dim bit_ProviderOnly As Boolean

        ' The order of these assignments does not matter. Each flag only copies its own check box.
        bit_Critic = chkIsCritic.Checked
        bit_SingleSource = chkSingleSource.Checked
        bit_FullPanel = chkFullPanel.Checked
        bit_ProviderOnly = chkProviderOnly.Checked
        bit_Consumer = chkIsConsumer.Checked
        bit_NoECF = chkNoECF.Checked
        bit_Traveler = chkIsTraveler.Checked
        bit_ECFOnly = chkECFOnly.Checked
        bit_NewEmployee = chkIsNewEmployee.Checked
        bit_StaffPrivilege = chkStaffingPrivilege.Checked
        bit_Reinstatement = chkIsReinstatement.Checked
        bit_MedicalStaff = chkMedicalStaff.Checked
        bit_Cred = chkCred.Checked
        bit_NoStaffPrivelege = chkNoStaffingPrivilege.Checked

        ' Unlike the fields above, the combo and date texts are taken untrimmed and are passed
        ' without NullIfEmpty. A blank box reaches the command as empty text.
        Dim str_AgreementRecvd As String = cboAgreementRecvd.Text
        Dim str_ContractStatus As String = cboContractStatus.Text
        Dim str_ContractType As String = cboContractType.Text
        Dim str_ContractingOrg As String = cboContractingOrg.Text
        Dim str_ContrReqSent As String = cboContrReqSent.Text
        Dim str_AttestDueDate As String = txtAttDueDate.Text
        Dim str_SingleView As String = txtSingleView.Text
        Dim str_SingleSource As String = txtSingleSource.Text
        Dim str_NoECF As String = txtNoECF.Text
        Dim str_ECFOnly As String = txtECFOnly.Text
        Dim str_StaffPrivilege As String = txtStaffingPrivilege.Text
        Dim str_MedicalStaff As String = txtMedicalStaff.Text
        Dim str_MedicalStaffOnly As String = txtMedicalStaffOnly.Text
        Dim str_ProviderOnly As String = txtProviderOnly.Text

        Dim str_ProfEmpContrDate As String = txtProfEmpContrDate.Text
        Dim str_NoStaffPrivilegeDate As String = txtNoStaffPrivilegeDate.Text
        Dim str_AgreementRecvdDate As String = txtAgreementRecvdDate.Text
        Dim str_AppToContrDate As String = txtAppToContrDate.Text
        Dim str_ProvServOffDate As String = txtProvServOffDate.Text
        Dim str_StaffContrDate As String = txtStaffContrDate.Text
        Dim str_TDDate As String = txtTDDate.Text
        Dim str_NextLicExpirationDate As String = txtNextLicExpiration.Text
        Dim str_SupplementalDate As String = txtSupplementalDate.Text
        Dim str_ContrSignedDate As String = txtContrSignedDate.Text
        Dim str_ContrSentDate As String = txtContrSentDate.Text
        Dim str_NextLicRenewDate As String = txtNextLicRenewDate.Text
        Dim str_LastLicVerification As String = txtLastLicVerification.Text
        Dim str_SingleSiteDate As String = txtSingleSiteDate.Text


        Dim str_SQL As String = ""
        ' Casting Nothing to Combo_Item gives Nothing when no affiliation is selected. Item_Value
        ' then raises an error outside the Try, so the handler stops before any database work.
        Dim lng_AffiliationID As Long = CType(Me.cboAffiliation.SelectedItem, Combo_Item).Item_Value
        Dim str_FilterField As String = clsGeneral.DisplayFieldNameOfMaster(54497)
        ' This stays 0 and becomes the value of the placeholder item re-added to cboAffiliation at
        ' the end.
        Dim lng_NewProviderID As Long = 0

        Dim str_ProviderType As String = ""

        ' Primary is tested first. If neither radio button is checked, the level stays "" and goes
        ' through NullIfEmpty like the other text fields.
        Dim str_ProviderLevel As String = ""
        If Me.rdo_IsPrimary.Checked = True Then
            str_ProviderLevel = clsGeneral.DisplayFieldNameOfMaster(103749)
        ElseIf Me.rdo_IsSecondary.Checked = True Then
            str_ProviderLevel = clsGeneral.DisplayFieldNameOfMaster(196319)
        End If


        ' Both branches append to lookup text. With the name "Acme" and affiliation ID 42, the
        ' False branch sets str_SQL to the 199109 text followed by "Acme" and str_AddTo to the
        ' 199150 text followed by "42".
        Dim str_AddTo As String = ""
        If bln_PrevCredCheck Then
            str_SQL = clsGeneral.DisplayFieldNameOfMaster(196332) & str_LevelName
            str_AddTo = clsGeneral.DisplayFieldNameOfMaster(196375)
        Else
            str_SQL = clsGeneral.DisplayFieldNameOfMaster(199109) & str_LevelName
            str_AddTo = clsGeneral.DisplayFieldNameOfMaster(199150) & lng_AffiliationID
        End If
        ' Everything up to the follow-up statement shares one Try. If the insert throws, the
        ' follow-up is skipped, but the generic links below still run.
        Try
            ' gConnection is shared by the whole form. It is opened only when Closed, so an
            ' already open connection is reused as it is.
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            ' The parameter names come from lookups as well. They must match the names inside
            ' str_AddTo, or the command fails when executed.
            Dim scm_AddCollection As New SqlCommand(str_AddTo, gConnection)
            Dim parAddName As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(104049), NullIfEmpty(str_LevelName))
            Dim parAddAddress As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(201992), NullIfEmpty(str_Address))
            Dim parAddState As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202011), NullIfEmpty(str_State))
            Dim parAddZip As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(53011), NullIfEmpty(str_Zip))
            Dim parAddPhone As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(53022), NullIfEmpty(str_Phone))
            Dim parAddFax As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(53035), NullIfEmpty(str_Fax))
            Dim parAddIsActive As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(52903), bit_isActive)
            Dim parAddContact As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(106844), NullIfEmpty(str_Contact))
            Dim parAddContactTitle = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(106774), NullIfEmpty(str_ContactTitle))

            Dim parAddEmail As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(99999), NullIfEmpty(str_Email))
            Dim parAddNotes As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(106799), NullIfEmpty(str_Notes))
            Dim parAddAgreementType As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(106814), NullIfEmpty(str_AgreementType))
            Dim parAddContractType As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(106829), NullIfEmpty(str_AffiliationContractType))

            Dim parAddCity As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(53157), NullIfEmpty(str_City))
            Dim parAddStaffRatio As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(57787), NullIfEmpty(str_StaffRatio))
            Dim parAddStatus As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202030), NullIfEmpty(str_ProviderLevel))
            Dim parAddCritic As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202065), bit_Critic)
            Dim parAddConsumer As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202074), bit_Consumer)
            Dim parAddTraveler As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202083), bit_Traveler)
            Dim parAddNewEmployee As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202092), bit_NewEmployee)
            Dim parAddReinstatement As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202101), bit_Reinstatement)
            Dim parAddcred As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202112), bit_Cred)
            Dim parAddFullPanel As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202121), bit_FullPanel)
            ' From here the combo and date texts are bound as strings. Any conversion to a date
            ' happens on the server side.
            Dim parAddAgreementReceived As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202130), str_AgreementRecvd)
            Dim parAddContractStatus As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202151), str_ContractStatus)
            Dim parAddContractType1 As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202168), str_ContractType)
            Dim parAddContractingOrg As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202189), str_ContractingOrg)
            Dim parAddContrReqSent As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202206), str_ContrReqSent)
            Dim parAddLastProviderAttestationDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202227), str_AttestDueDate)
            Dim parAddSingleView As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202244), str_SingleView)
            Dim parAddSingleSource As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202265), str_SingleSource)

            Dim parAddNoECF As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202282), str_NoECF)

            Dim parAddECFOnly As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202303), str_ECFOnly)

            Dim parAddStaffingPrivilege As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202320), str_StaffPrivilege)

            Dim parAddMedicalStaff As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202343), str_MedicalStaff)
            Dim parAddMedicalStaffOnly As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202362), str_MedicalStaffOnly)

            Dim parAddProviderOnly As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202383), str_ProviderOnly)
            Dim parAddProfEmpContrDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202400), str_ProfEmpContrDate)
            Dim parAddNoSPong As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202433), str_NoStaffPrivilegeDate)

            Dim parAddAgreementReceivedDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202462), str_AgreementRecvdDate)
            Dim parAddAppToContrDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202495), str_AppToContrDate)
            Dim parAddProvServOffDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202524), str_ProvServOffDate)
            Dim parAddCredDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202557), str_StaffContrDate)

            Dim parAddFullPanelDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202586), str_TDDate)
            Dim parAddReinstDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202619), str_NextLicExpirationDate)

            Dim parAddNewEmpDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202648), str_SupplementalDate)
            Dim parAddTravelerDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202681), str_ContrSignedDate)

            Dim parAddConsumerDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202710), str_ContrSentDate)
            Dim parAddCriticDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202745), str_NextLicRenewDate)
            Dim parAddSingleViewDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202776), str_LastLicVerification)
            Dim parAddSingleSiteDate As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202809), str_SingleSiteDate)

            ' These flags duplicate check boxes already read above. bit_SingleSource, for example,
            ' comes from chkSingleSource.
            Dim parAddSingleSiteReq As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202838), bit_SingleSource)
            Dim parAddNoECFReq As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202859), bit_NoECF)
            Dim parAddECFOnlyReq As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202880), bit_ECFOnly)
            Dim parAddStaffingPrivilegeReq As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202901), bit_StaffPrivilege)
            Dim parAddMedicalStaffReq As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202922), bit_MedicalStaff)
            Dim parAddNoSponsor As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202945), bit_NoStaffPrivelege)
            Dim parAddProviderOnlyReq As SqlParameter = scm_AddCollection.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(202966), bit_ProviderOnly)

            ' ExecuteScalar returns the first column of the first row produced by str_AddTo. It is
            ' converted implicitly to Long and kept in the field, so udt_SaveAffiliationGeneric
            ' can use it below.
            lng_ProviderID = scm_AddCollection.ExecuteScalar()

            ' Dispose is reached only on success. After an exception the command is left for the
            ' garbage collector.
            scm_AddCollection.Dispose()

            ' The ID passed as the filter value depends on the same flag: the ID just returned, or
            ' the selected affiliation's ID.
            If bln_PrevCredCheck Then
                udtUtil_NewEntriesInGeneric(str_FilterField, str_SQL, lng_ProviderID)

            Else
                udtUtil_NewEntriesInGeneric(str_FilterField, str_SQL, lng_AffiliationID)
            End If


        Catch ex As Exception
            ' The error is reported and execution continues to the save steps below, not back to
            ' the user.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        ' This runs whether or not the Try succeeded. Without a credential check, the blank
        ' provider row and the links both use the affiliation ID.
        If bln_PrevCredCheck = False Then
            ' This runs before udtUtil_EmptyText, so the provider row is given the affiliation
            ' name still in the text box.
            udt_CreateNewEmptyProviderRecord(lng_AffiliationID)
            udt_SaveAffiliationGeneric(lng_AffiliationID)
        Else
            udt_SaveAffiliationGeneric(lng_ProviderID)
        End If

        ' Closing here means the next database helper reopens the connection through its Closed
        ' check.
        gConnection.Close()


        ' Reset so a later save cannot pick up this save's returned ID.
        lng_ProviderID = 0
        Call udtUtil_EmptyText()
        ' The list is rebuilt from scratch. Items.Add on the empty list returns 0, so the
        ' placeholder with value 0 is always first.
        Me.cboAffiliation.Items.Clear()
        str_ProviderType = clsGeneral.DisplayFieldNameOfMaster(60093)
        Dim int_AddedAlphaIndex As Integer = Me.cboAffiliation.Items.Add(New Combo_Item(lng_NewProviderID, str_ProviderType))
        ' LoadComboBox fills the remaining entries after the placeholder. Its last argument is 0.
        LoadComboBox(Me.cboAffiliation, clsGeneral.DisplayFieldNameOfMaster(141453), 0)
        ' Index 0 is the placeholder, so the box shows it rather than the affiliation just saved.
        Me.cboAffiliation.SelectedIndex = 0

        Me.tabControlNewProvider.SelectedTab = tabProviderDemographic
        Me.Refresh()

        ' The confirmation is shown even if the insert failed and was only reported by e-mail.
        FadeMessageBox(clsGeneral.DisplayFieldNameOfMaster(41343))
    End Sub

    ''' <summary>
    ''' Id is an Object so that both the affiliation ID and a returned provider ID can be passed. It
    ''' is forwarded unchanged for every checked item.
    ''' </summary>
    Private Sub udt_SaveAffiliationGeneric(ByVal Id As Object)

        Dim str_ProviderType As String = ""
        ' Only checked items are linked. With nothing checked, no statement runs. Each item must
        ' be a Combo_Item, or the cast throws.
        For Each objItem As Object In Me.clbAffiliationGeneric.CheckedItems
            Dim lng_GenericID As Long = CType(objItem, Combo_Item).Item_Value
            udtUtil_newCollections(Id, lng_GenericID)
        Next

    End Sub

    ''' <summary>
    ''' Adds one link row for an owner ID and one generic item ID, using a statement from a lookup.
    ''' It is called once per checked item, so three checked items run three separate commands on
    ''' the shared connection.
    ''' </summary>
    Private Sub udtUtil_newCollections(ByVal prmld_Id As Object, ByVal prmld_GenericID As Object)
        Dim str_Sql As String = clsGeneral.DisplayFieldNameOfMaster(102730)
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim scm_NewCollections As New SqlCommand(str_Sql, gConnection)
            ' The owner ID and the generic ID are bound as given. AddWithValue infers the SQL type
            ' from the runtime type of each boxed value.
            Dim parAffiliationID As SqlParameter = scm_NewCollections.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(102950), prmld_Id)
            Dim parGenericID As SqlParameter = scm_NewCollections.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(46849), prmld_GenericID)
            Dim parSubmit As SqlParameter = scm_NewCollections.Parameters.AddWithValue(clsGeneral.DisplayFieldNameOfMaster(102973), -657931)
            ' The scalar result is read but not used further.
            Dim newId As Object = scm_NewCollections.ExecuteScalar()

            scm_NewCollections.Dispose()

        Catch ex As System.Exception
            ' Closing here makes the next call in the loop reopen the connection through the
            ' Closed check above.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub


    ''' <summary>
    ''' Runs the statement built for a new entry, with the entry's ID under the filter field.
    ''' </summary>
    Private Sub udtUtil_NewEntriesInGeneric(ByVal filterField As String, ByVal sql As String, ByVal id As Long)
        ' Whitespace-only text counts as blank. With no statement or no field name there is
        ' nothing to run, and the method returns without touching the connection.
        If Trim(sql) = "" OrElse Trim(filterField) = "" Then Exit Sub
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim cmd As New SqlCommand(sql, gConnection)
            ' The parameter name is built from the field name. A field of "AffiliationID" becomes
            ' "@AffiliationID", and the statement must use that exact name.
            cmd.Parameters.AddWithValue("@" & filterField, id)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds a provider row under the affiliation's name, to be completed on the provider tab.
    ''' </summary>
    Private Sub udt_CreateNewEmptyProviderRecord(ByVal affiliationID As Long)
        ' The new row has only its Provider column set from the affiliation name. Its other
        ' columns get whatever the table supplies when it is filled in later on the provider tab.
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim cmd As New SqlCommand("INSERT INTO providers (Provider) VALUES (@Provider)", gConnection)
            ' The name is trimmed again here, so it matches the text the main insert received.
            cmd.Parameters.AddWithValue("@Provider", Trim(txtAffiliationName.Text))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only direct children of tabProviderDemographic are cleared. Boxes inside nested panels or
    ''' group boxes keep their text.
    ''' </summary>
    Private Sub udtUtil_EmptyText()
        For Each ctl As Control In tabProviderDemographic.Controls
            ' Only TextBox controls are matched. MaskedTextBox does not derive from TextBox, so
            ' masked fields are left as they are.
            If TypeOf ctl Is TextBox Then ctl.Text = ""
        Next
    End Sub
End Class
