''' <summary>
''' Lets a user enter a license key, checks it against this machine's device ID, and applies it.
''' btnCode_Click decrypts the key and requires its second "|" part to equal the ID shown in
''' lblSerialNumber. GetNewLicenseInformation then turns the first part into per-feature counts on
''' the form's labels. The current locations and resources are loaded into two grids with every row
''' ticked, and each grid is revealed when it holds more rows than the license allows.
''' btnUpdate_Click, enabled at the end of a passing btnCode_Click, enforces the limits on ticked
''' rows, deletes unticked rows, stores the key, then opens the main form or refreshes frmOptions.
''' </summary>
Public Class frmActivateSoftware

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' When the form was opened from elsewhere in the program, only this form closes; otherwise
        ' End stops the whole application, so the program cannot run without completing
        ' activation.
        If gblnExternalStart Then
            Me.Close()
        Else
            End
        End If
    End Sub

    Private Sub txtCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.Leave
        ' btnCode_Click trims the text again itself, so it does not depend on this Leave event
        ' having fired.
        txtCode.Text = Trim(txtCode.Text)
    End Sub

    Private Sub btnCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCode.Click
        Dim strInfo As String
        Dim strCheck As String, arrTemp() As String
        Dim strCode As String = Trim(txtCode.Text)
        Dim strCompare As String

        ' Empty or whitespace-only input stops here, before any decryption is attempted.
        If strCode = "" Then
            MsgBox("Enter the license key.", MsgBoxStyle.Exclamation, "License activation")
            txtCode.Focus()
            Exit Sub
        End If

        ' The decryption result is judged by g_blnDecryptedStringHasInvalidCharactors right after
        ' this call, so nothing that could change that flag may run in between.
        strCheck = clsSecurity.DecryptStringAC(strCode, gEncryptionKey)

        If g_blnDecryptedStringHasInvalidCharactors Then
            MsgBox("License code entered is incorrect.", MsgBoxStyle.Exclamation, "License code")
            ' Disabling Update here means a key that fails to decrypt cannot be saved by an
            ' earlier successful check leaving the button on.
            btnUpdate.Enabled = False
            Exit Sub
        End If

        ' The decrypted text carries the encoded license fields before the "|" and the device ID
        ' after it; any further parts are ignored.
        arrTemp = strCheck.Split("|"c)
        strInfo = arrTemp(0)
        strCompare = arrTemp(1)

        ' Binds the code to this installation. lblSerialNumber was filled from
        ' GenerateDeviceID in Load, the same source GetNewLicenseInformation uses.
        If lblSerialNumber.Text <> strCompare Then
            ' This exits without touching btnUpdate, so its enabled state stays as it was.
            MsgBox("License key not valid for the serial number entered.", MsgBoxStyle.Exclamation, " Platinum Software")
            Exit Sub
        End If

        ' This fills lblLocations and lblResources, which the two limit checks below compare
        ' against.
        GetNewLicenseInformation(strInfo)

        Dim intRowsCounted = 0
        Dim strRowsCounted = ""

        ' This reloads the grid from the database, so the count below is the number of locations
        ' currently stored.
        LoadLocations()

        intRowsCounted = dgvLocations.RowCount

        ' The text is built before the comparison and only shown when the limit is exceeded.
        ' Example: 7 locations in use and a license for 5 gives "MUST remove 2 locations".
        strRowsCounted = "You are trying to upgrade the Platinum by Platinum License. You have " & CStr(intRowsCounted) & " locations in use and the license covers " & lblLocations.Text & ", to take this license you MUST remove " & CStr(intRowsCounted - CInt(lblLocations.Text)) & " locations or ask for an additional 'Platinum by Platinum' location license."

        If intRowsCounted > CInt(lblLocations.Text) Then

            dgvLocations.Visible = True
            Label3.Visible = True
            ' The grids and their captions sit outside the normal form area, so the form is
            ' enlarged to show them.
            Me.Height = 580
            Me.Width = 700
            MsgBox(strRowsCounted, MsgBoxStyle.Exclamation, "Platinum Licensing")

        End If

        LoadResources()

        intRowsCounted = dgvResources.RowCount

        strRowsCounted = "You are trying to upgrade the Platinum by Platinum License. You have " & CStr(intRowsCounted) & " resources in use and the license covers " & lblResources.Text & ", to take this license you MUST remove " & CStr(intRowsCounted - CInt(lblResources.Text)) & " resources or ask for an additional 'Platinum by Platinum' location license."

        ' Both checks run independently, so one click can show two warnings and both grids.
        If intRowsCounted > CInt(lblResources.Text) Then

            dgvResources.Visible = True
            Label4.Visible = True
            Me.Height = 580
            Me.Width = 700
            MsgBox(strRowsCounted, MsgBoxStyle.Exclamation, "Platinum Licensing")

        End If

        ' Reached even when the counts exceed the license; the hard limit is enforced in
        ' btnUpdate_Click against the rows the user leaves ticked.
        btnUpdate.Enabled = True

    End Sub

    ''' <summary>
    ''' Decodes the eight "_"-separated fields in this order: locations, resources, users, scanners,
    ''' viewers, email, SMS, telephone. Each count is the field minus values that
    ''' ConvertStringToInt gives for fixed characters of the serial. Serial positions 4 and 9 are
    ''' not used. Example: if field 0 is 12 and the first two serial characters give 3 and 4,
    ''' locations is 5. On any error the exception is logged, and the labels from the failing field
    ''' onward keep their earlier text.
    ''' </summary>
    Public Sub GetNewLicenseInformation(ByVal strCd As String)

        Dim strEnc As String = "", arrTemp() As String, strTemp As String

        ' This is the same device ID shown in lblSerialNumber. It must be at least 13 characters
        ' long; a shorter one throws in Substring and lands in the Catch.
        strEnc = GenerateDeviceID()

        ' Fewer than eight fields makes a later arrTemp index throw. Labels already set in this
        ' call keep their new values.
        arrTemp = strCd.Split("_"c)

        Try
            strTemp = CStr(ConvertStringToInt((strEnc.Substring(0, 1))))
            strTemp = CStr(CDbl(strTemp) + ConvertStringToInt((strEnc.Substring(1, 1))))
            strTemp = CStr(CDbl(arrTemp(0)) - CDbl(strTemp))
            lblLocations.Text = strTemp

            strTemp = CStr(ConvertStringToInt((strEnc.Substring(2, 1))))
            strTemp = CStr(CDbl(strTemp) + ConvertStringToInt((strEnc.Substring(3, 1))))
            strTemp = CStr(CDbl(arrTemp(1)) - CDbl(strTemp))
            lblResources.Text = strTemp

            strTemp = CStr(ConvertStringToInt((strEnc.Substring(5, 1))))
            strTemp = CStr(CDbl(strTemp) + ConvertStringToInt((strEnc.Substring(6, 1))))
            strTemp = CStr(CDbl(arrTemp(2)) - CDbl(strTemp))
            lblUsers.Text = strTemp

            ' From scanners onward, only one serial character is subtracted instead of the sum of
            ' two.
            strTemp = CStr(ConvertStringToInt((strEnc.Substring(7, 1))))
            strTemp = CStr(CDbl(arrTemp(3)) - CDbl(strTemp))
            lblScanners.Text = strTemp

            strTemp = CStr(ConvertStringToInt((strEnc.Substring(8, 1))))
            strTemp = CStr(CDbl(arrTemp(4)) - CDbl(strTemp))
            lblViewers.Text = strTemp

            strTemp = CStr(ConvertStringToInt((strEnc.Substring(10, 1))))
            strTemp = CStr(CDbl(arrTemp(5)) - CDbl(strTemp))
            lblEmailReminders.Text = strTemp

            strTemp = CStr(ConvertStringToInt((strEnc.Substring(11, 1))))
            strTemp = CStr(CDbl(arrTemp(6)) - CDbl(strTemp))
            lblSMS.Text = strTemp

            strTemp = CStr(ConvertStringToInt((strEnc.Substring(12, 1))))
            strTemp = CStr(CDbl(arrTemp(7)) - CDbl(strTemp))
            lblTele.Text = strTemp

        Catch ex As Exception
            CreateErrorEMailMessage(Me, "GetNewLicenseInformation", ex.Message, True, "")
        End Try
    End Sub

    Private Sub LoadLocations()

        Dim sSQL As String = ""

        sSQL = "sprocLicenseGetLocationDescriptions"

        ' Clearing first keeps repeated clicks on btnCode from stacking duplicate rows.
        dgvLocations.Rows.Clear()

        Try

            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            ' The stored procedure name is sent as the command text.
            Dim cmCommand As New SqlClient.SqlCommand(sSQL, gConnection)
            cmCommand.CommandType = CommandType.Text

            Dim rdoReader As SqlClient.SqlDataReader

            rdoReader = cmCommand.ExecuteReader()
            While rdoReader.Read()
                Dim intId As Integer = CInt(rdoReader.GetValue(0))
                Dim strTemp As String = "" + rdoReader.GetValue(1)
                ' The columns are id, keep flag, name. Every row starts ticked, so all locations
                ' are kept unless the user unticks some.
                Dim rowi As Integer = dgvLocations.Rows.Add(intId, True, strTemp)
            End While

            cmCommand = Nothing

            ' The shared connection is closed after each use; later calls reopen it when they find
            ' it closed.
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "LoadLocations", ex.Message, True, "")
        End Try


    End Sub

    Private Sub frmActivateSoftware_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' btnCode_Click compares the decrypted key's second part with this text.
        lblSerialNumber.Text = GenerateDeviceID()
    End Sub

    Private Sub LoadResources()

        Dim sSQL As String = ""

        sSQL = "sprocLicenseGetResourceNames"

        dgvResources.Rows.Clear()

        Try

            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If

            Dim cmCommand As New SqlClient.SqlCommand(sSQL, gConnection)
            cmCommand.CommandType = CommandType.Text

            Dim rdoReader As SqlClient.SqlDataReader

            rdoReader = cmCommand.ExecuteReader()
            While rdoReader.Read()
                Dim intId As Integer = CInt(rdoReader.GetValue(0))
                Dim strTemp As String = "" + rdoReader.GetValue(1)
                Dim rowi As Integer = dgvResources.Rows.Add(intId, True, strTemp)
            End While

            cmCommand = Nothing

            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "LoadResources", ex.Message, True, "")
        End Try
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim strMsg As String = ""
        Dim strCode As String = "" & Trim(txtCode.Text)
        Dim i As Integer, intChecked As Integer

        If strCode = "" Then
            MsgBox("Enter the code.", MsgBoxStyle.Exclamation, "License activation")
            Exit Sub
        End If

        ' Or evaluates all three conversions. Any count of zero rejects the key, even if
        ' btnCode_Click accepted it.
        If CDbl(lblLocations.Text) = 0 Or CDbl(lblResources.Text) = 0 Or CDbl(lblUsers.Text) = 0 Then
            MsgBox("License code entered is incorrect.", MsgBoxStyle.Exclamation, "License code")
            Exit Sub
        End If

        intChecked = 0

        For i = 0 To dgvLocations.RowCount - 1
            ' Cells(1) is the keep flag that LoadLocations set to True.
            If dgvLocations.Rows(i).Cells(1).Value = True Then
                intChecked = intChecked + 1
            End If
        Next

        If CInt(lblLocations.Text) < intChecked Then

            ' ComputeSelectedLocations recounts the same ticked rows as the loop above. Example: 6
            ' ticked and a license for 4 asks to remove 2.
            strMsg = "You selected more entries to keep in use than the license covers. Please remove " & CStr(ComputeSelectedLocations() - CInt(lblLocations.Text)) & " locations or ask for an additional 'Platinum by Platinum' location license."
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Platinum Licensing")
            Exit Sub

        End If

        intChecked = 0

        For i = 0 To dgvResources.RowCount - 1
            If dgvResources.Rows(i).Cells(1).Value = True Then
                intChecked = intChecked + 1
            End If
        Next

        If CInt(lblResources.Text) < intChecked Then

            strMsg = "You selected more entries to keep in use than the license covers. Please remove " & CStr(ComputeSelectedResources() - CInt(lblResources.Text)) & " resources."
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Platinum Licensing")
            Exit Sub

        End If

        ' The deletions run before the key is stored and are not undone if the update below fails.
        ' Each row is deleted in its own call, so a failed row is logged and the rest still run.
        DeleteLocations()
        DeleteResources()

        Try
            Dim sSQL As String = "sprocTblGroupUpdate"
            Dim cmKey As New SqlClient.SqlCommand(sSQL, gConnection)
            ' The raw key text, not the decoded counts, is what is passed to the procedure.
            Dim pmPKId As SqlClient.SqlParameter = cmKey.Parameters.AddWithValue("@CodeData", strCode)

            If gConnection.State = ConnectionState.Closed Then
                cmKey.Connection.Open()
            End If

            Dim intTemp As Integer
            intTemp = cmKey.ExecuteNonQuery()

            gConnection.Close()

            ' The audit entry is written only when the update did not throw.
            InsertAudit(Me.Name, "Update", 0)

        Catch exErr As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "btnUpdate_Click", exErr.Message, True, "")
        End Try

        ' When started externally, the license is read back from storage and shown on frmOptions
        ' instead of opening the main form.
        If Not gblnExternalStart Then
            frmMain.Show()
        Else
            ' GetLicenseInformation runs first so that frmOptions shows the g-prefixed globals as
            ' read back from storage.
            Dim temp As clsProgLic = New clsProgLic
            temp.GetLicenseInformation()

            frmOptions.lblLocations.Text = CStr(gintLocations)
            frmOptions.lblResources.Text = CStr(gintResources)
            frmOptions.lblUsers.Text = CStr(gintUsers)
            frmOptions.lblScanners.Text = CStr(gintScanners)
            frmOptions.lblViewers.Text = CStr(gintViewers)
            ' Email reminders, SMS and calls show "no" for zero and "yes" for any other value.
            frmOptions.lblEmailReminders.Text = IIf(gintAlerts = 0, "no", "yes")
            frmOptions.lblSMS.Text = IIf(gintSMS = 0, "no", "yes")
            frmOptions.lblTele.Text = IIf(gintCalls = 0, "no", "yes")
        End If

        ' The form closes on both paths, even when the update failed and only a log entry was
        ' made.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Counts rows whose keep flag is True, giving the same number as the first loop in
    ''' btnUpdate_Click.
    ''' </summary>
    Private Function ComputeSelectedLocations() As Integer

        Dim intChecked = 0

        Dim i As Integer

        For i = 0 To dgvLocations.RowCount - 1
            If dgvLocations.Rows(i).Cells(1).Value = True Then
                intChecked = intChecked + 1
            End If
        Next

        Return intChecked

    End Function

    Private Function ComputeSelectedResources() As Integer

        Dim intChecked = 0

        Dim i As Integer

        For i = 0 To dgvResources.RowCount - 1
            If dgvResources.Rows(i).Cells(1).Value = True Then
                intChecked = intChecked + 1
            End If
        Next

        Return intChecked

    End Function

    Private Sub DeleteLocations()

        Dim row As Integer
        Dim lngId As Integer

        For row = 0 To dgvLocations.RowCount - 1

            ' Only rows the user unticked are removed. The id in Cells(0) is the first column
            ' returned by sprocLicenseGetLocationDescriptions.
            If dgvLocations.Rows(row).Cells(1).Value = False Then
                lngId = CInt(dgvLocations.Rows(row).Cells(0).Value)
                DeleteSpecificLocation(lngId)
            End If

        Next row

    End Sub

    ''' <summary>
    ''' Removes one row from VGroup by id; the scalar result is not used.
    ''' </summary>
    Private Sub DeleteSpecificLocation(ByVal lngId As Integer)

        Dim sSQL As String = ""

        Try

            sSQL = "DELETE VGroup WHERE VGroupId = @VGroupId"

            Dim cmCommand As New SqlClient.SqlCommand(sSQL, gConnection)
            cmCommand.Parameters.AddWithValue("@VGroupId", lngId)

            If gConnection.State = ConnectionState.Closed Then
                cmCommand.Connection.Open()
            End If

            cmCommand.ExecuteScalar()

            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "DeleteSpecificLocation", ex.Message, True, "")
        End Try

    End Sub

    Private Sub DeleteResources()

        Dim row As Integer
        Dim lngId As Integer

        For row = 0 To dgvResources.RowCount - 1

            ' Mirrors DeleteLocations for the resources grid.
            If dgvResources.Rows(row).Cells(1).Value = False Then
                lngId = CInt(dgvResources.Rows(row).Cells(0).Value)
                DeleteSpecificResource(lngId)
            End If

        Next row
    End Sub

    Private Sub DeleteSpecificResource(ByVal lngId As Integer)

        Dim sSQL As String = ""

        Try

            ' Removes one row from tblResource; a missing id deletes nothing and raises no error.
            sSQL = "DELETE dbo.tblResource WHERE ResourceId = @ResourceId"

            Dim cmCommand As New SqlClient.SqlCommand(sSQL, gConnection)
            cmCommand.Parameters.AddWithValue("@ResourceId", lngId)

            If gConnection.State = ConnectionState.Closed Then
                cmCommand.Connection.Open()
            End If

            Dim objId As Object = cmCommand.ExecuteScalar()

            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "DeleteSpecificResource", ex.Message, True, "")
        End Try


    End Sub

End Class
