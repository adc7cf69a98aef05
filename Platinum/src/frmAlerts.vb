''' <summary>
''' Lets the user add alerts and then review and edit lists of them, all through stored procedures
''' on the shared connection gConnection. To add an alert, btnUpdate_Click validates the inputs and
''' then calls either AddAlert, which writes one general or single-user alert, or AddAlertAllUsers,
''' which calls AddAlertAllUsers2 once for every row returned by spGetAllUsers. Each retrieval
''' method fills the shared dtAlerts, which is bound through bSAlerts to dgvAlerts, and callers
''' clear the table before reloading it. To save edits, UpdateGrid sends each grid row to an update
''' procedure chosen by that row's alert type, and then FillLists reloads the list named in
''' txtSource. Database errors are reported through CreateErrorEMailMessage, and gConnection is
''' closed on both the success and the error paths.
''' </summary>
Public Class frmAlerts

#Region "declarations"
    ''' <summary>
    ''' The one table that every retrieval fills. SqlDataAdapter.Fill appends rows rather than
    ''' replacing them, so FillLists, btnUpdateGrid_Click and btnSearch_Click each clear it before
    ''' they load it again.
    ''' </summary>
    Dim dtAlerts As New DataTable
    ''' <summary>
    ''' Sits between dtAlerts and dgvAlerts, and each retrieval method rebinds both of them after
    ''' its Fill.
    ''' </summary>
    Dim bSAlerts As New BindingSource

    ''' <summary>
    ''' Reloads the list named in txtSource, as Update does.
    ''' </summary>
    Private Sub FillLists()
        ' Any other txtSource value, such as "Cancel" or "Patient", matches no case here, so the
        ' table is left empty.
        dtAlerts.Clear()
        Select Case txtSource.Text
            Case "Appointments" : GetAppointmentAlerts()
            Case "Patients" : GetPatientAlerts()
            Case "General" : GetGeneralAlerts()
            Case "User" : GetUserAlerts()
            Case "Expired" : GetExpiredAlerts()
        End Select
    End Sub

    ''' <summary>
    ''' Shows a modal information box captioned with the form's title, and the caller waits until
    ''' the user dismisses it.
    ''' </summary>
    Private Sub FlashNotificationWindow(ByVal Message As String)
        MsgBox(Message, MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Text is trimmed first, so "   " counts as blank. For cboUser the shown item text is what
    ''' gets checked, so the blank first entry fails. On failure it warns, moves focus to the
    ''' control and returns False so that the caller can exit.
    ''' </summary>
    Private Function CheckIfBlank2(ByVal ctl As Control, ByVal Caption As String) As Boolean
        If Trim(ctl.Text) <> "" Then Return True
        MsgBox(Caption & " is required", MsgBoxStyle.Exclamation, basic_Validate.Message_title)
        ctl.Select()
        Return False
    End Function

    ''' <summary>
    ''' IsDate parses Value using the current culture's formats. On failure it warns, focuses ctl
    ''' and returns False.
    ''' </summary>
    Private Function CheckIfDateTime(ByVal ctl As Control, ByVal Value As String, ByVal Caption As String) As Boolean
        If IsDate(Value) Then Return True
        MsgBox(Caption & " must be a date and time.", MsgBoxStyle.Exclamation, basic_Validate.Message_title)
        ctl.Select()
        Return False
    End Function

    ''' <summary>
    ''' Adds the active users (id, "Last, First") to the list after the entries already in it.
    ''' </summary>
    Private Sub FillComboFromTable(ByVal cbo As ComboBox, ByVal ListName As String, ByVal UserId As Integer)
        ' Reads the users by column position: column 0 becomes the item value and columns 3 and 2
        ' form the text. Existing items are never cleared here, so a caller that refills the list
        ' must clear it first, as ResetVariables does.
        Dim cmd As New SqlClient.SqlCommand("spGetAllUsers", gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                While dr.Read()
                    ' For example, a row whose columns 0, 2 and 3 are 7, "Ann" and "Lee" becomes
                    ' item 7 with the text "Lee, Ann".
                    cbo.Items.Add(New Combo_Item(dr.GetValue(0), dr.GetString(3) & ", " & dr.GetString(2)))
                End While
            End Using
        Catch ex As Exception
            ' If a read fails partway, the items already added stay in the list.
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This line sits outside the Try, so the connection is closed after success and after
        ' failure alike.
        gConnection.Close()
    End Sub
#End Region

#Region "Page Load"
    ''' <summary>
    ''' The user picker and its label are visible only while the single-user option is checked.
    ''' </summary>
    Private Sub optUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUser.CheckedChanged
        If optUser.Checked = True Then
            cboUser.Visible = True
            lblUser.Visible = True
        Else
            cboUser.Visible = False
            lblUser.Visible = False
        End If
    End Sub

    Private Sub frmAlerts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        dtAlerts.Dispose()
        bSAlerts.Dispose()
        dgvAlerts.Rows.Clear()
    End Sub

    Private Sub frmAlerts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strUsers As String = ""
        ' The fields for a new alert start at the current date and time.
        deAlertDate.DateTime = Today
        deAlertTime.Time = TimeOfDay

        ' The single-user option is offered only when gLoginID is not zero. The blank entry with
        ' id -1 comes first, so no user is selected at first.
        If gLoginID <> 0 Then
            cboUser.Items.Add(New Combo_Item(-1, strUsers))
            Call FillComboFromTable(cboUser, "cboUser", 0)
        Else
            optUser.Enabled = False
        End If
        ' Both ends of the search range start at today. btnSearch_Click later sets each end to
        ' midnight.
        deFrom.DateTime = Today
        deTo.DateTime = Today
    End Sub
