' Saves the options form's entries to the maProgramOptions table and fills the form's two grid
' combo boxes. intializeControls reads the saved grid interval to decide which start times between
' 5:00am and 6:00am to list. The update button handler checks the entries in order and stops at
' the first failure. It then runs five save routines and finally asks frmMain to reload its
' options. SaveProgramOptions and saveRoomOptions share the global gConnection: each opens it if
' it is closed and closes it when done, whether the update succeeded or not. Neither update
' statement has a WHERE clause, so both write every row, and because saveRoomOptions runs second,
' its SystemName and SearchPath values are the ones left in the table.
Imports System.Data.SqlClient

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtRingTime As System.Windows.Forms.TextBox
    Friend WithEvents txtStamp As System.Windows.Forms.TextBox
    Friend WithEvents txtSystemName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Filled by intializeControls with start times within the 5 o'clock hour at the saved grid
    ''' interval; left empty for intervals it does not handle.
    ''' </summary>
    Friend WithEvents cbGridInterval As System.Windows.Forms.ComboBox
    Friend WithEvents cbGridDefaultView As System.Windows.Forms.ComboBox
    Friend WithEvents txtMaxResults As System.Windows.Forms.TextBox
    Friend WithEvents txtRoomName As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchResults As System.Windows.Forms.TextBox
    Friend WithEvents txtDateFormat As System.Windows.Forms.TextBox
    Friend WithEvents mskSessionLength As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskSessionStart As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtLetterBody As System.Windows.Forms.TextBox
    Friend WithEvents txtLetterTitle As System.Windows.Forms.TextBox
    Friend WithEvents teTrackingInterval As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtRoomCols As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkFocusOnCalendar As System.Windows.Forms.CheckBox
    Friend WithEvents txtDisplayName As System.Windows.Forms.TextBox
    Friend WithEvents txtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents txtUserID As System.Windows.Forms.TextBox
    Friend WithEvents txtDBID As System.Windows.Forms.TextBox
    Friend WithEvents txtDBPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents teStartup As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents txtSearchPath As System.Windows.Forms.TextBox
    Friend WithEvents txtMobileAlert As System.Windows.Forms.TextBox
    Friend WithEvents chkDoctor As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableInsurance As System.Windows.Forms.CheckBox

