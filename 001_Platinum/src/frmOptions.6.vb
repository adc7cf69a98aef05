Imports System.Data.SqlClient
Imports System.Xml

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkCategoryPermission As System.Windows.Forms.CheckBox

    Private Sub caf26393d297d9692b223081ca46cb041(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboServers.SelectedIndexChanged
        ' Clearing first makes the TextChanged event fire even when the chosen item matches the
        ' text already in the box.
        txtAssignedServer.Text = "" : txtAssignedServer.Text = cboServers.Text
    End Sub
    ''' <summary>
    ''' Writes the three connection fields to the XML file, replacing any existing file. Each value
    ''' is trimmed and encrypted with gEncryptionKey, as GetConnectionString reads it, before writing. The order
    ''' matches the connection test: the server box first, then the two other fields.
    ''' </summary>
    Private Sub c3eb8aa5e2b6502ef5d6ab50ddf79048c()
        Dim c3a487311cd059f5b11a0bb9dd2631bc2 As String = A.NumberedStrings.GetString(69418)
        Dim c46e27548bf0417541bdb46829303b1e3 As XmlWriterSettings = New XmlWriterSettings()
        c46e27548bf0417541bdb46829303b1e3.Indent = True
        Dim ce0737cec9b5e7198a41b159655b94433 As XmlWriter = XmlWriter.Create(c3a487311cd059f5b11a0bb9dd2631bc2, c46e27548bf0417541bdb46829303b1e3)
        ce0737cec9b5e7198a41b159655b94433.WriteStartDocument()
        ce0737cec9b5e7198a41b159655b94433.WriteStartElement(A.NumberedStrings.GetString(70646))
        ce0737cec9b5e7198a41b159655b94433.WriteElementString(A.NumberedStrings.GetString(70691), clsSecurity.EncryptString(Trim(Me.txtAssignedServer.Text), gEncryptionKey))
        ce0737cec9b5e7198a41b159655b94433.WriteElementString(A.NumberedStrings.GetString(57309), clsSecurity.EncryptString(Trim(Me.txtLoginUser.Text), gEncryptionKey))
        ce0737cec9b5e7198a41b159655b94433.WriteElementString(A.NumberedStrings.GetString(67523), clsSecurity.EncryptString(Trim(Me.txtLoginPassword.Text), gEncryptionKey))
        ce0737cec9b5e7198a41b159655b94433.WriteEndElement()
        ' Close flushes the writer and releases the file; without it the file can be left empty or
        ' partly written.
        ce0737cec9b5e7198a41b159655b94433.Close()
    End Sub

    ''' <summary>
    ''' Searches the network for SQL Server instances only while the list is empty, so repeated
    ''' clicks neither repeat the slow search nor add duplicate entries.
    ''' </summary>
    Private Sub c52b8cfda18b404a941dd70d28b7800d9(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSQLServers.Click
        Dim c2f6108307b7355365fb099af331f461f As DataTable = Nothing
        Me.Cursor = Cursors.WaitCursor
        Try
            If Me.cboServers.Items.Count = 0 Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                'Retrieve the enumerator instance and then the data
                c2f6108307b7355365fb099af331f461f = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
                'Populate the ComboBox
                For Each r As System.Data.DataRow In c2f6108307b7355365fb099af331f461f.Rows
                    ' When the column looked up here is empty, only the other column's value is
                    ' listed; otherwise the two are joined with a separator string.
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
            If Not c2f6108307b7355365fb099af331f461f Is Nothing Then
                ' The table can be disposed here because its values were already copied into the
                ' list items.
                c2f6108307b7355365fb099af331f461f.Dispose()
            End If
        End Try
        Me.Cursor = Cursors.Default
        ' This message shows in every case: after a failure, and when the list was already filled
        ' and no search ran.
        MsgBox(A.NumberedStrings.GetString(185780), MsgBoxStyle.Information, A.NumberedStrings.GetString(185837))
    End Sub

    Private Sub c9b76d25eb3fbd14abe93fbe602fab65d(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNumbers.Click
        ' ShowDialog throws on a form that is already visible, so the shared form is hidden first.
        My.Forms.frmPatientNumberPattern.Visible = False
        ' Preselects one of three options from this label's text. Any unmatched text falls back to
        ' the same option as the first case.
        If Me.lblPatientNumberPattern.Text = A.NumberedStrings.GetString(45492) Then
            My.Forms.frmPatientNumberPattern.optTwoDigitYr.Checked = True
        ElseIf Me.lblPatientNumberPattern.Text = A.NumberedStrings.GetString(45495) Then
            My.Forms.frmPatientNumberPattern.optFourDigitYear.Checked = True
        ElseIf Me.lblPatientNumberPattern.Text = A.NumberedStrings.GetString(45498) Then
            My.Forms.frmPatientNumberPattern.optLastYearNumber.Checked = True
        Else
            My.Forms.frmPatientNumberPattern.optTwoDigitYr.Checked = True
        End If
        Dim c29455ac04e1d4918ea20d3ad8a499bcc As DialogResult = My.Forms.frmPatientNumberPattern.ShowDialog()
    End Sub

    ''' <summary>
    ''' Tests the connection settings as typed, without the trimming applied when saving. Any
    ''' failure in opening or running the command shows one generic message, and the exception text
    ''' is not shown.
    ''' </summary>
    Private Sub cd982b3261363347d94a1a8cf27e54dda(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestLogin.Click
        Dim c8f98f9377b3593f23ad59c4b73f6f117 As String = Me.txtAssignedServer.Text
        Dim c7cf3ba0dd8e82da108b62ff35fd9d11f As String = Me.txtLoginUser.Text
        Dim c975f5b48a795201fdae01f5bdfd5ecc2 As String = Me.txtLoginPassword.Text
        Dim c9f8f2af83b94b3c108dc7a60374b075d As String = ""
        c9f8f2af83b94b3c108dc7a60374b075d = A.NumberedStrings.GetString(185850) + c8f98f9377b3593f23ad59c4b73f6f117 + A.NumberedStrings.GetString(185875) + c7cf3ba0dd8e82da108b62ff35fd9d11f + A.NumberedStrings.GetString(185936) + c975f5b48a795201fdae01f5bdfd5ecc2
        Dim c2dfdeec5da2893283350b858113ef227 As New SqlConnection(c9f8f2af83b94b3c108dc7a60374b075d)
        Dim c634c7705bb34fda3c07c2b78a3651fac As String = A.NumberedStrings.GetString(70077)
        Dim ca480e1a745cbd3ec75f8b763175a479c As New SqlCommand(c634c7705bb34fda3c07c2b78a3651fac, c2dfdeec5da2893283350b858113ef227)
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Cursor = Cursors.WaitCursor
            If c2dfdeec5da2893283350b858113ef227.State = ConnectionState.Closed Then
                c2dfdeec5da2893283350b858113ef227.Open()
            End If
            ' Running a command checks more than Open alone: the statement must also execute with
            ' these credentials.
            Dim c191ba3d9b0b364a1d7c629dc107872ad As Integer = ca480e1a745cbd3ec75f8b763175a479c.ExecuteNonQuery()
            c2dfdeec5da2893283350b858113ef227.Close()
            Me.Cursor = Cursors.Default
            MsgBox(A.NumberedStrings.GetString(185947))
        Catch cb3c5052e4dd9a6d3cd2d581f99bf0655 As Exception
            Me.Cursor = Cursors.Default
            MsgBox(A.NumberedStrings.GetString(185978))
        End Try
        ' Reached on both paths, so the test connection is always disposed.
        c2dfdeec5da2893283350b858113ef227.Dispose()

    End Sub

    ''' <summary>
    ''' Rewrites every stored value returned by the chosen query. The flag picks the query. Each
    ''' value is decrypted with gEncryptionKey, passed through c170ee769afd16c3331849ef3c36b6a84,
    ''' and written back one row at a time.
    ''' </summary>
    Private Sub cad937bc2ecc191ca1945d400c378938b(ByVal c53747ba651cd1b512ba10b6ebe033c97 As Boolean)
        Dim ce71ad9daf17a9d7dce5c3770574be0cd As New DataSet()
        Dim c4e6689241de8c82be2eefdd4da314b17 As New SqlDataAdapter()
        Dim c161afd6348e9eac8834c80c5d05d2e97 As Long
        Dim c0ddb0016d38faddd7caa32beb2634252 As String = ""
        Dim c3f0cbd8d016a2afd6501305206357c2f As String = ""
        Dim c2399ee04e18d8c5c6ff08f89932356c1 As String = ""
        Dim c0c4d4cdffb80bb6e81aed53bf34fde70 As Integer
        If c53747ba651cd1b512ba10b6ebe033c97 = True Then
            c0ddb0016d38faddd7caa32beb2634252 = A.NumberedStrings.GetString(186001)
        Else
            c0ddb0016d38faddd7caa32beb2634252 = A.NumberedStrings.GetString(186086)
        End If
        ce71ad9daf17a9d7dce5c3770574be0cd.Clear()
        ce71ad9daf17a9d7dce5c3770574be0cd.Dispose()
        c4e6689241de8c82be2eefdd4da314b17.SelectCommand = New SqlCommand(c0ddb0016d38faddd7caa32beb2634252, gConnection)
        c4e6689241de8c82be2eefdd4da314b17.SelectCommand.CommandType = CommandType.Text
        Me.Cursor = Cursors.WaitCursor
        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If
            Dim c62b6de943f6d745bc25e6bada7fae32d As Integer = c4e6689241de8c82be2eefdd4da314b17.Fill(ce71ad9daf17a9d7dce5c3770574be0cd, A.NumberedStrings.GetString(186228))
            c4e6689241de8c82be2eefdd4da314b17.Dispose()
            ' The shared connection is closed before the loop because each row update opens it
            ' again if closed and closes it afterwards.
            gConnection.Close()
            With ce71ad9daf17a9d7dce5c3770574be0cd.Tables(A.NumberedStrings.GetString(186228))
                ' With no rows the loop is skipped and the success message still shows.
                For c0c4d4cdffb80bb6e81aed53bf34fde70 = 0 To .Rows.Count - 1
                    ' A null in either column throws here. This ends the loop through the outer
                    ' Catch, and rows already rewritten stay rewritten.
                    c161afd6348e9eac8834c80c5d05d2e97 = .Rows(c0c4d4cdffb80bb6e81aed53bf34fde70)(A.NumberedStrings.GetString(199))
                    c3f0cbd8d016a2afd6501305206357c2f = .Rows(c0c4d4cdffb80bb6e81aed53bf34fde70)(A.NumberedStrings.GetString(136650))
                    c2399ee04e18d8c5c6ff08f89932356c1 = A.c1a5f6184e573d28d1024ab8c9e47e98c.c170ee769afd16c3331849ef3c36b6a84(clsSecurity.DecryptString(c3f0cbd8d016a2afd6501305206357c2f, gEncryptionKey))
                    ' A failed update is reported inside this call and the loop continues with the
                    ' next row.
                    cb50fa67872733ecebb27c17289626e05(c161afd6348e9eac8834c80c5d05d2e97, c2399ee04e18d8c5c6ff08f89932356c1)
                Next
            End With
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(186259), ex.Message, True, "")
            Me.Cursor = Cursors.Default
            ' Leaves without the success message once an error has been reported.
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        MsgBox(A.NumberedStrings.GetString(169360))
    End Sub
    ''' <summary>
    ''' Writes one converted value back by row id, then makes a follow-up call with the id. The
    ''' follow-up runs only if the update did not throw.
    ''' </summary>
    Private Sub cb50fa67872733ecebb27c17289626e05(ByVal cc3220330525907f1bac6a250caf22a92 As Long, ByVal c81042890eaf1db2e456a8e5134320f17 As String)
        Dim c452cd1fc7ee3fd09085d7a3493caaab4 As String = A.c1a5f6184e573d28d1024ab8c9e47e98c.c2d7462517119a19ab366d48dac5a15d0
        Dim ca89938d94af6f675da4855d4f9cf36fc As String = A.c1a5f6184e573d28d1024ab8c9e47e98c.c2d7462517119a19ab366d48dac5a15d0
        ca89938d94af6f675da4855d4f9cf36fc += A.NumberedStrings.GetString(186336)
        Dim c6bbc772cd76110b945221e37386d7c03 As String = A.NumberedStrings.GetString(186393)
        ' Prefixing "" turns Nothing into an empty string. Doubling single quotes keeps the value
        ' inside one T-SQL string literal, for example O'Neil becomes O''Neil.
        c6bbc772cd76110b945221e37386d7c03 += ("" + c81042890eaf1db2e456a8e5134320f17).Replace("'", "''")
        c6bbc772cd76110b945221e37386d7c03 += A.NumberedStrings.GetString(186474)
        c6bbc772cd76110b945221e37386d7c03 &= cc3220330525907f1bac6a250caf22a92
        Try
            If (gConnection.State = ConnectionState.Closed) Then
                gConnection.Open()
            End If

            Dim c4c0ba76b3e81fbb1dc17c5d5b39c3fe6 As New SqlCommand(c6bbc772cd76110b945221e37386d7c03, gConnection)
            Dim c736abbff121a430d6bbee3501b0d38bc As Integer = c4c0ba76b3e81fbb1dc17c5d5b39c3fe6.ExecuteNonQuery()
            c4c0ba76b3e81fbb1dc17c5d5b39c3fe6.Dispose()
            InsertAudit(c452cd1fc7ee3fd09085d7a3493caaab4, ca89938d94af6f675da4855d4f9cf36fc, cc3220330525907f1bac6a250caf22a92)
        Catch ce14b1f673a49e1d0f9c9e8b1eba70c53 As Exception
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(186515), ce14b1f673a49e1d0f9c9e8b1eba70c53.Message, True, "")
        End Try

        ' Runs after success and after a reported error, leaving the shared connection closed in
        ' both cases.
        gConnection.Close()

    End Sub

    Private Sub c9d974ba68341dccb4caf1317d0f54f38(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn.Click
        ' Answering No to the first question ends here. Next, Yes and No choose the direction of
        ' the conversion, and Cancel or closing the box does nothing.
        If MsgBox(A.NumberedStrings.GetString(159254) + A.c1a5f6184e573d28d1024ab8c9e47e98c.c2d7462517119a19ab366d48dac5a15d0 + A.NumberedStrings.GetString(186564) + A.c1a5f6184e573d28d1024ab8c9e47e98c.c2d7462517119a19ab366d48dac5a15d0 + A.NumberedStrings.GetString(186607), MsgBoxStyle.YesNo, A.NumberedStrings.GetString(159254) + A.c1a5f6184e573d28d1024ab8c9e47e98c.c2d7462517119a19ab366d48dac5a15d0 + A.NumberedStrings.GetString(186644)) = MsgBoxResult.No Then Exit Sub
        Dim c1483ab37f1a70f6ee844e49fffd30527 As String = A.NumberedStrings.GetString(186661) + A.c1a5f6184e573d28d1024ab8c9e47e98c.c2d7462517119a19ab366d48dac5a15d0 + A.NumberedStrings.GetString(187127)
        Dim c71ea5b6546c9223014718eab6bed8eb8 As MsgBoxResult = MsgBox(c1483ab37f1a70f6ee844e49fffd30527, MsgBoxStyle.YesNoCancel, A.NumberedStrings.GetString(42636))
        If c71ea5b6546c9223014718eab6bed8eb8 = MsgBoxResult.Cancel Then
            Exit Sub
        ElseIf c71ea5b6546c9223014718eab6bed8eb8 = MsgBoxResult.Yes Then
            cad937bc2ecc191ca1945d400c378938b(True)
        ElseIf c71ea5b6546c9223014718eab6bed8eb8 = MsgBoxResult.No Then
            cad937bc2ecc191ca1945d400c378938b(False)
        End If
    End Sub
    Private Sub ce38e88c356b0adcbaa2245b016a89362(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColor.EditValueChanged
        ' An ARGB of 0 is transparent black, the value Color.Empty also gives, so the preview
        ' shows white instead.
        If Me.cboColor.Color.ToArgb = 0 Then
            Me.txtName.BackColor = Color.White
        Else
            Me.txtName.BackColor = Me.cboColor.Color
        End If
    End Sub
    ''' <summary>
    ''' The id box is empty for a new category, which counts as id 0.
    ''' </summary>
    Private Sub cda64151c11a6eb2f6293456c86c4a711()
        Dim c9788f4ffd8fe761128af02e31c03272b As Integer
        c9788f4ffd8fe761128af02e31c03272b = CInt(Val(Me.txtAppointmentCategoryId.Text))
        Dim cdb3db89c388f4a9190f2446138710d0c As Boolean = False
        ' Concatenating a Boolean inserts the text "False" into the SQL.
        Dim c3643f201d23d7aa517892c9035b279f7 As String = A.NumberedStrings.GetString(187212) & cdb3db89c388f4a9190f2446138710d0c & A.NumberedStrings.GetString(68543)
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim c4c0ba76b3e81fbb1dc17c5d5b39c3fe6 As New SqlCommand(c3643f201d23d7aa517892c9035b279f7, gConnection)
            Dim ccd9a4dd099a04d033ea835ef7c8fd374 As Integer = c4c0ba76b3e81fbb1dc17c5d5b39c3fe6.ExecuteNonQuery()
            c4c0ba76b3e81fbb1dc17c5d5b39c3fe6.Dispose()
        Catch ccab72249aba7ee32d68940118eb0a0dd As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(187319), ccab72249aba7ee32d68940118eb0a0dd.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds a category. An empty or blank name is ignored, and one particular hour and minute pair
    ''' is refused with a warning. The two statements below run as separate commands with no shared
    ''' transaction.
    ''' </summary>
    Private Sub c5337802bdc5de49d1795b2ae4d32f488(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddColor.Click
        If Trim(Me.txtName.Text) = "" Then Exit Sub
        If Me.cboCategoryHours.Text = A.NumberedStrings.GetString(182018) And Me.cboCategoryMinutes.Text = A.NumberedStrings.GetString(181866) Then
            MsgBox(A.NumberedStrings.GetString(187368), MsgBoxStyle.Exclamation, A.NumberedStrings.GetString(42007))

            Exit Sub
        End If

        ' Runs before the insert. An exception thrown here by the number check stops the whole
        ' add.
        Try
            cda64151c11a6eb2f6293456c86c4a711()
            Me.cd3eef9f9c0207756e7e08244886d3292()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(187319), ex.Message, True, "")
            Exit Sub
        End Try

        Me.txtAppointmentCategoryId.Text = ""
        Me.txtName.Text = ""
        Me.txtName.BackColor = Color.White
        Me.chkCategoryPermission.Checked = False
        Me.txtName.Enabled = False
        ' Resetting to index 0 throws if a combo box has no items, so both lists must stay
        ' non-empty.
        Me.cboCategoryMinutes.SelectedIndex = 0
        Me.btnDelete.Enabled = False
        Me.cboCategoryHours.SelectedIndex = 0

        Me.load_UserOptions()
        ' Reloads the category colours and the context menu on the main form so the new category
        ' appears there.
        frmMain.LoadCategoryColors()
        frmMain.LoadCategoryColorsToContextMenu()

    End Sub
    ''' <summary>
    ''' Inserts the category row, then makes a follow-up call with the number from the text box.
    ''' </summary>
    Private Sub cd3eef9f9c0207756e7e08244886d3292()
        Dim c0271059025a7ad080aef311d8408d0b2 As String = A.NumberedStrings.GetString(187421)
        Dim cd6cc73d5459732187c815ef96ef79d53 As String = A.NumberedStrings.GetString(187450)
        Dim c9788f4ffd8fe761128af02e31c03272b As Integer
        ' A new category's id box is empty: id 0.
        c9788f4ffd8fe761128af02e31c03272b = CInt(Val(Me.txtAppointmentCategoryId.Text))
        Dim c59ec00a1747b76b97cd721cab9d77068 As String
        c59ec00a1747b76b97cd721cab9d77068 = ("" + Me.txtName.Text).Replace("'", "''")
        Dim c9826888cf59043f0996587277e14b2c7 As Integer
        ' Stored as a signed 32-bit ARGB value; for example, opaque red FF0000 gives -65536.
        c9826888cf59043f0996587277e14b2c7 = Me.cboColor.Color.ToArgb()
        ' Both combo texts must start with two digits; a shorter text makes Substring throw and
        ' non-digits make CInt throw.
        Dim c75bf45b08a4e5818b8374f36eb9a6b02 As String = Me.cboCategoryHours.Text.Substring(0, 2)
        Dim ccd48856979d47c2fd109e5f92bc019a6 As String = Me.cboCategoryMinutes.Text.Substring(0, 2)
        Dim c23d3cceeea7a1c8676c4c6790b7d0cc9 As Integer = 0
        Dim cff5119799f6df26cbae81ce79ee011cf As Boolean = Me.chkCategoryPermission.Checked
        ' The duration is in minutes: hours × 60 + minutes, so "01" and "30" give 90.
        c23d3cceeea7a1c8676c4c6790b7d0cc9 = CInt(c75bf45b08a4e5818b8374f36eb9a6b02) * 60 + CInt(ccd48856979d47c2fd109e5f92bc019a6)
        ' The Boolean is inserted as the text "True" or "False". The name already has its quotes
        ' doubled.
        Dim c09af6fda696164727230e2d8539353d2 As String = A.NumberedStrings.GetString(187507) & c59ec00a1747b76b97cd721cab9d77068 & A.NumberedStrings.GetString(187600) & c9826888cf59043f0996587277e14b2c7 & A.NumberedStrings.GetString(187625) & c23d3cceeea7a1c8676c4c6790b7d0cc9 & A.NumberedStrings.GetString(187654) & cff5119799f6df26cbae81ce79ee011cf & A.NumberedStrings.GetString(187699) & c9788f4ffd8fe761128af02e31c03272b
        Try
            If gConnection.State = ConnectionState.Closed Then
                gConnection.Open()
            End If
            Dim c5537d8c0d7450c73285bbcc3f2b9707c As New SqlCommand(c09af6fda696164727230e2d8539353d2, gConnection)
            Dim ce7af6bea69e919e81c0bb7ff0a3ecb50 As Integer = c5537d8c0d7450c73285bbcc3f2b9707c.ExecuteNonQuery()
            c5537d8c0d7450c73285bbcc3f2b9707c.Dispose()
            InsertAudit(c0271059025a7ad080aef311d8408d0b2, cd6cc73d5459732187c815ef96ef79d53, c9788f4ffd8fe761128af02e31c03272b)
        Catch c549f471995a98d7e4e3836c6d4640007 As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, A.NumberedStrings.GetString(187764), c549f471995a98d7e4e3836c6d4640007.Message, True, "")
        End Try
    End Sub

End Class
