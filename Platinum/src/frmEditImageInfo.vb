' Edits one image record's category, name and remarks, deletes it, and adds new image categories,
' using the shared gConnection for every query. Loading fills the category combo, which both
' adding a category and updating depend on. Each handler opens gConnection only if it is closed
' and closes it again afterwards, on both success and error. Errors go to CreateErrorEMailMessage.
' After an update or delete, the viewer's category tree is rebuilt through
' frmViewer.GetTreeParentNodesCategories and this form closes.
Imports System.Data.SqlClient

Public Class frmEditImageInfo

    ''' <summary>
    ''' Read once when the form is created; it is used only in the audit text written on delete.
    ''' </summary>
    Private UsrDomain As String = Environment.UserDomainName

    Private Sub ShowMessage(ByVal Message As String)
        MsgBox(Message, MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub frmEditImageInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo must be filled here, because btnUpdate_Click reads the category id from the
        ' selected combo item.
        FillCboCategory()
    End Sub

    Private Sub FillCboCategory()
        Try
            Dim strSql As String = "SELECT ImagesCategoryId,ImagesCategoryName From ImagesCategory"
            Dim Category As String = ""
            Dim com As SqlCommand = New SqlCommand(strSql, gConnection)
            cboCategory.Properties.Items.Clear()


            com.CommandType = CommandType.Text
            ' gConnection is shared, so it is opened only when closed; every path below closes it
            ' again.
            If gConnection.State = ConnectionState.Closed Then

                com.Connection.Open()
            End If
            Dim dr As SqlDataReader
            dr = com.ExecuteReader
            While dr.Read
                Category = ""
                ' Rows with a null id are skipped. Each item pairs the numeric id, later read back
                ' as Item_Value, with the shown name.
                If Not dr.IsDBNull(0) Then
                    Dim CategoryID As Long = dr.GetValue(0)

                    Category = dr.GetString(1)

                    cboCategory.Properties.Items.Add(New Combo_Item(CategoryID, Category))
                End If

            End While
            dr.Close()
            com = Nothing
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub
    Private Sub btnAddCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnAddCategory.Click
        Dim strInsert As String = InputBox("Please enter Category", "Category", "")

        ' InputBox returns an empty string both on Cancel and on blank input, so both cases show
        ' this message.
        If strInsert = "" Then
            MsgBox("Please enter Category Name", MsgBoxStyle.Information, "Category")
            Exit Sub
        Else
            ' Longer names are cut to their first 50 characters, so a 60-character entry keeps
            ' characters 1 to 50.
            If Len(strInsert) > 50 Then
                strInsert = strInsert.Substring(0, 50).ToString
            End If
            Try
                Dim strPrgNodeCommand As String = "INSERT into ImagesCategory(ImagesCategoryName) VALUES (@Name)"
                Dim cmd As New SqlCommand(strPrgNodeCommand, gConnection)
                Dim CName As SqlParameter = cmd.Parameters.AddWithValue("@Name", strInsert)
                If gConnection.State = ConnectionState.Closed Then

                    cmd.Connection.Open()
                End If
                Dim myInt As Integer = cmd.ExecuteNonQuery()
                gConnection.Close()
                ' Reloads the combo so the new category appears. FillCboCategory reopens the
                ' connection itself because it was just closed.
                FillCboCategory()
                ShowMessage("Update")
            Catch ex As Exception
                gConnection.Close()
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try


        End If


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes the form rather than calling Close.
        Me.Dispose()
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim intCategory As Integer
        ' The text box value is converted implicitly to Integer here, before the Try block, so
        ' non-numeric text raises an exception that the Catch below does not handle.
        Dim intId As Integer = txtImageId.Text
        Dim strRemarks As String = "" & txtRemarks.Text
        Dim strName As String = "" & txtImageName.Text
        ' A category must be selected; its Combo_Item value becomes the new ImagesCategoryId.
        intCategory = CType(Me.cboCategory.SelectedItem, Combo_Item).Item_Value

        Try
            Dim strPrgNodeCommand As String = "UPDATE Images Set ImagesCategoryId=@ImagesCategoryId" & ", ImagesName=@ImagesName" & ", ImagesRemarks=@ImagesRemarks WHERE ImagesId=" & intId
            Dim cmd As New SqlCommand(strPrgNodeCommand, gConnection)
            Dim pRemarks As SqlParameter = cmd.Parameters.AddWithValue("@ImagesRemarks", strRemarks)
            Dim pName As SqlParameter = cmd.Parameters.AddWithValue("@ImagesName", strName)
            ' SqlClient binds these by name, so their order does not need to match the order in
            ' the SQL text.
            cmd.Parameters.AddWithValue("@ImagesCategoryId", intCategory)
            If gConnection.State = ConnectionState.Closed Then cmd.Connection.Open()
            Dim myInt As Integer = cmd.ExecuteNonQuery()
            gConnection.Close()

            ShowMessage("Update")
            ' Rebuilds the viewer's tree so a changed name or category shows there before this
            ' form closes.
            frmViewer.GetTreeParentNodesCategories()
            Me.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim intID As Integer = txtImageId.Text
        Dim ConfirmDelete As String = "Digo ang image 'Delete'? " & vbCrLf & txtImageName.Text & "?"
        ' Only a No answer stops the delete; Yes continues.
        If MsgBox(ConfirmDelete, vbYesNo, "Delete") = vbNo Then
            Exit Sub
        End If

        Dim clsPOptions As New clsProgramOptions
        clsPOptions.GetProgramOptions()
        Dim FilePATH As String = clsPOptions.ImagesPath
        FilePATH += txtPath.Text


        Try
            Dim strPrgNodeCommand As String = "DELETE FROM Images WHERE ImagesId=" & intID
            Dim cmd1 As New SqlCommand(strPrgNodeCommand, gConnection)
            If gConnection.State = ConnectionState.Closed Then

                cmd1.Connection.Open()
            End If
            Dim myInt As Integer = cmd1.ExecuteNonQuery()
            gConnection.Close()

            Dim ActDesc As String = "Image: " & txtImageName.Text & ".  Computer: " & UsrDomain
            ' The audit row is written only after ExecuteNonQuery succeeds, and it records the
            ' image name and the user's domain against the patient id text.
            InsertAudit("Delete Patient Image Information", ActDesc, txtPatientId.Text)

            ' Clears the viewer's current file so the deleted image is no longer displayed.
            frmViewer.AxImageViewer1.FileName = CStr(Nothing)

            ShowMessage("Update")
            frmViewer.GetTreeParentNodesCategories()
            Me.Close()
        Catch ex As Exception
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

End Class
