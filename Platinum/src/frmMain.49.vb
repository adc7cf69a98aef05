' These are the main form's handlers for the lab menu and toolbar items. They open the viewer, lab
' location and lab type forms, and they add, edit and soft-delete the lab rows shown in
' OlapGridView1. Masked text boxes get mouse-up handlers that select their text. When a lab is
' added or edited, the selected combo value and the focused grid row's index are written into
' frmAddLab's text boxes. EditThisLab then fills the rest of that form from a stored procedure.
' Database work shares gConnection: each command opens it only if it is closed and closes it
' afterwards.
Imports DevExpress.XtraBars
Imports DevExpress.XtraScheduler

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only by btnApprove_Click in this code (AddLabs True, AddPending False), immediately
    ''' before RefreshSchedulerData runs.
    ''' </summary>
    Private AddLabs As Boolean
    Private AddPending As Boolean

    ''' <summary>
    ''' Each of these masked boxes has a MouseUp handler in the Masks region below; txtNotes and
    ''' tbLarsYr compare against Literal.p112 instead of an empty string.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbTitle As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbPcr As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbImmunoassay As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtNotes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbSsv As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbLarsYr As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbLarsFIPS As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbLarsId As System.Windows.Forms.MaskedTextBox
    Friend WithEvents tbLabTypes As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cbLabNames As System.Windows.Forms.ComboBox
    Friend WithEvents OlapGridView1 As Global.DevExpress.XtraGrid.Views.Grid.GridView

#Region " Labs "

    ''' <summary>
    ''' The wait cursor covers only RefreshOptions; it is restored before the message box, whose
    ''' result is not used.
    ''' </summary>
    Private Sub OptionsToolStripItem_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs) Handles bbRefreshOptions.ItemClick, bbRefreshOption.ItemClick
        Me.Cursor = Cursors.WaitCursor
        RefreshOptions()
        Me.Cursor = Cursors.Default
        Dim prompt = MsgBox(Literal.p193)
    End Sub


    ''' <summary>
    ''' CheckForDev runs first, then either role check returning True ends the handler; nothing runs
    ''' after the checks.
    ''' </summary>
    Private Sub LabReportToolStripItem_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs) Handles LabReportToolStripItem.ItemClick
        CheckForDev()
        Dim test = CheckForAdminRole()
        If test = True Then Exit Sub
        test = CheckForConfirmRole()
        If test = True Then Exit Sub

    End Sub

    ''' <summary>
    ''' Same order of checks as the lab report handler: CheckForDev, then an early exit when the
    ''' admin or confirm role check returns True.
    ''' </summary>
    Private Sub LabResultsToolStripItem_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs) Handles LabResultsToolStripItem.ItemClick
        CheckForDev()
        Dim test = CheckForAdminRole()
        If test = True Then Exit Sub
        test = CheckForConfirmRole()
        If test = True Then Exit Sub

    End Sub

    ''' <summary>
    ''' Requires the view role. Program options are reloaded on every click, and an empty ImagesPath
    ''' warns, closes rich text editors and stops before the viewer is shown.
    ''' </summary>
    Private Sub LabTypesToolStripItem_Click(ByVal sender As System.Object, ByVal e As ItemClickEventArgs) Handles bbViewDocs.ItemClick, mnuViewDocss.ItemClick
        If Not CheckForViewRole() Then Exit Sub

        Dim ProgramOptions As New clsProgramOptions
        ProgramOptions.GetProgramOptions()

        If ProgramOptions.ImagesPath = "" Then
            Dim iPrompt2 = MsgBox(Literal.p270, MsgBoxStyle.Exclamation, Literal.p271)
            CloseRichTextEditors()
            Exit Sub
        End If

        With My.Forms

            FormAlreadyOpen(.frmViewer, True)

            Me.Cursor = Cursors.WaitCursor
            .frmViewer.Show()
            Me.Cursor = Cursors.Default
        End With
    End Sub

    ''' <summary>
    ''' Opens the shared default instance of frmLabLocation, calling FormAlreadyOpen with False
    ''' first.
    ''' </summary>
    Private Sub ViewReports(ByVal sender As System.Object, ByVal e As ItemClickEventArgs) Handles mnuLabLocation.ItemClick
        Dim F = My.Forms
        FormAlreadyOpen(F.frmLabLocation, False)

        Me.Cursor = Cursors.WaitCursor
        F.frmLabLocation.Show()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LabTemplates_Click(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles mnuLabTypes.ItemClick
        Dim F = My.Forms
        FormAlreadyOpen(F.frmLabTypes, False)

        Me.Cursor = Cursors.WaitCursor
        F.frmLabTypes.Show()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Item_Value of the selected combo entry is the key handed to the add form; 0 is treated as no
    ''' real selection, so the user is warned and no form opens.
    ''' </summary>
    Private Sub mnuList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddLab.Click
        Dim F = My.Forms
        Dim test As Long = CType(cbLabNames.SelectedItem, Combo_Item).Item_Value
        If test = 0 Then
            Dim prompt = MsgBox(Literal.p253, MsgBoxStyle.Exclamation, Literal.p272)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Example: an Item_Value of 42 becomes txtPatientId.Text "42" through implicit
        ' Long-to-String conversion.
        FormAlreadyOpen(F.frmAddLab, True)

        ' The picked patient is passed to the add form through txtPatientId before the form is
        ' shown modally.
        F.frmAddLab.txtPatientId.Text = test

        Me.Text = Literal.p901

        Me.Cursor = Cursors.Default

        ' ShowDialog blocks here until frmAddLab closes; the caption set just above stays in place
        ' afterwards.
        F.frmAddLab.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reads the focused grid row. Column 0 is the lab index used as txtLabId and as the key for
    ''' EditThisLab; column 1 only proves the row is usable.
    ''' </summary>
    Private Sub EditLabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditLab.Click

        Dim CurrentRowText As String
        Dim myIndex As Integer
        Dim LabName As Long
        Dim DR As DataRow

        ' If no row is focused, GetDataRow returns Nothing, and a DBNull in column 1 fails the
        ' String conversion; either way the catch exits without a message.
        Try
            DR = OlapGridView1.GetDataRow(OlapGridView1.FocusedRowHandle)
            CurrentRowText = DR(1)
        Catch
            Exit Sub
        End Try


        myIndex = DR(0)
        LabName = CType(cbLabNames.SelectedItem, Combo_Item).Item_Value

        Me.Cursor = Cursors.WaitCursor
        ' The form is shown before txtPatientId and txtLabId are set and before EditThisLab loads its
        ' fields.
        FormAlreadyOpen(My.Forms.frmAddLab, True)
        My.Forms.frmAddLab.Show()
        My.Forms.frmAddLab.txtPatientId.Text = LabName
        My.Forms.frmAddLab.txtLabId.Text = myIndex
        Me.Text = Literal.p902

        ' EditThisLab writes through the default frmAddLab instance, which is the same form just
        ' shown via My.Forms.
        EditThisLab(myIndex)
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs the stored procedure named by Literal.p277 with idx bound to the Literal.p278
    ''' parameter, and copies one result row into frmAddLab's fields. Any exception closes
    ''' gConnection and is reported through CreateErrorEMailMessage with Literal.p291.
    ''' </summary>
    Private Sub EditThisLab(ByVal idx As Integer)

        Try
            Dim SQL As String
            Dim cmd As SqlClient.SqlCommand
            Dim rs As SqlClient.SqlDataReader

            SQL = Literal.p277
            cmd = New SqlClient.SqlCommand(SQL, gConnection)

            cmd.CommandType = CommandType.StoredProcedure

            Dim param As SqlClient.SqlParameter
            param = cmd.Parameters.AddWithValue(Literal.p278, idx)

            ' gConnection is opened here only if it is closed, and is closed again on both the success and
            ' error paths.
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            rs = cmd.ExecuteReader

            ' Only the first returned row is used; with no rows, the form keeps whatever values it
            ' already had.
            If rs.Read Then
                ' A null in column 0 leaves every field untouched; otherwise columns 1, 2, 4 and 7
                ' go to text boxes, with null becoming "".
                If Not rs.IsDBNull(0) Then
                    ' assign the values
                    frmAddLab.txtLabDescription.Text = IIf(rs.IsDBNull(1), "", rs.GetValue(1))
                    frmAddLab.tbIdentifier.Text = IIf(rs.IsDBNull(2), "", rs.GetValue(2))
                    ' Date columns 3, 5 and 6 either set DateTime or clear EditValue to Nothing,
                    ' so a null date shows empty instead of a value left from an earlier edit.
                    If Not rs.IsDBNull(3) Then
                        frmAddLab.deDateOrdered.DateTime = rs.GetValue(3)
                    Else
                        frmAddLab.deDateOrdered.EditValue = Nothing
                    End If
                    frmAddLab.txtLabResults.Text = IIf(rs.IsDBNull(4), "", rs.GetValue(4))
                    If Not rs.IsDBNull(5) Then
                        frmAddLab.deDatePerformed.DateTime = rs.GetValue(5)
                    Else
                        frmAddLab.deDatePerformed.EditValue = Nothing
                    End If
                    If Not rs.IsDBNull(6) Then
                        frmAddLab.deDateResultsRecieved.DateTime = rs.GetValue(6)
                    Else
                        frmAddLab.deDateResultsRecieved.EditValue = Nothing
                    End If
                    frmAddLab.tbSaver.Text = IIf(rs.IsDBNull(7), "", rs.GetValue(7))
                End If
            End If

            ' The reader is closed before gConnection is closed, because the connection is shared
            ' with the other commands in this form.
            rs.Close()
            cmd = Nothing

            'and don't forget to close the connection
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Literal.p291, ex.Message, True, "")
        End Try

    End Sub

    ''' <summary>
    ''' Soft-deletes the focused lab after confirmation, then reloads the list.
    ''' </summary>
    Private Sub RemoveLabToolStitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteLab.Click
        Dim value As String
        Dim labIdx As Integer
        Dim DR As DataRow
        Dim labName As String
        Try
            ' A missing row, or a DBNull in column 0 assigned to the String value, ends the
            ' handler silently; concatenating with "" turns a null name into an empty string.
            DR = OlapGridView1.GetDataRow(OlapGridView1.FocusedRowHandle)
            value = DR(0)
            labName = "" & DR(1)
        Catch
            Exit Sub
        End Try

        labIdx = DR(0)

        ' Only an explicit No cancels, and the dialog offers only Yes and No.
        If MsgBox(Literal.p206 & labName & Literal.p207, MsgBoxStyle.YesNo, Literal.p273) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try

            ' The Rels row is kept and only flagged as deleted; idx is passed as a parameter, not
            ' built into the SQL text.
            Dim SQL2 As String = "Update Rels set deleted = 1 where idx = @idx"
            Dim cmd2 As New SqlClient.SqlCommand(SQL2, gConnection)
            cmd2.Parameters.AddWithValue("@idx", labIdx)
            If gConnection.State = ConnectionState.Closed Then cmd2.Connection.Open()
            Dim i As Integer = cmd2.ExecuteNonQuery()

            gConnection.Close()
        Catch msg As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, Literal.p293, msg.Message, True, "")
        End Try

        ' Runs whether or not the update succeeded, so the grid always reloads from the database.
        GetLabs()

    End Sub

    ''' <summary>
    ''' This runs on Click, so it fires only when the button is actually clicked.
    ''' </summary>
    Private Sub btnApprove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApprove.Click
        ' Both flags are set before RefreshSchedulerData, so that refresh runs with AddLabs True
        ' and AddPending False.
        AddPending = False
        AddLabs = True
        RefreshSchedulerData()
    End Sub