#End Region

#Region "Add Alerts"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call ResetVariables()
    End Sub
    ''' <summary>
    ''' Puts the add fields back to their defaults and rebuilds cboUser from nothing: it clears the
    ''' list, adds the blank -1 entry, then adds the users, so repeated resets never duplicate
    ''' entries. Unlike frmAlerts_Load, it refills the list whatever the value of gLoginID.
    ''' </summary>
    Private Sub ResetVariables()
        optGeneral.Checked = True
        deAlertDate.DateTime = Today
        deAlertTime.Time = TimeOfDay
        txtRemarks.Text = ""
        cboUser.Items.Clear()
        Dim strUsers As String = ""
        cboUser.Items.Add(New Combo_Item(-1, strUsers))
        Call FillComboFromTable(cboUser, "cboUser", 0)
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim strDate As String
        ' strDate is used only by the date check below. The time that is saved is read again from
        ' deAlertTime inside AddAlert and AddAlertAllUsers2.
        strDate = deAlertDate.DateTime & " " & DateAdd(DateInterval.Minute, 1, deAlertTime.Time)
        If optUser.Checked = True Then
            If Not CheckIfBlank2(cboUser, "User") Then
                Exit Sub
            End If
        End If
        If Not CheckIfBlank2(txtRemarks, "Remarks") Then Exit Sub
        If Not CheckIfDateTime(deAlertDate, strDate, "Alert Date") Then
            Exit Sub
        End If

        ' CheckIfBlank2 has already stopped a user alert whose user is blank, so the Else branch
        ' runs only when neither optGeneral nor optUser is checked, and in that case one alert is
        ' written for each user.
        If optGeneral.Checked = True Or (optUser.Checked = True And cboUser.Text <> "") Then
            Dim blnSuccess As Boolean = AddAlert()
            If blnSuccess Then
                ' On success the current list is reloaded, the fields are reset and "OK" is shown.
                ' On failure the error has already been reported and the fields are kept, so the
                ' user can try again.
                Call FillLists()
                Call ResetVariables()
                FlashNotificationWindow("OK")
            End If
        Else
            Dim blnSuccess As Boolean = AddAlertAllUsers()
            If blnSuccess Then
                Call FillLists()
                Call ResetVariables()
                FlashNotificationWindow("OK")
            End If

        End If


    End Sub

    ''' <summary>
    ''' Reads all users into a DataSet and closes the connection before the loop, because each
    ''' AddAlertAllUsers2 call opens and closes the connection itself. It stops at the first insert
    ''' that fails and returns False, and the alerts already inserted stay. With zero users it
    ''' writes nothing and returns True.
    ''' </summary>
    Public Function AddAlertAllUsers() As Boolean
        Dim strSQL As String = "spGetAllUsers"
        Dim sda As SqlClient.SqlDataAdapter
        Dim ds As DataSet
        Dim iRowCount As Integer
        Dim intAddedBy As Long = 0
        Try
            If Not gConnection.State = ConnectionState.Open Then gConnection.Open()
            ds = New DataSet
            sda = New SqlClient.SqlDataAdapter
            sda.SelectCommand = New SqlClient.SqlCommand(strSQL, gConnection)
            sda.SelectCommand.CommandType = CommandType.StoredProcedure
            sda.Fill(ds, "User")
            sda.Dispose()
            gConnection.Close()
            If ds.Tables("User").Rows.Count > 0 Then

                For iRowCount = 0 To ds.Tables("User").Rows.Count - 1
                    ' Looks the id up by the name of column 0, which is the same column
                    ' FillComboFromTable reads by position.
                    intAddedBy = ds.Tables("User").Rows(iRowCount).Item(ds.Tables("User").Columns(0).ToString())
                    If AddAlertAllUsers2(intAddedBy) = False Then Return False
                Next
            End If

            ds.Dispose()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
            Return False
        End Try
        Return True
    End Function
    Public Function AddAlertAllUsers2(ByVal intUserId As Integer) As Boolean

        Dim sqlcomm As SqlClient.SqlCommand
        Dim dtmAlertDateTime As DateTime
        Dim intAlertStatusID As Integer
        Dim strSQL As String
        Try
            ' The time is formatted as HH:mm, so seconds are dropped: 14:05:37 is stored as 14:05.
            ' The joined text is then converted to DateTime using the current culture.
            dtmAlertDateTime = deAlertDate.DateTime & " " & deAlertTime.Time.ToString("HH:mm")
            intAlertStatusID = 4
            strSQL = "spAddAlert"
            sqlcomm = New SqlClient.SqlCommand(strSQL, gConnection)
            sqlcomm.CommandType = CommandType.StoredProcedure
            sqlcomm.Parameters.AddWithValue("@dtmAlert", dtmAlertDateTime)
            Dim para2 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAlertStatus", intAlertStatusID)
            Dim para3 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAddedBy", intUserId)
            Dim para4 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@bitActive", "1")
            Dim para5 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@strRemarks", Trim(txtRemarks.Text))
            Dim para6 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intCenterId", gLoginID)
            ' The connection is opened only when it is closed. Because AddAlertAllUsers closes it
            ' before its loop, each call from that loop opens it here.
            If gConnection.State = ConnectionState.Closed Then sqlcomm.Connection.Open()

            sqlcomm.ExecuteNonQuery()
            sqlcomm.Dispose()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Return False
        End Try
        gConnection.Close()
        Return True


    End Function

    Public Function AddAlert() As Boolean
        Dim sqlcomm As SqlClient.SqlCommand
        Dim dtmAlertDateTime As DateTime
        Dim intAlertStatusID, intAddedBy As Integer

        Dim strSQL As String
        Try
            dtmAlertDateTime = deAlertDate.DateTime & " " & deAlertTime.Time.ToString("HH:mm")
            intAlertStatusID = IIf(optGeneral.Checked, 1, 4)
            If optGeneral.Checked Then
                intAddedBy = 0
            Else
                ' If no item is selected, the cast yields Nothing and reading Item_Value throws,
                ' and the Catch below turns that into a False return.
                intAddedBy = CType(cboUser.SelectedItem, Combo_Item).Item_Value
            End If
            strSQL = "spAddAlert"
            sqlcomm = New SqlClient.SqlCommand(strSQL, gConnection)
            sqlcomm.CommandType = CommandType.StoredProcedure
            Dim para1 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@dtmAlert", dtmAlertDateTime)
            sqlcomm.Parameters.AddWithValue("@intAlertStatus", intAlertStatusID)
            Dim para3 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAddedBy", intAddedBy)
            Dim para4 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@bitActive", "1")
            Dim para5 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@strRemarks", Trim(txtRemarks.Text))
            Dim para6 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intCenterId", gLoginID)
            If gConnection.State = ConnectionState.Closed Then sqlcomm.Connection.Open()

            Dim intAlertId As Integer = sqlcomm.ExecuteNonQuery()
            sqlcomm.Dispose()

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            AddAlert = False
            gConnection.Close()
            Exit Function
        End Try
        gConnection.Close()
        AddAlert = True
    End Function
#End Region

#Region "Retrieve Alerts"

#Region "By Classification"

    ''' <summary>
    ''' Fill opens a closed connection and closes it again by itself. The rows are appended to
    ''' dtAlerts, and the grid is rebound to show them.
    ''' </summary>
    Public Sub GetAppointmentAlerts()
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim sqlda As SqlClient.SqlDataAdapter
        Dim iRowCount As Integer
        Try

            sqlda = New SqlClient.SqlDataAdapter
            sqlda.SelectCommand = New SqlClient.SqlCommand("spGetAppointmentAlerts", gConnection)
            ' The invariant culture makes the table's string comparisons and sorting the same on
            ' every machine, whatever its culture settings.
            dtAlerts.Locale = System.Globalization.CultureInfo.InvariantCulture
            iRowCount = sqlda.Fill(dtAlerts)
            bSAlerts.DataSource = dtAlerts
            dgvAlerts.DataSource = bSAlerts
            sqlda.Dispose()
            sqlcomm.Dispose()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern as GetAppointmentAlerts, using spGetPatientAlerts.
    ''' </summary>
    Public Sub GetPatientAlerts()
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim sqlda As SqlClient.SqlDataAdapter
        Dim iRowCount As Integer
        Try

            sqlda = New SqlClient.SqlDataAdapter
            sqlda.SelectCommand = New SqlClient.SqlCommand("spGetPatientAlerts", gConnection)
            dtAlerts.Locale = System.Globalization.CultureInfo.InvariantCulture
            iRowCount = sqlda.Fill(dtAlerts)
            bSAlerts.DataSource = dtAlerts
            dgvAlerts.DataSource = bSAlerts
            sqlda.Dispose()
            sqlcomm.Dispose()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same pattern, using spGetGeneralAlerts, and does not count the rows it loads.
    ''' </summary>
    Public Sub GetGeneralAlerts()
        Dim sqlcomm As New SqlClient.SqlCommand
        Dim sqlda As SqlClient.SqlDataAdapter
        Try

            sqlda = New SqlClient.SqlDataAdapter
            sqlda.SelectCommand = New SqlClient.SqlCommand("spGetGeneralAlerts", gConnection)

            dtAlerts.Locale = System.Globalization.CultureInfo.InvariantCulture
            sqlda.Fill(dtAlerts)
            bSAlerts.DataSource = dtAlerts
            dgvAlerts.DataSource = bSAlerts
            sqlda.Dispose()
            sqlcomm.Dispose()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub
    Public Sub GetUserAlerts()
        Dim sqlcomm As SqlClient.SqlCommand
        Dim sqlda As SqlClient.SqlDataAdapter

        Try

            sqlcomm = New SqlClient.SqlCommand("spGetUserAlerts", gConnection)
            sqlcomm.CommandType = CommandType.StoredProcedure
            sqlcomm.Parameters.AddWithValue("@intAddedBy", gLoginID)
            sqlda = New SqlClient.SqlDataAdapter
            sqlda.SelectCommand = sqlcomm
            dtAlerts.Locale = System.Globalization.CultureInfo.InvariantCulture
            sqlda.Fill(dtAlerts)
            bSAlerts.DataSource = dtAlerts
            dgvAlerts.DataSource = bSAlerts
            sqlda.Dispose()
            sqlcomm.Dispose()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub
    Public Sub GetExpiredAlerts()
        Dim sqlcomm As SqlClient.SqlCommand
        Dim sqlda As SqlClient.SqlDataAdapter

        Try

            sqlcomm = New SqlClient.SqlCommand("spGetExpiredAlerts", gConnection)
            sqlcomm.CommandType = CommandType.StoredProcedure
            Dim param6 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAddedBy", gLoginID)
            sqlda = New SqlClient.SqlDataAdapter
            sqlda.SelectCommand = sqlcomm
            dtAlerts.Locale = System.Globalization.CultureInfo.InvariantCulture
            sqlda.Fill(dtAlerts)
            bSAlerts.DataSource = dtAlerts
            dgvAlerts.DataSource = bSAlerts
            sqlda.Dispose()
            sqlcomm.Dispose()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub
#End Region

#Region "By Patient"

    Public Sub GetPatientAlertsByPatientID(ByVal intPatientId As Integer, ByVal strStatus As String, ByVal dteStart As Date, ByVal dteEnd As Date)
        Dim sqlcomm As SqlClient.SqlCommand
        Dim sqlda As SqlClient.SqlDataAdapter
        Dim iRowCount As Integer

        Try
            sqlcomm = New SqlClient.SqlCommand("spGetPatientAlertsByPatientID", gConnection)
            sqlcomm.CommandType = CommandType.StoredProcedure
            Dim param1 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intPatientID", intPatientId)
            Dim param2 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@bitActive", strStatus)
            sqlcomm.Parameters.AddWithValue("@dteStart", dteStart)
            Dim param4 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@dteEnd", dteEnd)

            sqlda = New SqlClient.SqlDataAdapter
            sqlda.SelectCommand = sqlcomm
            dtAlerts.Locale = System.Globalization.CultureInfo.InvariantCulture
            iRowCount = sqlda.Fill(dtAlerts)
            bSAlerts.DataSource = dtAlerts
            dgvAlerts.DataSource = bSAlerts
            sqlda.Dispose()
            sqlcomm.Dispose()
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub

#End Region

#End Region

#Region "Update"
    ''' <summary>
    ''' Reads the id, active flag, type, remarks and date-time from every grid row and sends each
    ''' row to the update procedure for its type; rows of any other type, such as expired ones, are
    ''' skipped. Each update method reports its own errors, so one failed row does not stop the
    ''' loop.
    ''' </summary>
    Private Sub UpdateGrid()
        Dim blnActive As Boolean
        Dim intAlertId As Integer
        Dim strSQL As String
        Dim strAlertType As String
        Dim strName As String

        Try

            Dim iCount As Integer
            For iCount = 0 To dgvAlerts.RowCount - 1
                With dgvAlerts
                    intAlertId = .Rows(iCount).Cells(colAlertId.Name).Value
                    blnActive = .Rows(iCount).Cells(colActive.Name).Value
                    strAlertType = .Rows(iCount).Cells(colAlertType.Name).Value
                    ' Prefixing "" turns an empty remarks cell into an empty string instead of
                    ' raising an error.
                    strName = "" & .Rows(iCount).Cells(colRemarks.Name).Value
                    ' The date-time text is converted to Date when it is passed on. An empty id,
                    ' active, type or date cell fails its conversion, which ends the loop through
                    ' the Catch and leaves the later rows unsaved.
                    strSQL = .Rows(iCount).Cells(colAlertDateTime.Name).Value
                End With
                If strAlertType = "General" Or strAlertType = "User" Then
                    UpdateGeneralAlert(intAlertId, blnActive, strName, strSQL)
                ElseIf strAlertType = "Appointments" Then
                    UpdateAlert(intAlertId, blnActive, strName, strSQL)
                ElseIf strAlertType = "Patients" Then
                    UpdatePatientAlert(intAlertId, blnActive, strName, strSQL)
                End If
            Next
            Call FillLists()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends only the alert id and the remarks to spUpdatePatientAlert.
    ''' </summary>
    Private Sub UpdatePatientAlert(ByVal intID As Integer, ByVal blnA As Boolean, ByVal strName As String, ByVal dteAlert As Date)
        Dim sqlcomm As New SqlClient.SqlCommand("spUpdatePatientAlert", gConnection)
        Try

            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            Dim para1 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAlertId", intID)
            Dim para2 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@strRemarks", strName)
            sqlcomm.CommandType = CommandType.StoredProcedure
            Dim intAlertID As Object = sqlcomm.ExecuteScalar
            gConnection.Close()
            sqlcomm.Dispose()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends the alert id, the active flag and the remarks to spUpdateAlert.
    ''' </summary>
    Private Sub UpdateAlert(ByVal intID As Integer, ByVal blnA As Boolean, ByVal strName As String, ByVal dteAlert As Date)
        Dim sqlcomm As New SqlClient.SqlCommand("spUpdateAlert", gConnection)
        Try

            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            Dim para1 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAlertId", intID)
            sqlcomm.Parameters.AddWithValue("@bitActive", blnA)
            Dim para3 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@strRemarks", strName)
            sqlcomm.CommandType = CommandType.StoredProcedure
            sqlcomm.ExecuteScalar()
            gConnection.Close()
            sqlcomm.Dispose()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends all four values, including the alert date, to spUpdateGeneralAlert.
    ''' </summary>
    Private Sub UpdateGeneralAlert(ByVal intID As Integer, ByVal blnA As Boolean, ByVal strName As String, ByVal dteAlert As Date)
        Dim sqlcomm As New SqlClient.SqlCommand("spUpdateGeneralAlert", gConnection)
        Try
            If gConnection.State <> ConnectionState.Open Then gConnection.Open()
            Dim para1 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@intAlertId", intID)
            Dim para2 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@bitActive", blnA)
            sqlcomm.Parameters.AddWithValue("@strRemarks", strName)
            Dim para4 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@dtmAlertDate", dteAlert)
            sqlcomm.CommandType = CommandType.StoredProcedure
            Dim intAlertID As Object = sqlcomm.ExecuteScalar
            gConnection.Close()
            sqlcomm.Dispose()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub
