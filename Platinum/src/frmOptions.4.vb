' Part of an options form that copies the values of its checkboxes, radio buttons, pickers, combos
' and text boxes into the first row of the settings table held in setsDS and writes that row back
' through setsDA over the shared gConnection. SaveSettings first fills the row between BeginEdit
' and EndEdit, then builds an audit text and an update statement from the changed DataSet, runs
' the update and records the audit. The audit and the statement must be built after the row is
' edited and before the adapter's Update runs. On a successful save it disposes the adapter and
' the DataSet and closes the connection.
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must already hold TableName with at least one row before SaveSettings runs, because the save
    ''' edits Rows(0) of it.
    ''' </summary>
    Private setsDS As DataSet
    ''' <summary>
    ''' Its UpdateCommand is replaced on each save with a command that carries the statement built
    ''' from setsDS.
    ''' </summary>
    Private setsDA As SqlClient.SqlDataAdapter

    Friend WithEvents rdoArray As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSurea As System.Windows.Forms.RadioButton
    Friend WithEvents mtxtTimeStart_Surea As System.Windows.Forms.DateTimePicker
    Friend WithEvents mtxtTimeStart_Cash As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbServiceChargePercentageToApply As System.Windows.Forms.ComboBox
    Friend WithEvents mtxtTimeEnd_Cash As System.Windows.Forms.DateTimePicker
    Friend WithEvents mtxtTimeEnd_Surea As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkPostAfterClosing As System.Windows.Forms.CheckBox
    Friend WithEvents chkDenyIfBalanceNegative As System.Windows.Forms.CheckBox
    Friend WithEvents chkPurchaseDiscountWarning As System.Windows.Forms.CheckBox
    Friend WithEvents cmbVATFraction As System.Windows.Forms.ComboBox
    Friend WithEvents chkRoundFractions As System.Windows.Forms.CheckBox
    Friend WithEvents cmbRoundFractions As System.Windows.Forms.ComboBox
    Friend WithEvents lblAnubanfie As System.Windows.Forms.Label
    Friend WithEvents chkResetResolution As System.Windows.Forms.CheckBox
    Friend WithEvents colorUnderline As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents chkColoredTask As System.Windows.Forms.CheckBox
    Friend WithEvents rdoInch As System.Windows.Forms.RadioButton
    Friend WithEvents chkPayrollClosedAfter As System.Windows.Forms.CheckBox
    Friend WithEvents chkPayrollClosedBefore As System.Windows.Forms.CheckBox
    Friend WithEvents rdoCM As System.Windows.Forms.RadioButton
    Friend WithEvents chkConfirmEditing As System.Windows.Forms.CheckBox
    Friend WithEvents rdoCurrentBranchOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAllBranches As System.Windows.Forms.RadioButton
    Friend WithEvents chkWarnUnCheckedInventory As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowChangeHere As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowInAllBranches As System.Windows.Forms.CheckBox
    Friend WithEvents chkBigLogo As System.Windows.Forms.CheckBox
    Friend WithEvents chkSmallLogo As System.Windows.Forms.CheckBox
    Friend WithEvents txtFontSizeForDNotesAndItems As System.Windows.Forms.TextBox
    Friend WithEvents txtPromisLength As System.Windows.Forms.TextBox
    Friend WithEvents rdoForPrinting As System.Windows.Forms.RadioButton
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtTel01 As System.Windows.Forms.TextBox
    Friend WithEvents txtTaxID As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableCard As System.Windows.Forms.CheckBox
    Friend WithEvents dtpCardExpirydate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpCardPurchaseDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkActivateCard As System.Windows.Forms.CheckBox
    Friend WithEvents chkBarcodeSerial As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinialBarcode As System.Windows.Forms.CheckBox

    Private Sub SaveSettings()
        '…Save Settings in The DataBase
        Dim row As DataRow = setsDS.Tables(TableName).Rows(0)
        Dim strWord As String = ""
        Dim strCashierAudit As String = ""
        Dim strUpdateClause As String
        Dim strTableName As String = TableName
        Dim strFlag As String = ""
        Dim strName As String

        Dim strTaxID As String
        Dim strAddress As String
        Dim intDiscountDivideBy As Int16 = 0
        Dim strDivideDiscountBy As String = ""

        ' Concatenating with "" gives strName a String even if the text were Nothing, and Trim
        ' removes surrounding blanks before it is stored.
        strName = "" & Trim(txtName.Text)
        strAddress = "" & Trim(txtAddress.Text)
        ' The tax ID is trimmed and upper-cased, so " ab12 " is saved as "AB12". The shared
        ' SODA_TaxFileNumber is set here, before the save runs, so it keeps the new value even if
        ' the database update later fails.
        strTaxID = "" & UCase(Trim(txtTaxID.Text))
        SODA_TaxFileNumber = strTaxID

        ' If neither radio button is checked, strFlag stays an empty string and that is what is
        ' written to COL_Flag.
        If rdoSurea.Checked = True Then
            strFlag = FLAG_Surea
        ElseIf rdoArray.Checked = True Then
            strFlag = FLAG_Array
        End If

        Dim obyte As Integer
        ' The unit of measurement is saved as a code: 1 for inch, 2 for centimetre, and 3 whenever
        ' neither of those is checked.
        If rdoInch.Checked = True Then
            obyte = 1
        ElseIf rdoCM.Checked = True Then
            obyte = 2
        Else
            obyte = 3
        End If

        Dim Location As Boolean
        ' Location is True only when rdoCurrentBranchOnly is checked. COL_AllBranches is written
        ' separately from rdoAllBranches, so the row keeps both flags.
        If rdoCurrentBranchOnly.Checked = True Then Location = True Else Location = False

        strDivideDiscountBy = cmbVATFraction.Text
        ' Only the first two characters of the combo text are parsed, so "14 %" gives 14. Text
        ' shorter than two characters, or text that does not start with two digits, throws here,
        ' outside the Try block.
        intDiscountDivideBy = CShort(CInt(strDivideDiscountBy.Substring(0, 2)))

        '…place values in DataRow
        With row
            ' BeginEdit holds back the row's change events and validation until EndEdit, so all
            ' columns below are committed as one edit.
            .BeginEdit()
            .Item(COL_Flag) = strFlag
            .Item(COL_PostAfterClosing) = chkPostAfterClosing.Checked
            .Item(COL_RoundFractionsTo) = "" & cmbRoundFractions.Text
            .Item(COL_TimeStart_Cash) = mtxtTimeStart_Cash.Value
            .Item(COL_TimeStart_Surea) = mtxtTimeStart_Surea.Value
            .Item(COL_TimeEnd_Surea) = mtxtTimeEnd_Surea.Value
            .Item(COL_TimeEnd_Cash) = mtxtTimeEnd_Cash.Value
            .Item(COL_ServiceChargePercentageToApply) = cmbServiceChargePercentageToApply.Text
            ' This value comes from the InventoryAfterWeigh method rather than straight from a
            ' control.
            .Item(COL_InventoryAfterWeigh) = InventoryAfterWeigh()
            .Item(COL_DenyIfBalanceNegative) = chkDenyIfBalanceNegative.Checked
            .Item(COL_PurchaseDiscountWarning) = chkPurchaseDiscountWarning.Checked
            .Item(COL_Anubanfie) = lblAnubanfie.Text
            .Item(COL_RoundFractions) = chkRoundFractions.Checked
            .Item("DivideDiscountBy") = intDiscountDivideBy
            .Item(COL_ResetResolution) = chkResetResolution.Checked
            .Item(COL_ColoredTask) = chkColoredTask.Checked
            ' Each of the sixteen custom colour slots, indexes 0 to 15, is stored as an ARGB
            ' integer. A Transparent slot is saved as White's ARGB, so an unused slot never stores
            ' a transparent value.
            .Item(COL_CustomColor0) = IIf(colorUnderline.Properties.CustomColors(0) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(0).ToArgb)
            .Item(COL_CustomColor1) = IIf(colorUnderline.Properties.CustomColors(1) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(1).ToArgb)
            .Item(COL_CustomColor2) = IIf(colorUnderline.Properties.CustomColors(2) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(2).ToArgb)
            .Item(COL_CustomColor3) = IIf(colorUnderline.Properties.CustomColors(3) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(3).ToArgb)
            .Item(COL_CustomColor4) = IIf(colorUnderline.Properties.CustomColors(4) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(4).ToArgb)
            .Item(COL_CustomColor5) = IIf(colorUnderline.Properties.CustomColors(5) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(5).ToArgb)
            .Item(COL_CustomColor6) = IIf(colorUnderline.Properties.CustomColors(6) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(6).ToArgb)
            .Item(COL_CustomColor7) = IIf(colorUnderline.Properties.CustomColors(7) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(7).ToArgb)
            .Item(COL_CustomColor8) = IIf(colorUnderline.Properties.CustomColors(8) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(8).ToArgb)
            .Item(COL_CustomColor9) = IIf(colorUnderline.Properties.CustomColors(9) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(9).ToArgb)
            .Item(COL_CustomColor10) = IIf(colorUnderline.Properties.CustomColors(10) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(10).ToArgb)
            .Item(COL_CustomColor11) = IIf(colorUnderline.Properties.CustomColors(11) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(11).ToArgb)
            .Item(COL_CustomColor12) = IIf(colorUnderline.Properties.CustomColors(12) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(12).ToArgb)
            .Item(COL_CustomColor13) = IIf(colorUnderline.Properties.CustomColors(13) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(13).ToArgb)
            .Item(COL_CustomColor14) = IIf(colorUnderline.Properties.CustomColors(14) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(14).ToArgb)
            .Item(COL_CustomColor15) = IIf(colorUnderline.Properties.CustomColors(15) = Color.Transparent, Color.White.ToArgb, colorUnderline.Properties.CustomColors(15).ToArgb)
            .Item("UnitOfMeasurement") = obyte
            .Item(COL_PayrollClosedBefore) = chkPayrollClosedBefore.Checked
            .Item(COL_PayrollClosedAfter) = chkPayrollClosedAfter.Checked
            .Item(COL_ConfirmEditing) = chkConfirmEditing.Checked
            .Item(CurrentBranchOnly) = Location
            .Item(COL_CompanyName) = strName
            ' Stores True when rdoAllBranches is checked and False otherwise, using the same
            ' pattern as COL_ForPrinting below.
            .Item(COL_AllBranches) = IIf(rdoAllBranches.Checked, True, False)
            .Item(COL_AllowChangeHere) = chkAllowChangeHere.Checked
            .Item(COL_WarnUnCheckedInventory) = chkWarnUnCheckedInventory.Checked
            .Item(COL_ShowInAllBranches) = chkShowInAllBranches.Checked
            .Item(COL_BigLogo) = chkBigLogo.Checked
            .Item(COL_PromisLength) = "" & txtPromisLength.Text
            .Item(COL_SmallLogo) = chkSmallLogo.Checked
            .Item(COL_FontSizeForDNotesAndItems) = "" & txtFontSizeForDNotesAndItems.Text
            .Item(COL_Address) = strAddress
            .Item(COL_ForPrinting) = IIf(rdoForPrinting.Checked, True, False)
            .Item(COL_TEL01) = "" & Trim(txtTel01.Text)
            ' Written from the shared tax number set above, not read again from the text box.
            .Item(COL_TaxID) = SODA_TaxFileNumber
            .Item(COL_EnableCard) = chkEnableCard.Checked
            .Item(COL_ActivateCard) = chkActivateCard.Checked
            .Item(COL_CardPurchaseDate) = dtpCardPurchaseDate.Value
            .Item(COL_CardExpiryDate) = dtpCardExpirydate.Value
            .Item(COL_BarcodeSerial) = chkBarcodeSerial.Checked
            .Item(COL_MinialBarcode) = chkMinialBarcode.Checked
            .EndEdit()
        End With

        Try
            ' The audit text is built from setsDS before Update. By default, the adapter's Update
            ' accepts the row's changes, so the original values would no longer be there to
            ' compare against afterwards.
            strCashierAudit = CreateUpdateAudit(setsDS, TableName, "")

            ' The update statement is generated from the edited DataSet, using SettingsKeyColumn
            ' as the key column.
            strUpdateClause = getUpdateClause(setsDS, TableName, SettingsKeyColumn, 0)

            ' Strings.Right returns the last four characters of the clause, or the whole clause if
            ' it is shorter than that.
            strWord = Strings.Right(strUpdateClause, 4)
            ' When those characters equal PassChanged, the form only refreshes and returns.
            ' Nothing is written, no audit is inserted, and the cleanup at the end is skipped.
            If strWord = PassChanged Then Me.Refresh() : Exit Sub
            ' The shared connection is opened only when it is not already open, because it is
            ' closed again after a successful save.
            If gConnection.State <> Data.ConnectionState.Open Then gConnection.Open()
            setsDA.UpdateCommand = gConnection.CreateCommand
            setsDA.UpdateCommand.CommandText = strUpdateClause
            ' Update sends the changed settings row to the database using the command text just
            ' assigned.
            setsDA.Update(setsDS, TableName)

            ' The audit is inserted only after the update succeeds, so a failed update leaves no
            ' audit entry.
            InsertAudit(strTableName, strCashierAudit, 0)

        Catch ex As Exception
            ' Any failure from the audit, statement, connection or update steps is reported
            ' through CreateErrorEMailMessage, and the method then returns. The disposal and close
            ' below therefore run only on a successful save.
            CreateErrorEMailMessage(Me, MessageHeader, ex.Message, True, "")
            Exit Sub
        End Try

        ' The adapter and the DataSet are disposed after a successful save, so a later save needs
        ' them filled again first.
        setsDA.Dispose()
        ' This closes the shared gConnection. Any other code that uses it has to open it again, as
        ' SaveSettings itself does before updating.
        gConnection.Close()
        setsDS.Dispose()

        ' Redraws the form once the save has finished.
        Me.Refresh()
    End Sub

End Class
