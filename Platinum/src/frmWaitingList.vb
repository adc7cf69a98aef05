' Lists waiting-list entries from the ReportRunSWaitingList stored procedure in a grid, and lets
' the user delete an entry, edit it in frmAddWaitingList or book it through
' frmAddAppointmentWaiting. The grid row is the shared contract: handlers read it by column
' position, with 0 as the entry id, 1 as the patient shown to the user, and 7 to 10 as the ids
' that GetReport hides. Hovering over a row fills a quick-view panel through clsAppointment. After
' a delete, and when the form closes, GetWaitingListCount refreshes the count and colour of
' frmMain's waiting-list button.
Imports System.Data.SqlClient
''' <summary>
''' Waiting-list screen. Every database call here shares gConnection, opens it only when it is closed,
''' and closes it again afterwards, so the next call can reopen it.
''' </summary>
Public Class frmWaitingList

    ''' <summary>
    ''' Row handle of the cell under the mouse at the last move, or Integer.MinValue when the
    ''' pointer is off every cell.
    ''' </summary>
    Private intLastFocused As Integer
    ' The patient of the row under the mouse, shown in the quick-view panel.
    Private mv_WaitingListAppID As Integer
    ' The waiting-list statements; the callers append the id to the last three.
    Private Const gc_ReportRunSWaitingList As String = "ReportRunSWaitingList", gc_UpdateDeleteWaitingList As String = "DELETE FROM Schedule_WaitingList WHERE WaitingListId = "
    ''' <summary>
    ''' GetLocationById runs this statement, so it returns the login name of the user whose User_ID
    ''' equals the number passed in.
    ''' </summary>
    Private Const gc_SelectUserNameById As String = "SELECT User_Login_Name FROM Users WHERE User_ID = "
    ' Column 7 is the entry's resource and type, four digits each ("00030002": resource 3, type 2).
    Private Const gc_GetAppointmentByid As String = "SELECT w.WaitingListId, w.PatientID, w.ExpiryDate, w.Remarks, w.DateEntered, l.Name, w.PatientID, " &
        "SUBSTRING(CAST(100000000 + ISNULL(r.resid, 0) * 10000 + ISNULL(t.AppointmentTypeID, 0) AS varchar(9)), 2, 8) FROM Schedule_WaitingList w LEFT JOIN Locations l ON l.LocationID = w.LocationId " &
        "LEFT JOIN tblresoursename r ON r.resourcename = w.Resource AND r.location_id = w.LocationId LEFT JOIN AppointmentTypes t ON t.AppointmentType = w.AppointmentType WHERE w.WaitingListId = "

    ''' <summary>
    ''' The number of entries on the waiting list; 0 when it cannot be read.
    ''' </summary>
    Public Shared Function GetWaitingListCount() As Integer
        Dim cmd As New SqlCommand("SELECT COUNT(*) FROM Schedule_WaitingList", gConnection)
        Dim intCount As Integer = 0
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            ' COUNT(*) with no GROUP BY returns exactly one row, so the scalar is never Nothing;
            ' on any failure intCount stays 0.
            intCount = CInt(cmd.ExecuteScalar())
        Catch ex As Exception
            CreateErrorEMailMessage("GetWaitingListCount", ex.StackTrace, ex.Message, True, "")
        End Try
        ' This sits outside the Try, so the connection is closed after both success and failure;
        ' closing a connection that is already closed does nothing.
        gConnection.Close()
        Return intCount
    End Function


    ''' <summary>
    ''' Before the form goes away, the main form's waiting-list button is brought up to date with a
    ''' fresh count read from the database.
    ''' </summary>
    Private Sub frmWaitingList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim intRecords As Integer = GetWaitingListCount()
        ' The caption carries the current count, for example 3 entries give "Waiting List (3".
        frmMain.bbWaitingList.Caption = "Waiting List (" & intRecords

        If intRecords > 0 Then
            ' A non-zero count gets a highlight colour picked for the skin (yellow on the Black
            ' skin, dark blue otherwise); zero falls back to white or black.
            If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Black" Then
                frmMain.bbWaitingList.Appearance.ForeColor = Color.Yellow
            Else
                frmMain.bbWaitingList.Appearance.ForeColor = Color.DarkBlue
            End If
        Else
            If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Black" Then
                frmMain.bbWaitingList.Appearance.ForeColor = Color.White
            Else
                frmMain.bbWaitingList.Appearance.ForeColor = Color.Black
            End If
        End If

    End Sub

    Private Sub frmWaitingList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid is filled before the context menu is attached, so the menu's handlers always
        ' find a bound view.
        GetReport()
        gcWaitingList.ContextMenuStrip = ContextMenuStrip1
    End Sub

    ''' <summary>
    ''' Reloads the whole list from the stored procedure, rebinds the grid, then sizes the named
    ''' columns and hides the id columns.
    ''' </summary>
    Sub GetReport()
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter

        Dim strSql As String

        strSql = gc_ReportRunSWaitingList

        ' With no columns left, the view builds its columns again from the new table's schema, so
        ' the later lookups by name and position see the procedure's current columns.
        gvWaitingList.Columns.Clear()
        dt.Clear()
        ds.Clear()
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            da.SelectCommand = New SqlCommand(strSql, gConnection)
            da.SelectCommand.CommandType = CommandType.StoredProcedure

            ' The rows land in a table named "WaitingList" inside ds, which is then read back by
            ' that name.
            Dim rows As Integer = da.Fill(ds, "WaitingList")

            da.Dispose()

            gConnection.Close()

            dt = ds.Tables("WaitingList")

            ' Every name used below must be a column the procedure returns: an unknown name gives
            ' Nothing, the next member access throws, and the Catch closes the connection and
            ' reports the error.
            gcWaitingList.DataSource = dt
            gvWaitingList.Columns("ID").Visible = False
            gvWaitingList.Columns("Name").Width = 130
            gvWaitingList.Columns("Name").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
            gvWaitingList.Columns("AppointmentType").Width = 110
            gvWaitingList.Columns("AppointmentType").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
            gvWaitingList.Columns("Provider").Width = 120
            gvWaitingList.Columns("Provider").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
            gvWaitingList.Columns("DateEntered").Width = 90
            gvWaitingList.Columns("DateEntered").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
            gvWaitingList.Columns("ExpirationDate").Width = 90
            gvWaitingList.Columns("ExpirationDate").AppearanceCell.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
            gvWaitingList.Columns("Patient Remarks").Width = 240
            gvWaitingList.Columns("Patient Remarks").ColumnEdit = RepositoryItemMemoEdit1
            ' Hidden by position, so the procedure must return at least eleven columns. Positions 7
            ' to 10 are the ids the hover panel and the create-appointment menu read.
            gvWaitingList.Columns(7).Visible = False
            gvWaitingList.Columns(8).Visible = False
            gvWaitingList.Columns(9).Visible = False
            gvWaitingList.Columns(10).Visible = False

        Catch ex As Exception
            ' If the failure happened before the earlier Close, the connection would otherwise
            ' stay open for the next caller.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        '************************************************************************************************
        'Desc:  Delete a record
        'Parm:  In: sender, e
        '  Out: None
        'Retn:  None
        Dim objDR As DataRow
        Dim strRecord As String

        ' GetDataRow gives Nothing when no data row is focused, for example on an empty grid, and
        ' the delete then stops without asking.
        objDR = gvWaitingList.GetDataRow(gvWaitingList.FocusedRowHandle)
        If objDR Is Nothing Then
            Exit Sub
        End If
        strRecord = objDR(1)
        Dim recid As Integer = objDR(0)

        If MsgBox("Are you sure you want to delete record # " & strRecord & "?", vbYesNo, "Confirmation") = MsgBoxResult.No Then

        Else
            Try
                ' The id is an Integer, so the statement becomes, for example, "DELETE FROM
                ' Schedule_WaitingList WHERE WaitingListId = 42".
                Dim strQuery As String = gc_UpdateDeleteWaitingList & recid
                Dim cmd As New SqlCommand(strQuery, gConnection)
                If gConnection.State = ConnectionState.Closed Then
                    cmd.Connection.Open()
                End If
                Dim iCount As Integer = cmd.ExecuteNonQuery
                gConnection.Close()

            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try

            ' This runs whether the delete worked or failed, so the grid always shows what is now
            ' in the table.
            GetReport()

            ' Same button refresh as in FormClosing, so the main form shows the count after the
            ' delete.
            Dim intRecords As Integer = GetWaitingListCount()
            frmMain.bbWaitingList.Caption = "Waiting List (" & intRecords

            If intRecords > 0 Then
                If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Black" Then
                    frmMain.bbWaitingList.Appearance.ForeColor = Color.Yellow
                Else
                    frmMain.bbWaitingList.Appearance.ForeColor = Color.DarkBlue
                End If
            Else
                If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = "Black" Then
                    frmMain.bbWaitingList.Appearance.ForeColor = Color.White
                Else
                    frmMain.bbWaitingList.Appearance.ForeColor = Color.Black
                End If
            End If

        End If

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim dlgResult As DialogResult
        ' Opens the add form modally; the returned result is not checked.
        dlgResult = frmAddWaitingList.ShowDialog()
    End Sub

    Private Sub gcWaitingList_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles gcWaitingList.DragLeave
        ' Once a drag leaves the grid, focus moves to the main form's scheduler, where the entry
        ' can be dropped.
        frmMain.SchedulerControl1.Focus()
    End Sub

    Private Sub gcWaitingList_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcWaitingList.MouseDown
        ' The menu is attached again on each press, the same assignment Load makes.
        gcWaitingList.ContextMenuStrip = ContextMenuStrip1
    End Sub
    Private Sub gcWaitingList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gcWaitingList.MouseMove
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        ' Hit-testing maps the mouse position in the grid control to a row and cell of the view.
        hi = gvWaitingList.CalcHitInfo(New Point(e.X, e.Y))
        Dim objDR As DataRow
        If hi.InRowCell Then
            intLastFocused = hi.RowHandle
            Try
                ' A row handle with no data row gives Nothing, and a DBNull in column 7 cannot
                ' become an Integer; either throws, and the Return leaves the panel as it was.
                objDR = gvWaitingList.GetDataRow(gvWaitingList.CalcHitInfo(New Point(e.X, e.Y)).RowHandle)
                mv_WaitingListAppID = objDR.Item(7)
            Catch
                Return
            End Try
            ' Each hover over a data cell loads the record for that id and copies its fields into
            ' the quick-view labels.
            Dim appt As New clsAppointment
            appt.GetAppointmentByID(mv_WaitingListAppID)
            lblQVPatient.Text = appt.PatientName
            lblQVAddress.Text = appt.Address
            lblQVCity.Text = appt.CityStateZip
            lblQVHomePhone.Text = appt.HomePhone
            lblQVCellPhone.Text = appt.CellPhone
            lblQVWorkPhone.Text = appt.WorkPhone
            lblQVOtherPhone.Text = appt.OtherPhone
            lblQVEmail.Text = appt.Email
            lblQVInsuranceName.Text = appt.InsuranceName
            lblQVInsuranceGroup.Text = appt.InsuranceGroup
            lblQVInsurancePolicy.Text = appt.InsurancePolicy
            lblQVInsuranceCoPay.Text = appt.CoPay
            lblQVInsuranceDeduct.Text = appt.Deduct
            txtQVPatientRemarks.Text = appt.PatientRemarks

        Else
            ' Outside the data cells, every quick-view field is blanked so no stale patient stays
            ' on screen.
            intLastFocused = Integer.MinValue
            lblQVPatient.Text = ""
            lblQVAddress.Text = ""
            lblQVCity.Text = ""
            lblQVHomePhone.Text = ""
            lblQVCellPhone.Text = ""
            lblQVWorkPhone.Text = ""
            lblQVOtherPhone.Text = ""
            lblQVEmail.Text = ""
            lblQVInsuranceName.Text = ""
            lblQVInsuranceGroup.Text = ""
            lblQVInsurancePolicy.Text = ""
            lblQVInsuranceCoPay.Text = ""
            lblQVInsuranceDeduct.Text = ""
            txtQVPatientRemarks.Text = ""

        End If
        hi = Nothing
    End Sub

    Private Sub gcWaitingList_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gcWaitingList.DragOver
        ' Allowing Move while the drag is over the grid, and focusing the scheduler, lets the drag
        ' carry on toward the scheduler.
        e.Effect = DragDropEffects.Move
        frmMain.SchedulerControl1.Focus()
    End Sub

    ''' <summary>
    ''' Books the chosen entry: frmAddAppointmentWaiting gets its ids (patient 7, type 8, resource 9,
    ''' location 10, entry 0) and shows its patient, type and provider.
    ''' </summary>
    Private Sub mnuCreateAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateAppointment.Click
        Dim objDR As DataRow

        ' Uses the focused row, not the row under the mouse, so the entry booked is the one the
        ' context menu opened on.
        objDR = gvWaitingList.GetDataRow(gvWaitingList.FocusedRowHandle)
        If objDR Is Nothing Then
            Exit Sub
        End If
        ' Joining with "" turns a DBNull cell into an empty string instead of throwing.
        frmAddAppointmentWaiting.txtWaitingListID.Text = "" & objDR(0)
        frmAddAppointmentWaiting.lblPatient.Text = "" & objDR(1)
        frmAddAppointmentWaiting.lblApptType.Text = "" & objDR(2)
        frmAddAppointmentWaiting.lblRes.Text = "" & objDR(3)
        frmAddAppointmentWaiting.txtPatientId.Text = "" & objDR(7)
        frmAddAppointmentWaiting.txtAppointmentTypeId.Text = "" & objDR(8)
        frmAddAppointmentWaiting.txtResourceId.Text = "" & objDR(9)
        frmAddAppointmentWaiting.txtLocationId.Text = "" & objDR(10)
        Dim dlgResult As DialogResult
        dlgResult = frmAddAppointmentWaiting.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns "" when the query finds no row, because "" &amp; Nothing is "", and also returns ""
    ''' when it fails.
    ''' </summary>
    Function GetLocationById(ByVal intLocId As Integer) As String

        GetLocationById = ""
        Dim strQuery As String = gc_SelectUserNameById & intLocId

        Try
            Dim cmd As New SqlCommand(strQuery, gConnection)
            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If

            ' ExecuteScalar reads the first column of the first row and ignores any other rows.
            GetLocationById = "" & cmd.ExecuteScalar

            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

        Return GetLocationById
    End Function

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim objDR As DataRow
        objDR = gvWaitingList.GetDataRow(gvWaitingList.FocusedRowHandle)
        ' A negative handle means no data row is focused (for example, an empty grid), so the menu
        ' does not open at all.
        If gvWaitingList.FocusedRowHandle < 0 Then
            e.Cancel = True
        End If
    End Sub

    Private Sub EditRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditRecordToolStripMenuItem.Click
        Dim objDR As DataRow
        Dim strPatient As String
        Dim strStartDate As Date
        Dim iApptId As Integer

        ' Opens frmAddWaitingList without waiting, then fills its controls from the entry's row in
        ' Schedule_WaitingList.
        objDR = gvWaitingList.GetDataRow(gvWaitingList.FocusedRowHandle)
        strPatient = objDR(1)
        iApptId = objDR(0)
        ' The form is shown before its controls are set, so the combos it fills are there to be
        ' matched.
        frmAddWaitingList.Show()
        frmAddWaitingList.txtWaitingId.Text = iApptId

        Dim s As Integer
        Dim strLocationId As String
        Dim strResource As String
        Dim strType As String
        Dim strPatId As String
        Dim strDetail As String
        Dim x As Integer

        ' For entry 42 the query ends in "WHERE w.WaitingListId = 42" and returns at most one row.
        Dim strSql As String = gc_GetAppointmentByid & iApptId
        Dim cmd As New SqlCommand(strSql, gConnection)

        strLocationId = ""
        strResource = ""
        strType = ""
        strDetail = ""

        Try
            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim dr As SqlDataReader = cmd.ExecuteReader()
            ' With no matching row, strResource stays "", so the later Substring(0, 4) throws and
            ' the outer Catch reports it; the expiry date and remarks are then left unset.
            If dr.Read Then
                s = dr.GetValue(1)
                strPatId = "" & dr.GetValue(6)
                strResource = "" & dr.GetValue(7)
                ' The last four digits of column 7 are the appointment type id: from "00030002"
                ' this takes "0002".
                strLocationId = strResource.Substring(4, 4)
                ' Column 5 is the location name from Locations, or "" when the LEFT JOIN found
                ' none.
                strType = "" & dr.GetValue(5)
                ' Column 2 is the entry's expiry date, which ends up in deExpires.
                strStartDate = dr.GetValue(2)
                strDetail = "" & dr.GetValue(3)
            End If

            Try
                ' FindStringExact matches the whole id text, so "12" does not find "123". It
                ' returns -1 when nothing matches. The index is applied to cmbPatient, so both
                ' combos must list patients in the same order.
                Dim index As Integer = frmAddWaitingList.cbopatientIndex.FindStringExact(CStr(s))
                frmAddWaitingList.cboPatient.SelectedIndex = index
            Catch
                'Enter try catch since cbo has not been populated with current pt name.
                frmAddWaitingList.cboPatient.SelectedIndex = 0
            End Try

            ' The reader is closed before the combos change, since their own handlers may use the
            ' same connection.
            dr.Close()
            cmd = Nothing
            gConnection.Close()

            Dim _cboT As ComboBox = frmAddWaitingList.cboApptType
            ' Each item is selected in turn, and its value is padded to four digits for the
            ' compare: an Item_Value of 2 gives "0002", which matches. With no match, the last
            ' item stays selected.
            For x = 0 To _cboT.Items.Count - 1
                frmAddWaitingList.cboApptType.SelectedIndex = x
                If strLocationId = Format(CType(frmAddWaitingList.cboApptType.SelectedItem, Combo_Item).Item_Value, "0000") Then
                    frmAddWaitingList.cboApptType.SelectedIndex = x
                    Exit For
                End If
            Next

            ' The location first: picking one refills its resources.
            Dim _cboL As ComboBox = frmAddWaitingList.cboLocations
            frmAddWaitingList.cboLocations.SelectedIndex = 0
            ' The location is matched by its displayed text, not by an id.
            For x = 0 To _cboL.Items.Count - 1
                _cboL.SelectedIndex = x
                If strType = frmAddWaitingList.cboLocations.Text Then
                    frmAddWaitingList.cboLocations.SelectedIndex = x
                    Exit For
                End If
            Next

            ' The first four digits of column 7 are the resource id: from "00030002" this takes
            ' "0003".
            strResource = strResource.Substring(0, 4)
            Dim _cboP As ComboBox = frmAddWaitingList.cboResource
            For x = 0 To _cboP.Items.Count - 1
                frmAddWaitingList.cboResource.SelectedIndex = x
                If strResource = Format(CType(frmAddWaitingList.cboResource.SelectedItem, Combo_Item).Item_Value, "0000") Then
                    frmAddWaitingList.cboResource.SelectedIndex = x
                    Exit For
                End If
            Next

            ' A DBNull expiry date cannot become a Date, so it throws while being read, and the
            ' outer Catch reports the error.
            frmAddWaitingList.deExpires.DateTime = strStartDate
            frmAddWaitingList.txtRemarks.Text = strDetail
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("EditRecord_Click", ex.StackTrace, ex.Message, True, "")
        End Try


    End Sub

End Class
