' A dialog adds or updates one waiting-list entry. On load it fills the patient, location and
' appointment-type lists from the database, and choosing a location reloads the resources at that
' location. The save button checks the expiry date and each list, then runs a parameterized INSERT
' or UPDATE depending on whether txtWaitingId is empty. After a save it refreshes the waiting-list
' form and the count on the main window. Every query shares gConnection, opening it only when
' closed and closing it afterwards, also after an error, and list items carry their database id as
' Item_Value.
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports Platinum.modCore
Public Class frmAddWaitingList

    ''' <summary>
    ''' The order matters: the locations must be loaded before a location is selected, and that
    ''' selection raises SelectedIndexChanged, which fills cboResource through GetResources.
    ''' </summary>
    Private Sub frmAddWaitingList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' An empty waiting id makes btnUpdate_Click choose the INSERT statement instead of the
        ' UPDATE.
        txtWaitingId.Text = ""
        AllowSelection(True)

        deExpires.DateTime = Today

        If gWaitingLstCalender = gYes Then
            lblPatient.Text = gStrPatientIndexLabel
        End If

        cboResource.Items.Clear()
        ' UpdateApptTypesCombo does not clear its own list, so this clear is what keeps a reload
        ' from duplicating the appointment types.
        cboApptType.Items.Clear()
        cboLocations.Items.Clear()

        UpdateLocationsCombo()
        UpdateApptTypesCombo()

        ' With three locations, "" matches none of them, so index 0 is used; with no locations the
        ' selection stays at -1 and no resources are read.
        SetComboSelection(cboLocations, "", 0)
        ' Resource and appointment type start with no selection, so the user must pick each one
        ' before IsNoSelect lets the save go on.
        cboResource.SelectedIndex = -1
        cboApptType.SelectedIndex = -1
        cboLocations.Text = frmMain.cboLocations.Text

    End Sub

    ''' <summary>
    ''' Fills cboPatient with display text and cbopatientIndex with bare ids in the same loop, so
    ''' item n of one list belongs to item n of the other. Column 0 is the id, column 1 the name and
    ''' column 2 the number.
    ''' </summary>
    Private Sub AllowSelection(ByVal Value As Boolean)
        Dim SqlCmd As SqlCommand
        Dim myReader As SqlDataReader
        Dim PatId As Long
        Dim StrPatient As String
        Dim StrCmd As String = "GetPatientIndexesWithDescription"
        Try
            cboPatient.Items.Clear()
            cbopatientIndex.Items.Clear()
            SqlCmd = New SqlCommand(StrCmd, gConnection)
            SqlCmd.CommandType = CommandType.StoredProcedure
            ' gConnection is shared by the whole form. It is opened only when closed and closed again on
            ' both paths, so the next query finds it closed.
            If gConnection.State = ConnectionState.Closed Then
                SqlCmd.Connection.Open()
            End If
            myReader = SqlCmd.ExecuteReader
            While myReader.Read
                StrPatient = ""
                If Not myReader.IsDBNull(1) Then
                    StrPatient = "" & myReader.GetString(1)
                    ' Padding to 25 characters lines up the numbers under names shorter than that;
                    ' longer names are kept whole.
                    StrPatient = StrPatient.PadRight(25)
                    If Not myReader.IsDBNull(2) AndAlso myReader.GetString(2).Length >= 10 Then
                        ' Column 2 is shown only when it holds at least ten characters. It is split
                        ' 3, 3 and 4 around Dash.
                        StrPatient = StrPatient & myReader.GetString(2).Substring(0, 3) & Dash & myReader.GetString(2).Substring(3, 3) & Dash & myReader.GetString(2).Substring(6, 4)
                    End If

                End If

                ' A row with a null name is still added with empty text, so both lists stay the
                ' same length.
                PatId = CLng(myReader.GetValue(0))
                Dim indexc As Integer = cboPatient.Items.Add(New Combo_Item(PatId, StrPatient))
                Dim indexclean As Integer = cbopatientIndex.Items.Add(PatId)
            End While

            myReader.Close()
            SqlCmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            ' Rows read before the error stay in both lists; the error is reported and the form
            ' stays usable.
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim StrCmd As String, PatId As Integer
        Dim SqlCmd As SqlCommand
        ' Checks run in a set order: patient, then the expiry date, then appointment type,
        ' resource and location. The first failure shows its message and stops the save.
        If Not IsNoSelect(cboPatient, "patient") Then Exit Sub

        'check if day has passed
        Dim dteExpires As Date = deExpires.DateTime
        ' A value whose text is exactly this string counts as no date chosen; the message leaves
        ' the form open.
        If dteExpires.ToString = "12:00:00 AM" Then
            Dim Result As MsgBoxResult = MsgBox("Please select a date where the waiting list value would not expire")
        Else

            ' Today has no time part, so an expiry of today passes and only earlier days are
            ' refused.
            If deExpires.DateTime < Today Then
                Dim Result As MsgBoxResult = MsgBox("Selected date has passed. Please select another date")
            Else
                If Not IsNoSelect(cboApptType, "appointment type") Then Exit Sub
                If Not IsNoSelect(cboResource, "resource") Then Exit Sub
                If Not IsNoSelect(cboLocations, "location") Then Exit Sub

                StrCmd = ""
                Try
                    PatId = CInt(CType(cboPatient.SelectedItem, Combo_Item).Item_Value)
                    Dim StrNotes As String = "" & Trim(txtRemarks.Text)
                    Dim StrDate As Date = deExpires.DateTime
                    Dim strSchedType As String = cboApptType.Text
                    Dim strResource As String = cboResource.Text

                    Dim intApptTypeId As Integer = CInt(CType(cboApptType.SelectedItem, Combo_Item).Item_Value)
                    Dim intResId As Integer = CInt(CType(cboResource.SelectedItem, Combo_Item).Item_Value)
                    Dim intLocId As Integer = CInt(CType(cboLocations.SelectedItem, Combo_Item).Item_Value)
                    ' The resource id and location id are joined as text, for example resource 12
                    ' and location 3 give 123. A joined value beyond the Integer range throws, and
                    ' the Catch below reports it.
                    intResId = CInt(CStr(intResId) & CStr(intLocId))

                    ' A non-numeric waiting id makes CInt throw, and that is reported by the
                    ' Catch.
                    If txtWaitingId.Text = "" Then
                        StrCmd = GetLocalSqlCommand("strSqlWaitingLstAdd")
                    Else
                        Dim waitingId As Integer = CInt(txtWaitingId.Text)
                        StrCmd = GetLocalSqlCommand("strSqlWaitingLstUpdate") & waitingId
                    End If

                    ' The command keeps the default Text type. The same seven parameter names
                    ' serve both statements, so they must stay in step with GetLocalSqlCommand.
                    SqlCmd = New SqlCommand(StrCmd, gConnection)
                    SqlCmd.Parameters.AddWithValue("@PatIndex", PatId)
                    Dim dtp5 As SqlParameter = SqlCmd.Parameters.AddWithValue("@ExpiryDate", StrDate)
                    Dim dtp6 As SqlParameter = SqlCmd.Parameters.AddWithValue("@Remarks", StrNotes)
                    Dim dtp7 As SqlParameter = SqlCmd.Parameters.AddWithValue("@SchedId", strSchedType)

                    Dim dtpResource As SqlParameter = SqlCmd.Parameters.AddWithValue("@Resource", strResource)

                    Dim dtpResourceId As SqlParameter = SqlCmd.Parameters.AddWithValue("@ResourceId", intResId)
                    SqlCmd.Parameters.AddWithValue("@LocId", intLocId)

                    If gConnection.State = ConnectionState.Closed Then
                        SqlCmd.Connection.Open()
                    End If
                    SqlCmd.ExecuteNonQuery()
                    gConnection.Close()

                Catch ex As Exception
                    ' After a failure the method exits, so the form stays open with the user's
                    ' entries and nothing below runs.
                    gConnection.Close()
                    Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
                    Exit Sub
                End Try

                ' Only a successful write reaches here: the list form is refreshed and shown, then
                ' the date and remarks are reset before the form closes.
                frmWaitingList.GetReport()
                ShowWaitingListForm("Add")
                deExpires.DateTime = Nothing
                txtRemarks.Text = ""
                Dim intCount As Integer = CountWaitingList()
                ' The count is appended to the caption prefix, for example 4 gives "Waiting List
                ' (4".
                frmMain.bbWaitingList.Caption = gStr_frmMain_Waitlst_BarSubItem & intCount

                ' On the gWhite skin the item turns yellow when entries exist and white when none
                ' do; on other skins it turns dark blue or black.
                If intCount > 0 Then
                    If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = gWhite Then
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.Yellow
                    Else
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.DarkBlue
                    End If
                Else
                    If DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = gWhite Then
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.White
                    Else
                        frmMain.bbWaitingList.Appearance.ForeColor = Color.Black
                    End If
                End If

                Me.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the locations with the strSqlReadClinicLocations statement, sorted by name, and clears
    ''' the list itself before filling it.
    ''' </summary>
    Private Sub UpdateLocationsCombo()
        Dim SqlCmd As SqlCommand
        Dim myReader As SqlDataReader
        Dim PatId As Long
        Dim StrPatient As String, Str As String
        Dim StrCmd As String = GetLocalSqlCommand("strSqlReadClinicLocations")

        Str = ""
        Dim ItemAdded As Boolean = False
        Dim OutMsg_Renamed As String = ""
        Try
            cboLocations.Items.Clear()
            SqlCmd = New SqlCommand(StrCmd, gConnection)
            SqlCmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then
                SqlCmd.Connection.Open()
            End If
            myReader = SqlCmd.ExecuteReader
            While myReader.Read
                ItemAdded = True
                PatId = CLng(myReader.GetValue(0))
                StrPatient = "" & myReader.GetString(1)
                Dim indexc As Integer = cboLocations.Items.Add(New Combo_Item(PatId, StrPatient))
            End While

            myReader.Close()
            SqlCmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, "Update Locations Combo", ex.Message, True, "")
        End Try
    End Sub

    Private Sub cboLocations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLocations.SelectedIndexChanged
        GetResources()
    End Sub

    ''' <summary>
    ''' The location chosen in cboLocations decides which resources are read, so this runs after a
    ''' location is selected.
    ''' </summary>
    Public Sub GetResources()

        Dim renGetresource As SqlDataReader
        Dim cmd As SqlCommand


        Dim sResourceName As String = ""

        Dim accLocId As Combo_Item = cboLocations.SelectedItem
        Dim iLocId As Integer = accLocId.Item_Value
        cboResource.Items.Clear()

        ' The location id comes from the selected item's Item_Value and is placed in the query as
        ' a number.
        Dim sSql As String = "SELECT * FROM tblresoursename where location_id = " & iLocId

        Try
            cmd = New SqlCommand(sSql, gConnection)
            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            renGetresource = cmd.ExecuteReader
            Dim resourceid As Integer

            Do While renGetresource.Read()
                ' The resid value is read as text and converted to Integer for the item value.
                resourceid = renGetresource("resid").ToString
                sResourceName = renGetresource("resourcename").ToString

                Dim indexc As Integer = cboResource.Items.Add(New Combo_Item(resourceid, sResourceName))
            Loop

            renGetresource.Close()
            cmd.Dispose()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage("cboLocations_SelectedIndexChanged", ex.StackTrace, ex.Message, True, "")
        End Try
        ' The connection is closed a further time after both paths, so the next query always finds
        ' it closed.
        gConnection.Close()
    End Sub

    ' Separates the parts of a phone number in the patient list.
    Private Const Dash As String = "-"
    ' The waiting-list options of the calendar: with gWaitingLstCalender = gYes the patient label
    ' shows gStrPatientIndexLabel; the main window's waiting-list item shows the count after the
    ' caption, highlighted on the White skin.
    Private Const gYes As String = "Y", gWhite As String = "White"
    ''' <summary>
    ''' btnUpdate_Click appends the waiting-list count to this prefix.
    ''' </summary>
    Private Const gStr_frmMain_Waitlst_BarSubItem As String = "Waiting List ("
    Private gWaitingLstCalender As String = "", gStrPatientIndexLabel As String = ""

    ''' <summary>
    ''' Appointment types are listed by name, with AppointmentTypeID as the item value that
    ''' btnUpdate_Click reads.
    ''' </summary>
    Private Sub UpdateApptTypesCombo()
        Dim SqlCmd As New SqlCommand("SELECT AppointmentTypeID, AppointmentType FROM AppointmentTypes ORDER BY AppointmentType", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then SqlCmd.Connection.Open()
            Dim myReader As SqlDataReader = SqlCmd.ExecuteReader
            While myReader.Read
                cboApptType.Items.Add(New Combo_Item(CLng(myReader.GetValue(0)), "" & myReader.GetString(1)))
            End While
            myReader.Close()
            gConnection.Close()
        Catch ex As Exception
            gConnection.Close()
            Call CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' False, after asking for it, while nothing is chosen in the list.
    ''' </summary>
    Private Function IsNoSelect(ByVal cbo As ComboBox, ByVal strWhat As String) As Boolean
        ' Any selected item returns True at once. Otherwise the focus moves to the list, so the
        ' user lands on the missing choice, and btnUpdate_Click exits.
        If cbo.SelectedIndex >= 0 Then Return True
        MsgBox("Please select a " & strWhat & ".", MsgBoxStyle.Information, "Waiting List")
        cbo.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Selects the item showing strText, or the item at intIndex when none does.
    ''' </summary>
    Private Sub SetComboSelection(ByVal cbo As ComboBox, ByVal strText As String, ByVal intIndex As Integer)
        Dim i As Integer = cbo.FindStringExact(strText)
        ' With strText "" and three items, no exact match is found and 0 < 3, so index 0 is
        ' chosen. With no items, 0 < 0 fails and the index stays -1, which clears the selection.
        If i < 0 AndAlso intIndex < cbo.Items.Count Then i = intIndex
        cbo.SelectedIndex = i
    End Sub

    Private Function GetLocalSqlCommand(ByVal strKey As String) As String
        ' An unknown key returns an empty string, so the command has no text, and executing it
        ' fails into the caller's Catch.
        Select Case strKey
            Case "strSqlWaitingLstAdd"
                ' @SchedId carries the appointment type's text, not its id, into the
                ' AppointmentType column.
                Return "INSERT INTO Schedule_WaitingList (PatientID, ResourceId, LocationId, ExpiryDate, Remarks, AppointmentType, Resource) VALUES (@PatIndex, @ResourceId, @LocId, @ExpiryDate, @Remarks, @SchedId, @Resource)"
            Case "strSqlWaitingLstUpdate"
                ' The caller appends the waiting id.
                Return "UPDATE Schedule_WaitingList SET PatientID = @PatIndex, ResourceId = @ResourceId, LocationId = @LocId, ExpiryDate = @ExpiryDate, Remarks = @Remarks, AppointmentType = @SchedId, Resource = @Resource WHERE WaitingListId = "
            Case "strSqlReadClinicLocations"
                Return "SELECT LocationID, Name FROM Locations ORDER BY Name"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' The count comes from frmWaitingList, which btnUpdate_Click has just refreshed, so it
    ''' includes the new entry.
    ''' </summary>
    Private Function CountWaitingList() As Integer
        Return frmWaitingList.GetWaitingListCount()
    End Function

    Private Sub ShowWaitingListForm(ByVal strMode As String)
        ' Showing the waiting-list form and bringing it to the front lets the user see the saved
        ' entry once this dialog closes.
        frmWaitingList.Show()
        frmWaitingList.BringToFront()
    End Sub

End Class
