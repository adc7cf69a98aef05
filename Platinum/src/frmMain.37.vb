' Provides the main form's database calls, the scheduler's resource colours and appointment
' loading, calendar panel layout, and skin switching. Most database methods share gConnection:
' they open it when it is not open, and several close it again afterwards. Resource state sits in
' strArray. initResourceArray fills one slot per cmbResources item, and
' GetSelectedItemsFromLookupEdit later rewrites the matching slot. allintervals caches the padded
' range last loaded, so FetchAppointments reloads only when the visible range leaves it. Each skin
' handler sets gSkinStyle, then calls gsetStyle, then setSkinStyle.
Imports System.Data.SqlClient
Imports DevExpress.XtraScheduler

Partial Public Class frmMain
    Inherits Form

    ' The skin last chosen.
    Private gSkinStyle As String

    ''' <summary>
    ''' While False, btnTimeLine_ItemClick starts ResourcesInterval_Tick when it expands the
    ''' calendar.
    ''' </summary>
    Dim firstchk As Boolean
    ''' <summary>
    ''' Holds one entry per cmbResources item, by position; initResourceArray must fill it before
    ''' lookups can match anything.
    ''' </summary>
    Dim strArray As String() = {}
    ''' <summary>
    ''' While True, check changes in the resource popup are ignored.
    ''' </summary>
    Dim loadingResources As Boolean
    ''' <summary>
    ''' Loaded appointment range widened by one day on each side; FetchAppointments compares the
    ''' visible range against it.
    ''' </summary>
    Dim allintervals As TimeInterval

    Friend WithEvents xtrTbCalendar As System.Windows.Forms.SplitContainer
    Friend WithEvents ResourcesInterval_Tick As System.Windows.Forms.Timer
    Friend WithEvents resourcesCheckedComboBoxControl1 As DevExpress.XtraScheduler.UI.ResourcesPopupCheckedListBoxControl
    Friend WithEvents cmbResources As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Runs the command with the login id and respo on the shared connection and leaves the
    ''' connection open. On failure it resets the cursor and reports the error.
    ''' </summary>
    Private Sub updateRespo(ByVal respo As String)
        Dim checking As String = ""
        Dim cmd As New SqlCommand
        If gConnection.State = ConnectionState.Closed Then gConnection.Open()
        cmd.Connection = gConnection
        checking = EncodedStrings.GetString(156346)
        Try
            cmd.CommandText = checking
            cmd.Parameters.AddWithValue(EncodedStrings.GetString(4050), gLoginID)
            cmd.Parameters.AddWithValue(EncodedStrings.GetString(104049), respo)
            Dim rdr As Object
            rdr = cmd.ExecuteScalar()
        Catch ex As Exception
            Cursor = Cursors.Default
            CreateErrorEMailMessage(Me, EncodedStrings.GetString(156500), ex.Message, True, "")
        End Try
    End Sub


    ''' <summary>
    ''' Calls a stored procedure with the login id; a scalar result of 1 sends a message with the
    ''' error flag False. The connection is closed only on the success path.
    ''' </summary>
    Private Sub updatePatientClinic()
        Dim cmd As New SqlCommand(EncodedStrings.GetString(156523), _
                                  gConnection)
        Dim result As Integer = 0
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            cmd.Parameters.AddWithValue(EncodedStrings.GetString(156586), gLoginID)
            cmd.CommandType = CommandType.StoredProcedure
            ' The returned object is converted to Integer at run time.
            result = cmd.ExecuteScalar()
            gConnection.Close()
            cmd.Dispose()
            If result = 1 Then
                CreateErrorEMailMessage(Me, EncodedStrings.GetString(107314), EncodedStrings.GetString(107314), False, EncodedStrings.GetString(107387))
            End If
        Catch ex As Exception
            CreateErrorEMailMessage(Me, EncodedStrings.GetString(156595), ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the stored procedure yields at least one row and False when it yields
    ''' none. After an exception retVal keeps its default False, and the connection is closed on
    ''' every path.
    ''' </summary>
    Private Function ReadParameters() As Boolean
        Dim retVal As Boolean
        Dim sqlRdr As SqlDataReader
        Dim command As String
        command = EncodedStrings.GetString(156648)
        Dim cmd As New SqlCommand(command, gConnection)
        cmd.Parameters.AddWithValue(EncodedStrings.GetString(4050), gLoginID)
        Try
            cmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            sqlRdr = cmd.ExecuteReader
            If sqlRdr.Read Then
                retVal = True
            Else
                retVal = False
            End If
            sqlRdr.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, EncodedStrings.GetString(156689), ex.Message, True, "")
        End Try
        cmd = Nothing
        gConnection.Close()
        Return retVal
    End Function

    ''' <summary>
    ''' Finds the first strArray entry that contains the combo text and rebuilds it from the popup's
    ''' checked items. InStr is a substring test, so "Room1" also matches an earlier "Room10".
    ''' Example: for value "Room1" with A and B checked, the entry becomes "Room1", separator, "A",
    ''' separator, "B", separator, so a separator always ends the list.
    ''' </summary>
    Private Sub GetSelectedItemsFromLookupEdit()
        Dim value As String = cmbResources.Text
        Dim listitem As String = ""
        Dim a As Integer = 0
        For j As Integer = 0 To strArray.Length - 1
            a = InStr(strArray(j), value)
            If a > 0 Then
                strArray(j) = ""
                For i As Integer = 0 To _
                    resourcesCheckedComboBoxControl1.ResourcesCheckedListBoxControl.Items.Count - 1
                    If _
                        resourcesCheckedComboBoxControl1.ResourcesCheckedListBoxControl.Items(i).CheckState = _
                        CheckState.Checked Then

                        listitem = listitem + _
                                   resourcesCheckedComboBoxControl1.ResourcesCheckedListBoxControl.Items(i).ToString() + _
                                   EncodedStrings.GetString(2580)


                    End If
                Next
                strArray(j) = value + EncodedStrings.GetString(2580) + listitem
                ' Only the first matching entry is rewritten.
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies each combo item's text into strArray by index; strArray needs at least as many slots
    ''' as there are items.
    ''' </summary>
    Private Sub initResourceArray()
        Dim i As Integer = 0
        For Each _lb As Object In cmbResources.Properties.Items
            strArray(i) = _lb.ToString
            i += 1
        Next

    End Sub
    ''' <summary>
    ''' Fires on edits to the resource popup, not on cmbResources itself.
    ''' </summary>
    Private Sub cmbResources_EditValueChanged(sender As System.Object, e As System.EventArgs) _
        Handles resourcesCheckedComboBoxControl1.EditValueChanged
        If Not loadingResources Then
            Call GetSelectedItemsFromLookupEdit()
        End If
    End Sub

    ''' <summary>
    ''' Uses the selected combo item's value as the user id to load a table. For each scheduler
    ''' resource it takes the first row with the same id and sets the resource's colour from that
    ''' row's integer ARGB, e.g. -65536 (0xFFFF0000) gives opaque red. Resources with no matching
    ''' row, or an empty table, keep their colours.
    ''' </summary>
    Private Sub GetResources()
        Dim userId As Integer = CType(cmbResources.SelectedItem, Combo_Item).Item_Value
        Dim resultList As DataSet = New DataSet
        Dim adp As SqlDataAdapter = New SqlDataAdapter
        adp.SelectCommand = _
            New SqlCommand(EncodedStrings.GetString(156730), _
                           gConnection)
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            adp.SelectCommand.CommandType = CommandType.StoredProcedure
            adp.SelectCommand.Parameters.AddWithValue(EncodedStrings.GetString(46849), userId)
            Dim count As Integer = adp.Fill(resultList, EncodedStrings.GetString(156767))
            adp.Dispose()
            gConnection.Close()
            Dim dt As DataTable = resultList.Tables(EncodedStrings.GetString(156767))
            If dt.Rows.Count > 0 Then
                Dim retrievedResourceIds As Integer
                Dim id As Integer
                Dim i As Integer
                Dim retrievedColorId As Integer
                For i = 0 To schedulerControl1.Storage.Resources.Count - 1
                    id = CType(schedulerControl1.Storage.Resources(i).Id, Integer)
                    For j As Integer = 0 To dt.Rows.Count - 1
                        retrievedResourceIds = dt.Rows(j)(EncodedStrings.GetString(156782))
                        retrievedColorId = dt.Rows(j)(EncodedStrings.GetString(156801))
                        Dim resourcelbitemcolor As Integer = dt.Rows(j)(EncodedStrings.GetString(156820))
                        If retrievedResourceIds = id Then
                            schedulerControl1.Storage.Resources(i).Color = Color.FromArgb(retrievedColorId)
                            Exit For
                        End If
                    Next
                Next
            End If
            dt = Nothing
            resultList.Dispose()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, EncodedStrings.GetString(156843), ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub

    Private Sub btnCalendarAppointmentItem_ItemClick(ByVal sender As System.Object, _
                                                     ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles btnCalendarAppointmentItem.ItemClick
        frmAppointReport.Show()
    End Sub
    ''' <summary>
    ''' Does nothing while conn.bClosed is set. The view's visible intervals replace e.Interval's
    ''' bounds; if reading them throws, the message is shown and e.Interval's bounds stay.
    ''' </summary>
    Public Sub schedulerStorage1_FetchAppointments(ByVal sender As Object, ByVal e As FetchAppointmentsEventArgs) _
        Handles schedulerStorage1.FetchAppointments
        If conn.bClosed Then Exit Sub
        Dim fromDate As DateTime = e.Interval.Start
        Dim toDate As DateTime = e.Interval.End
        Try
            Dim val = schedulerControl1.ActiveView.GetVisibleIntervals()
            fromDate = val.Start
            Dim sa = schedulerControl1.ActiveView.GetVisibleIntervals()
            toDate = sa.End
        Catch ex As Exception
            Dim msg As String
            msg = ex.Message
            MsgBox(msg)
        End Try
        ' A full fetch always reloads once, then clears the flag.
        If conn.bFullFetch Then
            Try
                ' Example: loading days 10 to 15 caches days 9 to 16.
                allintervals = New TimeInterval((fromDate - TimeSpan.FromDays(1)), (toDate + TimeSpan.FromDays(1)))

                Me.AppointmentsTableAdapter.FillByFetch(Me.PlatinumDataSet.Appointments, fromDate, toDate)
            Catch
            End Try
            ' Cleared even when the fill threw, because that exception is swallowed.
            conn.bFullFetch = False

        Else

            Try

                ' Reloads unless the range lies strictly inside the cache. Example: with days 9 to
                ' 16 cached, days 10 to 15 skip the reload, days 12 to 17 reload, and a range
                ' starting exactly on day 9 also reloads.
                If ((fromDate > allintervals.Start) AndAlso (toDate < (allintervals.End))) = False Then
                    allintervals = New TimeInterval((fromDate - TimeSpan.FromDays(1)), (toDate + TimeSpan.FromDays(1)))

                    Me.AppointmentsTableAdapter.FillByFetch(Me.PlatinumDataSet.Appointments, fromDate, toDate)

                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Always calls ShowThatCalendar; the layout changes only while splitContainer2's second panel
    ''' is collapsed.
    ''' </summary>
    Private Sub btnTimeLine_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles bbCalendar.ItemClick
        conn.ShowThatCalendar()
        If Not splitContainer2.Panel2Collapsed Then Exit Sub
        ' xtrTbCalendar is hidden while its panels change and shown again once they are set.
        xtrTbCalendar.Visible = False
        splitMain.Panel2Collapsed = False
        xtrTbCalendar.Panel1Collapsed = False
        xtrTbCalendar.Panel2Collapsed = True
        xtrTbCalendar.Visible = True
        If Not firstchk Then
            ' Five seconds, in milliseconds.
            ResourcesInterval_Tick.Interval = 5000
            ResourcesInterval_Tick.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Applies the skin to defaultLookAndFeel1, stores the same name in gSkinStyle as the program
    ''' default, then refreshes the form.
    ''' </summary>
    Private Sub bbiSkinBlue_ItemClick(ByVal sender As System.Object, _
                                      ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles bbThemeColorBlue.ItemClick
        defaultLookAndFeel1.LookAndFeel.SkinName = EncodedStrings.GetString(120340)
        gSkinStyle = EncodedStrings.GetString(120340)
        Call gsetStyle()
        Call setSkinStyle(Me)
    End Sub

    Private Sub bbiSkinBlack_ItemClick(ByVal sender As System.Object, _
                                       ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles bbThemeBlack.ItemClick
        ' Uses a different string for defaultLookAndFeel1 than for gSkinStyle, so the program
        ' default skin set by gsetStyle can differ from this control's skin.
        defaultLookAndFeel1.LookAndFeel.SkinName = EncodedStrings.GetString(47348)
        gSkinStyle = EncodedStrings.GetString(80043)
        Call gsetStyle()
        Call setSkinStyle(Me)
    End Sub

    Private Sub bbiTimeLine_ItemClick(ByVal sender As System.Object, _
                                      ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles bbiTimeLine.ItemClick
        ' FormAlreadyOpen runs before frmCalendar is shown.
        FormAlreadyOpen(frmCalendar, False)
        frmCalendar.Show()
    End Sub


    Private Sub bbShowDateNav_ItemClick(ByVal sender As System.Object, _
                                        ByVal e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles bbShowDateNav.ItemClick, bbDateNav.ItemClick
        ' The same toggle handles both bar items.
        DateNavigator1.Visible = Not DateNavigator1.Visible
    End Sub

    ' Makes the skin chosen the program's default skin.
    Private Sub gsetStyle()
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = gSkinStyle
    End Sub

    ' Redraws the form in the skin chosen.
    Private Sub setSkinStyle(ByVal frm As Form)
        frm.Refresh()
    End Sub

End Class
