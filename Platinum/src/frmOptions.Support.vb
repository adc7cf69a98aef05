Imports System.Data.SqlClient

''' <summary>
''' The routines, flags and names frmOptions' other parts call and no file defined.
''' </summary>
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>Cleared whenever the options form closes.</summary>
    Public Shared ActivateSystemOptions As Boolean
    ''' <summary>Set from chkDisableInsurance when the options are saved.</summary>
    Public Shared gblFocusOnCalendar As Boolean
    ''' <summary>Kept in step with the tax id the settings row is given.</summary>
    Public Shared SODA_TaxFileNumber As String = ""

    Private mobileTextChangedDoNothingFlag As Boolean
    Private da20 As New SqlDataAdapter
    Private dtpatlim20_clear As New DataSet

    ' Settings row written by SaveSettings: its table, key column and one constant per column.
    Private Const TableName As String = "Settings", SettingsKeyColumn As String = "SettingsID", CurrentBranchOnly As String = "CurrentBranchOnly"
    Private Const FLAG_Surea As String = "Surea", FLAG_Array As String = "Array"
    ''' <summary>The last four characters of an update clause that sets no column.</summary>
    Private Const PassChanged As String = " SET"
    Private Const COL_Flag As String = "Flag", COL_PostAfterClosing As String = "PostAfterClosing", COL_RoundFractionsTo As String = "RoundFractionsTo",
        COL_TimeStart_Cash As String = "TimeStart_Cash", COL_TimeStart_Surea As String = "TimeStart_Surea", COL_TimeEnd_Surea As String = "TimeEnd_Surea",
        COL_TimeEnd_Cash As String = "TimeEnd_Cash", COL_ServiceChargePercentageToApply As String = "ServiceChargePercentageToApply",
        COL_InventoryAfterWeigh As String = "InventoryAfterWeigh", COL_DenyIfBalanceNegative As String = "DenyIfBalanceNegative",
        COL_PurchaseDiscountWarning As String = "PurchaseDiscountWarning", COL_Anubanfie As String = "Anubanfie", COL_RoundFractions As String = "RoundFractions",
        COL_ResetResolution As String = "ResetResolution", COL_ColoredTask As String = "ColoredTask",
        COL_CustomColor0 As String = "CustomColor0", COL_CustomColor1 As String = "CustomColor1", COL_CustomColor2 As String = "CustomColor2",
        COL_CustomColor3 As String = "CustomColor3", COL_CustomColor4 As String = "CustomColor4", COL_CustomColor5 As String = "CustomColor5",
        COL_CustomColor6 As String = "CustomColor6", COL_CustomColor7 As String = "CustomColor7", COL_CustomColor8 As String = "CustomColor8",
        COL_CustomColor9 As String = "CustomColor9", COL_CustomColor10 As String = "CustomColor10", COL_CustomColor11 As String = "CustomColor11",
        COL_CustomColor12 As String = "CustomColor12", COL_CustomColor13 As String = "CustomColor13", COL_CustomColor14 As String = "CustomColor14",
        COL_CustomColor15 As String = "CustomColor15", COL_PayrollClosedBefore As String = "PayrollClosedBefore", COL_PayrollClosedAfter As String = "PayrollClosedAfter",
        COL_ConfirmEditing As String = "ConfirmEditing", COL_CompanyName As String = "CompanyName", COL_AllBranches As String = "AllBranches",
        COL_AllowChangeHere As String = "AllowChangeHere", COL_WarnUnCheckedInventory As String = "WarnUnCheckedInventory",
        COL_ShowInAllBranches As String = "ShowInAllBranches", COL_BigLogo As String = "BigLogo", COL_PromisLength As String = "PromisLength",
        COL_SmallLogo As String = "SmallLogo", COL_FontSizeForDNotesAndItems As String = "FontSizeForDNotesAndItems", COL_Address As String = "Address",
        COL_ForPrinting As String = "ForPrinting", COL_TEL01 As String = "TEL01", COL_TaxID As String = "TaxID", COL_EnableCard As String = "EnableCard",
        COL_ActivateCard As String = "ActivateCard", COL_CardPurchaseDate As String = "CardPurchaseDate", COL_CardExpiryDate As String = "CardExpiryDate",
        COL_BarcodeSerial As String = "BarcodeSerial", COL_MinialBarcode As String = "MinialBarcode"

    ' Files of the application database synchronisation (btnTestExpiry) and the teeth update.
    Private Const cDEFDB As String = "AppData.db", cDBTEMPL As String = "AppTemplate.zip", cDBUPDATEFILE As String = "AppUpdate",
        cAPPUPDATEFILE As String = "AppUpdate\AppUpdate.db", cDBPROVIDER As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=",
        cDBPASSWORD As String = ";Persist Security Info=False"
    Private Const cPROCESSING_ERRORS As String = "Errors occurred while processing.", cCAPTION As String = "Options"
    Private Const MessageHeader As String = "SaveSettings"

    ''' <summary>The procedure and table name the "20" settings are read with.</summary>
    Private NotInheritable Class SQL
        Public Const getmod20days As String = "getmod20days", dtp As String = "dtp"
    End Class

    ''' <summary>The caption the form is given on Load.</summary>
    Private ReadOnly Property gstrFormTitle() As String
        Get
            ' The caption is fetched through CustomText on every read of the property, and nothing
            ' is cached here.
            Return CustomText(120639)
        End Get
    End Property

    ''' <summary>
    ''' Returns the caption the form has at the moment of the call, so callers get whatever
    ''' CenterForm or SetFormCaption last set.
    ''' </summary>
    Private ReadOnly Property gstrMessageTitle() As String
        Get
            Return Me.Text
        End Get
    End Property

    Private Sub SetFormCaption(ByVal frm As Form, ByVal strCaption As String)
        frm.Text = strCaption
    End Sub

    ''' <summary>
    ''' The controls' captions come from the numbered string table, which is not in the source, so
    ''' there is nothing to put in place of the captions they have.
    ''' </summary>
    Private Sub TranslateAllControls(ByVal frm As Form)
    End Sub

    ''' <summary>
    ''' Unlike SetFormCaption, which captions any form passed to it, this captions only this form
    ''' and then centres it on the screen.
    ''' </summary>
    Private Sub CenterForm(ByVal strTitle As String)
        Me.Text = strTitle
        Me.CenterToScreen()
    End Sub

    ''' <summary>The company's name, address and phone, separated by "|".</summary>
    Private Function CompanyDetail() As String
        ' A new clsCompany is loaded on every call, so each call reads the company details again
        ' through GetCompanyInfo.
        Dim objCompany As New clsCompany
        objCompany.GetCompanyInfo()
        ' The parts are joined with "|" and not escaped. If a name, address or phone itself holds
        ' "|", splitting the result on "|" gives more than three pieces, and the fields no longer
        ' line up.
        Return objCompany.CompanyName & "|" & objCompany.CompanyAddress & "|" & objCompany.CompanyPhone
    End Function

    Private Function RemoveNonPrintables(ByVal strText As String) As String
        ' "" & turns Nothing into "", so Where never sees a null string. Char.IsControl also
        ' matches tab, CR and LF, so "A" & vbTab & "B" & vbCrLf becomes "AB". Ordinary spaces are
        ' kept.
        Return New String(("" & strText).Where(Function(c) Not Char.IsControl(c)).ToArray())
    End Function

    ''' <summary>
    ''' Fills the controls that the OK button checks and SaveProgramOptions and saveRoomOptions write
    ''' from the stored maProgramOptions row (the schema's one row).
    ''' </summary>
    Private Sub GetDatabaseOptions()
        ' Only the first row returned is read, and there is no ORDER BY, so if the table held
        ' several rows the server decides which one fills the form. gConnection is shared and is
        ' opened here only when it is closed.
        Dim cmd As New SqlCommand("SELECT SystemName, SearchPath, MobileAlert, UserID, DBID, EncryptedPassword, CheckInsurance, StartupTime, RoomName, RoomSize, " &
            "TrackingInterval, Stamp, SessionLength, CheckInsuranceBenefit, MaxResults, SearchResults, CheckEligibility FROM maProgramOptions", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlDataReader = cmd.ExecuteReader()
                If dr.Read() Then
                    ' "" & dr(...) turns a DBNull column into an empty string instead of throwing.
                    ' Columns go to the controls exactly as paired below (UserID into
                    ' mskSessionStart, DBID into mskSessionLength, and so on), so any code that
                    ' writes these controls back must keep the same pairing.
                    txtSystemName.Text = "" & dr("SystemName")
                    ' txtRoomName and txtFolderPath both receive the SearchPath value, so the two
                    ' start out equal.
                    txtRoomName.Text = "" & dr("SearchPath") : txtFolderPath.Text = txtRoomName.Text
                    txtDateFormat.Text = "" & dr("MobileAlert")
                    mskSessionStart.Text = "" & dr("UserID")
                    mskSessionLength.Text = "" & dr("DBID")
                    txtLetterBody.Text = "" & dr("EncryptedPassword")
                    ' AndAlso short-circuits, so CBool is never called on DBNull, which would
                    ' throw. A null flag leaves the box unticked.
                    chkFocusOnCalendar.Checked = Not IsDBNull(dr("CheckInsurance")) AndAlso CBool(dr("CheckInsurance"))
                    ' IsDate is False for DBNull and for text that does not parse as a date. In
                    ' either case teStartup keeps the time it already showed.
                    If IsDate(dr("StartupTime")) Then teStartup.Time = CDate(dr("StartupTime"))
                    txtDisplayName.Text = "" & dr("RoomName")
                    txtRoomCols.Text = "" & dr("RoomSize")
                    teTrackingInterval.Text = "" & dr("TrackingInterval")
                    txtStamp.Text = "" & dr("Stamp")
                    txtDBPassword.Text = "" & dr("SessionLength")
                    chkCheck.Checked = Not IsDBNull(dr("CheckInsuranceBenefit")) AndAlso CBool(dr("CheckInsuranceBenefit"))
                    txtMobileAlert.Text = "" & dr("MaxResults")
                    txtSearchPath.Text = "" & dr("SearchResults")
                    chkDoctor.Checked = Not IsDBNull(dr("CheckEligibility")) AndAlso CBool(dr("CheckEligibility"))
                End If
            End Using
        Catch ex As Exception
            ' Errors are reported through CreateErrorEMailMessage and then swallowed. Controls
            ' filled before the failing column keep their new values, and the rest keep their old
            ' ones.
            CreateErrorEMailMessage(Me, "GetDatabaseOptions", ex.Message, True, "")
        End Try
        ' This runs on both the normal and the failed path, and it closes gConnection even if the
        ' connection was already open when the method started.
        gConnection.Close()
        ' GetSetting reads the per-user program setting that SaveLetterOptions writes under
        ' section "Letters", key "Title", and returns "" when nothing was saved. It sits outside
        ' the Try, so it still runs after a database error.
        txtLetterTitle.Text = GetSetting(applicationName, "Letters", "Title", "")
    End Sub

    Private Sub GetSessionOptions()
        ' Each Get method builds and loads its own clsProgramOptions, so filling all three sets of
        ' controls reads the options three times.
        Dim Options As New clsProgramOptions
        Options.GetProgramOptions()
        ckUserMustLogin.Checked = Options.UsersMustLogin
        ckPasswordExpires.Checked = Options.PasswordExpires
        ' Numbers are shown as text through CStr, and SaveSessionOptions turns them back into
        ' numbers with Val and CShort.
        cboExpireDays.Text = CStr(Options.PasswordExpireDays)
        ckAutoLogoutUsers.Checked = Options.AutoLogOutUsers
        cboLogoutMinutes.Text = CStr(Options.LogOutMinutes)
        ckAutoGeneratePatientNumbers.Checked = Options.AutoGeneratePatientNumbers
        txtPatientNumberPattern.Text = CStr(Options.PatientNumberStyle)
        ckEnableUserDefinedFields.Checked = Options.EnableUserDefinedFields
        txtImagesPath.Text = Options.ImagesPath
    End Sub

    Private Sub GetAppointmentOptions()
        Dim Options As New clsProgramOptions
        Options.GetProgramOptions()
        dtpStart.Value = Options.GridStartTime
        dtpEnd.Value = Options.GridEndTime
        dtpWorkStart.Value = Options.WorkStartTime
        dtpWorkEnd.Value = Options.WorkEndTime
        cboInterval.Text = CStr(Options.AppointmentGridInterval)
        ' Weekdays holds "T" for each work day, Sunday first.
        Dim days() As CheckBox = {ckSun, ckMon, ckTue, ckWed, ckThur, ckFri, ckSat}
        Dim strDays As String = "" & Options.Weekdays
        ' Math.Min stops at the shorter of the seven boxes and the stored string. For example,
        ' "TFTTF" sets Sunday to Thursday and leaves Friday and Saturday as they were, and an
        ' empty Weekdays changes no box.
        For i As Integer = 0 To Math.Min(days.Length, strDays.Length) - 1
            ' The match is exact and case-sensitive: only "T" ticks a day, so "t", "F" or any
            ' other character unticks it.
            days(i).Checked = strDays.Substring(i, 1) = "T"
        Next
        ckEnforceAppointmentTypeDurations.Checked = Options.EnforcePatientTypeDurations
        ckDragAppointments.Checked = Options.AllowDragging
        ckDragAppointmentsResources.Checked = Options.AllowDraggingResources
        ckAllowResizing.Checked = Options.AllowResizing
        ckDisplayAddrOnAppt.Checked = Options.DisplayAddrOnAppt
        ckDisplayPhoneOnAppt.Checked = Options.DisplayPhOnAppt
        ckDisplayCategory.Checked = Options.DisplayApptTypeOnAppt
        ckAlertCancelled.Checked = Options.AlertsCancelled
        txtCancelAlert.Text = CStr(Options.AlertCancelledNum)
        ckAlertNoShow.Checked = Options.AlertsNoShow
        txtNoShowAlert.Text = CStr(Options.AlertsNoShowNum)
        ckLunchSchedule.Checked = Options.LunchSchedule
        ckTravelAppointments.Checked = Options.TravelAppointments
        ' load_UserOptions runs last, after every stored option above is in place.
        load_UserOptions()
    End Sub

    ''' <summary>
    ''' The out-of-office, consolidation and backup controls follow their check boxes from the start.
    ''' </summary>
    ''' <summary>The computer that backs the database up, as stored: this one while chkAutoBackup is ticked here.</summary>
    Private mBackupComputer As String = ""

    Private Sub GetMailOptions()
        Dim Options As New clsProgramOptions
        Options.GetProgramOptions()
        txtBackupFolder.Text = Options.BackupFolder
        ' The stored name is kept in mBackupComputer so that SaveSessionOptions can tell whether
        ' another computer holds the backup role when this box is unticked.
        mBackupComputer = Options.BackupComputer
        ' Both names are upper-cased, so the match ignores case: a stored "desk2" on a computer
        ' named "DESK2" ticks the box.
        chkAutoBackup.Checked = UCase(mBackupComputer) = UCase(My.Computer.Name)
        ' The handlers are called directly because assigning Checked its existing value raises no
        ' CheckedChanged event. Calling each one once makes the dependent controls follow the
        ' loaded check states either way.
        chkOutOfOffice_CheckedChanged(chkOutOfOffice, EventArgs.Empty)
        chkConsolidation_CheckedChanged(chkConsolidation, EventArgs.Empty)
        chkAutoBackup_CheckedChanged(chkAutoBackup, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Writes what GetSessionOptions, GetAppointmentOptions and GetMailOptions show back to the
    ''' options row that usp_CheckProgramOptions reads, with the images folder of the scans.
    ''' </summary>
    Private Sub SaveSessionOptions()
        Dim days() As CheckBox = {ckSun, ckMon, ckTue, ckWed, ckThur, ckFri, ckSat}
        ' The update targets only the row whose UID is 'platinum'. The row count from
        ' ExecuteNonQuery is not examined, so if that row is missing nothing is written and no
        ' error appears.
        Dim cmd As New SqlCommand("UPDATE tblProgramOptions SET UsersMustLogin = @UsersMustLogin, PasswordExpires = @PasswordExpires, " &
            "PasswordExpireDays = @PasswordExpireDays, AutoLogOutUsers = @AutoLogOutUsers, LogOutMinutes = @LogOutMinutes, " &
            "AutoGeneratePatientNumbers = @AutoGeneratePatientNumbers, PatientNumberStyle = @PatientNumberStyle, " &
            "EnableUserDefinedFields = @EnableUserDefinedFields, GridStartTime = @GridStartTime, GridEndTime = @GridEndTime, " &
            "WorkStartTime = @WorkStartTime, WorkEndTime = @WorkEndTime, AppointmentGridInterval = @AppointmentGridInterval, " &
            "Weekdays = @Weekdays, EnforcePatientTypeDurations = @EnforcePatientTypeDurations, AllowDragging = @AllowDragging, " &
            "AllowDraggingResources = @AllowDraggingResources, AllowResizing = @AllowResizing, DisplayAddrOnAppt = @DisplayAddrOnAppt, " &
            "DisplayPhOnAppt = @DisplayPhOnAppt, DisplayApptTypeOnAppt = @DisplayApptTypeOnAppt, AlertsCancelled = @AlertsCancelled, " &
            "AlertCancelledNum = @AlertCancelledNum, AlertsNoShow = @AlertsNoShow, AlertsNoShowNum = @AlertsNoShowNum, " &
            "LunchSchedule = @LunchSchedule, BackupFolder = @BackupFolder, BackupComputer = @BackupComputer, ImagesPath = @ImagesPath WHERE UID = 'platinum'", gConnection)
        With cmd.Parameters
            .AddWithValue("@UsersMustLogin", ckUserMustLogin.Checked)
            .AddWithValue("@PasswordExpires", ckPasswordExpires.Checked)
            ' Val reads the leading number and ignores the rest ("15 min" gives 15, "abc" gives
            ' 0). CShort then rounds halves to even and throws OverflowException outside
            ' -32768..32767. These conversions run before the Try, so such a failure reaches the
            ' caller and nothing is saved.
            .AddWithValue("@PasswordExpireDays", CShort(Val(cboExpireDays.Text)))
            .AddWithValue("@AutoLogOutUsers", ckAutoLogoutUsers.Checked)
            .AddWithValue("@LogOutMinutes", CShort(Val(cboLogoutMinutes.Text)))
            .AddWithValue("@AutoGeneratePatientNumbers", ckAutoGeneratePatientNumbers.Checked)
            .AddWithValue("@PatientNumberStyle", CShort(Val(txtPatientNumberPattern.Text)))
            .AddWithValue("@EnableUserDefinedFields", ckEnableUserDefinedFields.Checked)
            .AddWithValue("@GridStartTime", dtpStart.Value)
            .AddWithValue("@GridEndTime", dtpEnd.Value)
            .AddWithValue("@WorkStartTime", dtpWorkStart.Value)
            .AddWithValue("@WorkEndTime", dtpWorkEnd.Value)
            .AddWithValue("@AppointmentGridInterval", CShort(Val(cboInterval.Text)))
            ' Builds seven characters in the Sunday-to-Saturday order of days, the same order
            ' GetAppointmentOptions reads. With Monday to Friday ticked, the result is "FTTTTTF".
            .AddWithValue("@Weekdays", String.Concat(days.Select(Function(d) If(d.Checked, "T", "F"))))
            .AddWithValue("@EnforcePatientTypeDurations", ckEnforceAppointmentTypeDurations.Checked)
            .AddWithValue("@AllowDragging", ckDragAppointments.Checked)
            .AddWithValue("@AllowDraggingResources", ckDragAppointmentsResources.Checked)
            .AddWithValue("@AllowResizing", ckAllowResizing.Checked)
            .AddWithValue("@DisplayAddrOnAppt", ckDisplayAddrOnAppt.Checked)
            .AddWithValue("@DisplayPhOnAppt", ckDisplayPhoneOnAppt.Checked)
            .AddWithValue("@DisplayApptTypeOnAppt", ckDisplayCategory.Checked)
            .AddWithValue("@AlertsCancelled", ckAlertCancelled.Checked)
            .AddWithValue("@AlertCancelledNum", CShort(Val(txtCancelAlert.Text)))
            .AddWithValue("@AlertsNoShow", ckAlertNoShow.Checked)
            .AddWithValue("@AlertsNoShowNum", CShort(Val(txtNoShowAlert.Text)))
            .AddWithValue("@LunchSchedule", ckLunchSchedule.Checked)
            .AddWithValue("@BackupFolder", "" & txtBackupFolder.Text)
            ' When ticked, this computer claims the role with its upper-cased name. When unticked,
            ' the stored value is cleared only if this computer held it, and is otherwise kept.
            ' For example, with "SERVER1" stored, this computer named "DESK2" and the box
            ' unticked, "SERVER1" is written back unchanged.
            .AddWithValue("@BackupComputer", If(chkAutoBackup.Checked, UCase(My.Computer.Name), If(UCase(mBackupComputer) = UCase(My.Computer.Name), "", mBackupComputer)))
            ' "" & turns a Nothing Text into "", and Trim drops leading and trailing spaces from
            ' the path before it is saved.
            .AddWithValue("@ImagesPath", "" & Trim(txtImagesPath.Text))
        End With
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed update is reported through CreateErrorEMailMessage and swallowed, so the
            ' caller cannot tell that the save failed.
            CreateErrorEMailMessage(Me, "SaveSessionOptions", ex.Message, True, "")
        End Try
        ' Closes gConnection after success or failure, even if it was open on entry.
        gConnection.Close()
    End Sub

    ''' <summary>The letter text and title are kept in the program's user settings.</summary>
    Private Sub SaveLetterContent()
        ' The body is stored under key "Body" and the title (by SaveLetterOptions) under "Title",
        ' both in section "Letters". GetDatabaseOptions reads only the title back.
        SaveSetting(applicationName, "Letters", "Body", "" & txtLetterBody.Text)
    End Sub

    Private Sub SaveLetterOptions()
        SaveSetting(applicationName, "Letters", "Title", "" & txtLetterTitle.Text)
    End Sub

    ''' <summary>Runs the procedure with the id as its one parameter.</summary>
    Private Sub ResourceNameUpdate(ByVal strProc As String, ByVal strParameter As String, ByVal lngId As Long)
        ' Runs strProc as a stored procedure whose single parameter, named by strParameter,
        ' receives lngId. There is no Try, so a failure reaches the caller and skips the Close,
        ' leaving gConnection open.
        Dim cmd As New SqlCommand(strProc, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue(strParameter, lngId)
        If gConnection.State = ConnectionState.Closed Then gConnection.Open()
        cmd.ExecuteNonQuery()
        gConnection.Close()
    End Sub

    ''' <summary>The value stored for the settings row, which this form does not change.</summary>
    Private Function InventoryAfterWeigh() As Object
        ' setsDS must hold a "Settings" table with at least one row. A missing table makes Tables
        ' return Nothing and the call fails, and an empty one makes Rows(0) throw. The raw value
        ' is returned and may be DBNull.
        Return setsDS.Tables(TableName).Rows(0)(COL_InventoryAfterWeigh)
    End Function

    ''' <summary>
    ''' "UPDATE table SET col = @col, ... WHERE key = @key" for the columns changed in the row; with no
    ''' change the clause ends in PassChanged.
    ''' </summary>
    Private Function getUpdateClause(ByVal ds As DataSet, ByVal strTable As String, ByVal strKey As String, ByVal intRow As Integer) As String
        ' Rows(intRow) throws if intRow is outside the table's rows.
        Dim row As DataRow = ds.Tables(strTable).Rows(intRow)
        Dim changed As New List(Of String)
        For Each col As DataColumn In row.Table.Columns
            ' Rows without an Original version, such as newly added ones, report no changes.
            ' Values are compared with Object.Equals on the boxed values. DBNull against DBNull
            ' counts as unchanged, while an equal number stored as a different type counts as
            ' changed. The SET list keeps the table's column order.
            If row.HasVersion(DataRowVersion.Original) AndAlso Not row(col, DataRowVersion.Original).Equals(row(col)) Then changed.Add("[" & col.ColumnName & "] = @" & col.ColumnName)
        Next
        ' With no change, the result has no column list and no WHERE, for example "UPDATE
        ' [Settings] SET". Callers can detect this case because the clause ends in PassChanged.
        If changed.Count = 0 Then Return "UPDATE [" & strTable & "]" & PassChanged
        ' For Settings keyed by SettingsID, where only CompanyName and TaxID changed, this gives
        ' "UPDATE [Settings] SET [CompanyName] = @CompanyName, [TaxID] = @TaxID WHERE [SettingsID]
        ' = @SettingsID". The caller must add one parameter per name, including the key.
        Return "UPDATE [" & strTable & "] SET " & String.Join(", ", changed) & " WHERE [" & strKey & "] = @" & strKey
    End Function

    ''' <summary>True while a form other than the main window and this one is open.</summary>
    Private Function HasOpenChildForms() As Boolean
        ' Every open instance of frmMain is skipped, and the loop stops at the first other form it
        ' finds.
        For Each frm As Form In My.Application.OpenForms
            If frm IsNot Me AndAlso Not TypeOf frm Is frmMain Then Return True
        Next
        Return False
    End Function

    Private Sub TryCloseDBConnection()
        Try
            ' Any exception from Close is swallowed, so this can be called whatever state the
            ' connection is in.
            If gConnection IsNot Nothing Then gConnection.Close()
        Catch
        End Try
    End Sub

    Private Sub InitializeConnection()
        ' Replaces the shared gConnection with a new, unopened connection. The previous object is
        ' not disposed here, only dropped.
        gConnection = New SqlConnection(GetConnectionString())
    End Sub

    Private Sub RefreshDBConnection()
        ' Closing comes first so that the old connection is not left open once its reference is
        ' replaced.
        TryCloseDBConnection()
        InitializeConnection()
    End Sub

    Private Function GetDBInfo() As String
        ' Returns two lines joined by vbCrLf. SqlConnection.Database gives the database named in
        ' the connection string before opening, and the current database after.
        Return "Server: " & gConnection.DataSource & vbCrLf & "Database: " & gConnection.Database
    End Function

End Class

Namespace Global.A
Partial Module c1a5f6184e573d28d1024ab8c9e47e98c
    ''' <summary>The name the stored-value conversion of frmOptions gives in its messages and audit: the program's.</summary>
    Public ReadOnly Property ProgramName As String
        Get
            Return applicationName
        End Get
    End Property
    ''' <summary>A value decrypted with the program's key, encrypted again with the licence module's own key.</summary>
    Public Function c170ee769afd16c3331849ef3c36b6a84(ByVal value As String) As String
        ' Passes value and gstrEncryptionKey to clsSecurity.EncryptString and returns the result
        ' as is.
        Return Platinum.clsSecurity.EncryptString(value, gstrEncryptionKey)
    End Function
End Module
End Namespace