#End Region

#Region "Search"
    ''' <summary>
    ''' Closes the form without saving any grid edits.
    ''' </summary>
    Private Sub btnCancelGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelGrid.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order of steps is to save the grid edits, set gblnAlerts and refresh the main form's
    ''' scheduler, and then reload the list named in txtSource. "Cancel" is the value
    ''' btnSearch_Click writes, so that case runs the search again. After Me.Close for "Patient",
    ''' the remaining lines still run, so the wait cursor is reset and "OK" is shown in every case.
    ''' </summary>
    Private Sub btnUpdateGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateGrid.Click
        Me.Cursor = Cursors.WaitCursor
        Call UpdateGrid()
        gblnAlerts = True
        frmMain.RefreshSchedulerData()
        dtAlerts.Clear()
        Select Case txtSource.Text
            Case "Appointments"
                GetAppointmentAlerts()
            Case "Patients"
                GetPatientAlerts()
            Case "General"
                GetGeneralAlerts()
            Case "User"
                GetUserAlerts()
            Case "Expired"
                GetExpiredAlerts()
            Case "Cancel"
                btnSearch_Click(sender, e)
            Case "Patient"
                Me.Close()
        End Select
        Me.Cursor = Cursors.Default
        Call FlashNotificationWindow("OK")
    End Sub

    ''' <summary>
    ''' Both ends of the range are set to midnight, so choosing the same day for From and To passes
    ''' equal start and end values.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim dteFrom, dteTo As DateTime
        Dim blnActive As Boolean
        blnActive = IIf(optActive.Checked = True, True, False)
        dteFrom = deFrom.DateTime & " 00:00"
        dteTo = deTo.DateTime & " 00:00"
        ' On this path txtPatientID must hold a number: both CLng and the Integer conversion for
        ' the call below fail otherwise, and no handler covers this path.
        If txtSource.Text = "Patient" Then
            Dim cAppointment As New clsAppointment
            cAppointment.GetAppointmentByUniqueID(CLng(txtPatientID.Text))
            dtAlerts.Clear()
            GetPatientAlertsByPatientID(txtPatientID.Text, blnActive, dteFrom, dteTo)
        Else
            ' Setting txtSource to "Cancel" makes btnUpdateGrid_Click run this search again after
            ' saving, while FillLists matches no case for "Cancel" and leaves the list empty.
            txtSource.Text = "Cancel"
            lblAlertDescription.Text = "Alerts Retrieval"
            dtAlerts.Clear()
            Dim sqlcomm As SqlClient.SqlCommand
            Dim sqlda As SqlClient.SqlDataAdapter
            Dim iRowCount As Integer
            Try
                ' Filters by gLoginID, by the date range and by the active flag from optActive.
                sqlcomm = New SqlClient.SqlCommand("spGetAlertsToUpdate", gConnection)
                sqlcomm.CommandType = CommandType.StoredProcedure
                sqlcomm.Parameters.AddWithValue("@intAddedBy", gLoginID)
                Dim param1 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@dteStart", dteFrom)
                Dim param2 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@dteEnd", dteTo)
                Dim param3 As SqlClient.SqlParameter = sqlcomm.Parameters.AddWithValue("@bitActive", blnActive)
                sqlda = New SqlClient.SqlDataAdapter
                sqlda.SelectCommand = sqlcomm
                iRowCount = sqlda.Fill(dtAlerts)
                bSAlerts.DataSource = dtAlerts
                dgvAlerts.DataSource = bSAlerts
                sqlda.Dispose()
                sqlcomm.Dispose()
                gConnection.Close()
            Catch ex As Exception
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                gConnection.Close()
            End Try
        End If
    End Sub

#End Region

End Class
