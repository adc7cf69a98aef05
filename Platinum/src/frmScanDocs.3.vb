' Part of a document-scanning form that manages image categories in the ImagesCategory table,
' moves through and deletes pages held by the scanner control, and imports an image file into a
' subject's folder. Adding and deleting a category share one pattern: prompt for a name, run a
' parameterized command on the shared gConnection (opened only when it is closed, and closed
' afterwards), then reload the category list and write an audit entry. Importing runs in order:
' pick a file, validate both combos and the path, build a unique name with GenerateFileName, copy
' the file, then record its relative path. Subject folders are UNCImagePath followed by PadCode's
' output.
Imports System.Data.SqlClient
Partial Public Class frmScanDocs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Root of the subject folders. It is joined to PadCode's output by plain concatenation, so it
    ''' must end with its own separator.
    ''' </summary>
    Dim UNCImagePath As String

    ''' <summary>
    ''' Texts of the category and import actions.
    ''' </summary>
    Private Class Dictionary
        Public Const msgEnterCategoryName As String = "Enter the name of the new category."
        Public Const msgTitleEnterCategoryName As String = "New Category"
        Public Const msgNothingEnteredAbort As String = "Nothing was entered; nothing was added."
        Public Const msgTitleInputError As String = "Input Error"
        Public Const msgCategoryAdded As String = "Category added"
        Public Const msgCategoryDeleted As String = "Category deleted"
        Public Const msgDeletePage As String = "Delete the page shown?"
        Public Const msgTitleConfirmation As String = "Confirm"
        Public Const msgSelectCategory As String = "Category"
        Public Const msgSelectSubject As String = "Subject"
        Public Const msgFileSavingError As String = "The image path could not be saved."
        Public Const msgErrorSavingImage As String = "The image could not be saved."
        Public Const msgTitleError As String = "Error"
        Public Const cccError As String = "Error"
        Public Const cccPage As String = "Pages: "
        Public Const cccOf As String = "   Page:"
        Public Const cccFileExtensionMark As String = "."

        ''' <summary>
        ''' Writes an audit entry under the "Scan Documents" heading, so every action on this form
        ''' logs through one place.
        ''' </summary>
        Public Shared Sub LogThis(ByVal Message As String)
            InsertAudit("Scan Documents", Message, 0)
        End Sub
    End Class

    ''' <summary>
    ''' The subject's folder name: its code as four digits and a separator, e.g. 7 gives "0007\".
    ''' </summary>
    Private Function PadCode(ByVal Code As Integer) As String
        ' The "0000" format only pads, it never cuts: 12345 gives "12345\".
        Return Format(Code, "0000") & IO.Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' Only checks and warns under the form's title; a missing folder is never created here, so the
    ''' caller must stop on False.
    ''' </summary>
    Private Function DoesSubjectExist(ByVal FolderPath As String) As Boolean
        If IO.Directory.Exists(FolderPath) Then Return True
        MsgBox("The folder " & FolderPath & " does not exist.", MsgBoxStyle.Exclamation, Me.Text)
        Return False
    End Function
    Friend WithEvents cboSubjects_Field As System.Windows.Forms.ComboBox
    Friend WithEvents lblPresentPage As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblPage As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cboCategory_Field As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub btnAdd_Click(sender As Object, e As EventArgs)
        ' InputBox returns "" both for an empty entry and for Cancel, so both abort below.
        Dim myCategory = InputBox(Dictionary.msgEnterCategoryName, Dictionary.msgTitleEnterCategoryName)
        If myCategory = "" Then
            MsgBox(Dictionary.msgNothingEnteredAbort, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Dictionary.msgTitleInputError)
            Exit Sub
        End If
        ' Keeps the first 50 characters, e.g. a 60-character name is stored as its first 50.
        If Len(myCategory) > 50 Then
            myCategory = myCategory.Substring(0, 50).ToString
        End If
        Try
            Dim sqlQuery As String
            sqlQuery = "INSERT INTO ImagesCategory (ImagesCategoryName) VALUES (@Category)"
            Dim sqlCommand = New SqlCommand(sqlQuery, gConnection)
            sqlCommand.Parameters.AddWithValue("Category", myCategory)
            ' Opens only when the connection is closed, so a connection that is already open is
            ' reused rather than opened twice.
            If gConnection.State = ConnectionState.Closed Then
                sqlCommand.Connection.Open()
            End If
            Dim insertCategory As Integer
            insertCategory = sqlCommand.ExecuteNonQuery()
            gConnection.Close()
            ' Runs only after the insert succeeded, so a failed insert leaves the list as it was.
            FillCategoryComboBox() 'Refreshes the Category combobox with new category
            Dictionary.LogThis(Dictionary.msgCategoryAdded)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        ' Closes again after the Try, so the connection is also closed when the insert threw.
        gConnection.Close()
    End Sub

    Private Sub AxScanner1_EndScan(sender As Object, e As EventArgs) Handles scnDocs.EndScan
        ' Together with lblPresentPage this reads e.g. "Pages: 3   Page:" followed by "1".
        lblPage.Caption = Dictionary.cccPage & CType(scnDocs.TotalPage, String) & Dictionary.cccOf
        lblPresentPage.Caption = CType(scnDocs.GetActivePageNo(), String)
    End Sub

    Private Sub btnPreviousPage_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' The bound of 1 stops at the first page; SetActivePageNo is given a Short, hence the
        ' CShort.
        If scnDocs.GetActivePageNo > 1 Then
            scnDocs.SetActivePageNo(CShort(scnDocs.GetActivePageNo() - 1))
            lblPresentPage.Caption = CType(scnDocs.GetActivePageNo(), String)
        End If
    End Sub

    Private Sub btnNextPage_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Stops at TotalPage, so the last page cannot be passed.
        If scnDocs.GetActivePageNo() < scnDocs.TotalPage Then
            scnDocs.SetActivePageNo(CShort(scnDocs.GetActivePageNo() + 1))
            lblPresentPage.Caption = CType(scnDocs.GetActivePageNo(), String)
        End If
    End Sub

    Private Sub btnApplyChanges_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        scnDocs.ApplyChange()
    End Sub

    Private Sub btnDeletePage_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Only No cancels; Yes goes on to delete.
        If MsgBox(Dictionary.msgDeletePage, MsgBoxStyle.YesNo, Dictionary.msgTitleConfirmation) = MsgBoxResult.No Then
            Exit Sub
        End If
        scnDocs.DeletePage(scnDocs.GetActivePageNo()) 'delete currenly viewed page
        ' After a delete the view always jumps back to page 1, and both labels are refreshed from
        ' the control.
        scnDocs.SetActivePageNo(1) 'set active page, to first page
        lblPage.Caption = Dictionary.cccPage & CType(scnDocs.TotalPage, String) & Dictionary.cccOf
        lblPresentPage.Caption = CType(scnDocs.GetActivePageNo(), String)
    End Sub

    Private Sub btenLoadPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim resultMsg As DialogResult
        Dim platinumImageFolder As String
        resultMsg = OpenFileDialog1.ShowDialog()
        ' The name is read before the result is checked, but it is only used on OK, so a cancelled
        ' dialog leaves txtFilePath unchanged.
        platinumImageFolder = "" & OpenFileDialog1.FileName.ToString()
        If (resultMsg = System.Windows.Forms.DialogResult.OK) Then
            txtFilePath.Text = platinumImageFolder
        End If
    End Sub

    Private Sub btnSaveScanImage_Click(sender As Object, e As EventArgs)
        Dim myCategoryCode, mySubjectCode As Integer
        If Not basic_Validate.sub_Combo_Box(cboSubjects_Field, Dictionary.msgSelectSubject) Then Exit Sub
        If Not basic_Validate.combo_Box_edit(cboCategory_Field, Dictionary.msgSelectCategory) Then Exit Sub
        ' A blank or whitespace-only path ends the import silently, with no message.
        If String.IsNullOrEmpty(Trim(txtFilePath.Text)) Then Exit Sub
        Try
            myCategoryCode = CInt(CType(cboCategory_Field.SelectedItem, Combo_Item).Item_Value)
            mySubjectCode = CInt(CType(cboSubjects_Field.SelectedItem, Combo_Item).Item_Value)
            Dim myCategory, mySubject As String
            Dim myFileName, myImageFileNameDateTime As String
            ' myCategory holds the subject's relative folder, e.g. "0007\", and mySubject holds
            ' the same folder under UNCImagePath.
            myCategory = PadCode(mySubjectCode)
            mySubject = UNCImagePath & PadCode(mySubjectCode)
            Dim sourceFileName, sourceImageFullDir, shortImageFileName_paddedString As String
            sourceFileName = txtFilePath.Text
            ' InStrRev gives the 1-based position of the last "\". The 0-based Substring then
            ' starts just after it: "C:\scans\a.jpg" gives position 9 and Substring(9, 5) =
            ' "a.jpg". With no "\" the position is 0 and the whole string is kept.
            Dim position = InStrRev(sourceFileName, "\", Len(sourceFileName))
            sourceImageFullDir = sourceFileName.Substring(position, Len(sourceFileName) - position)

            ' The subject folder must already exist; otherwise nothing is copied.
            If Not DoesSubjectExist(UNCImagePath & PadCode(mySubjectCode)) Then Exit Sub
            shortImageFileName_paddedString = GenerateFileName(sourceImageFullDir, mySubject)
            ' myFileName is the relative path sent to the database, e.g. "0007\a.jpg".
            ' myImageFileNameDateTime is the full destination path.
            myFileName = myCategory & shortImageFileName_paddedString
            myImageFileNameDateTime = mySubject & shortImageFileName_paddedString
            FileSystem.FileCopy(sourceFileName, myImageFileNameDateTime)
            ' The copy has already been made at this point, so when saving the path fails the
            ' copied file stays in the folder.
            If Not SaveImagePathToDatabase(myFileName) Then
                MsgBox(Dictionary.msgFileSavingError, MsgBoxStyle.Exclamation, Dictionary.cccError)
                Exit Sub
            End If
            Dictionary.LogThis(Dictionary.msgCategoryAdded)
            txtFilePath.Text = "" 'image saved, reset filepath field
        Catch ex As Exception
            ' Shows the raw exception text first, then the generic message.
            MsgBox(ex.Message)
            Dim imageMsgString2 As String = Dictionary.msgErrorSavingImage
            MsgBox(imageMsgString2, MsgBoxStyle.Exclamation, Dictionary.msgTitleError)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Returns a file name that is free in the given folder. It keeps the name if nothing by that
    ''' name exists there; otherwise it appends 1, 2, … to the base name until a name is free.
    ''' </summary>
    Private Function GenerateFileName(ByVal sourceFullImageDir As String, ByVal myCategoryFolderName As String) As String
        Dim breakPoint, openCurlyBracket As Integer
        Dim myShortfileName = ""
        ' The split uses the last dot, so "a.b.jpg" keeps "a.b" as its base. A name with no dot
        ' gives 0 here, and the Substring below throws into the caller's Catch.
        breakPoint = InStrRev(sourceFullImageDir, Dictionary.cccFileExtensionMark, Len(sourceFullImageDir))
        ' For "a.jpg" breakPoint is 2, so the extension is Substring(1, 4) = ".jpg" and the base
        ' is "a".
        Dim fileExtension As String = sourceFullImageDir.Substring(breakPoint - 1, Len(sourceFullImageDir) + 1 - breakPoint)
        Dim shortFileName As String = sourceFullImageDir.Substring(0, breakPoint - 1)
        openCurlyBracket = 0
        ' Dir returns "" when no file matches. The folder argument ends with a separator from
        ' PadCode, so plain concatenation forms a valid path.
        While Not Dir(myCategoryFolderName & sourceFullImageDir) = ""
            openCurlyBracket = openCurlyBracket + 1
            ' Each try rebuilds from the original base, giving "a1.jpg", then "a2.jpg", not
            ' "a12.jpg".
            sourceFullImageDir = shortFileName & CType(openCurlyBracket, String) & fileExtension
        End While
        myShortfileName = sourceFullImageDir
        Return myShortfileName
    End Function
    Private Sub btnDeleteItem_Click(sender As Object, e As EventArgs)
        Dim myCategory = InputBox(Dictionary.msgEnterCategoryName, Dictionary.msgTitleEnterCategoryName)
        If myCategory = "" Then
            MsgBox(Dictionary.msgNothingEnteredAbort, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Dictionary.msgTitleInputError)
            Exit Sub
        End If
        If Len(myCategory) > 50 Then
            myCategory = myCategory.Substring(0, 50).ToString
        End If
        Try
            Dim sqlQuery As String
            ' Removes every row whose name matches exactly. The same 50-character cut as in adding
            ' lets names stored by btnAdd_Click be matched.
            sqlQuery = "DELETE FROM ImagesCategory WHERE ImagesCategoryName = @Category"
            Dim sqlCommand = New SqlCommand(sqlQuery, gConnection)
            sqlCommand.Parameters.AddWithValue("Category", myCategory)
            If gConnection.State = ConnectionState.Closed Then
                sqlCommand.Connection.Open()
            End If
            ' The affected-row count is ignored, so the list is refreshed and the deletion is
            ' logged even when no row matched.
            sqlCommand.ExecuteNonQuery()
            gConnection.Close()
            FillCategoryComboBox() 'Refreshes the Category combobox without the deleted category
            Dictionary.LogThis(Dictionary.msgCategoryDeleted)
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub

End Class