#End Region

#Region " Masks "

    ''' <summary>
    ''' Despite the Enter name, this runs on MouseUp. Selecting all happens only when the box is
    ''' empty, so clicking a box that has content leaves the caret where the user clicked.
    ''' </summary>
    Private Sub QuarterSsvCost_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseUp
        If TextBox2.Text = "" Then
            TextBox2.SelectAll()
        End If
    End Sub

    Private Sub tbImmunoassay_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbImmunoassay.MouseUp
        If tbImmunoassay.Text = "" Then
            tbImmunoassay.SelectAll()
        End If
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseUp
        If TextBox3.Text = "" Then
            TextBox3.SelectAll()
        End If
    End Sub

    Private Sub tbPcr_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbPcr.MouseUp
        If tbPcr.Text = "" Then
            tbPcr.SelectAll()
        End If
    End Sub

    Private Sub tbTitle_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbTitle.MouseUp
        If tbTitle.Text = "" Then
            tbTitle.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The comparison is to Literal.p112 rather than "", so everything is selected when the box
    ''' holds exactly that value.
    ''' </summary>
    Private Sub txtNotes_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNotes.MouseUp
        If txtNotes.Text = Literal.p112 Then
            txtNotes.SelectAll()
        End If
    End Sub

    Private Sub tbSsv_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbSsv.MouseUp
        If tbSsv.Text = "" Then
            tbSsv.SelectAll()
        End If
    End Sub

    Private Sub TextBox6_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox4.MouseUp
        If TextBox4.Text = "" Then
            TextBox4.SelectAll()
        End If
    End Sub

    Private Sub TextBox7_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox5.MouseUp
        If TextBox5.Text = "" Then
            TextBox5.SelectAll()
        End If
    End Sub

    Private Sub TextBox8_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseUp
        If TextBox1.Text = "" Then
            TextBox1.SelectAll()
        End If
    End Sub

    Private Sub tbLabTypes_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbLabTypes.MouseUp
        If tbLabTypes.Text = "" Then
            tbLabTypes.SelectAll()
        End If
    End Sub

    Private Sub tbLarsId_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbLarsId.MouseUp
        If tbLarsId.Text = "" Then
            tbLarsId.SelectAll()
        End If
    End Sub

    Private Sub tbLarsYr_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbLarsYr.MouseUp
        ' Like txtNotes, this box selects all only when its text equals Literal.p112.
        If tbLarsYr.Text = Literal.p112 Then
            tbLarsYr.SelectAll()
        End If
    End Sub

    Private Sub tbLarsFIPS_Enter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbLarsFIPS.MouseUp
        ' Same empty-text rule as the other masked boxes: an empty box is fully selected on
        ' mouse-up.
        If tbLarsFIPS.Text = "" Then
            tbLarsFIPS.SelectAll()
        End If
    End Sub


#End Region

End Class
