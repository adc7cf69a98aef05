' Provides an options dialog. It keeps txtDefaultNo at a positive number, defaulting to 1.
' Checkboxes enable the schedule date pickers and the synchronisation button, and buttons open the
' schedule dialog or show database information. The synchronisation copies the database file,
' extracts the template archive, attaches the update file on the shared gConnection, and then
' loads the teeth rows through updateteeth and InsertPreTx. gConnection is the state these steps
' share: each step opens it only when it is closed, and each step closes it when done.
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtDefaultNo As System.Windows.Forms.TextBox
    Friend WithEvents lblProgress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDefAccNo As System.Windows.Forms.TextBox
    Friend WithEvents chkSchedule As System.Windows.Forms.CheckBox
    Friend WithEvents btnTestExpiry As System.Windows.Forms.Button
    Friend WithEvents chkTestExpiry As System.Windows.Forms.CheckBox
    Friend WithEvents btnChangeSchedule As System.Windows.Forms.Button
    Friend WithEvents btnResetStudies As System.Windows.Forms.Button
    Friend WithEvents btnDBInfo As System.Windows.Forms.Button

    ''' <summary>
    ''' Closes the form before the processing-errors message box appears, so the message is shown
    ''' with no dialog behind it.
    ''' </summary>
    Private Sub ProcessingComplete(ByVal S As Integer, ByVal M As String)
        Dim Msg As MsgBoxResult

        Me.Close()
        Msg = MsgBox(cPROCESSING_ERRORS, vbExclamation, cCAPTION)
    End Sub

#Region "Settings"

#Region "Validations"

    ''' <summary>
    ''' In WinForms focus order Leave fires before Validating, so text such as "abc" is already 1
    ''' when the Validating handler runs.
    ''' </summary>
    Private Sub txtDefaultNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultNo.Leave
        If Not IsNumeric(txtDefaultNo.Text) Then txtDefaultNo.Text = 1
    End Sub

    Private Sub txtDefaultNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtDefaultNo.Validating
        ' A blank or whitespace-only box is not an error; it is set to 1.
        If Trim(txtDefaultNo.Text) <> "" Then
            If Not IsNumeric(txtDefaultNo.Text) Then
                ' Cancelling keeps focus in the box until the value is corrected, and SelectAll
                ' lets the user retype over it.
                e.Cancel = True
                txtDefaultNo.SelectAll()
                ErrorProvider1.SetError(txtDefaultNo, "Only digits are allowed.")
            ElseIf txtDefaultNo.Text < 1 Then
                e.Cancel = True
                txtDefaultNo.SelectAll()
                ErrorProvider1.SetError(txtDefaultNo, "Value must be greater than zero.")
            End If
        Else
            txtDefaultNo.Text = 1
        End If
    End Sub

#End Region


    Private Sub txtDefaultNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefaultNo.Validated
        ' Clears the error icon once the value passes validation.
        ErrorProvider1.SetError(txtDefaultNo, "")
    End Sub

#Region "Change Schedule"

    Private Sub btnChangeSchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeSchedule.Click

        ' The flag is set before the dialog opens, so it is already True while frmSchedule is
        ' shown.
        clsMarkertList.ReminderSchedChange = True

        ' ShowDialog blocks until the schedule form is closed.
        frmSchedule.ShowDialog()

    End Sub

#End Region

#Region "Reset Studies"

    Private Sub btnResetStudies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetStudies.Click
        txtDefAccNo.Enabled = True
    End Sub

#End Region

    Private Sub btnDBInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDBInfo.Click
        Dim x As MsgBoxResult
        ' Shows the text from GetDBInfo in a plain OK box.
        x = MsgBox(GetDBInfo(), MsgBoxStyle.OkOnly, Nothing)
    End Sub

#Region " Schedule Changes "

    Private Sub choSchedule_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSchedule.CheckedChanged
        ' Both date pickers follow the checkbox, and they are editable only while it is checked.
        If chkSchedule.CheckState = CheckState.Checked Then
            dtpEnd.Enabled = True
            dtpStart.Enabled = True
        Else
            dtpEnd.Enabled = False
            dtpStart.Enabled = False
        End If
    End Sub

#End Region

