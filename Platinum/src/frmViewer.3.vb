' Fills a patient picker from a stored procedure and drives an image viewer for the selected
' patient's files. Picking a patient in cboPatient rebuilds the category tree, and DescSearchCombo
' copies its index into cboPatient. Focusing a child node builds a full path from the configured
' images folder and the node's column 4. The file then goes to AxImageViewer1 or to Excel or Word,
' chosen by its last three characters. ImageVal keeps that path for the page buttons, which track
' the current page in BarStaticItem1 and the total in BarStaticItem2; NodesList holds the ids of
' nodes that may not take focus.
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmViewer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Ids of tree nodes that BeforeFocusNode refuses to focus; the handler reads its Length, so it
    ''' must be assigned before the tree raises focus events.
    ''' </summary>
    Dim NodesList() As Integer
    ''' <summary>
    ''' Full path of the file last selected in the tree, shared by the focus handlers and the page
    ''' navigation buttons that reload pages from it.
    ''' </summary>
    Dim ImageVal As String

    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents DescSearchCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ImageDescLabel As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ImageCategoryLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds only the raw patient ids, added in the same order as the three display lists, so index
    ''' i in each refers to the same patient.
    ''' </summary>
    Friend WithEvents ImagePatientLabel As System.Windows.Forms.ComboBox

