' Loads the record of the user chosen in cboUsers and copies it into the form's many user-detail
' controls. LoadUserInfo reads the selected item's Item_Value, runs a stored procedure through the
' form-level adapter adpUserInfo on the shared gConnection, and fills two form-level datasets from
' it. The first row of the dtsUserInfo table then drives text boxes, check boxes, radio buttons
' and two office combos. Before each office combo gets its text, LoadOffices fills it from the
' login text. Two encrypted columns are decoded with the shared gEncryptionKey, and exceptions
' inside the Try go to CreateErrorEMailMessage.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports System.Data.OleDb
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraScheduler

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " ผู้ใช้"
    ''' <summary>
    ''' Only the first returned row is used. If the query returns no rows, no control is touched, so
    ''' the boxes keep the values of the previously shown user.
    ''' </summary>
    Private Sub LoadUserInfo()
        Dim UserID As Long
        ' A Combo_Item must be selected. This runs before the Try, so a failure to read its Item_Value
        ' goes to the caller instead of the error message box.
        UserID = CType(cboUsers.SelectedItem, Combo_Item).Item_Value

        Dim oSecurity As New clsSecurity


        ' Both datasets are cleared before the fills so rows from the user shown earlier are not
        ' merged with this user's rows.
        Me.dtsUserInfo.Clear()
        Me.dtsUserInfo.Dispose()
        Me.dtsTempalateUsers.Clear()
        Me.dtsTempalateUsers.Dispose()


        ' AddWithKey makes Fill bring primary key information into the tables it creates, so a
        ' refilled row with the same key updates the existing row instead of being added twice.
        Me.adpUserInfo.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' The command text is a stored procedure name looked up by GetResourceString, and the
        ' command is tied to the shared gConnection.
        Me.adpUserInfo.SelectCommand = New SqlClient.SqlCommand(GetResourceString(143748), gConnection)

        Try
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()

            Me.adpUserInfo.SelectCommand.CommandType = CommandType.StoredProcedure
            ' The procedure takes this single parameter, whose name also comes from the resource
            ' strings, with the selected user's id as its value.
            Me.adpUserInfo.SelectCommand.Parameters.AddWithValue(GetResourceString(823), UserID)
            ' The same command runs twice. Each Fill re-executes the procedure, first into
            ' dtsUserInfo and then into dtsTempalateUsers, each under its own table name. Fill
            ' returns the number of rows it added or refreshed.
            Dim intRtn As Integer = Me.adpUserInfo.Fill(Me.dtsUserInfo, GetResourceString(116002))
            Dim intRtn2 As Integer = Me.adpUserInfo.Fill(Me.dtsTempalateUsers, GetResourceString(143799))
            Me.adpUserInfo.Dispose()

            gConnection.Close()

            ' All reads below use the table filled by the first Fill and look only at row 0. Any
            ' further rows are ignored.
            With Me.dtsUserInfo.Tables(GetResourceString(116002))
                If .Rows.Count > 0 Then


                    ' A null value in this column is mapped to False.
                    chkEnabledPerm.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(5872))), .Rows(0)(GetResourceString(5872)), False)
                    ' Prefixing "" makes the value a string, and a DBNull column becomes an empty
                    ' string. The plain text boxes in this block all use this pattern.
                    txtEngName.Text = "" & .Rows(0)(GetResourceString(136667))
                    txtENG_FName.Text = "" & .Rows(0)(GetResourceString(136650))
                    txtAccount.Text = "" & .Rows(0)(GetResourceString(51647))
                    txtCusUserID.Text = "" & .Rows(0)(GetResourceString(8665))
                    txtLogins.Text = "" & .Rows(0)(GetResourceString(51408))
                    If Trim(txtLogins.Text) <> "" Then
                        LoadOffices(cboCusOffice, txtCusOffice, txtLogins.Text)
                    Else
                        cboCusOffice.Items.Clear()
                        txtCusOffice.Text = ""
                    End If
                    ' Both assignments overwrite whatever LoadOffices left in the combo text and
                    ' the office box, so the stored values always win.
                    cboCusOffice.Text = "" & .Rows(0)(GetResourceString(51510))
                    txtCusOffice.Text = "" & .Rows(0)(GetResourceString(99000))
                    txtCusOfficeCode.Text = "" & .Rows(0)(GetResourceString(143838))
                    txtCusDivision.Text = "" & .Rows(0)(GetResourceString(143857))
                    txtCusDeparment.Text = "" & .Rows(0)(GetResourceString(143876))
                    txtCusSection.Text = "" & .Rows(0)(GetResourceString(143895))
                    txtCusUnit.Text = "" & .Rows(0)(GetResourceString(143914))
                    txtLogPosition.Text = "" & .Rows(0)(GetResourceString(99114))
                    txtCusSuperiorPosition.Text = "" & .Rows(0)(GetResourceString(143941))
                    txtCusSuperior.Text = "" & .Rows(0)(GetResourceString(8882))
                    txtRelationship.Text = "" & .Rows(0)(GetResourceString(8803))

                    ' A date column is shown only when it is not null and IsDate accepts it, and
                    ' it is then formatted with the resource format pattern. Otherwise the box is
                    ' blank. Every formatted date box below follows this rule with the same
                    ' pattern.
                    If Not IsDBNull(.Rows(0)(GetResourceString(8906))) And IsDate(.Rows(0)(GetResourceString(8906))) Then
                        txtDOB.Text = Format(.Rows(0)(GetResourceString(8906)), GetResourceString(143962))
                    Else
                        txtDOB.Text = ""
                    End If

                    txtNationality.Text = "" & .Rows(0)(GetResourceString(143983))
                    txtMartial.Text = "" & .Rows(0)(GetResourceString(8893))

                    ' Only non-null values are decrypted, with gEncryptionKey. A null column gives
                    ' an empty box, and an empty string is still passed to DecryptString.
                    If Not IsDBNull(.Rows(0)(GetResourceString(128571))) Then
                        txtPassportNo.Text = clsSecurity.DecryptString(.Rows(0)(GetResourceString(128571)), gEncryptionKey)
                    Else
                        txtPassportNo.Text = ""
                    End If

                    ' Unlike the formatted dates, this value is copied as its default string form
                    ' with no date check or formatting.
                    txtPassportExp.Text = "" & .Rows(0)(GetResourceString(21764))
                    txtPassportPlace.Text = "" & .Rows(0)(GetResourceString(144002))
                    txtPassPort_Country.Text = "" & .Rows(0)(GetResourceString(21777))
                    txtProbation.Text = "" & .Rows(0)(GetResourceString(144025))
                    txtTotalWorking.Text = "" & .Rows(0)(GetResourceString(128354))
                    txtWorkingLocation.Text = "" & .Rows(0)(GetResourceString(144048))
                    txtCountryCode.Text = "" & .Rows(0)(GetResourceString(8648))
                    txtPhoneExt.Text = "" & .Rows(0)(GetResourceString(144077))
                    txtCostCenter.Text = "" & .Rows(0)(GetResourceString(21790))
                    txtEmpTeam.Text = "" & .Rows(0)(GetResourceString(144112))
                    txtCusLevel.Text = "" & .Rows(0)(GetResourceString(144145))
                    txtRemark.Text = "" & .Rows(0)(GetResourceString(144176))
                    txtCusAddresses.Text = "" & .Rows(0)(GetResourceString(144195))
                    txtCusCity.Text = "" & .Rows(0)(GetResourceString(144224))
                    txtBE.Text = "" & .Rows(0)(GetResourceString(144257))


                    ' This repeats the office loading used for cboCusOffice, with the same login
                    ' text, for the second office combo and box.
                    If Trim(txtLogins.Text) <> "" Then
                        LoadOffices(cboEng_Office, txtEng_Office, txtLogins.Text)
                    Else
                        cboEng_Office.Items.Clear()
                        txtEng_Office.Text = ""
                    End If

                    cboEng_Office.Text = "" & .Rows(0)(GetResourceString(144278))
                    txtEng_Office.Text = "" & .Rows(0)(GetResourceString(144301))

                    txtEng_ID.Text = "" & .Rows(0)(GetResourceString(144326))
                    txtEng_Depart.Text = "" & .Rows(0)(GetResourceString(144359))

                    ' The effective date uses the same null and IsDate check and the same format
                    ' pattern as the other date boxes.
                    If Not IsDBNull(.Rows(0)(GetResourceString(144392))) And IsDate(.Rows(0)(GetResourceString(144392))) Then
                        txtEng_EffDate.Text = Format(.Rows(0)(GetResourceString(144392)), GetResourceString(143962))
                    Else
                        txtEng_EffDate.Text = ""
                    End If

                    ' This second encrypted column is decoded with the same gEncryptionKey as the
                    ' passport number. A null column leaves the box empty.
                    If Not IsDBNull(.Rows(0)(GetResourceString(144429))) Then
                        txtEng_MainKey.Text = clsSecurity.DecryptString(.Rows(0)(GetResourceString(144429)), gEncryptionKey)
                    Else
                        txtEng_MainKey.Text = ""
                    End If


                    txtEng_SuperiorPosit.Text = "" & .Rows(0)(GetResourceString(144450))
                    txtENG_Superior.Text = "" & .Rows(0)(GetResourceString(144477))
                    txtEng_Assistant.Text = "" & .Rows(0)(GetResourceString(144496))
                    txtENG_AssPos.Text = "" & .Rows(0)(GetResourceString(144543))
                    txtEng_Class.Text = "" & .Rows(0)(GetResourceString(21884))
                    txtENG_exper.Text = "" & .Rows(0)(GetResourceString(144594))
                    ' The join date is copied as plain text without the IsDate check or
                    ' formatting.
                    txtEng_JoinDate.Text = "" & .Rows(0)(GetResourceString(21909))
                    txtEng_EmpType.Text = "" & .Rows(0)(GetResourceString(144623))


                    ' The value is shown only when it is not null and IsNumeric accepts it, and it
                    ' reaches the Text property through implicit string conversion. A non-numeric
                    ' value blanks the box.
                    If Not IsDBNull(.Rows(0)(GetResourceString(21819))) And IsNumeric(.Rows(0)(GetResourceString(21819))) Then
                        txtEng_WTROne.Text = .Rows(0)(GetResourceString(21819))
                    Else
                        txtEng_WTROne.Text = ""
                    End If


                    ' Same numeric check as the box above, applied to the second value.
                    If Not IsDBNull(.Rows(0)(GetResourceString(21830))) And IsNumeric(.Rows(0)(GetResourceString(21830))) Then
                        txtEng_WTRTow.Text = .Rows(0)(GetResourceString(21830))
                    Else
                        txtEng_WTRTow.Text = ""
                    End If



                    txtEng_remark.Text = "" & .Rows(0)(GetResourceString(144654))
                    ' A null column is treated as 0. The values 0 to 3 each check one of four
                    ' radio buttons, and any other value falls back to the same button as 0. For
                    ' example, a stored 2 checks radEng_MU, and a stored 7 checks radEng_NV.
                    Select Case IIf(IsDBNull(.Rows(0)(GetResourceString(144687))), 0, .Rows(0)(GetResourceString(144687)))
                        Case 0
                            radEng_NV.Checked = True
                        Case 1
                            radEng_U.Checked = True
                        Case 2
                            radEng_MU.Checked = True
                        Case 3
                            radEng_GY.Checked = True
                        Case Else
                            radEng_NV.Checked = True
                    End Select

                    txtLogName.Text = "" & .Rows(0)(GetResourceString(26643))
                    ' Like the flag above and the checkboxes further down, a null value in these
                    ' three flags is mapped to False.
                    Me.ckbEnableAddPob.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(144726))), .Rows(0)(GetResourceString(144726)), False)
                    Me.ckbEnableEditPob.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(144753))), .Rows(0)(GetResourceString(144753)), False)
                    Me.ckbEnable_DelPob.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(144782))), .Rows(0)(GetResourceString(144782)), False)
                    ' From here the text boxes again use the "" & pattern, so null columns show as
                    ' empty strings.
                    Me.txtProciency_Level.Text = "" & .Rows(0)(GetResourceString(144807))
                    Me.txtDriver_License.Text = "" & .Rows(0)(GetResourceString(144826))
                    Me.txtCompany_ID.Text = "" & .Rows(0)(GetResourceString(143013))
                    Me.txtSubdepartment_ID.Text = "" & .Rows(0)(GetResourceString(143020))
                    Me.txtSite_ID.Text = "" & .Rows(0)(GetResourceString(143027))
                    Me.txtManuntenance_Category.Text = "" & .Rows(0)(GetResourceString(143034))
                    Me.txtWarehouse_ID.Text = "" & .Rows(0)(GetResourceString(143041))
                    Me.txtLabour_Mark.Text = "" & .Rows(0)(GetResourceString(143048))
                    Me.txtCheck_1.Text = "" & .Rows(0)(GetResourceString(143055))
                    Me.txtCheck_2.Text = "" & .Rows(0)(GetResourceString(143062))
                    Me.txtCheck_3.Text = "" & .Rows(0)(GetResourceString(143069))
                    Me.txtCheck_4.Text = "" & .Rows(0)(GetResourceString(143076))
                    Me.txtCheck_5.Text = "" & .Rows(0)(GetResourceString(143085))
                    Me.txtCheck_6.Text = "" & .Rows(0)(GetResourceString(143094))
                    Me.txtCheck_7.Text = "" & .Rows(0)(GetResourceString(143103))
                    Me.txtCheck_8.Text = "" & .Rows(0)(GetResourceString(143112))
                    Me.txtCheck_9.Text = "" & .Rows(0)(GetResourceString(143121))
                    Me.txtCheck_10.Text = "" & .Rows(0)(GetResourceString(143130))
                    Me.txtCheck_11.Text = "" & .Rows(0)(GetResourceString(143139))
                    Me.txtCheck_12.Text = "" & .Rows(0)(GetResourceString(143148))
                    Me.txtCheck_13.Text = "" & .Rows(0)(GetResourceString(143157))
                    Me.txtCheck_14.Text = "" & .Rows(0)(GetResourceString(143166))
                    Me.txtCheck_15.Text = "" & .Rows(0)(GetResourceString(143175))
                    Me.txtCheck_16.Text = "" & .Rows(0)(GetResourceString(143188))
                    ' These check boxes use the same rule: a null column leaves the box unchecked,
                    ' and otherwise the stored value sets Checked.
                    Me.chk_IE.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135583))), .Rows(0)(GetResourceString(135583)), False)
                    Me.chk_IM.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135559))), .Rows(0)(GetResourceString(135559)), False)
                    Me.chk_II.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135535))), .Rows(0)(GetResourceString(135535)), False)
                    Me.chk_PriInspector.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135511))), .Rows(0)(GetResourceString(135511)), False)
                    Me.chk_ChiInspector.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135487))), .Rows(0)(GetResourceString(135487)), False)
                    Me.chk_GS.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135463))), .Rows(0)(GetResourceString(135463)), False)

                    Me.chk_NDT.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135439))), .Rows(0)(GetResourceString(135439)), False)
                    Me.chk_EChanical.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135415))), .Rows(0)(GetResourceString(135415)), False)
                    Me.chk_CHeManager.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135391))), .Rows(0)(GetResourceString(135391)), False)
                    Me.chk_ICHeManager.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(135363))), .Rows(0)(GetResourceString(135363)), False)
                    Me.chk_IK.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(129199))), .Rows(0)(GetResourceString(129199)), False)
                    Me.chk_AO.Checked = IIf(Not IsDBNull(.Rows(0)(GetResourceString(129076))), .Rows(0)(GetResourceString(129076)), False)
                    ' These boxes are filled as plain text, with no date or number checks.
                    Me.txtCarExp.Text = "" & .Rows(0)(GetResourceString(143201))
                    Me.txtCarInsurance.Text = "" & .Rows(0)(GetResourceString(143212))
                    Me.txtCarMTL.Text = "" & .Rows(0)(GetResourceString(143223))
                    Me.txtInsBk.Text = "" & .Rows(0)(GetResourceString(143234))
                    Me.txtLinCSS.Text = "" & .Rows(0)(GetResourceString(143245))
                    Me.txtMTLBk.Text = "" & .Rows(0)(GetResourceString(143256))
                    Me.txtCSSPaid.Text = "" & .Rows(0)(GetResourceString(143267))

                    ' Each of the following date boxes uses the shared rule of a null and IsDate
                    ' check, then formatting with the common pattern. An unreadable value blanks
                    ' the box rather than raising an error.
                    If Not IsDBNull(.Rows(0)(GetResourceString(136103))) And IsDate(.Rows(0)(GetResourceString(136103))) Then
                        Me.txtClose_Out.Text = Format(.Rows(0)(GetResourceString(136103)), GetResourceString(143962))
                    Else
                        Me.txtClose_Out.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135969))) And IsDate(.Rows(0)(GetResourceString(135969))) Then
                        Me.txtLIS.Text = Format(.Rows(0)(GetResourceString(135969)), GetResourceString(143962))
                    Else
                        Me.txtLIS.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135928))) And IsDate(.Rows(0)(GetResourceString(135928))) Then
                        Me.txtPost_Invest.Text = Format(.Rows(0)(GetResourceString(135928)), GetResourceString(143962))
                    Else
                        Me.txtPost_Invest.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135887))) And IsDate(.Rows(0)(GetResourceString(135887))) Then
                        Me.txtMidCom.Text = Format(.Rows(0)(GetResourceString(135887)), GetResourceString(143962))
                    Else
                        Me.txtMidCom.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135846))) And IsDate(.Rows(0)(GetResourceString(135846))) Then
                        Me.txtReInves.Text = Format(.Rows(0)(GetResourceString(135846)), GetResourceString(143962))
                    Else
                        Me.txtReInves.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135805))) And IsDate(.Rows(0)(GetResourceString(135805))) Then
                        Me.txtPreAss.Text = Format(.Rows(0)(GetResourceString(135805)), GetResourceString(143962))
                    Else
                        Me.txtPreAss.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135764))) And IsDate(.Rows(0)(GetResourceString(135764))) Then
                        Me.txtPrCom.Text = Format(.Rows(0)(GetResourceString(135764)), GetResourceString(143962))
                    Else
                        Me.txtPrCom.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135723))) And IsDate(.Rows(0)(GetResourceString(135723))) Then
                        Me.txtMidAss.Text = Format(.Rows(0)(GetResourceString(135723)), GetResourceString(143962))
                    Else
                        Me.txtMidAss.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(135682))) And IsDate(.Rows(0)(GetResourceString(135682))) Then
                        Me.txtReDuAss.Text = Format(.Rows(0)(GetResourceString(135682)), GetResourceString(143962))
                    Else
                        Me.txtReDuAss.Text = ""
                    End If


                    ' The formatted dates continue with the same check and pattern.
                    If Not IsDBNull(.Rows(0)(GetResourceString(135639))) And IsDate(.Rows(0)(GetResourceString(135639))) Then
                        Me.txtPostDu.Text = Format(.Rows(0)(GetResourceString(135639)), GetResourceString(143962))
                    Else
                        Me.txtPostDu.Text = ""
                    End If

                    ' The last two date boxes follow the same rule.
                    If Not IsDBNull(.Rows(0)(GetResourceString(129306))) And IsDate(.Rows(0)(GetResourceString(129306))) Then
                        Me.txtEnDuty.Text = Format(.Rows(0)(GetResourceString(129306)), GetResourceString(143962))
                    Else
                        Me.txtEnDuty.Text = ""
                    End If

                    If Not IsDBNull(.Rows(0)(GetResourceString(129259))) And IsDate(.Rows(0)(GetResourceString(129259))) Then
                        Me.txtExDuty.Text = Format(.Rows(0)(GetResourceString(129259)), GetResourceString(143962))
                    Else
                        Me.txtExDuty.Text = ""
                    End If

                End If
            End With
        Catch oEx As Exception
            ' Any exception raised inside the Try, from opening the connection through filling the
            ' controls, is passed to CreateErrorEMailMessage with this form, a resource message
            ' and the exception's text. Controls already assigned before the failure keep their
            ' new values.
            CreateErrorEMailMessage(Me, GetResourceString(144863), oEx.Message, True, "")
        End Try
    End Sub
#End Region

End Class
