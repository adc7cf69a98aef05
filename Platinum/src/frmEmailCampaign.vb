''' <summary>
''' Edits email campaigns stored in tblEmailCampaigns and their links stored in
''' tblEmailCampaignLinks. On load the combo is filled with every campaign, and picking one copies
''' its subject, message, signature and disclaimer into the text boxes and its links into gridLinks.
''' Whether txtName is visible picks the Accept button's mode: a new campaign is inserted and the
''' grid's links are attached to its new ID, or the picked campaign is updated and its links are
''' replaced by the grid's rows. Every database call uses the shared gConnection, opening it only
''' when closed and closing it after the command or on error, and errors are reported through
''' CreateErrorEMailMessage. Closing after a save or a delete sets DialogResult to OK.
''' </summary>
Public Class frmEmailCampaign

#Region " Form Control Events "

#Region " Mouse Click- Update Button and Enter Key Press"

    ''' <summary>
    ''' verify and commit changes on Accept button click
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' A visible txtName marks a new campaign whose name is typed; otherwise an existing
        ' campaign must be picked in cboName.
        If txtName.Visible Then
            If Not basic_Validate.sub_Text_Box(txtName, "Campaign Name") Then Exit Sub
        Else
            If Not basic_Validate.sub_Combo_Box(cboName, "Campaign Name") Then Exit Sub
        End If

        ' Any check that returns False ends the click before anything is written; the disclaimer
        ' box is not checked here.
        If Not basic_Validate.sub_Text_Box(txtSubject, "Email Subject Line") Then Exit Sub
        If Not basic_Validate.sub_Text_Box(txtMessage, "Email Message") Then Exit Sub
        If Not basic_Validate.sub_Text_Box(txtSignature, "Email Signature") Then Exit Sub

        ' Both branches catch and report their own errors and return False, and the form then stays
        ' open with what was typed.
        If txtName.Visible Then
            If Not UpdateCampaign() Then Exit Sub
        Else
            If Not EditCampaign() Then Exit Sub
        End If

        ' Reached only when the insert or update returned True, so a waiting caller sees OK.
        CloseForm("Save")
        Me.Close()

    End Sub

