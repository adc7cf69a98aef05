Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word

Partial Public Class frmViewer
    Inherits DevExpress.XtraEditors.XtraForm

    Dim NodesList() As Integer
    Dim ImageVal As String

    Friend WithEvents ComboBoxEdit1 As System.Windows.Forms.ComboBox
    Friend WithEvents RepositoryItemComboBox6 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents DescSearchCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ExportFormatCombo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents ImageDescLabel As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ImageCategoryLabel As System.Windows.Forms.Label
    Friend WithEvents ImagePatientLabel As System.Windows.Forms.ComboBox

#Region "Combo Boxes Fillings Functions - Start"

    ''' <summary>
    ''' this Function will fill the patients combobox
    ''' </summary>
    Sub FillPatientComboBoxViewer()

        Try

            'Fill Combo SP
            Dim ComboSQL As String = GetSystemMessage(141501)
            Dim SelectedValue As String = ""

            Dim SqlCommand As New SqlClient.SqlCommand(ComboSQL, DemographicsBL.Con)

            'Clear Combo
            ComboBoxEdit1.Items.Clear()
            DescSearchCombo.Properties.Items.Clear()
            ImagePatientLabel.Items.Clear()

            SqlCommand.CommandType = CommandType.StoredProcedure

            ' The connection is opened only when closed. It is closed again after the read and in
            ' the error handler, so each fill starts from a closed connection.
            If DemographicsBL.Con.State = ConnectionState.Closed Then
                SqlCommand.Connection.Open()
            End If

            Dim SqlDataReader As SqlClient.SqlDataReader
            SqlDataReader = SqlCommand.ExecuteReader()

            While SqlDataReader.Read()
                Dim DropDownItem As String = ""

                If Not SqlDataReader.IsDBNull(0) Then
                    DropDownItem = DropDownItem & SqlDataReader.GetString(1)
                    'Fill The Value inside the string with spaces to assure 
                    'that the dateSPA values will be displayed in the same location
                    DropDownItem = DropDownItem.PadRight(25)

                    If Not SqlDataReader.IsDBNull(2) Then
                        Try
                            ' Needs a value of at least 10 characters: "ABCDEFGHIJ" becomes "ABC"
                            ' + separator + "DEF" + separator + "GHIJ". A shorter value throws,
                            ' and the catch keeps just the padded first part.
                            DropDownItem = DropDownItem & SqlDataReader.GetString(2).Substring(0, 3) & GetSystemMessage(857) & SqlDataReader.GetString(2).Substring(3, 3) & GetSystemMessage(857) & SqlDataReader.GetString(2).Substring(6, 4)
                        Catch
                            DropDownItem = DropDownItem
                        End Try
                    End If
                End If

                Dim ComboValue As Long = SqlDataReader.GetValue(0)

                ComboBoxEdit1.Items.Add(New ValueDescriptionPair(ComboValue, DropDownItem))
                RepositoryItemComboBox6.Items.Add(New ValueDescriptionPair(ComboValue, DropDownItem))
                DescSearchCombo.Properties.Items.Add(New ValueDescriptionPair(ComboValue, DropDownItem))

                ' All four lists get one item per row in the same order, so an index means the
                ' same patient in each of them.
                ImagePatientLabel.Items.Add(ComboValue)

            End While

            SqlDataReader.Close()
            SqlCommand = Nothing
            DemographicsBL.Con.Close()
        Catch ex As Exception
            WriteIntoEventViewerErrorLogFile(Me, ex.StackTrace, ex.Message, True, "")
            DemographicsBL.Con.Close()
        End Try

    End Sub

#End Region

#Region "Image Navigation Events - Start"

    ''' <summary>
    ''' The connection is checked before the tree is rebuilt for the newly chosen patient.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        CheckDatabaseConnection()
        GetTreeParentNodesCategories()
    End Sub

    Private Sub DescSearchCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescSearchCombo.SelectedIndexChanged
        ' This index copy works only because both combos were filled in the same row order.
        ComboBoxEdit1.SelectedIndex = DescSearchCombo.SelectedIndex
        DescSearchCombo.Focus()
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRotate.ItemClick
        On Error Resume Next

        ImageViewer1.Rotate180()

    End Sub

    Private Sub ZoomTrackBarControl1_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ZoomTrackBarControl1.EditValueChanged
        On Error Resume Next

        ' Trackbar positions 1 to 7 map straight to viewer modes. Any other value leaves the view
        ' unchanged.
        Select Case ZoomTrackBarControl1.EditValue
            Case 1
                ImageViewer1.View = 1

            Case 2
                ImageViewer1.View = 2

            Case 3
                ImageViewer1.View = 3

            Case 4
                ImageViewer1.View = 4

            Case 5
                ImageViewer1.View = 5

            Case 6
                ImageViewer1.View = 6

            Case 7
                ImageViewer1.View = 7

        End Select

    End Sub

    Private Sub TreeList1_BeforeFocusNode(sender As System.Object, e As DevExpress.XtraTreeList.BeforeFocusNodeEventArgs) Handles TreeList1.BeforeFocusNode
        'Do not allow to select main nodes
        For i As Integer = 0 To NodesList.Length - 1
            ' IDs in NodesList cannot take focus, so their nodes can never become the current
            ' image.
            If NodesList(i) = e.Node.Id Then
                e.CanFocus = False
                Exit Sub
            End If
        Next
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeList1.DoubleClick
        'Capture mouse double click
        On Error Resume Next

        ' Level 0 nodes are categories. Only child nodes are opened.
        If TreeList1.FocusedNode.Level > 0 Then 'Must be a child item

            Me.Cursor = Cursors.WaitCursor

            On Error Resume Next

            'Get the path
            Dim ProgramOp As New clsProgramOptions

            'Retrieve Images Path
            ProgramOp.GetProgramOptions()
            ' Column 4 holds the file part that is appended to the configured images path.
            ImageVal = ProgramOp.ImagesPath & TreeList1.FocusedNode.GetValue(4)

            'Open Image in another screen
            Process.Start(ImageVal)

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles TreeList1.FocusedNodeChanged
        On Error Resume Next

        ' Only child nodes load an image. Focusing a category leaves the previous image and labels
        ' in place.
        If TreeList1.FocusedNode.Level > 0 Then 'Must be a child item

            Me.Cursor = Cursors.WaitCursor

            'Get the path
            Dim ProgramOp As New clsProgramOptions

            'Retrieve Images Path
            ProgramOp.GetProgramOptions()
            ImageVal = ProgramOp.ImagesPath & TreeList1.FocusedNode.GetValue(4)

            Dim ImageText As String, ImageDesc As String

            Dim ImageCaption As String = TreeList1.FocusedNode.GetValue(5)
            ImageText = TreeList1.FocusedNode.GetValue(3)
            ImageDesc = TreeList1.FocusedNode.GetValue(2)

            'Display Image Text
            ImageDescLabel.Text = ImageCaption
            ImageCategoryLabel.Text = ImageText
            lblTitle.Text = ImageDesc

            'Load Image 
            If ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(214468) Or ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(214461) Then
                ImageViewer1.LoadMultiPage(ImageVal, 1)
            ElseIf ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232192) Or ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232199) Then
                ' The Excel instance is shown and left open for the user. No reference to it is
                ' kept after this handler.
                Dim app As New Excel.ApplicationClass
                app.Visible = True
                Dim wb As Excel.Workbook = app.Workbooks.Open(ImageVal)
            ElseIf ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232206) Or ImageVal.Substring(Len(ImageVal) - 3, 3) = GetSystemMessage(232213) Then
                Dim app As New Word.ApplicationClass
                app.Visible = True
                Dim doc As Word.Document
                ' The interop Open method takes Object arguments by reference, so the path and
                ' every unused argument are passed as Object variables.
                Dim fn As Object = ImageVal
                Dim miss As Object = System.Reflection.Missing.Value
                doc = app.Documents.Open(fn, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss, miss)
                ImageVal = fn
            Else
                ImageViewer1.FileName = ImageVal
            End If

            ' The page counter restarts at 1 for every newly focused node. The total comes from
            ' whatever the viewer now holds.
            BarStaticItem1.Caption = 1
            BarStaticItem2.Caption = ImageViewer1.GetTotalPage

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub BarButtonItemNext_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNext.ItemClick
        ' The caption text is compared with the page count, so Next stops on the last page.
        If BarStaticItem1.Caption <> ImageViewer1.GetTotalPage Then
            Me.Cursor = Cursors.WaitCursor

            ' ImageVal must still be the file from the last focus or double-click, otherwise
            ' paging reads another file.
            ImageViewer1.LoadMultiPage(ImageVal, CInt(BarStaticItem1.Caption) + 1)

            BarStaticItem1.Caption = CInt(BarStaticItem1.Caption) + 1

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BarButtonItemFirst_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFirst.ItemClick
        Me.Cursor = Cursors.WaitCursor

        Dim ImageNumber As Short = ImageViewer1.LoadMultiPage(ImageVal, 1)
        BarStaticItem1.Caption = 1

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BarButtonItemLast_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnLast.ItemClick
        Me.Cursor = Cursors.WaitCursor

        Dim ImageNumber As Short = ImageViewer1.LoadMultiPage(ImageVal, ImageViewer1.GetTotalPage)
        ' The last-page number is taken from the total label, not asked from the viewer again.
        BarStaticItem1.Caption = BarStaticItem2.Caption

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BarButtonItemPrev_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrev.ItemClick
        ' Prev does nothing on page 1.
        If BarStaticItem1.Caption <> 1.0 Then
            Me.Cursor = Cursors.WaitCursor

            Dim ImageNumber As Short = ImageViewer1.LoadMultiPage(ImageVal, CInt(BarStaticItem1.Caption) - 1)

            BarStaticItem1.Caption = CInt(BarStaticItem1.Caption) - 1

            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BarButtonItemZoomIn_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomIn.ItemClick
        ImageViewer1.ZoomIn()
    End Sub

    Private Sub BarButtonItemZoomOut_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnZoomOut.ItemClick
        ImageViewer1.ZoomOut()
    End Sub

    Private Sub BarButtonItemPercentSize_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFitToPage.ItemClick
        ImageViewer1.View = 10
    End Sub

    Private Sub BarButtonItemWinSize_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnFitToWindow.ItemClick
        ImageViewer1.View = 11
    End Sub

    Private Sub BarButtonItemPrint_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ImageViewer1.PrintImage(True)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles btnExportAction.Click
        Try
            'Check if export to is selected
            If ComboValidation.CheckEmptyCombo(ExportFormatCombo, GetSystemMessage(232220)) = False Then Exit Sub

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
            Dim SaveImage As Object = ImageViewer1.Save(sDirectory, ExportFormatCombo.EditValue)


            ' The viewer reports success as 1. Any other return shows the warning.
            If SaveImage = 1 Then
                ShowStatusTextOnViewer(GetSystemMessage(41343))
            Else
                MsgBox(GetSystemMessage(232401), MsgBoxStyle.Exclamation, GetSystemMessage(76042))
            End If


        Catch ex As Exception
            'problem in saving the file
        End Try
    End Sub

    Private Sub ToolStripMenuCopyToClip_Click(sender As System.Object, e As System.EventArgs) Handles btnCopyToClipboard.Click
        'Copy to Clipboard
        Dim CheckImage As Object = ImageViewer1.FileName

        ' With no file loaded, nothing is copied and no message is shown.
        If CheckImage = Nothing Then
        Else
            ImageViewer1.Copy2Clipboard()
            MsgBox(GetSystemMessage(232518))
        End If

    End Sub

    Private Sub SelectImageCategoriesFromViewer(sender As System.Object, e As System.EventArgs) Handles btnSelectImageCategory.Click
        Try

            Dim SelectedNodeID As Integer = TreeList1.FocusedNode.GetValue(1)

            ' A value of 0 in column 1 gives nothing to look up, so the search screen is not
            ' opened.
            If SelectedNodeID = 0 Then
                Exit Sub
            End If

            Dim CurrentImage As New clsImages
            CurrentImage.GetImageInfo(SelectedNodeID)

            'Update Image Labels
            frmSearch.cbImageCategory.Text = CurrentImage.CategoryName
            frmSearch.txtCategoryID.Text = SelectedNodeID
            frmSearch.txtTitle.Text = CurrentImage.ImageName
            frmSearch.txtDescription.Text = CurrentImage.Description
            frmSearch.txtImagePatientID.Text = CurrentImage.PatientId
            frmSearch.txtPath.Text = CurrentImage.Path

            'Show Info
            frmSearch.Show()

            'Select the Image Category
            Dim ImageLoopVar As Integer

            ' The category is selected after Show by matching display text. The first item with
            ' that text wins.
            For ImageLoopVar = 0 To frmSearch.cbImageCategory.Properties.Items.Count - 1
                If frmSearch.cbImageCategory.Properties.Items(ImageLoopVar).ToString = CurrentImage.CategoryName Then
                    frmSearch.cbImageCategory.SelectedIndex = ImageLoopVar
                    Exit For
                End If
            Next


        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
