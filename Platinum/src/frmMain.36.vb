Imports System.Data.SqlClient
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraScheduler.Drawing
Imports DevExpress.XtraScheduler
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private gstrSkinName As String
    ' Set to stop RefreshSchedulerData from loading the calendar again.
    Private mblnCancelFetch As Boolean

    Dim mstrDayNames() As String
    ''' <summary>
    ''' True while code, not the user, is changing the community check states.
    ''' </summary>
    Dim mblnProgrammaticalChange As Boolean
    Dim mlngScheduleEventUniqueID As Integer

    Friend WithEvents schedDoctor As DevExpress.XtraScheduler.SchedulerControl
    Friend WithEvents CheckListCalendarViewCommunities As DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl
    Friend WithEvents ComboUser As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents barStaticUserEntered As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents txtDeductible As System.Windows.Forms.Label
    Friend WithEvents txtInsurance As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.Label
    Friend WithEvents txtPolicy As System.Windows.Forms.Label

    Private Sub ToolBarButton1_Click(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs)
        Me.Cursor = Cursors.WaitCursor
        FormAlreadyOpen(frmDataCenter, False)
        frmDataCenter.Show()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' End stops the process at once without raising form closing events.
    ''' </summary>
    Private Sub mbtnClose_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbExit.ItemClick
        End
    End Sub


    Public Sub SaveCurrentViewLayout()
        Dim lngUserSelected As Long
        Dim strProviderSelected As String
        Dim strResourcesSelected As String
        Dim startPos As Integer
        Dim endPos As Integer
        Dim i As Integer

        'get value of select user
        lngUserSelected = DirectCast(ComboUser.SelectedItem, Combo_Item).Item_Value
        strProviderSelected = ComboUser.Text
        strResourcesSelected = ""
        startPos = 0
        endPos = 0
        ' The flag stays True while code rewrites check states below. It is cleared on every path
        ' out: the early exit, the normal end, and after the Catch, which does not leave the
        ' method.
        mblnProgrammaticalChange = True
        Me.schedDoctor.Focus()
        'get currently checked doctors in list box
        'loop through array and clear checked status
        'put checked doctors back in list
        RefreshSchedulerData()

        Try


            For i = 0 To mstrDayNames.Length - 1
                ' An entry exactly equal to the provider text leaves every check state as it is.
                ' The flag is cleared here because this exit skips the reset at the end.
                If mstrDayNames(i) = strProviderSelected Then
                    mblnProgrammaticalChange = False
                    Exit Sub
                End If
                ' InStr returns the 1-based position of the provider text inside the saved entry,
                ' or 0 when absent. For example, "Smith" inside "Dr Smith: Oak" gives 4, so any
                ' entry that merely contains the provider text matches.
                startPos = InStr(mstrDayNames(i), strProviderSelected)

                If startPos > 0 Then
                    Dim j As Integer
                    'set check status of doctors in list box
                    'reset list box items

                    For j = 0 To CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.ItemCount - 1
                        With CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl
                            ' The value of item j is read by making it the selected item, so the
                            ' selection ends on the last item.
                            .SelectedIndex = j
                            strResourcesSelected = .SelectedValue.ToString()
                            ' A resource is checked when its value appears anywhere in the matched
                            ' entry. A value that forms part of a longer name in the entry
                            ' therefore also counts as a match.
                            endPos = InStr(mstrDayNames(i), strResourcesSelected)

                            If endPos > 0 Then
                                'set check status
                                CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.Items(j).CheckState = _
                                CheckState.Checked
                            Else
                                CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.Items(j).CheckState = _
                                        CheckState.Unchecked
                            End If

                        End With
                    Next

                    ' Only the first entry that contains the provider text is applied. Later
                    ' entries are not examined.
                    Exit For
                End If
            Next
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")

        End Try

        mblnProgrammaticalChange = False
    End Sub

    Public Sub RefreshSchedulerData()
        If mblnCancelFetch = True Then
            Exit Sub
        End If
        Dim lngUserSelected As Integer
        ' The appointments are read again, over the whole range shown, when the calendar next draws.
        conn.bFullFetch = True
        schedDoctor.RefreshData()

        'suspend updates while adding appointments
        schedDoctor.BeginUpdate()
        Try
            With ComboUser

                'get value of select user
                lngUserSelected = CType(.SelectedItem, Combo_Item).Item_Value

            End With

            'bind only those doctors for this user
            'community records not doctor records
            'this versions does not user doctors but goes
            'right to communities

            If gLoginID > 2 Then
                Me.tblProvidersTempTableAdapter.FillByUserId(Me.PlatinumDataSet.tblProvidersTemp, gLoginID, lngUserSelected)
            Else
                Me.tblProvidersTempTableAdapter.FillByCommunity(Me.PlatinumDataSet.tblProvidersTemp, lngUserSelected)
            End If

            UpdateStatusBarInfo()
            'load the checked communities for this view
            LoadScheduleEvents()

        Catch ex As System.Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")

        Finally
            schedDoctor.EndUpdate()
        End Try

    End Sub

    Private Sub schedulerStorage1_AppointmentsInserting(ByVal sender As Object, ByVal e As DevExpress.XtraScheduler.PersistentObjectCancelEventArgs)

        Try
            Dim myscheduler As SchedulerStorage
            Dim myDoctor As Resource
            myscheduler = sender
            myDoctor = CType(CType(e, PersistentObjectEventArgs).Object, Resource)
            ' The insert is cancelled only when the resource sits at index 2 or later. Index 0,
            ' index 1, or not found (-1) lets it proceed.
            e.Cancel = myscheduler.Resources.Items.IndexOf(myDoctor) > 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Public Sub GetAppointmentInformationPopUp()
        'store the dates created in variables to be used
        'in the procedures to create the day/time list
        Dim dtmDateEntered As Date
        Dim vobjAppointment As clsAppointment
        Dim vobjUser As clsUser
        Dim vlngPatientUniqueID As Long
        Dim vintEnteredByUserID As Integer

        vobjAppointment = New clsAppointment
        vobjUser = New clsUser

        ' Any exception ends the method without a message, so the dialog appears only when every
        ' lookup succeeds.
        Try
            'get code for schedule appointment record
            'create instance for appointment get detail
            mlngScheduleEventUniqueID = GetAppointmentId()
            Dim vobjAppointmentEventDetail As New clsAppointment

            vobjAppointmentEventDetail.GetAppointmentByUniqueID(mlngScheduleEventUniqueID)
            'store key values for basic patient infor fetch
            'for display popup
            vlngPatientUniqueID = vobjAppointmentEventDetail.PatientId
            vintEnteredByUserID = vobjAppointmentEventDetail.EnteredByUserId
            dtmDateEntered = vobjAppointmentEventDetail.DateEntered

            ' This second lookup is keyed by the patient id taken from the appointment record, not
            ' by the appointment id. It supplies contact and insurance data.
            vobjAppointment.GetAppointmentByID(vlngPatientUniqueID)

            'set the form
            frmScheduleAppointmentInfo.MaskPhone1.Text = vbNullString & vobjAppointment.PatientName
            frmScheduleAppointmentInfo.MaskPhone2.Text = vbNullString & vobjAppointment.Address
            frmScheduleAppointmentInfo.MaskPhone3.Text = vbNullString & vobjAppointment.CityStateZip
            frmScheduleAppointmentInfo.MaskPhone4.Text = vbNullString & vobjAppointment.HomePhone
            frmScheduleAppointmentInfo.MaskPhone5.Text = vbNullString & vobjAppointment.WorkPhone
            frmScheduleAppointmentInfo.MaskPhone6.Text = vbNullString & vobjAppointment.CellPhone
            frmScheduleAppointmentInfo.MaskPhone7.Text = vbNullString & vobjAppointment.Email
            frmScheduleAppointmentInfo.txtInsurance.Text = vobjAppointment.InsuranceName
            frmScheduleAppointmentInfo.txtGroup.Text = vobjAppointment.InsuranceGroup
            frmScheduleAppointmentInfo.txtPolicy.Text = vobjAppointment.InsurancePolicy
            frmScheduleAppointmentInfo.txtCoPay.Text = vobjAppointment.CoPay
            frmScheduleAppointmentInfo.txtDeductible.Text = vobjAppointment.Deduct

            Dim strEntered As String

            'user entering appointment information
            vobjUser.GetUserInfoByUserId(vintEnteredByUserID)
            strEntered = vbNullString & vobjUser.FirstName
            ' The middle initial is added only when present, giving "Ann B Lee" or "Ann Lee"
            ' without a double space.
            If vobjUser.MiddleInitial <> vbNullString Then
                strEntered = strEntered & " " & vobjUser.MiddleInitial
            End If
            strEntered = strEntered & " " & vobjUser.LastName

            frmScheduleAppointmentInfo.barStaticUserEntered.Caption = vbNullString & strEntered
            frmScheduleAppointmentInfo.barStaticDateEntered.Caption = vbNullString & Format(dtmDateEntered, "M/d/yyyy hh:mm tt")


            Dim dlgResults As System.Windows.Forms.DialogResult = frmScheduleAppointmentInfo.ShowDialog()

        Catch ex As Exception

        End Try
    End Sub

    'Platinum 2.4.4.0
    Private Sub CleanResourcesCalendarView()
        Dim startPos As Integer
        Dim endPos As Integer
        Dim SQL As String
        Dim objcommand As SqlClient.SqlCommand
        Dim i As Integer
        Dim intViewType As Integer
        Dim intResourceCount As Integer
        Dim intResourceCountWorkWeek As Integer
        Dim intResourceCountWeek As Integer
        Dim intResourceCountMonth As Integer
        Dim intResourceCountTimeline As Integer
        Dim strSkin As String

        Try
            SQL = ""
            ' startPos carries the user id and endPos the selected schedule id into the parameters
            ' below.
            startPos = CInt(gLoginID)
            endPos = CType(ComboUser.SelectedItem, Combo_Item).Item_Value
            ' The view type is stored as the enum's integer value, so reading it back needs a cast
            ' to the same enum.
            intViewType = CInt(schedDoctor.ActiveViewType)
            intResourceCount = schedDoctor.DayView.ResourcesPerPage
            intResourceCountWorkWeek = schedDoctor.WorkWeekView.ResourcesPerPage
            intResourceCountWeek = schedDoctor.WeekView.ResourcesPerPage
            intResourceCountMonth = schedDoctor.MonthView.ResourcesPerPage
            intResourceCountTimeline = schedDoctor.TimelineView.ResourcesPerPage
            'store skin name
            gstrSkinName = DefaultLookAndFeel1.LookAndFeel.SkinName
            Me.Cursor = Cursors.WaitCursor
            'updates ONLY to view type preference
            If CheckTableViewTypePreferenceRecord() = False Then
                SQL = "INSERT INTO tblProvidersTemp (UserID, ScheduleID, CalendarViewTypeID, ResourcesPerPage, " & _
                   "WorkWeekResourcesPerPage, WeekResourcesPerPage, MonthResourcesPerPage, " & _
                   "TimelineResourcesPerPage, SkinName) VALUES (" & _
                   "@UserID, @ScheduleID, @CalendarViewTypeID, @ResourcesPerPage, " & _
                   "@WorkWeekResourcesPerPage, @WeekResourcesPerPage, @MonthResourcesPerPage, " & _
                   "@TimelineResourcesPerPage, @SkinName)"

            Else
                'updates to both provider list and view type
                SQL = "UPDATE tblProvidersTemp SET UserID = @UserID, ScheduleID = @ScheduleID" & _
                       ", CalendarViewTypeID = @CalendarViewTypeID" & _
                       ", ResourcesPerPage = @ResourcesPerPage" & _
                       ", WorkWeekResourcesPerPage = @WorkWeekResourcesPerPage" & _
                       ", WeekResourcesPerPage = @WeekResourcesPerPage" & _
                       ", MonthResourcesPerPage = @MonthResourcesPerPage" & _
                       ", TimelineResourcesPerPage = @TimelineResourcesPerPage" & _
                       ", SkinName = @SkinName" & _
                       " WHERE (UserID = @UserID)"
            End If


            'execute the sql statement
            objcommand = New SqlClient.SqlCommand
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            objcommand.Connection = gConnection
            objcommand.CommandText = SQL
            objcommand.Parameters.AddWithValue("@UserID", startPos)
            objcommand.Parameters.AddWithValue("@ScheduleID", endPos)
            objcommand.Parameters.AddWithValue("@CalendarViewTypeID", intViewType)
            objcommand.Parameters.AddWithValue("@ResourcesPerPage", intResourceCount)
            objcommand.Parameters.AddWithValue("@WorkWeekResourcesPerPage", intResourceCountWorkWeek)
            objcommand.Parameters.AddWithValue("@WeekResourcesPerPage", intResourceCountWeek)
            objcommand.Parameters.AddWithValue("@MonthResourcesPerPage", intResourceCountMonth)
            objcommand.Parameters.AddWithValue("@TimelineResourcesPerPage", intResourceCountTimeline)
            ' A parameter whose value is Nothing is not sent at all, so a missing skin name is
            ' stored as an empty string instead.
            objcommand.Parameters.AddWithValue("@SkinName", If(gstrSkinName, ""))
            ' ExecuteScalar runs the INSERT or UPDATE, and its result is ignored.
            objcommand.ExecuteScalar()


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")

        End Try
        gConnection.Close()

        ' This runs even when saving failed, because the Catch does not leave the method.
        ApplyResourcesToScheduleEvents()
        Me.Cursor = Cursors.Default
    End Sub

    ' A view chosen in the view bar is stored for the user and location, and comes back at the next start; with no
    ' location there is none to store it for.
    Private Sub ViewSelectorItem_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles viewSelectorItem1.ItemClick, ViewSelectorItem2.ItemClick, ViewSelectorItem3.ItemClick, ViewSelectorItem4.ItemClick, ViewSelectorItem5.ItemClick
        If ComboUser.SelectedItem IsNot Nothing Then CleanResourcesCalendarView()
    End Sub

    Private Sub LoadScheduleEvents()
        'get all members event profiles
        'highlight row that the user checked
        'turn off if needed
        'setup select statement
        Dim objcommand As SqlClient.SqlCommand
        Dim strSQL As String
        Dim i As Integer
        Dim intCommunity As Integer
        Dim objreader As SqlClient.SqlDataReader
        Dim strCommunityName As String
        'fill list box
        strSQL = "sp_GetCommunitiesForProviders"
        ' The array has 201 slots, 0 through 200. More non-null community names than that make the
        ' assignment throw, which is reported by HandleError and leaves the check states partly
        ' applied.
        Dim strStoredCommunities(200) As String
        i = 0
        intCommunity = 0
        strCommunityName = ""
        'create a new command object since refreshing text
        'message member status records on any update action
        objcommand = New SqlClient.SqlCommand(strSQL, gConnection)
        objcommand.Parameters.AddWithValue("@UserId", gLoginID)
        Try
            'setup the command object to execute the stored procedure 
            'pass the uniqueID parameter to the procedure
            objcommand.CommandType = CommandType.StoredProcedure
            ' The connection is opened only when closed and is always closed at the end of this
            ' method, so callers cannot rely on it staying open.
            If gConnection.State = ConnectionState.Closed Then
                objcommand.Connection.Open()
            End If


            objreader = objcommand.ExecuteReader()
            'get community names
            While objreader.Read()
                'get data from community name column
                If Not objreader.IsDBNull(2) Then
                    strStoredCommunities(i) = vbNullString & objreader.GetString(2)
                    i = i + 1
                End If
            End While
            ' The reader is closed before the list loop, so the shared connection is free for
            ' other commands.
            objreader.Close()


            'uncheck all
            For i = 0 To CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.ItemCount - 1
                'clear check state
                CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.Items(i).CheckState = CheckState.Unchecked
                CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.SelectedIndex = i
                strCommunityName = CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.SelectedValue.ToString
                'check for multiple matches for a given community
                'there will be multiple check boxes for every name
                For intCommunity = 0 To strStoredCommunities.Length - 1
                    If strStoredCommunities(intCommunity) = strCommunityName Then
                        CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.Items(i).CheckState = CheckState.Checked
                        Exit For
                    Else
                        CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.Items(i).CheckState = CheckState.Unchecked
                    End If
                Next
            Next
        Catch ex As Exception
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")

        End Try
        'close objects and local connection
        objcommand = Nothing
        gConnection.Close()
    End Sub

    Private Sub ApplyResourcesToScheduleEvents()
        'get all members event profiles
        'highlight row that the user checked
        'turn off if needed
        Dim intUser As Integer
        Dim strSelectedValue As String
        Dim SQL As String = ""
        Dim objcommand As New SqlClient.SqlCommand
        strSelectedValue = ""
        intUser = CInt(gLoginID)

        Me.Cursor = Cursors.WaitCursor

        ' Events are purged first and then one is added per checked item, so the result follows
        ' the current check states.
        PurgeScheduleEvents()

        For i As Integer = 0 To CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.ItemCount - 1
            If CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.Items(i).CheckState = CheckState.Checked Then
                CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.SelectedIndex = i
                strSelectedValue = CheckListCalendarViewCommunities.ResourcesCheckedListBoxControl.SelectedValue.ToString
                AddScheduleEvent(strSelectedValue)
            End If
        Next

        'close objects and local connection
        gConnection.Close()
        objcommand.Dispose()
        Me.Cursor = Cursors.Default
    End Sub

    ' The unique ID of the appointment selected in the calendar, 0 when none is.
    Private Function GetAppointmentId() As Integer
        If SchedulerControl1.SelectedAppointments.Count = 0 Then Return 0
        Return CInt(SchedulerControl1.SelectedAppointments(0).Id)
    End Function

    Private ReadOnly Property pCurAppUniqueID() As Integer
        Get
            Return GetAppointmentId()
        End Get
    End Property

    Private Sub UpdateStatusBarInfo()
        statusUserName.Caption = gUserName
        statusVersion.Caption = My.Application.Info.Version.ToString()
    End Sub

    ' True when the signed-in user's calendar view is already stored in tblProvidersTemp (the row
    ' without a provider); the rows with one are the communities the user shows.
    Private Function CheckTableViewTypePreferenceRecord() As Boolean
        Return CInt(RunUserProvidersCommand("SELECT COUNT(*) FROM tblProvidersTemp WHERE UserID = @UserID AND Provider = ''", "")) > 0
    End Function

    ' The doctors' rows are the ones the Providers form saved: the calendar only marks which of them are ticked, at the
    ' location of the user's view row.
    Private Sub PurgeScheduleEvents()
        RunUserProvidersCommand("UPDATE tblProvidersTemp SET Shown = 0 WHERE UserID = @UserID AND Provider <> '' AND ScheduleID = (SELECT MAX(ScheduleID) FROM tblProvidersTemp WHERE UserID = @UserID AND Provider = '')", "")
    End Sub

    Private Sub AddScheduleEvent(ByVal community As String)
        RunUserProvidersCommand("UPDATE tblProvidersTemp SET Shown = 1 WHERE UserID = @UserID AND Provider = @Provider AND ScheduleID = (SELECT MAX(ScheduleID) FROM tblProvidersTemp WHERE UserID = @UserID AND Provider = '')", community)
    End Sub

    Private Function RunUserProvidersCommand(ByVal sql As String, ByVal provider As String) As Object
        Dim command As New SqlClient.SqlCommand(sql, gConnection)
        command.Parameters.AddWithValue("@UserID", gLoginID)
        command.Parameters.AddWithValue("@Provider", provider)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Return command.ExecuteScalar()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Return 0
        Finally
            gConnection.Close()
        End Try
    End Function

End Class