#End Region

    ''' <summary>
    ''' Tells a caller that waits on the form how it was left: "Save" gives OK, anything else Cancel.
    ''' </summary>
    Private Sub CloseForm(ByVal Action As String)
        Me.DialogResult = If(Action = "Save", DialogResult.OK, DialogResult.Cancel)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged
        ' Each new pick overwrites whatever was typed in the boxes and the link grid with the
        ' stored values for that campaign.
        GetCampaignInfo()
    End Sub

    Private Sub btnDeleteCampaign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCampaign.Click

        If Not basic_Validate.sub_Combo_Box(cboName, "Campaign Name") Then Exit Sub

        Try
            ' Item_Value holds the lID that GetOldCampaigns stored with each combo entry.
            Dim IDCampaign As Long = CType(cboName.SelectedItem, Combo_Item).Item_Value

            Dim strName As String = "" & cboName.Text

            ' Answering No returns with the form still open and nothing deleted.
            If MsgBox("Are you sure you want to delete the Campaign: " & vbNewLine & strName & vbNewLine & vbNewLine & "This action cannot be undone and all orders attached to it will become unassigned.", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Only the campaign row is removed by this statement; its rows in
            ' tblEmailCampaignLinks are not named here.
            Dim strSQL As String = _
                "DELETE FROM tblEmailCampaigns WHERE lID = " & IDCampaign

            Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim iResponse As Object = cmd.ExecuteScalar
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "DeleteCampaign", ex.Message, True, "")
        End Try
        ' Reached after the delete or after its error was reported, so either way the form closes
        ' with OK.
        CloseForm("Save")
        Me.Close()
    End Sub

#End Region

#Region " Listbuilder Actions "

    Private Sub EmailValidator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo is filled before any campaign can be picked; no selection is made here, so the
        ' boxes stay as they are until the user picks one.
        GetOldCampaigns()

    End Sub

#End Region

#Region " Control Procedures "

    Private Sub GetOldCampaigns()

        Dim cmd As New SqlClient.SqlCommand("SELECT lID, sCampaignName FROM tblEmailCampaigns ORDER BY sCampaignName ASC", gConnection)
        Dim rst As SqlClient.SqlDataReader
        Dim iID As Integer
        Dim istr As String
        ' Cleared first so that a repeated call does not list campaigns twice.
        cboName.Items.Clear()
        Try

            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            rst = cmd.ExecuteReader

            Do While rst.Read
                istr = "" & rst.GetString(1)
                ' Column 0 is lID, kept in the Combo_Item so that later code can read it back
                ' through Item_Value.
                iID = CInt(rst.GetValue(0))
                cboName.Items.Add(New Combo_Item(iID, istr))
            Loop

            rst.Close()
            cmd = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "GetOldCampaigns", ex.Message, True, "")
        End Try
    End Sub

    Private Sub GetCampaignInfo()

        Try
            Dim iID As Long = CType(cboName.SelectedItem, Combo_Item).Item_Value

            Dim strSQL As String = _
                "SELECT dtModifiedDate, dtCreatedDate, sEmailDescription, sEmailMessage, sEmailSignature, sName " & _
                "FROM tblEmailCampaigns WHERE lID=" & CStr(iID)
            Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)
            Dim rst As SqlClient.SqlDataReader

            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            rst = cmd.ExecuteReader
            ' Only the first matching row is read; with no match the boxes keep their earlier
            ' text.
            If rst.Read Then

                txtSubject.Text = "" & rst.GetString(2)
                txtMessage.Text = "" & rst.GetString(3)
                txtSignature.Text = "" & rst.GetString(4)
                ' The sName column holds the disclaimer text, the same column that UpdateCampaign
                ' and EditCampaign write the disclaimer into.
                txtDisclaimer.Text = "" & rst.GetString(5)

            End If

            ' ListLinks runs its own reader on the same connection, so the connection is closed
            ' first and ListLinks opens it again.
            gConnection.Close()
            ListLinks(iID)

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "GetCampaignInfo", ex.Message, True, "")
        End Try

    End Sub

#End Region

#Region "trying approach below"

    ''' <summary>
    ''' Returns True only when the campaign row was inserted; after an exception is reported the
    ''' unset result stays False. A failing link insert is reported inside UpdateLinks and does not
    ''' change this result.
    ''' </summary>
    Private Function UpdateCampaign() As Boolean

        Try
            Dim CampaignName As String = Trim(txtName.Text)
            Dim EmailSubject As String = Trim(txtSubject.Text)
            Dim EmailMessage As String = Trim(txtMessage.Text)
            Dim EmailSignature As String = Trim(txtSignature.Text)
            Dim EmailDisclaimer As String = "" & Trim(txtDisclaimer.Text)

            Dim iID As Int32 'Set our identity variable

            ' The batch inserts the row and then selects @@Identity, so ExecuteScalar returns the
            ' new lID that the link rows need as their lCampaignID.
            Dim strSQL As String = "INSERT INTO tblEmailCampaigns (sCampaignName, dtCreatedDate, sEmailDescription, sEmailMessage, sEmailSignature, sName) " & _
