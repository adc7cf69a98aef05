' Holds part of the options form's code: connection settings, SQL server discovery and login
' testing, a bulk rewrite of stored values, and appointment category editing. The server combo
' feeds the assigned-server box, which the login test and the XML save both read. For categories,
' ClearCategoryFlag runs before InsertCategory, and then both this form and the main form reload
' their category lists. Most database work shares gConnection: each routine opens it if needed,
' and some close it again, so the helpers below must not expect it to stay open between calls.
Imports System.Data.SqlClient
Imports System.Xml

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Permission flag for the category being edited; InsertCategory writes its checked state into
    ''' the query, and it is unchecked again after each add.
    ''' </summary>
    Friend WithEvents chkCategoryPermission As System.Windows.Forms.CheckBox

    Private Sub cboServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboServers.SelectedIndexChanged
        ' Copies the chosen combo entry into the server box, so the login test and the settings
        ' save use whatever was picked last.
        txtAssignedServer.Text = "" : txtAssignedServer.Text = cboServers.Text
    End Sub
    ''' <summary>
    ''' Writes the three connection fields to the XML file, replacing any existing file. Each value
    ''' is trimmed and encrypted with gEncryptionKey, as GetConnectionString reads it, before writing. The order
    ''' matches the connection test: the server box first, then the two other fields.
    ''' </summary>
    Private Sub SaveConnectionSettings()
        Dim strFileName As String = A.NumberedStrings.GetString(69418)
        Dim oXmlSettings As XmlWriterSettings = New XmlWriterSettings()
        oXmlSettings.Indent = True
        ' XmlWriter.Create replaces any existing file at that path, so the saved values are always
        ' a full set of three and never merged with older ones.
        Dim oXmlWriter As XmlWriter = XmlWriter.Create(strFileName, oXmlSettings)
        oXmlWriter.WriteStartDocument()
        oXmlWriter.WriteStartElement(A.NumberedStrings.GetString(70646))
        oXmlWriter.WriteElementString(A.NumberedStrings.GetString(70691), clsSecurity.EncryptString(Trim(Me.txtAssignedServer.Text), gEncryptionKey))
        oXmlWriter.WriteElementString(A.NumberedStrings.GetString(57309), clsSecurity.EncryptString(Trim(Me.txtLoginUser.Text), gEncryptionKey))
        oXmlWriter.WriteElementString(A.NumberedStrings.GetString(67523), clsSecurity.EncryptString(Trim(Me.txtLoginPassword.Text), gEncryptionKey))
        oXmlWriter.WriteEndElement()
        ' Close flushes the writer and ends the open root element; without it the file could be
        ' left truncated or locked.
        oXmlWriter.Close()
    End Sub

    Private Sub btnGetSQLServers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSQLServers.Click
        Dim dtServers As DataTable = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Enumerates only while the combo is empty, so clicking again never adds duplicate
            ' entries; a second click just shows the closing message.
            If Me.cboServers.Items.Count = 0 Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                'Retrieve the enumerator instance and then the data
                dtServers = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
                'Populate the ComboBox
                For Each r As System.Data.DataRow In dtServers.Rows
                    ' When the checked column is blank, only the first column's value is added;
                    ' otherwise both values are joined with the separator string into one entry.
                    If r(A.NumberedStrings.GetString(69928)).ToString() = "" Then
                        Dim idx As Integer = Me.cboServers.Items.Add(r(A.NumberedStrings.GetString(69953)))
                    Else
                        Dim idx As Integer = Me.cboServers.Items.Add(r(A.NumberedStrings.GetString(69953)).ToString() + A.NumberedStrings.GetString(69974) + r(A.NumberedStrings.GetString(69928)).ToString())
                    End If
                Next r
            End If
        Catch ex As Exception
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(185735), ex.Message, True, "")
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' The table is disposed in Finally so it is released even when enumeration throws
            ' partway through.
            If Not dtServers Is Nothing Then
                dtServers.Dispose()
            End If
        End Try
        Me.Cursor = Cursors.Default
        ' Runs after the Try on both success and failure, so this message appears even when the
        ' error report was also sent.
        MsgBox(A.NumberedStrings.GetString(185780), MsgBoxStyle.Information, A.NumberedStrings.GetString(185837))
    End Sub

    Private Sub btnPatientNumbers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNumbers.Click
        ' The shared form is hidden first because ShowDialog cannot be called on a form that is
        ' already visible.
        My.Forms.frmPatientNumberPattern.Visible = False
        ' Preselects the pattern option that matches the label's current text; any unrecognised
        ' text falls back to the two-digit year option, as in the first branch.
        If Me.lblPatientNumberPattern.Text = A.NumberedStrings.GetString(45492) Then
            My.Forms.frmPatientNumberPattern.optTwoDigitYr.Checked = True
        ElseIf Me.lblPatientNumberPattern.Text = A.NumberedStrings.GetString(45495) Then
            My.Forms.frmPatientNumberPattern.optFourDigitYear.Checked = True
        ElseIf Me.lblPatientNumberPattern.Text = A.NumberedStrings.GetString(45498) Then
            My.Forms.frmPatientNumberPattern.optLastYearNumber.Checked = True
        Else
            My.Forms.frmPatientNumberPattern.optTwoDigitYr.Checked = True
        End If
        Dim result As DialogResult = My.Forms.frmPatientNumberPattern.ShowDialog()
    End Sub

    Private Sub btnTestLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestLogin.Click
        Dim strServer As String = Me.txtAssignedServer.Text
        Dim strUserName As String = Me.txtLoginUser.Text
        Dim strPassword As String = Me.txtLoginPassword.Text
        Dim strConnectionString As String = ""
        ' Built from the raw box text without trimming, unlike SaveConnectionSettings, so stray
        ' spaces in these boxes take part in the test.
        strConnectionString = A.NumberedStrings.GetString(185850) + strServer + A.NumberedStrings.GetString(185875) + strUserName + A.NumberedStrings.GetString(185936) + strPassword
        Dim conTest As New SqlConnection(strConnectionString)
        Dim strQuery As String = A.NumberedStrings.GetString(70077)
        Dim cmdTest As New SqlCommand(strQuery, conTest)
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Cursor = Cursors.WaitCursor
            If conTest.State = ConnectionState.Closed Then
                conTest.Open()
            End If
            ' A failure here or in Open lands in the same Catch, so the user sees one failure
            ' message for both a bad login and a failing query.
            Dim intRowCount As Integer = cmdTest.ExecuteNonQuery()
            conTest.Close()
            Me.Cursor = Cursors.Default
            MsgBox(A.NumberedStrings.GetString(185947))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(A.NumberedStrings.GetString(185978))
        End Try
        conTest.Dispose()

    End Sub

    ''' <summary>
    ''' Rewrites every stored value returned by the chosen query. The flag picks the query. Each
    ''' value is decrypted with gEncryptionKey, passed through c170ee769afd16c3331849ef3c36b6a84,
    ''' and written back one row at a time.
    ''' </summary>
    Private Sub cad937bc2ecc191ca1945d400c378938b(ByVal blnUseFirstQuery As Boolean)
        Dim dsValues As New DataSet()
        Dim daValues As New SqlDataAdapter()
        Dim lngId As Long
        Dim strQuery As String = ""
        Dim strEncryptedValue As String = ""
        Dim strConvertedValue As String = ""
        Dim intRow As Integer
        If blnUseFirstQuery = True Then
            strQuery = A.NumberedStrings.GetString(186001)
        Else
            strQuery = A.NumberedStrings.GetString(186086)
        End If
        ' dsValues is reused after this; a DataSet stays usable after Dispose, so Fill below still
        ' works.
        dsValues.Clear()
        dsValues.Dispose()
        daValues.SelectCommand = New SqlCommand(strQuery, gConnection)
        daValues.SelectCommand.CommandType = CommandType.Text
        Me.Cursor = Cursors.WaitCursor
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            Dim intRecords As Integer = daValues.Fill(dsValues, A.NumberedStrings.GetString(186228))
            daValues.Dispose()
            ' The connection is closed before the loop because cb50fa67872733ecebb27c17289626e05
            ' opens and closes gConnection itself for every row.
            gConnection.Close()
            With dsValues.Tables(A.NumberedStrings.GetString(186228))
                For intRow = 0 To .Rows.Count - 1
                    lngId = .Rows(intRow)(A.NumberedStrings.GetString(199))
                    strEncryptedValue = .Rows(intRow)(A.NumberedStrings.GetString(136650))
                    ' Each row is handled in place: decrypt the stored value, pass the plain text
                    ' through c170ee769afd16c3331849ef3c36b6a84, then write the result back under
                    ' the same id.
                    strConvertedValue = A.c1a5f6184e573d28d1024ab8c9e47e98c.c170ee769afd16c3331849ef3c36b6a84(clsSecurity.DecryptString(strEncryptedValue, gEncryptionKey))
                    ' The helper catches its own errors, so a failing row is reported and the loop
                    ' goes on; the closing message still appears after all rows.
                    cb50fa67872733ecebb27c17289626e05(lngId, strConvertedValue)
                Next
            End With
        Catch ex As Exception
            ' A failure while reading a row stops the loop, and rows written before it keep their
            ' new values.
            gConnection.Close()
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(186259), ex.Message, True, "")
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        MsgBox(A.NumberedStrings.GetString(169360))
    End Sub
    ''' <summary>
    ''' Writes one converted value back for one id and records an audit entry. The query text is
    ''' built by concatenation: the value goes between the prefix and middle strings, and the id
    ''' goes last.
    ''' </summary>
    Private Sub cb50fa67872733ecebb27c17289626e05(ByVal lngId As Long, ByVal strValue As String)
        Dim strTaskCategory As String = A.c1a5f6184e573d28d1024ab8c9e47e98c.ProgramName
        Dim strAuditType As String = A.c1a5f6184e573d28d1024ab8c9e47e98c.ProgramName
        strAuditType += A.NumberedStrings.GetString(186336)
        Dim strQuery As String = A.NumberedStrings.GetString(186393)
        ' Prepending "" turns a Nothing value into an empty string; doubling quotes keeps the
        ' value inside its SQL literal, so O'Brien is written as O''Brien.
        strQuery += ("" + strValue).Replace("'", "''")
        strQuery += A.NumberedStrings.GetString(186474)
        strQuery &= lngId
        Try
            If (gConnection.State = ConnectionState.Closed) Then
                gConnection.Open()
            End If

            Dim cmdUpdate As New SqlCommand(strQuery, gConnection)
            Dim intRowCount As Integer = cmdUpdate.ExecuteNonQuery()
            cmdUpdate.Dispose()
            ' The audit is written only after the update succeeds; its type is ProgramName
            ' followed by the suffix string.
            InsertAudit(strTaskCategory, strAuditType, lngId)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(186515), ex.Message, True, "")
        End Try

        ' Runs on success and on failure, so gConnection is always closed when this returns.
        gConnection.Close()

    End Sub

    Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.Click
        ' The first Yes/No prompt can cancel the whole operation; the second prompt chooses the
        ' query: Yes uses the first, No the second, and Cancel does nothing.
        If MsgBox(A.NumberedStrings.GetString(159254) + A.c1a5f6184e573d28d1024ab8c9e47e98c.ProgramName + A.NumberedStrings.GetString(186564) + A.c1a5f6184e573d28d1024ab8c9e47e98c.ProgramName + A.NumberedStrings.GetString(186607), MsgBoxStyle.YesNo, A.NumberedStrings.GetString(159254) + A.c1a5f6184e573d28d1024ab8c9e47e98c.ProgramName + A.NumberedStrings.GetString(186644)) = MsgBoxResult.No Then Exit Sub
        Dim strMessage As String = A.NumberedStrings.GetString(186661) + A.c1a5f6184e573d28d1024ab8c9e47e98c.ProgramName + A.NumberedStrings.GetString(187127)
        Dim msgResult As MsgBoxResult = MsgBox(strMessage, MsgBoxStyle.YesNoCancel, A.NumberedStrings.GetString(42636))
        If msgResult = MsgBoxResult.Cancel Then
            Exit Sub
        ElseIf msgResult = MsgBoxResult.Yes Then
            cad937bc2ecc191ca1945d400c378938b(True)
        ElseIf msgResult = MsgBoxResult.No Then
            cad937bc2ecc191ca1945d400c378938b(False)
        End If
    End Sub
    Private Sub cboColor_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColor.EditValueChanged
        ' An ARGB of 0, which is what Color.Empty gives, falls back to a white background instead
        ' of using that colour.
        If Me.cboColor.Color.ToArgb = 0 Then
            Me.txtName.BackColor = Color.White
        Else
            Me.txtName.BackColor = Me.cboColor.Color
        End If
    End Sub
    ''' <summary>
    ''' The id box is empty for a new category, which counts as id 0.
    ''' </summary>
    Private Sub ClearCategoryFlag()
        Dim intCategoryId As Integer
        intCategoryId = CInt(Val(Me.txtAppointmentCategoryId.Text))
        Dim blnFlag As Boolean = False
        ' A Boolean joined to a string gives the text False, so the query sets the flag to False
        ' on whatever rows it matches.
        Dim strQuery As String = A.NumberedStrings.GetString(187212) & blnFlag & A.NumberedStrings.GetString(68543)
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmdUpdate As New SqlCommand(strQuery, gConnection)
            Dim intRowCount As Integer = cmdUpdate.ExecuteNonQuery()
            cmdUpdate.Dispose()
        Catch ex As Exception
            ' The error is reported here and not rethrown, so btnAddColor_Click still goes on to
            ' InsertCategory. On success the connection stays open, and InsertCategory reuses it.
            gConnection.Close()
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(187319), ex.Message, True, "")
        End Try
    End Sub

    Private Sub btnAddColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddColor.Click
        ' A blank or whitespace-only name ends the click with no message.
        If Trim(Me.txtName.Text) = "" Then Exit Sub
        ' This combination of hour and minute choices is refused with a warning before anything is
        ' written.
        If Me.cboCategoryHours.Text = A.NumberedStrings.GetString(182018) And Me.cboCategoryMinutes.Text = A.NumberedStrings.GetString(181866) Then
            MsgBox(A.NumberedStrings.GetString(187368), MsgBoxStyle.Exclamation, A.NumberedStrings.GetString(42007))

            Exit Sub
        End If

        ' Both helpers catch their own database errors, so this Catch mainly sees failures from
        ' InsertCategory's code before its Try, such as parsing the hour and minute boxes.
        Try
            ClearCategoryFlag()
            Me.InsertCategory()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(187319), ex.Message, True, "")
            Exit Sub
        End Try

        ' Resets the editor to a blank new-category state; an empty id box means the next add uses
        ' id 0.
        Me.txtAppointmentCategoryId.Text = ""
        Me.txtName.Text = ""
        Me.txtName.BackColor = Color.White
        Me.chkCategoryPermission.Checked = False
        Me.txtName.Enabled = False
        Me.cboCategoryMinutes.SelectedIndex = 0
        Me.btnDelete.Enabled = False
        Me.cboCategoryHours.SelectedIndex = 0

        ' Reloads this form's options and the main form's category colours and context menu, so
        ' the new category appears in both.
        Me.load_UserOptions()
        frmMain.LoadCategoryColors()
        frmMain.LoadCategoryColorsToContextMenu()

    End Sub
    Private Sub InsertCategory()
        Dim strTaskCategory As String = A.NumberedStrings.GetString(187421)
        Dim strAuditType As String = A.NumberedStrings.GetString(187450)
        Dim intCategoryId As Integer
        ' A new category's id box is empty: id 0.
        intCategoryId = CInt(Val(Me.txtAppointmentCategoryId.Text))
        Dim strName As String
        strName = ("" + Me.txtName.Text).Replace("'", "''")
        Dim intColor As Integer
        intColor = Me.cboColor.Color.ToArgb()
        ' Each box must start with two digits: Substring throws on shorter text and CInt throws on
        ' non-digits, and either error reaches btnAddColor_Click's Catch.
        Dim strHours As String = Me.cboCategoryHours.Text.Substring(0, 2)
        Dim strMinutes As String = Me.cboCategoryMinutes.Text.Substring(0, 2)
        Dim intDuration As Integer = 0
        Dim blnPermission As Boolean = Me.chkCategoryPermission.Checked
        ' Duration is in minutes: an hours box starting "01" and a minutes box starting "30" give
        ' 1 * 60 + 30 = 90.
        intDuration = CInt(strHours) * 60 + CInt(strMinutes)
        ' The colour is the signed ARGB integer (opaque red is -65536), the permission is the text
        ' True or False, and the category id goes last.
        Dim strQuery As String = A.NumberedStrings.GetString(187507) & strName & A.NumberedStrings.GetString(187600) & intColor & A.NumberedStrings.GetString(187625) & intDuration & A.NumberedStrings.GetString(187654) & blnPermission & A.NumberedStrings.GetString(187699) & intCategoryId
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim cmdInsert As New SqlCommand(strQuery, gConnection)
            Dim intRowCount As Integer = cmdInsert.ExecuteNonQuery()
            cmdInsert.Dispose()
            ' The audit is recorded with the same id, so a new category's entry carries 0.
            InsertAudit(strTaskCategory, strAuditType, intCategoryId)
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(187764), ex.Message, True, "")
        End Try
    End Sub

End Class
