' Shows one provider's stored record in the form, resets the form, and asks about saving before
' the user moves to another provider. Picking a provider in cboProvider clears the form, then
' LoadProviderInfo fills dsProvider through daProvider and copies row 0 into the controls. After
' that, ReviewGroups ticks the group lists from columns of that same row. The shared gConnection
' is opened only when needed, and each method that queries closes it afterwards. Failures go to
' CreateErrorEMailMessage instead of being thrown.
Imports System.Data.SqlClient

Partial Public Class frmProviders
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last loaded ProviderInfo table, which ReviewGroups reads after LoadProviderInfo
    ''' has filled it.
    ''' </summary>
    Private dsProvider As New DataSet
    Private daProvider As New SqlDataAdapter
    ' Set to let the next Enter of the provider list pass without the save prompt.
    Private intNoFire As Boolean

    ''' <summary>
    ''' Runs _WEB_SEL_Provider_Check for the name and converts the scalar result to Boolean. If
    ''' anything inside the Try fails, the result stays at its default of False.
    ''' </summary>
    Public Function CheckProviderName(ByVal strProvider As String) As Boolean
        Try

            Dim stpSelect As String = "_WEB_SEL_Provider_Check"

            Dim oCmd As New SqlClient.SqlCommand(stpSelect, gConnection)
            oCmd.CommandType = CommandType.StoredProcedure

            Dim oParam2 As SqlClient.SqlParameter = oCmd.Parameters.AddWithValue("@Provider", strProvider)

            ' The connection is opened only when it is Closed, so a connection that is already
            ' open is reused as it is.
            If gConnection.State = ConnectionState.Closed Then oCmd.Connection.Open()

            CheckProviderName = oCmd.ExecuteScalar()

            oCmd = Nothing

        Catch ex As Exception

            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")

        End Try

        ' This sits outside the Try, so the connection is closed after both success and failure.
        gConnection.Close()

    End Function

    ''' <summary>
    ''' Only the date pickers in Panel2 and the text and masked boxes in Panel1 are blanked. Check
    ''' boxes and other panels keep their values until LoadProviderInfo overwrites them.
    ''' </summary>
    Private Sub ClearProviderForm()

        For Each ctl As Control In Panel2.Controls

            ' Date pickers are reset to blank text, as the form's load does (a picker takes no mask text).
            If TypeOf ctl Is DateTimePicker Then
                ctl.Text = ""
            End If

        Next

        For Each ctl As Control In Panel1.Controls

            If TypeOf ctl Is TextBox Then
                ctl.Text = ""
            ElseIf TypeOf ctl Is MaskedTextBox Then
                ctl.Text = ""
            End If

        Next

        ' Every group starts ticked. ReviewGroups later changes only the items that have a
        ' non-null column of the same name.
        For intIndex As Integer = 0 To clbProviderGroups.Items.Count - 1
            clbProviderGroups.SetItemChecked(intIndex, True)
        Next

        rbLocationNA.Checked = True
        rbProfessional.Checked = True
        cboPayer.Items.Clear()

    End Sub

    ''' <summary>
    ''' Runs when the provider list gains focus, before the user can pick a different provider. A
    ''' dirty form is either saved or discarded here.
    ''' </summary>
    Private Sub cboProvider_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProvider.Enter

        Dim strMsg As Object

        ' The flag lasts for a single Enter and is reset as soon as it is used.
        If intNoFire = True Then
            intNoFire = False
            Exit Sub
        End If

        If ProviderDirty() Then

            strMsg = MsgBox("The current provider has unsaved changes. Do you want to save them?", MsgBoxStyle.YesNo, "Provider Change")

            If strMsg = MsgBoxResult.Yes Then
                Call btnSaveProvider_Click(Me, e)
            Else
                Call ClearProviderForm()
                ' If the index actually changes, this raises SelectedIndexChanged, which clears
                ' the form again and loads the provider for item 0.
                cboProvider.SelectedIndex = 0
            End If

        End If

    End Sub

    ''' <summary>
    ''' Clearing comes before loading so that any field the row does not set keeps its default. The
    ''' groups are reviewed only when a real provider is chosen. Moving focus to the name box takes
    ''' it away from cboProvider, so the next Enter runs the dirty check again.
    ''' </summary>
    Private Sub cboProvider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProvider.SelectedIndexChanged

        Call ClearProviderForm()
        Call LoadProviderInfo()

        If Not cboProvider.Text = "Select a Provider" Then
            ReviewProviderGroups()
            ReviewTransactionGroups()
        End If

        Me.txtProviderName.Focus()

    End Sub

    Private Sub LoadProviderInfo()

        Dim strProvider As String = ""

        ' The selected item must be a Combo_Item. Its Item_Value is sent as @ProvID.
        Dim intProvID As Long = CLng(CType(cboProvider.SelectedItem, Combo_Item).Item_Value)

        Dim prvName As String = ""

        ' Rows from the previous provider are removed so that Fill does not merge them with the
        ' new ones.
        dsProvider.Clear()
        dsProvider.Dispose()
        daProvider.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' A new command is built on every call, so @ProvID is added to a fresh parameter
        ' collection and does not pile up.
        daProvider.SelectCommand = New SqlClient.SqlCommand("_WEB_SEL_ProviderInfo", gConnection)

        Try

            If Not gConnection.State = ConnectionState.Open Then gConnection.Open()

            daProvider.SelectCommand.CommandType = CommandType.StoredProcedure
            Dim getVal As SqlParameter = daProvider.SelectCommand.Parameters.AddWithValue("@ProvID", intProvID)
            daProvider.Fill(dsProvider, "ProviderInfo")

        Catch ex As Exception
            ' On failure the method leaves before touching any control, so the form stays in its
            ' cleared state.
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try
        daProvider.Dispose()
        gConnection.Close()

        With dsProvider.Tables("ProviderInfo")

            ' When no row comes back, the form keeps the defaults set by ClearProviderForm.
            If .Rows.Count > 0 Then

                Me.txtProviderName.Text = "" + .Rows(0).Item("Provider")
                Me.txtAddress.Text = "" + .Rows(0).Item("Address")
                Me.txtCity.Text = "" + .Rows(0).Item("City")
                Me.txtPayer.Text = "" + .Rows(0).Item("Payer")

                Dim strCas1 As String = ""
                Dim strCas2 As String = ""
                Dim strCas3 As String = ""
                Dim strCas4 As String = ""
                Dim strCity As String = ""

                strProvider = "" + .Rows(0).Item("Payor")
                prvName = "" + .Rows(0).Item("PayerName")
                strCas1 = "" + .Rows(0).Item("Casenum1")
                strCas2 = "" + .Rows(0).Item("Casenum2")
                strCas3 = "" + .Rows(0).Item("Casenum3")
                strCas4 = "" + .Rows(0).Item("Casenum4")
                strCity = "" + .Rows(0).Item("State")


                txtCase1.Text = strCas1
                txtCase2.Text = strCas2
                txtCase3.Text = strCas3
                txtCase4.Text = strCas4
                cboState.Text = strCity

                Me.cbNPI.Text = "" + .Rows(0).Item("NPI")

                Me.rbLocationNA.Checked = .Rows(0).Item("LocationNA")

                Me.txtNote.Text = prvName

                ' The payer list is loaded only when the payer name is not blank. That load
                ' overwrites the txtPayer value set above with the ID of the last matching
                ' insurer. A blank name empties both the list and txtPayer.
                If Not Trim(txtNote.Text) = "" Then

                    Call LoadComboBoxWithPayersByName(cboPayer, txtPayer, Me.txtNote.Text)

                Else
                    Me.cboPayer.Items.Clear()
                    Me.txtPayer.Text = ""
                End If

                ' This is set after the list is filled, so the stored Payor text shows even when
                ' it is not among the list items.
                Me.cboPayer.Text = strProvider

                Me.txtAcceptsAssignment.Text = "" + .Rows(0).Item("AcceptsAssignment")
                Me.txtLicense.Text = "" + .Rows(0).Item("License")

                ' Any other ProviderType value leaves the Professional default from
                ' ClearProviderForm in place.
                Select Case .Rows(0).Item("ProviderType")
                    Case "Professional"
                        Me.rbProfessional.Checked = True
                    Case "Facility"
                        Me.rbFacility.Checked = True
                End Select

                Me.cbFLBC.Checked = .Rows(0).Item("FLBC")
                Me.cbTerm.Checked = .Rows(0).Item("Termed")
                Me.cbGroup.Checked = .Rows(0).Item("Group")
                Me.cbDirect.Checked = .Rows(0).Item("Direct")
                Me.cbPS.Checked = .Rows(0).Item("POS")
                Me.cbOP.Checked = .Rows(0).Item("Other")
                Me.cbSNF.Checked = .Rows(0).Item("SNF")

                Me.cbMC.Checked = .Rows(0).Item("MediCal")
                Me.cbTri.Checked = .Rows(0).Item("Tricare")
                Me.cbHMO.Checked = .Rows(0).Item("HMO")
                Me.cbMed.Checked = .Rows(0).Item("Medicare")
                Me.cbCM.Checked = .Rows(0).Item("CarvedOut")
                Me.cbPPO.Checked = .Rows(0).Item("PPO")
                Me.cbOth.Checked = .Rows(0).Item("Misc")

                Me.cbTaxonomy.Text = .Rows(0).Item("TaxonomyCode")
                Me.txtLicLevel.Text = .Rows(0).Item("Level")

                Me.txtModNum.Text = .Rows(0).Item("ModifierNum")

                Me.txtPhone.Text = .Rows(0).Item("Phone")
                Me.txtFax.Text = .Rows(0).Item("Fax")

                Me.txtPrevID.Text = .Rows(0).Item("LastID")
                Me.txtPrevName.Text = .Rows(0).Item("LastName")
                Me.txtPrevFirm.Text = .Rows(0).Item("LastFirm")
                Me.txtPrevPhone.Text = .Rows(0).Item("LastPhone")

                Me.txtPrevAddress.Text = .Rows(0).Item("LastAddress1")
                Me.txtPrevCityStZip.Text = .Rows(0).Item("LastAddress2")

                Me.txtContact.Text = .Rows(0).Item("Contact")
                Me.txtEmail.Text = .Rows(0).Item("Email")
                Me.txtWebsite.Text = .Rows(0).Item("Website")
                Me.txtTaxID.Text = .Rows(0).Item("TaxID")
                Me.txtMedicareID.Text = .Rows(0).Item("MedicareID")
                Me.txtMediCalID.Text = .Rows(0).Item("MediCalID")
                Me.txtUPIN.Text = .Rows(0).Item("UPIN")
                Me.txtBillName.Text = .Rows(0).Item("BillName")
                Me.txtBillAddress.Text = .Rows(0).Item("BillAddress")
                Me.txtBillCityStZip.Text = .Rows(0).Item("BillCityStZip")
                Me.txtBillPhone.Text = .Rows(0).Item("BillPhone")
                Me.txtBillFax.Text = .Rows(0).Item("BillFax")
                Me.txtOfficeHours.Text = .Rows(0).Item("OfficeHours")
                Me.txtContactPhone.Text = .Rows(0).Item("ContactPhone")
                Me.txtContactEmail.Text = .Rows(0).Item("ContactEmail")
                Me.txtComments.Text = .Rows(0).Item("Comments")
                Me.txtSpecialty.Text = .Rows(0).Item("Specialty")

            End If
        End With

    End Sub


    Private Sub ReviewProviderGroups()
        ReviewGroups(clbProviderGroups)
    End Sub

    ''' <summary>
    ''' clbAffiliationGeneric is reviewed against the same provider row.
    ''' </summary>
    Private Sub ReviewTransactionGroups()
        ReviewGroups(clbAffiliationGeneric)
    End Sub

    ''' <summary>
    ''' Ticks each group that the loaded provider row marks True in the column of the group's name.
    ''' </summary>
    Private Sub ReviewGroups(ByVal lst As CheckedListBox)
        ' If nothing has been loaded yet, or the load failed or found no row, the lists keep their
        ' current ticks.
        If dsProvider.Tables("ProviderInfo") Is Nothing OrElse dsProvider.Tables("ProviderInfo").Rows.Count = 0 Then Exit Sub
        Dim row As DataRow = dsProvider.Tables("ProviderInfo").Rows(0)
        For i As Integer = 0 To lst.Items.Count - 1
            Dim col As String = lst.Items(i).ToString
            ' The item's text is used as the column name. An item with no matching column, or with
            ' a null value, keeps its tick.
            If row.Table.Columns.Contains(col) AndAlso Not IsDBNull(row(col)) Then lst.SetItemChecked(i, CBool(row(col)))
        Next
    End Sub

    ''' <summary>
    ''' Lists the insurance companies whose name starts with the text given and shows the payer ID.
    ''' </summary>
    Private Sub LoadComboBoxWithPayersByName(ByVal cbo As ComboBox, ByVal txtPayerID As TextBox, ByVal payerName As String)
        cbo.Items.Clear()
        Dim cmd As New SqlCommand("SELECT tblInsuranceCo, insco_payer_id FROM tblInsuranceCo WHERE tblInsuranceCo LIKE @name", gConnection)
        ' Adding "%" turns the name into a prefix match for LIKE. For example, "Blue" matches
        ' every insurer name that begins with "Blue".
        cmd.Parameters.AddWithValue("@name", payerName & "%")
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim reader As SqlDataReader = cmd.ExecuteReader
            While reader.Read
                cbo.Items.Add("" & reader.GetValue(0))
                ' This is overwritten for each row, so with two matches it ends up with the second
                ' row's ID. With no matches it keeps its earlier text.
                txtPayerID.Text = "" & reader.GetValue(1)
            End While
            reader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This runs after both the success path and the Catch, so the shared connection is left
        ' closed.
        gConnection.Close()
    End Sub
End Class