"VALUES (@CampaignName, NOW(), @EmailSubject, @EmailMessage, @EmailSignature, @EmailDisclaimer); SELECT @@Identity;"
            Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)

            Dim CampaignNamePara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@CampaignName", CampaignName)
            Dim EmailSubjectPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailSubject", EmailSubject)
            Dim EmailMessagePara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailMessage", EmailMessage)
            Dim EmailSignaturePara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailSignature", EmailSignature)
            Dim EmailDisclaimerPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailDisclaimer", EmailDisclaimer)

            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            iID = CInt(cmd.ExecuteScalar)

            gConnection.Close()

            ' Links are written only when the first grid row has a description; each grid row then
            ' becomes one insert tied to the new ID.
            If LinksExist() Then

                For i As Int32 = 0 To Me.gridLinks.RowCount - 1
                    Dim strDescription As String = CType(Me.gridLinks.Rows(i).Cells.Item(0).Value, String)
                    Dim strLink As String = CType(Me.gridLinks.Rows(i).Cells.Item(1).Value, String)
                    UpdateLinks(iID, strDescription, strLink)
                Next

            End If
            UpdateCampaign = True

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "UpdateCampaign", ex.Message, True, "")

        End Try

    End Function

    ''' <summary>
    ''' Inserts one link row and catches and reports its own errors, so callers carry on with the
    ''' remaining grid rows.
    ''' </summary>
    Private Sub UpdateLinks(ByVal iCampaignID As Integer, ByVal strDescription As String, ByVal strLink As String)
        'Lets Keep it Safe
        Try

            Dim strSQL As String = "INSERT INTO tblEmailCampaignLinks (lCampaignID, sLinkDescription, sLink) " & _
