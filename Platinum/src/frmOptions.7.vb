' Manages part of an options form. It fills the category grid from a database query, copies a
' double-clicked row into the edit controls and deletes the selected category. It also picks and
' validates the consolidation and backup folders and fields, and sends a test email. Database work
' shares gConnection, which each method opens only if closed and closes when done. The
' double-click handler reads back the duration text and permission text that load_UserOptions
' writes, so the two must keep the same format.
Option Explicit On
Imports System.Data.SqlClient
Imports OSSMTP_Plus
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the category grid from scratch. Each reader row gives an id, a name, an ARGB
    ''' colour, a length in minutes and a permission flag, and becomes one grid row of id, name,
    ''' duration text and permission text.
    ''' </summary>
    Private Sub load_UserOptions()
        Dim sSQL As String = My.Resources.frmOptions_01
        Dim strResource As String = ""
        Dim strAvailability As String = ""
        Dim strIconExtra As String = ""
        Dim iColor As Integer
        Dim shtLength As Short = 0
        Dim iHours As Integer = 0
        Dim iMinutes As Integer = 0
        Dim blnDataExists As Boolean = False
        Dim iResourceId As Long
        Dim sPermission As String = ""

        Try
            dgvCategories.Rows.Clear()
            Dim oCMD As New SqlCommand(sSQL, gConnection)
            oCMD.CommandType = CommandType.Text

            ' The connection is opened only when closed and is closed again after the read or on
            ' error, so the next caller finds it closed.
            If gConnection.State = ConnectionState.Closed Then oCMD.Connection.Open()
            Dim reader As SqlDataReader = oCMD.ExecuteReader()
            While reader.Read()
                Dim txtCell As New DataGridViewTextBoxCell
                ' Column 1's template is replaced with a freshly coloured cell on every pass
                ' before Rows.Add, so each new row's name cell takes that row's colour rather than
                ' the previous one.
                Dim textColumn As DataGridViewColumn = dgvCategories.Columns(1)
                blnDataExists = True
                iResourceId = CType(reader.GetValue(0), Long)
                strResource = "" & reader.GetString(1)
                ' category colour
                iColor = CType(reader.GetValue(2), Integer)
                ' appointment duration
                shtLength = CType(reader.GetValue(3), Short)
                Dim clrColor As Color = Color.FromArgb(iColor)
                ' permission string
                If reader.GetValue(4) = False Then
                    sPermission = My.Resources.frm_Options_Number_04
                Else
                    sPermission = My.Resources.frm_Options_Number_02
                End If

                ' Splits the minutes into whole hours and a remainder. For 135, the loop runs
                ' while iMinutes (60, then 120) is not above 135, giving 2 hours and 135 - 120 =
                ' 15 minutes. For 60 it gives 1 hour and 0 minutes, and for 59 the loop is
                ' skipped, giving 0 hours and 59 minutes.
                iHours = 0
                iMinutes = 60
                If shtLength > 59 Then
                    Do Until iMinutes > shtLength
                        iHours = iHours + 1
                        iMinutes = iMinutes + 60
                    Loop
                End If
                strAvailability = CType(iHours, String) & My.Resources.System_Hour
                strIconExtra = CType(shtLength - (iHours * 60), String) & My.Resources.System_Minute
                strIconExtra = strAvailability & " " & strIconExtra
                txtCell.Style.BackColor = clrColor

                textColumn.CellTemplate = txtCell
                dgvCategories.Rows.Add(iResourceId, strResource, strIconExtra, sPermission)
            End While
            reader.Close()
            oCMD = Nothing
            gConnection.Close()
            ' Rows(0) exists only if at least one row was read, hence the guard. ClearSelection
            ' then removes the highlight that setting the current cell leaves behind.
            If blnDataExists Then

                dgvCategories.CurrentCell = dgvCategories.Rows(0).Cells(2)
                dgvCategories.ClearSelection()
            End If
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, My.Resources.frmOptions_03, ex.Message, True, "")
        End Try

    End Sub

    Private Sub dgAppointmentCategories_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCategories.CellDoubleClick
        Dim Column As Integer
        Dim Row As Integer
        Dim strHours As String = ""
        Dim strAvailability As String = ""


        ' The row comes from the grid's current cell address, not from the event arguments.
        Row = dgvCategories.CurrentCellAddress.Y
        Column = dgvCategories.CurrentCellAddress.X
        ' Id
        txtAppointmentCategoryId.Text = CType(dgvCategories.Item(0, Row).Value, String)
        ' Availability
        txtName.Text = "" & dgvCategories.Item(1, Row).Value
        ' The colour is read from the row's column 1 cell, the only one given the category colour
        ' during loading.
        txtName.BackColor = dgvCategories.Item(1, Row).Style.BackColor
        cboColor.Color = txtName.BackColor

        ' Splits the duration text from load_UserOptions at character 5: the first five
        ' characters, trimmed, become the hours and the rest, trimmed, the minutes. This only
        ' works while that text keeps the hour part within those first five characters. Text
        ' shorter than five characters makes Substring throw.
        strHours = CType(dgvCategories.Item(2, Row).Value, String)
        strHours = Trim(strHours.Substring(0, 5))

        strAvailability = CType(dgvCategories.Item(2, Row).Value, String)
        strAvailability = Trim(strAvailability.Substring(5, Len(strAvailability) - 5))


        cboCategoryHours.Text = strHours
        cboCategoryMinutes.Text = strAvailability

        ' permission string

        If dgvCategories.Item(3, Row).Value = My.Resources.frm_Options_Number_02 Then
            chkCategoryPermission.Checked = True
        Else
            chkCategoryPermission.Checked = False
        End If

        ' The button caption and the enabled Delete button put the form into edit mode for the
        ' loaded category. DeleteCategory later restores the caption with frmOptions_06.
        btnAddColor.Text = My.Resources.frmOptions_02
        btnDelete.Enabled = True

        txtName.Enabled = True
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteCategory()
    End Sub


    Private Sub btnClearCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click


        ' Resets the edit fields to an empty, new-category state and disables Delete, since there
        ' is no longer an id to delete.
        txtAppointmentCategoryId.Text = ""
        txtName.Text = ""
        txtName.BackColor = Color.White
        cboCategoryMinutes.SelectedIndex = 0
        btnDelete.Enabled = False
        cboCategoryHours.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Needs txtAppointmentCategoryId to hold a whole number, which the double-click handler
    ''' provides. The conversion is outside the Try, so empty or non-numeric text throws before any
    ''' database work.
    ''' </summary>
    Private Sub DeleteCategory()
        Dim iResourceId As Integer
        Dim strParameters, strTimeLength As String
        Dim strProc As String = My.Resources.System_ProcScheduleCategories

        strParameters = My.Resources.frmOptions_05
        iResourceId = CType(txtAppointmentCategoryId.Text, Integer)
        ' The delete statement is the resource text with the id appended, run as plain SQL. The
        ' stored-procedure update through ResourceNameUpdate follows only if that statement did
        ' not throw.
        strTimeLength = My.Resources.System_TimeLength & iResourceId
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Dim sqlDelete As New SqlCommand(strTimeLength, gConnection)
            Dim irowcount As Integer = sqlDelete.ExecuteNonQuery
            sqlDelete.Dispose()
            ResourceNameUpdate(strProc, strParameters, iResourceId)
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, My.Resources.frmOptions_04, ex.Message, True, "")
        End Try

        ' The form reset and grid reload sit after the Try, so they run whether the delete
        ' succeeded or not.
        txtAppointmentCategoryId.Text = ""
        txtName.Text = ""
        txtName.BackColor = Color.White
        cboCategoryMinutes.SelectedIndex = 0
        btnAddColor.Text = My.Resources.frmOptions_06
        btnDelete.Enabled = False
        cboCategoryHours.SelectedIndex = 0
        load_UserOptions()

    End Sub

    Private Sub chkOutOfOffice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOutOfOffice.CheckedChanged
        ' The reply address, subject and body fields can be edited only while out-of-office is
        ' checked.
        If chkOutOfOffice.Checked Then
            txtReplyEmailAddress.Enabled = True
            txtSubject.Enabled = True
            txtBody.Enabled = True
        Else
            txtReplyEmailAddress.Enabled = False
            txtSubject.Enabled = False
            txtBody.Enabled = False
        End If
    End Sub

    Private Sub chkConsolidation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConsolidation.CheckedChanged

        If chkConsolidation.Checked Then
            btnConsolidationSelect.Enabled = True
        Else
            btnConsolidationSelect.Enabled = False
        End If
    End Sub


    Private Sub OutputPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConsolidationSelect.Click
        ' Stores the chosen folder plus the frmOptions_09 suffix. If the text then ends in two
        ' backslashes, the last character is dropped so the path is not stored with a doubled
        ' separator.
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            txtConsolidationFolder.Text = FolderBrowserDialog1.SelectedPath & My.Resources.frmOptions_09
            If txtConsolidationFolder.Text.Substring(Len(txtConsolidationFolder.Text) - 2, 2) = "\\" Then txtConsolidationFolder.Text = txtConsolidationFolder.Text.Substring(0, Len(txtConsolidationFolder.Text) - 1)
        End If
    End Sub


    ''' <summary>
    ''' Only the first row of the query is used. Columns 1 to 3 are read with GetString, while
    ''' columns 4 to 6 are joined to an empty string so that a null value shows as empty text.
    ''' </summary>
    Private Sub LoadConsolidationInfo()
        Dim sSQL = My.Resources.frmOptions_11
        Dim ocmd As New SqlCommand(sSQL, gConnection)
        ocmd.CommandType = CommandType.Text

        Try
            If gConnection.State = ConnectionState.Closed Then
                ocmd.Connection.Open()
            End If
            Dim oreader As SqlDataReader = ocmd.ExecuteReader
            If oreader.Read Then
                txtConsolidationCode.Text = oreader.GetString(1)
                txtConsolidationInsuranceName.Text = oreader.GetString(2)
                txtConsolidationInsuranceAddress.Text = oreader.GetString(3)
                txtConsolidationMobileFrom.Text = "" & oreader.GetValue(4)
                txtConsolidationMobileTo.Text = "" & oreader.GetValue(5)
                txtConsolidationOutput.Text = "" & oreader.GetValue(6)
            End If
            oreader.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, My.Resources.frmOptions_18, ex.Message, True, "")
        End Try
        ' The connection is closed after the Try on both the success and the error path.
        ocmd = Nothing
        gConnection.Close()
    End Sub

    Private Sub txtConsolidationMobileTo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsolidationMobileTo.TextChanged
        ' While mobileTextChangedDoNothingFlag is set, text changes do not move focus, so the
        ' boxes can be filled from code. Otherwise a completed mask moves focus on to the
        ' reference field.
        If mobileTextChangedDoNothingFlag Then
            Return
        End If
        If txtConsolidationMobileTo.MaskCompleted Then
            txtConsolidationReference.Focus()
        End If
    End Sub

    Private Sub txtConsolidationMobileFrom_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsolidationMobileFrom.TextChanged
        ' A completed From mask moves focus to the To box, giving a From, To, Reference entry
        ' order.
        If mobileTextChangedDoNothingFlag Then
            Return
        End If
        If txtConsolidationMobileFrom.MaskCompleted Then
            txtConsolidationMobileTo.Focus()
        End If
    End Sub

    Private Sub txtConsolidationMobileTo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtConsolidationMobileTo.Validating
        ' An empty box is accepted. Any other text must be exactly 10 characters and numeric, for
        ' example "0123456789". If not, cancelling keeps focus in the box and the error icon stays
        ' until the Validated handler clears it.
        If Trim(txtConsolidationMobileTo.Text) <> "" Then
            If Not Len(txtConsolidationMobileTo.Text) = 10 Or Not IsNumeric(txtConsolidationMobileTo.Text) Then
                e.Cancel = True
                txtConsolidationMobileTo.SelectAll()
                ErrorProviderOptions.SetError(txtConsolidationMobileTo, My.Resources.frm_Options_Number_03)
            End If
        End If
    End Sub

    Private Sub txtConsolidationMobileTo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsolidationMobileTo.Validated
        ErrorProviderOptions.SetError(txtConsolidationMobileTo, "")
    End Sub

    Private Sub txtConsolidationMobileFrom_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtConsolidationMobileFrom.Validating
        ' Same rule as the To box: empty is allowed, and otherwise the text must be ten numeric
        ' characters before focus can leave.
        If Trim(txtConsolidationMobileFrom.Text) <> "" Then
            If Not Len(txtConsolidationMobileFrom.Text) = 10 Or Not IsNumeric(txtConsolidationMobileFrom.Text) Then
                e.Cancel = True
                txtConsolidationMobileFrom.SelectAll()
                ErrorProviderOptions.SetError(txtConsolidationMobileFrom, My.Resources.frm_Options_Number_03)
            End If
        End If
    End Sub

    Private Sub txtConsolidationMobileFrom_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsolidationMobileFrom.Validated
        ErrorProviderOptions.SetError(txtConsolidationMobileFrom, "")
    End Sub

    Private Sub txtConsolidationArea_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsolidationArea.Leave
        ' Leave fires before Validating, so non-numeric text, including empty text, is replaced
        ' with 1 before the checks below run.
        If Not IsNumeric(txtConsolidationArea.Text) Then
            txtConsolidationArea.Text = CStr(1)
        End If
    End Sub

    Private Sub txtConsolidationArea_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConsolidationArea.Validated
        ErrorProviderOptions.SetError(txtConsolidationArea, "")
    End Sub


    Private Sub txtConsolidationArea_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtConsolidationArea.Validating
        If Trim(txtConsolidationArea.Text) <> "" Then
            If Not IsNumeric(txtConsolidationArea.Text) Then
                e.Cancel = True
                txtConsolidationArea.SelectAll()
                ErrorProviderOptions.SetError(txtConsolidationArea, My.Resources.frmOptions_12)
            ElseIf CDbl(txtConsolidationArea.Text) < 1 Then
                e.Cancel = True
                txtConsolidationArea.SelectAll()
                ErrorProviderOptions.SetError(txtConsolidationArea, My.Resources.frmOptions_13)
            End If
        Else
            txtConsolidationArea.Text = CStr(1)
        End If
    End Sub

    Private Sub btnBackupSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackupSelect.Click
        ' Same folder handling as the consolidation picker, including dropping the last character
        ' when the text ends in a doubled backslash.
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
            txtBackupFolder.Text = FolderBrowserDialog1.SelectedPath & My.Resources.frmOptions_09
            If txtBackupFolder.Text.Substring(Len(txtBackupFolder.Text) - 2, 2) = "\\" Then txtBackupFolder.Text = txtBackupFolder.Text.Substring(0, Len(txtBackupFolder.Text) - 1)
        End If
    End Sub

    Private Sub chkAutoBackup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoBackup.CheckedChanged
        If chkAutoBackup.Checked Then
            btnBackupSelect.Enabled = True
        Else
            btnBackupSelect.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sends one message to the address typed in txtTestEmailAddress, using the saved email
    ''' options. A new SMTPSession replaces oSMTP on every click.
    ''' </summary>
    Private Sub btnTestEmailAddress_Click(sender As Object, e As EventArgs) Handles btnTestSettings.Click

        ' set up the email
        oSMTP = New SMTPSession
        Dim blnReply As Boolean
        Dim blnResource As Boolean
        Dim strEmailOptions() As String
        Dim strMessage As String
        Dim strReplyAddress As String
        Dim strDisclaimer As String
        Dim strSignature As String
        Dim strSubject As String
        Dim strServer As String = ""
        Dim strPort As String = ""
        Dim strUserName As String = ""
        Dim strPass As String = ""
        Dim clsOptions As New clsEmailOptions

        clsOptions.GetEmailOptions()
        ' The decrypted licence text is expected to hold server, port, user name and password,
        ' separated by "|".
        Dim data As String = ("" & clsSecurity.DecryptString(clsOptions.EmailLicense, gEncryptionKey))
        ' just to start we update the status

        frmWait.Show()
        frmWait.Refresh()
        strEmailOptions = data.Split(CChar("|"))
        ' A short licence string stops the reads at the first missing field, and the empty Catch
        ' leaves the remaining values as "". For example, "host|25" sets only the server and port.
        Try
            strServer = strEmailOptions(0)
            strPort = strEmailOptions(1)
            strUserName = strEmailOptions(2)
            strPass = strEmailOptions(3)
        Catch
        End Try
        strReplyAddress = "" & clsOptions.ReplyAddress
        strSubject = "" & clsOptions.Subject
        strMessage = "" & clsOptions.Message
        strSignature = "" & clsOptions.Signature
        strDisclaimer = "" & clsOptions.Disclaimer
        blnReply = clsOptions.AllowReply
        blnResource = clsOptions.IncludeResource
        Dim strText As String


        ' IncludeResource only chooses which resource text joins the message to the signature. The
        ' other parts are the same in both branches.
        If blnResource Then
            strText = My.Resources.frmOptions_07 & strMessage & My.Resources.frmOptions_08 & strSignature & My.Resources.frmOptions_10 & strDisclaimer
        Else
            strText = My.Resources.frmOptions_07 & strMessage & My.Resources.frmEmailOptions_Whatever & strSignature & My.Resources.frmOptions_10 & strDisclaimer
        End If

        Try
            ' An empty or non-numeric port makes CInt throw here. That error, like any send error,
            ' lands in the Catch below.
            With oSMTP
                .Server = strServer
                .MailFrom = strReplyAddress
                .SendTo = txtTestEmailAddress.Text
                .Port = CInt(strPort)
                ' When replies are not allowed, ReplyTo is set to the System_Blank resource
                ' instead of the reply address.
                If blnReply = False Then .ReplyTo = My.Resources.System_Blank Else .ReplyTo = strReplyAddress
                .MessageSubject = "" & strSubject
                .MessageText = "" & strText
                ' AuthenticationType is set to 2 and used with the user name and password from the
                ' licence string.
                .AuthenticationType = 2
                .Username = "" & strUserName
                .Password = strPass
                .SendEmail()
            End With
            frmWait.Close()
        Catch
            ' The wait form is closed on both paths before any message box appears. Exit Sub keeps
            ' the success message from showing after a failure.
            frmWait.Close()
            MsgBox(My.Resources.frmOptions_14, MsgBoxStyle.Exclamation, My.Resources.frmOptions_15)
            Exit Sub
        End Try
        MsgBox(My.Resources.frmOptions_16, MsgBoxStyle.Exclamation, My.Resources.frmOptions_17)

    End Sub
End Class