#Region "Sync APP DB"

    Private Sub btnTestExpiry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestExpiry.Click
        ' Answering No returns before any file or connection is touched.
        If MsgBox("This option will replace your application database file with a master app db to fully synchonize your app db with master data, proceed?", MsgBoxStyle.YesNo, "Expiry") = MsgBoxResult.No Then Exit Sub

        If HasOpenChildForms() Then
            ' Answering Yes continues the synchronisation even with child forms still open.
            If MsgBox("There are currently forms open that needs to be closed before we can proceed with the master data synchronization. Do you want proceed any way?", MsgBoxStyle.YesNo, cCAPTION) = MsgBoxResult.No Then Exit Sub
        End If

        ' Show and Refresh paint the form before the long file and database work blocks the UI
        ' thread.
        Me.Show()
        Me.Refresh()

        Dim strFile As String = cDEFDB

        ' Dir returns an empty string when the file does not exist, so the template path is used
        ' as the source.
        If Dir(strFile) = "" Then
            strFile = cDBTEMPL
        End If

        Dim strTempl As String = cDBTEMPL

        ' The connection is closed and reinitialised before the database files are overwritten.
        TryCloseDBConnection()
        Call InitializeConnection()

        Dim strZip As String = cDBTEMPL
        Dim strDir As String = cDBUPDATEFILE

        ' A missing update file or an extraction error is shown, but the attach step below still runs.
        Try
            FileCopy(strFile, strTempl)
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(strZip)
                Dim e2 As Ionic.Zip.ZipEntry

                For Each e2 In zip
                    ' Every entry in the archive is written to the update folder, replacing
                    ' existing files without prompting.
                    e2.Extract(strDir, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        RefreshDBConnection()

        Dim strnewdb As String = cAPPUPDATEFILE

        ' The update file is attached under the alias m1, with its path placed inside the quoted
        ' literal.
        Dim strQuery As String = "ATTACH DATABASE '" + strnewdb + "' as m1;"

        Dim cmd As New SqlClient.SqlCommand(strQuery, gConnection)

        cmd.CommandType = CommandType.Text
        ' A timeout of 0 lets the attach run without a time limit.
        cmd.CommandTimeout = 0

        Try

            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            ' The scalar result is not used; only success or an exception matters.
            cmd.ExecuteScalar()

            cmd = Nothing

            gConnection.Close()

        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            Dim x As MsgBoxResult
            ' The error is shown, and execution still falls through to updateteeth.
            x = MsgBox(ex.Message, 0, Nothing)
        End Try

        ' The teeth table of the update file is read next; it closes the progress form whichever path the attach took.
        updateteeth()

    End Sub

#End Region

#Region "teeth update"

    Private Sub chkDedUpdate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTestExpiry.CheckedChanged
        ' The synchronisation button is enabled only while this checkbox is checked.
        If chkTestExpiry.CheckState = CheckState.Checked Then
            btnTestExpiry.Enabled = True
        Else
            btnTestExpiry.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next skips any failing read or row and keeps looping; intCount counts only the
    ''' rows read and inserted. AppUpdate.mdb is opened by a relative path.
    ''' </summary>
    Private Sub updateteeth()
        On Error Resume Next
        Dim strProgress As String
        Dim dtDDNList As DataTable
        Dim intCount As Integer = 0

        Me.Show()
        Me.lblProgress.Text = "Starting..."
        Me.Refresh()


        Dim StrFile As String = "AppUpdate.mdb"

        ' The OLE DB connection string is built by joining the provider constant, the file name
        ' and the password constant.
        Dim stringx As String = cDBPROVIDER + StrFile + cDBPASSWORD

        dtDDNList = New DataTable


        Dim da As New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Sheet1;", stringx)

        ' The Using block disposes the adapter once Fill has loaded every row of Sheet1.
        Using (da)
            da.Fill(dtDDNList)
        End Using

        Dim strTeeth As String = ""
        Dim strSet As String = ""
        Dim strCode As String = ""
        Dim strDate As String = ""


        For count = 0 To dtDDNList.Rows.Count - 1

            ' Err is cleared per row, so a failure on one row does not also reject the next.
            Err.Clear()
            ' Concatenating with "" turns a DBNull cell into an empty string instead of raising an
            ' error.
            strTeeth = "" & dtDDNList.Rows(count).Item(0)
            strSet = "" & dtDDNList.Rows(count).Item(1)
            strCode = "" & dtDDNList.Rows(count).Item(2)
            strDate = "" & dtDDNList.Rows(count).Item(3)

            ' AndAlso skips the insert when a read failed. For example, with 3 rows where one
            ' insert fails, the label ends at "2 records processed."
            If Err.Number = 0 AndAlso InsertPreTx(strTeeth, strSet, strCode, strDate) Then intCount += 1
            Me.lblProgress.Text = intCount & " records processed."
            Me.Refresh()

        Next


        'close connection
        gConnection.Close()
        Me.Close()

        MsgBox("Nothing updated.")

    End Sub

    ''' <summary>
    ''' Opens gConnection only if it is closed and leaves it open. updateteeth closes it after the last
    ''' row. Returns False when a step of the insert failed.
    ''' </summary>
    Private Function InsertPreTx(ByVal tooth As String, ByVal [set] As String, ByVal code As String, ByVal pdate As String) As Boolean
        On Error Resume Next
        'insert the data to data teeth
        Dim strSQL As String = "INSERT INTO Teeth ([Teeth], [Set], [Codes], [Date]) VALUES(@Teeth, @Set, @Codes,@Date);"
        ' The command is bound to the shared gConnection, which stays open between rows.
        Dim command As New SqlClient.SqlCommand(strSQL, gConnection)


        With command.Parameters
            .AddWithValue("@Teeth", tooth)
            .AddWithValue("@Set", [set])
            .AddWithValue("@Codes", code)
            .AddWithValue("@Date", pdate)
            .AddWithValue("@Set2", [set])
            .AddWithValue("@Set3", [set])
        End With

        If gConnection.State = ConnectionState.Closed Then
            command.Connection.Open()
        End If

        command.ExecuteNonQuery()
        ' On Error Resume Next clears Err when the function starts, so any failure in adding
        ' parameters, opening the connection or executing the insert makes the result False.
        InsertPreTx = (Err.Number = 0)

    End Function

#End Region

#End Region

End Class