#Region "Combo Boxes Fillings Functions - Start"

    ''' <summary>
    ''' this Function will fill the patients combobox
    ''' </summary>
    Sub FillPatientComboBoxViewer()

        ' Any failure is reported through CreateErrorEMailMessage and the shared connection is
        ' closed, leaving the lists holding whatever rows were added before the error.
        Try

            'Fill Combo SP
            Dim ComboSQL As String = GetSystemMessage(141501)
            Dim SelectedValue As String = ""

            ' The command text comes from the system message store and runs as a stored procedure
            ' on the shared gConnection.
            Dim SqlCommand As New SqlClient.SqlCommand(ComboSQL, gConnection)

            'Clear Combo
            cboPatient.Items.Clear()
            ' All four lists are cleared and refilled in one pass so their indexes stay aligned;
            ' DescSearchCombo relies on this when it copies its index into cboPatient.
            RepositoryItemComboBox6.Items.Clear()
            DescSearchCombo.Properties.Items.Clear()
            ImagePatientLabel.Items.Clear()

            SqlCommand.CommandType = CommandType.StoredProcedure

            ' The shared connection is opened only if closed, and it is closed again in both the
            ' success and failure paths.
            If gConnection.State = ConnectionState.Closed Then
                SqlCommand.Connection.Open()
            End If

            Dim SqlDataReader As SqlClient.SqlDataReader
            SqlDataReader = SqlCommand.ExecuteReader()

            ' Per row, column 0 is the id, column 1 the name and column 2 a string cut into 3, 3
            ' and 4 character pieces joined by a separator message; for example a name "Smith"
            ' padded to 25 characters, followed by "ABC", separator, "DEF", separator, "GHIJ" for
            ' a column 2 value of "ABCDEFGHIJ".
            While SqlDataReader.Read()
                Dim DropDownItem As String = ""

                ' If column 1 is null the item text stays empty, even when column 2 has a value.
                If Not SqlDataReader.IsDBNull(1) Then
                    DropDownItem = DropDownItem & SqlDataReader.GetString(1)
                    'Fill The Value inside the string with spaces to assure 
                    'that the dateSPA values will be displayed in the same location
                    DropDownItem = DropDownItem.PadRight(25)

                    If Not SqlDataReader.IsDBNull(2) Then
                        ' If column 2 is shorter than ten characters a Substring call throws, and
                        ' the padded name alone is kept.
                        Try
                            DropDownItem = DropDownItem & SqlDataReader.GetString(2).Substring(0, 3) & GetSystemMessage(857) & SqlDataReader.GetString(2).Substring(3, 3) & GetSystemMessage(857) & SqlDataReader.GetString(2).Substring(6, 4)
                        Catch
                            DropDownItem = DropDownItem
                        End Try
                    End If
                End If

                ' GetValue returns Object and is converted to Long implicitly, so a null id throws
                ' and ends the whole fill in the outer Catch.
                Dim ComboValue As Long = SqlDataReader.GetValue(0)

                ' Three separate Combo_Item instances with the same value and text go into the
                ' three display lists.
                cboPatient.Items.Add(New Combo_Item(ComboValue, DropDownItem))
                RepositoryItemComboBox6.Items.Add(New Combo_Item(ComboValue, DropDownItem))
                DescSearchCombo.Properties.Items.Add(New Combo_Item(ComboValue, DropDownItem))

                ImagePatientLabel.Items.Add(ComboValue)

            End While

            SqlDataReader.Close()
            SqlCommand = Nothing
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try

    End Sub

#End Region

#Region "Image Navigation Events - Start"

    ''' <summary>
    ''' Changing patient checks the database connection first, then rebuilds the tree's parent
    ''' category nodes.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboPatient.SelectedIndexChanged
        CheckDatabaseConnection()
        GetTreeParentNodesCategories()
    End Sub

    ''' <summary>
    ''' Putting cboPatient on the same index raises its SelectedIndexChanged, which reloads the
    ''' tree; focus then returns to the search box.
    ''' </summary>
    Private Sub DescSearchCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescSearchCombo.SelectedIndexChanged
        cboPatient.SelectedIndex = DescSearchCombo.SelectedIndex
        DescSearchCombo.Focus()
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRotate.ItemClick
        On Error Resume Next

        AxImageViewer1.Rotate180()

    End Sub

    Private Sub ZoomTrackBarControl1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ZoomTrackBarControl1.EditValueChanged
        On Error Resume Next

        ' Trackbar positions 1 through 7 map directly onto the viewer's View mode of the same
        ' number; any other value leaves View unchanged.
        Select Case ZoomTrackBarControl1.EditValue
            Case 1
                AxImageViewer1.View = 1

            Case 2
                AxImageViewer1.View = 2

            Case 3
                AxImageViewer1.View = 3

            Case 4
                AxImageViewer1.View = 4

            Case 5
                AxImageViewer1.View = 5

            Case 6
                AxImageViewer1.View = 6

            Case 7
                AxImageViewer1.View = 7

        End Select

    End Sub

    ''' <summary>
    ''' Cancels focus for any node whose Id is in NodesList, so only nodes outside that list can
    ''' become the focused node.
    ''' </summary>
    Private Sub TreeList1_BeforeFocusNode(sender As System.Object, e As DevExpress.XtraTreeList.BeforeFocusNodeEventArgs) Handles treeImage.BeforeFocusNode
        'Do not allow to select main nodes
        For i As Integer = 0 To NodesList.Length - 1
            If NodesList(i) = e.Node.Id Then
                e.CanFocus = False
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the file with its associated program through the shell; level 0 nodes are ignored, and
    ''' errors are passed over by On Error Resume Next.
    ''' </summary>
    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles treeImage.DoubleClick
        'Capture mouse double click
        On Error Resume Next

        If treeImage.FocusedNode.Level > 0 Then 'Must be a child item

            Me.Cursor = Cursors.WaitCursor

            On Error Resume Next

            'Get the path
            Dim ProgramOp As New clsProgramOptions

            'Retrieve Images Path
            ProgramOp.GetProgramOptions()
            ' No separator is inserted, so ImagesPath must end with one or column 4 must begin
            ' with one.
            ImageVal = ProgramOp.ImagesPath & treeImage.FocusedNode.GetValue(4)

            'Open Image in another screen
            Process.Start(ImageVal)

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Runs on every focus change and continues past any error, including the case where no node is
    ''' focused.
    ''' </summary>
    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles treeImage.FocusedNodeChanged
        On Error Resume Next

        If treeImage.FocusedNode.Level > 0 Then 'Must be a child item

            Me.Cursor = Cursors.WaitCursor

            'Get the path
            Dim ProgramOp As New clsProgramOptions

            'Retrieve Images Path
            ProgramOp.GetProgramOptions()
            ImageVal = ProgramOp.ImagesPath & treeImage.FocusedNode.GetValue(4)

            Dim ImageText As String, ImageDesc As String

            ' Column 5 feeds the caption label, column 3 the category label and column 2 the title
            ' label.
            Dim ImageCaption As String = treeImage.FocusedNode.GetValue(5)
            ImageText = treeImage.FocusedNode.GetValue(3)
            ImageDesc = treeImage.FocusedNode.GetValue(2)

            'Display Image Text
            ImageDescLabel.Text = ImageCaption
            ImageCategoryLabel.Text = ImageText
            lblTitle.Text = ImageDesc

            'Load Image 
            If ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(214468) Or ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(214461) Then
                AxImageViewer1.LoadMultiPage(ImageVal, 1)
            ElseIf ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232192) Or ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232199) Then
                ' A new visible Excel instance is started for each such selection and is left open
                ' for the user.
                Dim app As New Excel.ApplicationClass
                app.Visible = True
                Dim wb As Excel.Workbook = app.Workbooks.Open(ImageVal)
            ElseIf ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232206) Or ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232213) Then
                Dim app As New Word.ApplicationClass
                app.Visible = True
                Dim doc As Word.Document
                ' Word's Open takes ByRef Object arguments, so the path and Missing placeholders
                ' are passed as Object variables; ImageVal is reassigned from fn afterward.
                Dim fn As Object = ImageVal
                Dim miss As Object = System.Reflection.Missing.Value
                doc = app.Documents.Open(fn, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss)
                ImageVal = fn
            Else
                AxImageViewer1.FileName = ImageVal
            End If

            ' The page counter resets to 1 and the total is read from the viewer; for the Excel
            ' and Word branches the viewer was not loaded, so these show whatever it last held.
            BarStaticItem1.Caption = 1
            BarStaticItem2.Caption = AxImageViewer1.GetTotalPage

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' When not on the last page, loads the next page and increments the counter; on page 2 of 5 it
    ''' loads page 3 and shows 3.
    ''' </summary>
    Private Sub BarButtonItemNext_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNextPage.ItemClick
        If BarStaticItem1.Caption <> AxImageViewer1.GetTotalPage Then
            Me.Cursor = Cursors.WaitCursor

            AxImageViewer1.LoadMultiPage(ImageVal, CInt(BarStaticItem1.Caption) + 1)

            BarStaticItem1.Caption = CInt(BarStaticItem1.Caption) + 1

            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Always reloads page 1 and resets the counter, whatever the current page.
    ''' </summary>
    Private Sub BarButtonItemFirst_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFirst.ItemClick
        Me.Cursor = Cursors.WaitCursor

        Dim ImageNumber As Short = AxImageViewer1.LoadMultiPage(ImageVal, 1)
        BarStaticItem1.Caption = 1

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads the viewer's last page and copies the total caption into the current-page caption.
    ''' </summary>
    Private Sub BarButtonItemLast_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLast.ItemClick
        Me.Cursor = Cursors.WaitCursor

        Dim ImageNumber As Short = AxImageViewer1.LoadMultiPage(ImageVal, AxImageViewer1.GetTotalPage)
        BarStaticItem1.Caption = BarStaticItem2.Caption

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stops at page 1; on page 3 it loads page 2 and shows 2.
    ''' </summary>
    Private Sub BarButtonItemPrev_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrevPage.ItemClick
        If BarStaticItem1.Caption <> 1.0 Then
            Me.Cursor = Cursors.WaitCursor

            Dim ImageNumber As Short = AxImageViewer1.LoadMultiPage(ImageVal, CInt(BarStaticItem1.Caption) - 1)

            BarStaticItem1.Caption = CInt(BarStaticItem1.Caption) - 1

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BarButtonItemZoomIn_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomIn.ItemClick
        AxImageViewer1.ZoomIn()
    End Sub

    Private Sub BarButtonItemZoomOut_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomOut.ItemClick
        AxImageViewer1.ZoomOut()
    End Sub

    ''' <summary>
    ''' Views 10 and 11 are set only by these two buttons; the trackbar's range of 1 to 7 does not
    ''' reach them.
    ''' </summary>
    Private Sub BarButtonItemPercentSize_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFitToPage.ItemClick
        AxImageViewer1.View = 10
    End Sub

    Private Sub BarButtonItemWinSize_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFitToWindow.ItemClick
        AxImageViewer1.View = 11
    End Sub

    Private Sub BarButtonItemPrint_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        AxImageViewer1.PrintImage(True)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveImage.ItemClick
        ' Exits if no output type is chosen, asks for a name, and saves to the desktop folder
        ' joined to the name by a separator message in the cboOutputType format.
        Try
            'Check if export to is selected
            If basic_Validate.combo_Box_edit(cboOutputType, GetSystemMessage(232220)) = False Then Exit Sub

            'Setup the image to save as the desktop
            Dim sDirectory As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Dim sFileName As String

            'Get File Name
            sFileName = InputBox(GetSystemMessage(232245), GetSystemMessage(232286))

            'Check if empty name is added
            If sFileName = "" Then
                MsgBox(GetSystemMessage(232307), MsgBoxStyle.Exclamation, GetSystemMessage(232370))
                Exit Sub
            End If

            'Update the file location
            sDirectory = sDirectory & GetSystemMessage(69974) & sFileName

            'Save the image as a picture
            Dim SaveImage As Object = AxImageViewer1.Save(sDirectory, cboOutputType.EditValue)


            ' Only a return value of 1 is treated as success; anything else shows the warning.
            If SaveImage = 1 Then
                ShowStatusTextOnViewer(GetSystemMessage(41343))
            Else
                MsgBox(GetSystemMessage(232401), MsgBoxStyle.Exclamation, GetSystemMessage(76042))
            End If


        Catch ex As Exception
            'problem in saving the file
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    Private Sub ToolStripMenuCopyToClip_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyToClipboard.Click
        'Copy to Clipboard
        Dim CheckImage As Object = AxImageViewer1.FileName

        ' Copies to the clipboard only when the viewer reports a file name.
        If CheckImage = Nothing Then
        Else
            AxImageViewer1.Copy2Clipboard()
            MsgBox(GetSystemMessage(232518))
        End If

    End Sub

    Private Sub SelectImageCategoriesFromViewer(sender As System.Object, e As System.EventArgs) Handles EditImageNameDescriptionToolStripMenuItem.Click
        Try

            ' Column 1 holds the image id; 0 means the node has no image and nothing is opened.
            Dim SelectedNodeID As Integer = treeImage.FocusedNode.GetValue(1)

            If SelectedNodeID = 0 Then
                Exit Sub
            End If

            Dim CurrentImage As New clsImages
            CurrentImage.GetImageInfo(SelectedNodeID)

            'Update Image Labels
            frmEditImageInfo.cboCategory.Text = CurrentImage.CategoryName
            frmEditImageInfo.txtImageId.Text = SelectedNodeID
            frmEditImageInfo.txtImageName.Text = CurrentImage.ImageName
            frmEditImageInfo.txtRemarks.Text = CurrentImage.Description
            frmEditImageInfo.txtPatientId.Text = CurrentImage.PatientId
            frmEditImageInfo.txtPath.Text = CurrentImage.Path

            'Show Info
            frmEditImageInfo.Show()

            'Select the Image Category
            Dim ImageLoopVar As Integer

            ' Selects the first category item whose text equals the image's category; if none
            ' matches, the Text set above stays. Any error in this handler is swallowed with no
            ' message.
            For ImageLoopVar = 0 To frmEditImageInfo.cboCategory.Properties.Items.Count - 1
                If frmEditImageInfo.cboCategory.Properties.Items(ImageLoopVar).ToString = CurrentImage.CategoryName Then
                    frmEditImageInfo.cboCategory.SelectedIndex = ImageLoopVar
                    Exit For
                End If
            Next


        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