#Region "Local Routines"
    ''' <summary>
    ''' Fills the two grid combo boxes and selects the first entry of each. Items are appended
    ''' without clearing, so a second call would list every entry twice.
    ''' </summary>
    Private Sub intializeControls()
        Dim Options As New clsProgramOptions
        Options.GetProgramOptions()
        ' The interval decides how many start times between 5:00am and 6:00am are listed: 60
        ' divided by the interval. For example, 15 gives 05:00, 05:15, 05:30 and 05:45. Any value
        ' other than 5, 10, 15, 20, 30 or 60 adds nothing.
        Dim gridIntervalMinutes As Int16 = Options.AppointmentGridInterval
        If gridIntervalMinutes = 5 Then
            Dim intIndex As Integer = cbGridInterval.Items.Add("05:00am")
            intIndex = cbGridInterval.Items.Add("05:05am")
            intIndex = cbGridInterval.Items.Add("05:10am")
            intIndex = cbGridInterval.Items.Add("05:15am")
            intIndex = cbGridInterval.Items.Add("05:20am")
            intIndex = cbGridInterval.Items.Add("05:25am")
            intIndex = cbGridInterval.Items.Add("05:30am")
            intIndex = cbGridInterval.Items.Add("05:35am")
            intIndex = cbGridInterval.Items.Add("05:40am")
            intIndex = cbGridInterval.Items.Add("05:45am")
            intIndex = cbGridInterval.Items.Add("05:50am")
            intIndex = cbGridInterval.Items.Add("05:55am")
        ElseIf gridIntervalMinutes = 10 Then
            Dim intIndex As Integer = cbGridInterval.Items.Add("05:00am")
            intIndex = cbGridInterval.Items.Add("05:10am")
            intIndex = cbGridInterval.Items.Add("05:20am")
            intIndex = cbGridInterval.Items.Add("05:30am")
            intIndex = cbGridInterval.Items.Add("05:40am")
            intIndex = cbGridInterval.Items.Add("05:50am")
        ElseIf gridIntervalMinutes = 15 Then
            Dim intIndex As Integer = cbGridInterval.Items.Add("05:00am")
            intIndex = cbGridInterval.Items.Add("05:15am")
            intIndex = cbGridInterval.Items.Add("05:30am")
            intIndex = cbGridInterval.Items.Add("05:45am")
        ElseIf gridIntervalMinutes = 20 Then
            Dim intIndex As Integer = cbGridInterval.Items.Add("05:00am")
            intIndex = cbGridInterval.Items.Add("05:20am")
            intIndex = cbGridInterval.Items.Add("05:40am")
        ElseIf gridIntervalMinutes = 30 Then
            Dim intIndex As Integer = cbGridInterval.Items.Add("05:00am")
            intIndex = cbGridInterval.Items.Add("05:30am")
        ElseIf gridIntervalMinutes = 60 Then
            Dim intIndex As Integer = cbGridInterval.Items.Add("05:00am")
        End If
        ' Always 24 entries: index 0 is Empty Grid, 1 is Color Coded and 2 is Appointment Count.
        ' Category n sits at index n + 2, so Category 21 is index 23.
        With cbGridDefaultView
            Dim intIndex As Integer = .Items.Add("Empty Grid")
            intIndex = .Items.Add("Color Coded")
            intIndex = .Items.Add("Appointment Count")
            intIndex = .Items.Add("Time Codes")
            intIndex = .Items.Add("Category 1")
            intIndex = .Items.Add("Category 2")
            intIndex = .Items.Add("Category 3")
            intIndex = .Items.Add("Category 4")
            intIndex = .Items.Add("Category 5")
            intIndex = .Items.Add("Category 6")
            intIndex = .Items.Add("Category 7")
            intIndex = .Items.Add("Category 8")
            intIndex = .Items.Add("Category 9")
            intIndex = .Items.Add("Category 10")
            intIndex = .Items.Add("Category 11")
            intIndex = .Items.Add("Category 12")
            intIndex = .Items.Add("Category 13")
            intIndex = .Items.Add("Category 14")
            intIndex = .Items.Add("Category 15")
            intIndex = .Items.Add("Category 16")
            intIndex = .Items.Add("Category 17")
            intIndex = .Items.Add("Category 18")
            intIndex = .Items.Add("Category 19")
            intIndex = .Items.Add("Category 20")
            intIndex = .Items.Add("Category 21")
        End With
        ' Guards the empty case left by an unhandled interval; setting SelectedIndex to 0 on an
        ' empty list would throw.
        If cbGridInterval.Items.Count > 0 Then
            cbGridInterval.SelectedIndex = 0
        End If
        ' Needs no guard because the default view list was just filled with 24 entries.
        cbGridDefaultView.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The checks run in order, and the first failure exits before anything is saved, so an invalid
    ''' entry leaves the table untouched.
    ''' </summary>
    Private Sub cmdOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim lngPosition As Long = 0
        Dim intPos As Integer
        If Not basic_Validate.sub_Text_Box(txtSystemName, "System Name") Then
            'Do nothing
            Exit Sub
        End If
        If Not basic_Validate.sub_Text_Box(txtRingTime, "Ring Time") Then
            Exit Sub
        End If
        If Not basic_Validate.sub_Text_Box(txtStamp, "Stamp") Then
            Exit Sub
        End If
        ' InStr is 1-based and returns 0 when the apostrophe is absent, so any nonzero result
        ' blocks the save.
        intPos = InStr(txtMaxResults.Text, "'", CompareMethod.Binary)
        If intPos <> 0 Then
            MsgBox("Apostrophes are not permitted as part of the Max Search Results entry..", MsgBoxStyle.Exclamation, gstrMessageTitle)
            Exit Sub
        End If
        intPos = InStr(txtLetterTitle.Text, "'", CompareMethod.Binary)
        If intPos <> 0 Then
            MsgBox("Apostrophes are not permitted as part of the Search Match entry..", MsgBoxStyle.Exclamation, gstrMessageTitle)
            Exit Sub
        End If
        ' The saves run in this order. saveRoomOptions follows SaveProgramOptions and overwrites
        ' the SystemName and SearchPath columns that the first update wrote.
        SaveLetterContent()
        SaveLetterOptions()
        SaveProgramOptions()
        saveRoomOptions()
        SaveSessionOptions()
        ' Only the Unchecked state gives False, so an Indeterminate check box sets
        ' gblFocusOnCalendar to True just as Checked does.
        If chkDisableInsurance.CheckState = CheckState.Unchecked Then
            gblFocusOnCalendar = False
        Else
            gblFocusOnCalendar = True
        End If
        ' The reload comes after all the saves. SaveProgramOptions and saveRoomOptions catch and
        ' report their own errors, so the reload still runs after either update fails.
        frmMain.RefreshOptions()
        CenterForm(gstrFormTitle)
    End Sub

    ''' <summary>
    ''' Writes six columns from the form, with most text passed through RemoveNonPrintables; the two
    ''' masked text boxes are saved as their Text unchanged. The values are bound as parameters
    ''' rather than joined into the SQL text.
    ''' </summary>
    Private Sub SaveProgramOptions()
        Dim strSystemName As String = RemoveNonPrintables(txtSystemName.Text)
        Dim strSearchPath As String = RemoveNonPrintables(txtRoomName.Text)
        Dim strMobileAlert As String = RemoveNonPrintables(txtDateFormat.Text)
        Dim strUserID As String = mskSessionStart.Text
        Dim strDBID As String = mskSessionLength.Text
        ' Concatenating with an empty string yields a String even when the call returns Nothing,
        ' which becomes an empty string.
        Dim strDBPassword As String = "" & RemoveNonPrintables(txtLetterBody.Text)

        Dim strQuery As String = ""

        ''Create the update statement
        strQuery = "Update maProgramOptions set " & _
                    "SystemName = @SystemName," & _
                    "SearchPath = @SearchPath," & _
                    "MobileAlert = @MobileAlert," & _
                    "UserID = @UserID," & _
                    "DBID = @DBID," & _
                    "EncryptedPassword = @EncryptedPassword"

        Try
            ' Opens the shared connection only when it is closed, so a connection already open is
            ' reused as it is.
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmdUpdate As New SqlCommand(strQuery, gConnection)
            cmdUpdate.Parameters.AddWithValue("@SystemName", strSystemName)
            cmdUpdate.Parameters.AddWithValue("@SearchPath", strSearchPath)
            cmdUpdate.Parameters.AddWithValue("@MobileAlert", strMobileAlert)
            cmdUpdate.Parameters.AddWithValue("@UserID", strUserID)
            cmdUpdate.Parameters.AddWithValue("@DBID", strDBID)
            cmdUpdate.Parameters.AddWithValue("@EncryptedPassword", strDBPassword)
            Dim n As Integer = cmdUpdate.ExecuteNonQuery()
            cmdUpdate.Dispose()
        Catch ex As Exception
            ' Errors are reported rather than rethrown, so the click handler goes on to the next
            ' save.
            CreateErrorEMailMessage(Me, "Login.SaveContent", ex.Message, True, "")
        End Try
        ' Sits outside the Try, so the shared connection is closed after both success and failure.
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Reads all thirteen values first, then sends one update. A conversion error while reading
    ''' stops the method before the statement runs, so nothing is written.
    ''' </summary>
    Private Sub saveRoomOptions()
        Try
            Dim blnCheck As Boolean = chkFocusOnCalendar.Checked
            Dim strStartupTime As String = CStr(teStartup.Time)
            Dim strRoomName As String = "" & Trim(txtDisplayName.Text)
            ' CType to Integer throws if the combo text is empty or not numeric, such as "abc".
            ' The Catch then reports the error, and no column is updated.
            Dim intRoomSize As Integer = CType(txtRoomCols.Text, Integer)
            Dim intTrackingInterval As Integer = CType(teTrackingInterval.Text, Integer)
            Dim strLabel As String = "" & Trim(txtStamp.Text)
            ' SystemName is written again here from the trimmed text, replacing what
            ' SaveProgramOptions stored just before. SearchPath likewise takes txtFolderPath's
            ' text in place of txtRoomName's.
            Dim strWidth As String = "" & Trim(txtSystemName.Text)
            Dim strHeight As String = "" & Trim(txtFolderPath.Text)
            Dim strSessionLength As String = "" & Trim(txtDBPassword.Text)
            Dim blnBenefit As Boolean = chkCheck.Checked
            Dim strMaxResults As String = "" & Trim(txtMobileAlert.Text)
            Dim strSearchResults As String = "" & Trim(txtSearchPath.Text)
            Dim blnEligibility As Boolean = chkDoctor.Checked

            ''Create the update statement for the Options
            Dim strQuery As String = "" & _
"UPDATE maProgramOptions set " & _
"CheckInsurance = @T1," & _
"StartupTime = @T2," & _
"RoomName = @T3," & _
"RoomSize = @T4," & _
"TrackingInterval = @T5," & _
"Stamp = @T6," & _
"SystemName = @T7," & _
"SearchPath = @T8," & _
"SessionLength = @T9," & _
"CheckInsuranceBenefit = @T10," & _
"MaxResults = @T11," & _
"SearchResults = @T12," & _
"CheckEligibility = @T13"

            Dim cmdUpdate As New SqlCommand(strQuery, gConnection)
            ' The names @T1 to @T13 must match the placeholders in the statement; SqlClient binds
            ' parameters by name, so the order of the Add calls does not matter.
            Dim oParam1 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T1", blnCheck)
            Dim oParam2 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T2", strStartupTime)
            Dim oParam3 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T3", strRoomName)
            Dim oParam4 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T4", intRoomSize)
            Dim oParam5 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T5", intTrackingInterval)
            Dim oParam6 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T6", strLabel)
            Dim oParam7 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T7", strWidth)
            Dim oParam8 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T8", strHeight)
            Dim oParam9 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T9", strSessionLength)
            Dim oParam10 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T10", blnBenefit)
            cmdUpdate.Parameters.AddWithValue("@T11", strMaxResults)
            Dim oParam12 As SqlParameter = cmdUpdate.Parameters.AddWithValue("@T12", strSearchResults)
            cmdUpdate.Parameters.AddWithValue("@T13", blnEligibility)

            ' cmdUpdate.Connection is the same object as gConnection, so this opens the
            ' shared connection.
            If gConnection.State = ConnectionState.Closed Then
                cmdUpdate.Connection.Open()
            End If
            Dim n As Integer = cmdUpdate.ExecuteNonQuery()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "Login.saveOptions", ex.Message, True, "")
        End Try
        ' Runs after success or a caught error, leaving gConnection closed for the next caller.
        gConnection.Close()
    End Sub

#End Region

End Class
