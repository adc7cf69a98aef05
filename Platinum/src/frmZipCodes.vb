''' <summary>
''' Edits the CityStateZip table, one row per zip and city. Each action opens the shared gConnection only
''' if it is closed and closes it again afterwards.
''' </summary>
Public Class frmZipCodes

    ''' <summary>
    ''' Decides the zip box's MaxLength in the Load handler: 7 characters when True, 5 when False.
    ''' False is the Boolean default.
    ''' </summary>
    Private USPS_User As Boolean

    ''' <summary>
    ''' Empty text is rejected before All runs, because All over an empty string would return True.
    ''' Text is not trimmed here. Char.IsDigit accepts any Unicode decimal digit, not only 0-9.
    ''' Example: "12345" gives True, while "1234A", " 12345" and "" give False.
    ''' </summary>
    Private Function isDigitsOnly(ByVal text As String) As Boolean
        Return text <> "" AndAlso text.All(AddressOf Char.IsDigit)
    End Function

    Private Sub ShowInfoMessage(ByVal message As String)
        MsgBox(message, MsgBoxStyle.Information)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposing the form removes it from the screen and releases its controls, so this
        ' instance cannot be shown again.
        Me.Dispose()
    End Sub

    Private Sub btnAddZipCode_Click(sender As System.Object, e As System.EventArgs) Handles btnAddZipCode.Click
        Dim strCityText, strStateText As String
        ' Pressing Cancel in an InputBox returns an empty string, so a cancelled prompt is caught
        ' by the blank check that follows.
        Dim strZipText As String = Trim(InputBox("Enter a new Zip", "New Zip Code"))
        Dim sSQLCmd, sSQLCmd2 As SqlClient.SqlCommand

        If Trim(strZipText) = "" Then
            MsgBox("Zip Code cannot be left empty", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If
        ' No length is tested here, so a digits-only zip of any length up to this point passes.
        ' The add-city and delete paths instead insist on exactly 5 characters.
        If Not isDigitsOnly(strZipText) Then
            Dim response As MsgBoxResult = MsgBox("The Zip Code you entered contains characters that are not supported by the system.  Please enter a different Zip Code.", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        strCityText = Trim(InputBox("Enter a new City", "New City"))
        ' The loop ends only on a non-blank city. Cancel returns an empty string, so it just asks
        ' again.
        Do While Trim(strCityText) = ""
            strCityText = Trim(InputBox("Enter a new City", "New City"))
        Loop

        strStateText = UCase(Trim(InputBox("Enter the State)", "State Code")))
        ' Any two characters left after trimming are accepted, digits included. Example: "ny"
        ' becomes "NY", while "N" or "NYC" prompts again.
        Do While Not Len(Trim(strStateText)) = 2
            strStateText = UCase(Trim(InputBox("Enter the State)", "State Code")))
        Loop


        Try
            Me.Cursor = Cursors.WaitCursor
            ' The row gets its city here, so the update below finds it by that city.
            Dim strCmd As String = "Insert into CityStateZip (ZipCode, State, City) VALUES (@0, @State, @City)"
            sSQLCmd = New SqlClient.SqlCommand(strCmd, gConnection)
            sSQLCmd.Parameters.AddWithValue("@0", strZipText)
            sSQLCmd.Parameters.AddWithValue("@State", strStateText)
            sSQLCmd.Parameters.AddWithValue("@City", UCase(strCityText))

            ' If the insert throws, control jumps straight to the Catch. The update below is then
            ' never attempted.
            If gConnection.State = ConnectionState.Closed Then sSQLCmd.Connection.Open()
            sSQLCmd.ExecuteNonQuery()
            sSQLCmd.Dispose()

            ' The WHERE clause finds rows by zip and by the upper-cased city in @City_OLD. City,
            ' State and ZipCode are rewritten with the values they already hold, and CityAndState
            ' receives the city exactly as typed, in its original case.
            Dim strCmd2 As String = "Update CityStateZip Set " & _
             "City=@City, " & _
             "State=@State, " & _
             "ZipCode=@Zip, " & _
             "CityAndState = @CityState " & _
             "WHERE (City = @City_OLD) AND (ZipCode = @Zip)"

            sSQLCmd2 = New SqlClient.SqlCommand(strCmd2, gConnection)
            sSQLCmd2.Parameters.AddWithValue("@Zip", strZipText)
            sSQLCmd2.Parameters.AddWithValue("@City", UCase(strCityText))
            sSQLCmd2.Parameters.AddWithValue("@State", UCase(strStateText))
            sSQLCmd2.Parameters.AddWithValue("@City_OLD", UCase(strCityText))
            sSQLCmd2.Parameters.AddWithValue("@CityState", strCityText)
            If gConnection.State = ConnectionState.Closed Then sSQLCmd2.Connection.Open()
            ' This counts every row that has the same zip and city, including rows entered earlier
            ' with the same pair, not just the one inserted above.
            Dim InsertCount As Integer = CInt(sSQLCmd2.ExecuteNonQuery)

            sSQLCmd2.Dispose()
            gConnection.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The connection is closed here too, so a failure does not leave it open for the next
            ' action. The cursor is reset before the error is reported.
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' The new zip and city are written into the boxes without reading the table back. The city
        ' list and txtState therefore keep whatever they held before.
        txtZipCode.Text = strZipText
        cboCity.Text = strCityText
        Me.Refresh()
        Me.Cursor = Cursors.Default
        ShowInfoMessage("Record Updated")
    End Sub

    Private Sub btnAddCity_Click(sender As System.Object, e As System.EventArgs) Handles btnAddCity.Click
        Dim strCityText, strStateText As String
        ' This path works on the zip already in the box and the state in txtState, which
        ' txtZipCode_Leave normally fills. Only the city is prompted for.
        Dim strZipText As String = Trim(txtZipCode.Text)
        Dim sSQLCmd2 As SqlClient.SqlCommand

        If (Trim(strZipText) = "") Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code cannot be left empty", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        ' The checks run from loosest to strictest. Example: "1.234" has 5 characters and
        ' IsNumeric accepts it, but isDigitsOnly then rejects it because of the dot.
        If Not Len(Trim(strZipText)) = 5 Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        If Not IsNumeric(strZipText) Then MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error") : Exit Sub

        If (Not isDigitsOnly(strZipText)) Then MsgBox("Zip Code must contain digits only", MsgBoxStyle.Information, "Error") : Exit Sub

        ' The state is taken from the box as it stands. Any text that is two characters long after
        ' trimming is accepted.
        strStateText = txtState.Text
        If Not Len(Trim(strStateText)) = 2 Then
            Dim Response As MsgBoxResult = MsgBox("State Code is Invalid" & vbNewLine & "Enter a value of 2 letters", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        strCityText = Trim(InputBox("Enter a new City", "New City"))

        Do While Trim(strCityText) = ""
            strCityText = Trim(InputBox("Enter a new City", "New City"))
        Loop


        Try
            Me.Cursor = Cursors.WaitCursor
            ' The new city's row is inserted first, as for a new zip, and the update then fills it in.
            Dim strCmd As String = "Insert into CityStateZip (ZipCode, State, City) VALUES (@Zip, @State, @City); " & _
             "Update CityStateZip Set " & _
             "City=@City, " & _
             "State=@State, " & _
             "ZipCode=@Zip, " & _
             "CityAndState = @CityState " & _
             "WHERE (City = @City_OLD) AND (ZipCode = @Zip)"
            ' Both statements run as one batch in a single ExecuteNonQuery and share one parameter
            ' set. @City and @City_OLD carry the same upper-cased city, so the update matches the
            ' row the insert has just written.
            sSQLCmd2 = New SqlClient.SqlCommand(strCmd, gConnection)
            sSQLCmd2.Parameters.AddWithValue("@Zip", strZipText)
            sSQLCmd2.Parameters.AddWithValue("@City", UCase(strCityText))
            sSQLCmd2.Parameters.AddWithValue("@State", UCase(strStateText))
            sSQLCmd2.Parameters.AddWithValue("@City_OLD", UCase(strCityText))
            sSQLCmd2.Parameters.AddWithValue("@CityState", strCityText)
            If gConnection.State = ConnectionState.Closed Then sSQLCmd2.Connection.Open()
            sSQLCmd2.ExecuteNonQuery()
            sSQLCmd2.Dispose()
            gConnection.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' Calling the Leave handler directly reloads the city list and state for this zip, so the
        ' new city shows in cboCity. That handler opens and closes the connection itself.
        txtZipCode_Leave(sender, e)
        cboCity.Text = strCityText
        Me.Refresh()
        Me.Cursor = Cursors.Default
        ShowInfoMessage("Record Updated")
    End Sub

    ''' <summary>
    ''' Despite its name, this runs on Validated, after the zip passes validation, and clears the
    ''' error mark that the Validating handler may have set.
    ''' </summary>
    Private Sub txtZipCode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.Validated
        ErrorProvider1.SetError(txtZipCode, "")
    End Sub

    ''' <summary>
    ''' Blank text is let through so an empty box can be left. Non-digit text sets Cancel, which
    ''' keeps focus in the box, selects the text for retyping and shows the error mark.
    ''' </summary>
    Private Sub txtZipCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtZipCode.Validating
        If (Trim(txtZipCode.Text) <> "") Then
            If Not isDigitsOnly(txtZipCode.Text) Then e.Cancel = True : txtZipCode.SelectAll() : ErrorProvider1.SetError(txtZipCode, "Must be Strictly Digits")
        End If
    End Sub

    Private Sub txtZipCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZipCode.KeyDown
        ' Enter reloads the city list at once. The Leave handler runs again when focus actually
        ' leaves the box.
        If e.KeyCode = Keys.Enter Then txtZipCode_Leave(sender, e)
    End Sub

    Private Sub txtZipCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZipCode.Leave
        ' The list is cleared first, so cities of an earlier zip are gone even when the query
        ' fails or finds no rows. With no rows, txtState keeps its previous value.
        cboCity.Items.Clear()
        Dim rsT As SqlClient.SqlDataReader
        Dim str As String = "Select * from CityStateZip where ZipCode=@0"
        Dim sSQLCmd As SqlClient.SqlCommand
        Try
            sSQLCmd = New SqlClient.SqlCommand(str, gConnection)
            sSQLCmd.Parameters.AddWithValue("@0", txtZipCode.Text)
            If gConnection.State = ConnectionState.Closed Then sSQLCmd.Connection.Open()
            rsT = sSQLCmd.ExecuteReader
            ' Columns are read by position from Select *: ordinal 7 goes into the city list and
            ' ordinal 3 into the state box. When a zip has several rows, each row adds an item,
            ' and the last row's state is what remains.
            Do While rsT.Read
                cboCity.Items.Add("" + rsT.GetValue(7))
                txtState.Text = "" + rsT.GetValue(3)
            Loop
            rsT.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' This Close sits outside the Try, so it runs after a normal read and after a reported
        ' error alike.
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Clears and refills cboCity and txtState from the rows of the zip in the box, reading the
    ''' same ordinals as txtZipCode_Leave.
    ''' </summary>
    Private Sub cboCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        cboCity.Items.Clear()
        Dim rsT As SqlClient.SqlDataReader
        Dim str As String = "Select * from CityStateZip where ZipCode=@0"
        Dim sSQLCmd As SqlClient.SqlCommand
        Try
            sSQLCmd = New SqlClient.SqlCommand(str, gConnection)
            sSQLCmd.Parameters.AddWithValue("@0", txtZipCode.Text)
            sSQLCmd.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then sSQLCmd.Connection.Open()
            rsT = sSQLCmd.ExecuteReader
            Do While rsT.Read
                cboCity.Items.Add("" + rsT.GetValue(7))
                txtState.Text = "" + rsT.GetValue(3)
            Loop
            rsT.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        gConnection.Close()
    End Sub

    Private Sub btnDeleteZipCode_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteZipCode.Click
        ' The text is not trimmed here, so "12345 " has 6 characters and fails the length test.
        Dim strZipText As String = "" + txtZipCode.Text

        If Len(strZipText) <> 5 Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If
        If Not IsNumeric(strZipText) Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        If (Not isDigitsOnly(strZipText)) Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        ' Only a No answer stops here. Yes continues to the ClientList check.
        If MsgBox("Are you sure you wish to delete the zip code " & strZipText & "?", MsgBoxStyle.YesNo, "Confirm") = vbNo Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A zip that clients still use is kept.
            Dim strCmd2 As String = "SELECT ZipCode FROM ClientList WHERE ZipCode='" & strZipText & "'"
            Dim sSQLCmd2 As SqlClient.SqlCommand
            sSQLCmd2 = New SqlClient.SqlCommand(strCmd2, gConnection)
            If gConnection.State = ConnectionState.Closed Then sSQLCmd2.Connection.Open()
            ' ExecuteScalar returns Nothing when no client row has this zip, and the matching
            ' ZipCode when one does. Only the difference between Nothing and a value is used.
            Dim testZip As Object = sSQLCmd2.ExecuteScalar()
            sSQLCmd2.Dispose()
            If testZip IsNot Nothing Then
                Me.Cursor = Cursors.Default
                ' Cursor and connection are restored here because this Exit Sub leaves before the
                ' cleanup at the end of the Try.
                gConnection.Close()
                MsgBox("Zip Code " & strZipText & " is in use and cannot be deleted", MsgBoxStyle.Information, "Error")
                Exit Sub
            End If
            '------------------------------------
            ' This removes every row for the zip, which means all of its cities.
            Dim strCmd As String = "DELETE FROM CityStateZip WHERE ZipCode='" & strZipText & "'"
            Dim sSQLCmd As SqlClient.SqlCommand
            sSQLCmd = New SqlClient.SqlCommand(strCmd, gConnection)
            If gConnection.State = ConnectionState.Closed Then sSQLCmd.Connection.Open()
            ' ExecuteScalar runs the DELETE. Since a DELETE produces no result set, its return
            ' value is discarded.
            sSQLCmd.ExecuteScalar()
            sSQLCmd.Dispose()
            gConnection.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try
        ' The boxes are cleared rather than reloaded, because no CityStateZip rows remain for that
        ' zip.
        txtZipCode.Text = ""
        cboCity.Items.Clear()
        txtState.Text = ""
        Me.Refresh()
        Me.Cursor = Cursors.Default
        ShowInfoMessage("Record Updated")
    End Sub

    Private Sub btnDeleteCity_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteCity.Click
        Dim strCityText As String
        Dim strZipText As String = "" + txtZipCode.Text

        If Len(strZipText) <> 5 Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If
        If Not IsNumeric(strZipText) Then
            Dim Response As MsgBoxResult = MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error")
            Exit Sub
        End If

        If (Not isDigitsOnly(strZipText)) Then MsgBox("Zip Code is Invalid", MsgBoxStyle.Information, "Error") : Exit Sub

        ' The city is whatever cboCity shows, picked or typed. Unlike the add paths, it is neither
        ' trimmed nor upper-cased before being used in both queries below.
        strCityText = "" + cboCity.Text
        If strCityText = "" Then
            Dim Response As MsgBoxResult = MsgBox("Please select a City to delete", MsgBoxStyle.Exclamation, "Warning")
            Exit Sub
        End If

        If MsgBox("Are you sure you wish to delete the city " & strCityText & " from the zip code " & strZipText & "?", MsgBoxStyle.YesNo, "Confirm") = vbNo Then Exit Sub
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A city that clients of the zip still use is kept.
            Dim strCmd As String = "SELECT ZipCode FROM ClientList WHERE ZipCode='" & strZipText & "' AND City=@City"
            Dim sSQLCmd As SqlClient.SqlCommand
            sSQLCmd = New SqlClient.SqlCommand(strCmd, gConnection)
            sSQLCmd.Parameters.AddWithValue("@City", strCityText)
            If gConnection.State = ConnectionState.Closed Then sSQLCmd.Connection.Open()
            ' Nothing means no client has both this zip and this city. Any other result blocks the
            ' delete.
            Dim testCity As Object = sSQLCmd.ExecuteScalar()
            sSQLCmd.Dispose()
            If testCity IsNot Nothing Then
                Me.Cursor = Cursors.Default
                gConnection.Close()
                MsgBox("The city " & strCityText & " is in use and cannot be deleted", MsgBoxStyle.Information, "Error")
                Exit Sub
            End If
            ' Only rows matching both the zip and the city are removed. Example: if zip 12345
            ' holds cities A and B, deleting B leaves A's row in place.
            Dim sDeleteCmd As New SqlClient.SqlCommand("DELETE FROM CityStateZip WHERE ZipCode=@Zip AND City=@City", gConnection)
            sDeleteCmd.Parameters.AddWithValue("@Zip", strZipText)
            sDeleteCmd.Parameters.AddWithValue("@City", strCityText)
            If gConnection.State = ConnectionState.Closed Then sDeleteCmd.Connection.Open()
            sDeleteCmd.ExecuteNonQuery()
            sDeleteCmd.Dispose()
            gConnection.Close()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            Exit Sub
        End Try

        ' Reloading through the Leave handler clears the items and refills them from the table, so
        ' the deleted city drops out of the list.
        txtZipCode_Leave(sender, e)
        Me.Refresh()
        Me.Cursor = Cursors.Default
        ShowInfoMessage("Record Updated")
    End Sub

    Private Sub frmZipCodes_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The limit is set once at load. It caps typing only; the length rules live in the button
        ' handlers.
        If USPS_User Then
            txtZipCode.MaxLength = 7
        Else
            txtZipCode.MaxLength = 5
        End If
    End Sub
End Class