"VALUES (@CampaignID, @Description, @Link)"
            Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)
            Dim CampaignIDPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@CampaignID", iCampaignID)
            Dim EmailDescriptionPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@Description", strDescription)
            Dim EmailLinkPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@Link", strLink)

            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()

            cmd.ExecuteNonQuery()
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "UpdateLinks", ex.Message, True, "")

        End Try

    End Sub

    ''' <summary>
    ''' Looks only at the first cell of the first row; with no rows the index throws and the Catch
    ''' returns False. For example, a grid whose first description is empty or unset returns False
    ''' even if later rows hold links.
    ''' </summary>
    Private Function LinksExist() As Boolean

        Try

            LinksExist = False

            If gridLinks.Rows(0).Cells.Item(0).Value <> "" Then LinksExist = True

        Catch
            LinksExist = False
        End Try


    End Function


#End Region

    ''' <summary>
    ''' Updates the picked campaign in place and returns True on success; like UpdateCampaign, it
    ''' leaves the result False after reporting an exception.
    ''' </summary>
    Private Function EditCampaign() As Boolean

        Dim iID As Long = CType(cboName.SelectedItem, Combo_Item).Item_Value

        'Gather the box values
        Try


            ' The combo's current text is saved as the campaign name.
            Dim strName As String = Trim(cboName.Text)
            Dim strSubject As String = Trim(txtSubject.Text)
            Dim strMessage As String = Trim(txtMessage.Text)
            Dim strSignature As String = Trim(txtSignature.Text)
            Dim strDisclaimer As String = "" & Trim(txtDisclaimer.Text)
            'Make control variables to create the command
            Dim strSQL As String =
            "UPDATE tblEmailCampaigns " &
            "SET sCampaignName = @CampaignName, " &
            "dtModifiedDate = NOW(), " &
            "sEmailDescription = @EmailSubject, " &
            "sEmailMessage = @EmailMessage, " &
            "sEmailSignature = @EmailSignature, " &
            "sName = @EmailDisclaimer " &
            "WHERE lID = " & CStr(iID)

            Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)

            Dim NamePara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@CampaignName", strName)
            Dim SubjectPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailSubject", strSubject)
            Dim MessagePara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailMessage", strMessage)
            Dim SignaturePara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailSignature", strSignature)
            Dim DisclaimerPara As SqlClient.SqlParameter = cmd.Parameters.AddWithValue("@EmailDisclaimer", strDisclaimer)

            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            cmd.ExecuteNonQuery()

            gConnection.Close()

            ' All stored links of the campaign are removed before the grid's rows are inserted, so
            ' after a run without errors the table holds the grid's links, and an empty grid
            ' leaves the campaign with none.
            DeleteFromCampaignLinks(CInt(iID))

            If LinksExist() Then
                For i As Int32 = 0 To Me.gridLinks.RowCount - 1
                    Dim strDescription As String = CType(Me.gridLinks.Rows(i).Cells.Item(0).Value, String)
                    Dim strLink As String = CType(Me.gridLinks.Rows(i).Cells.Item(1).Value, String)
                    UpdateLinks(CInt(iID), strDescription, strLink)
                Next
            End If
            EditCampaign = True

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "EditCampaign", ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Opens frmAddLink as a modal dialog, so this form waits until that dialog closes.
    ''' </summary>
    Private Sub btnAddLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddLink.Click
        'happens when form addLink.vb closes
        '====================================
        Dim frmAddLinkrv As DialogResult = frmAddLink.ShowDialog
        '====================================
    End Sub


    ''' <summary>
    ''' Removes every link of the given campaign; EditCampaign calls it after the campaign update
    ''' and before it inserts the grid's rows again.
    ''' </summary>
    Private Sub DeleteFromCampaignLinks(ByVal iID As Integer)

        Dim strSQL As String = "DELETE FROM tblEmailCampaignLinks WHERE lCampaignID = " & CStr(iID)
        Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)

        Try

            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim rst = cmd.ExecuteScalar

            cmd = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "DeleteFromCampaignLinks", ex.Message, True, "")
        End Try

    End Sub


    Private Sub ListLinks(ByVal iID As Integer)

        Dim strSQL As String = "SELECT sLinkDescription, sLink FROM tblEmailCampaignLinks WHERE lCampaignID = " & CStr(iID)
        Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)
        Dim rst As SqlClient.SqlDataReader

        Try

            ' The grid is emptied before the query runs, so it ends up holding exactly the stored
            ' links, or no rows if the query fails.
            gridLinks.Rows.Clear()

            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            rst = cmd.ExecuteReader

            'Iterates through the reader and allows you to add the returned values
            Do While rst.Read
                ' Each row fills the grid's first two columns, description then link, which is the
                ' order UpdateCampaign and EditCampaign read them back in.
                Me.gridLinks.Rows.Add(rst.GetValue(0), rst.GetValue(1))
            Loop
            rst.Close()
            cmd = Nothing
            gConnection.Close()

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "ListLinks", ex.Message, True, "")
        End Try

    End Sub

    Private Sub btnDeleteLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLink.Click

        ' CurrentCellAddress.Y is the current row index, or -1 when the grid has no current cell.
        Dim i As Integer = gridLinks.CurrentCellAddress.Y

        If i = -1 Then
            Exit Sub
        Else

            'Confirms that the user is ok deleting the item and deletes it if he/she is
            If MsgBox("Are you sure that you want to delete:" & vbNewLine & gridLinks.Rows(i).Cells(0).Value & "?", MsgBoxStyle.YesNo, "Confirmation") = MsgBoxResult.No Then

                Exit Sub

            Else

                DeleteLink()

            End If

        End If

    End Sub

    Private Sub DeleteLink()

        ' The campaign comes from the selection in cboName.
        Dim iCampaignID As Long = CType(cboName.SelectedItem, Combo_Item).Item_Value
        Dim iLinkID As Integer

        iLinkID = gridLinks.CurrentCellAddress.Y         ' this gives relative row in gridLinks
        Dim iLinkName As String = gridLinks.Rows(iLinkID).Cells(0).Value ' value of col 0

        ' Rows are matched by campaign and description, so every stored link of this campaign with
        ' the same description is removed at once.
        Dim strSQL As String = "DELETE FROM tblEmailCampaignLinks WHERE lCampaignID = " & CStr(iCampaignID) & _
            " AND sLinkDescription = @Description"

        Dim cmd As New SqlClient.SqlCommand(strSQL, gConnection)
        cmd.Parameters.AddWithValue("@Description", "" & iLinkName)

        Try

            cmd.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            cmd.ExecuteScalar()

            cmd = Nothing

            gConnection.Close()

            ' Reloading the grid from the table drops the deleted row and also replaces any grid
            ' edits that were not saved.
            ListLinks(iCampaignID)

        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, "DeleteLink", ex.Message, True, "")

        End Try

    End Sub

End Class
