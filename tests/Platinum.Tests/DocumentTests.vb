Imports System.IO
Imports A.modGeneral
Imports A.Basic_Validation_Module

' Scanned documents through their forms on the SQL Server stand-in: files under the images path, rows in Images.
Public Class DocumentTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' Files an image of a new patient under a new category and opens the viewer on it as the program does.
    Private Function ViewerOnFiledImage(folder As String) As Platinum.frmViewer
        ' The options table's images path is set to the temp folder, so the viewer looks for files
        ' under it.
        Sql("UPDATE tblProgramOptions SET ImagesPath = @p0", folder)
        Dim pid = CInt(Sql("INSERT INTO Patient (LastName, FirstName) VALUES ('Lee', 'Bo'); SELECT SCOPE_IDENTITY()"))
        Dim cat = CInt(Sql("INSERT INTO ImagesCategory (ImagesCategoryName) VALUES ('X-rays'); SELECT SCOPE_IDENTITY()"))
        Directory.CreateDirectory(folder & pid)
        ' A blank 40 by 20 image saved as folder/pid/9.png; only the part after the folder,
        ' pid/9.png, is filed in the database.
        Using b As New Drawing.Bitmap(40, 20) : b.Save(folder & pid & "/9.png") : End Using
        ' The stored procedure files the image row; its last argument is the text the viewer later
        ' shows as the title.
        Sql("EXEC AddImagePath @p0, @p1, 'Chest', 'Admin', @p2, 'Chest X-ray'", pid, cat, pid & "/9.png")
        Dim f = Global.Platinum.My.MyProject.Forms.frmViewer
        Answered(Sub() f.Show())
        ' The patient list's look-up is hidden: the patient is put in as it would.
        f.cboPatient.Items.Add(New Combo_Item(pid, "Lee, Bo"))
        ' Picking the patient fills the image tree without any message box.
        Assert.Empty(Answered(Sub() f.cboPatient.SelectedIndex = 0))
        Assert.Equal("X-rays", f.treeImage.Nodes(0).Text)
        ' The category node's first child keeps a tree node in its Tag, and focusing that node is
        ' what loads the image into the viewer.
        f.treeImage.FocusedNode = CType(f.treeImage.Nodes(0).Nodes(0).Tag, DevExpress.XtraTreeList.Nodes.TreeListNode)
        Return f
    End Function

    <Fact>
    Public Sub FiledDocumentIsListedUnderItsCategoryAndShown()
        Dim folder = Path.Combine(Path.GetTempPath(), "view-" & Guid.NewGuid().ToString("N")) & "/"
        Dim f = ViewerOnFiledImage(folder)
        ' The viewer joins the images path and the stored relative path into one full file name.
        Assert.StartsWith(folder, f.AxImageViewer1.FileName)
        Assert.EndsWith("/9.png", f.AxImageViewer1.FileName)
        Assert.Equal(1, f.AxImageViewer1.GetTotalPage())
        Assert.Equal("Chest X-ray", f.lblTitle.Text)
        f.Close()
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub ImageInfoIsEditedThenTheImageDeleted()
        Dim folder = Path.Combine(Path.GetTempPath(), "edit-" & Guid.NewGuid().ToString("N")) & "/"
        Dim f = ViewerOnFiledImage(folder)
        ' Column 1 of the focused node holds the image id, read before the tree is rebuilt by the
        ' edit.
        Dim id = f.treeImage.FocusedNode.GetValue(1)
        ' The image's details are read through a hidden look-up: the form opens with its id alone.
        Answered(Sub() f.EditImageNameDescriptionToolStripMenuItem.PerformClick())
        Dim ed = Global.Platinum.My.MyProject.Forms.frmEditImageInfo
        ed.txtImageName.Text = "Chest, side"
        ed.txtRemarks.Text = "Left lung"
        ' The last category is picked, which is the one made for this image.
        ed.cboCategory.SelectedIndex = ed.cboCategory.Properties.Items.Count - 1
        Assert.Single(Answered(Sub() ed.btnUpdate.PerformClick()))
        Assert.Equal("Chest, side|Left lung", Sql("SELECT ImagesName + '|' + ImagesRemarks FROM Images WHERE ImagesId = @p0", id))
        ' The rebuilt tree shows the new remarks at the start of the image node's text.
        Assert.StartsWith("Left lung", f.treeImage.Nodes(0).Nodes(0).Text)

        ' The tree was rebuilt by the edit, so the image node is focused again before the delete.
        f.treeImage.FocusedNode = CType(f.treeImage.Nodes(0).Nodes(0).Tag, DevExpress.XtraTreeList.Nodes.TreeListNode)
        Answered(Sub() f.EditImageNameDescriptionToolStripMenuItem.PerformClick())
        ' The delete shows two boxes, a confirmation answered "Yes" and one more after it.
        Assert.Equal(2, Answered(Sub() Global.Platinum.My.MyProject.Forms.frmEditImageInfo.btnDelete.PerformClick(), "Yes").Count)
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Images WHERE ImagesId = @p0", id)))
        ' With its only image gone, the tree has no nodes left, not even the category.
        Assert.Equal(0, f.treeImage.Nodes.Count)
        f.Close()
        Directory.Delete(folder, True)
    End Sub

    ' Runs the step, typing the text into the input box it opens and pressing OK; other boxes are closed. Returns their captions.
    Private Shared Function Typed(stepToRun As Action, text As String) As List(Of String)
        ' Captions of every box met, in the order they were handled.
        Dim captions As New List(Of String)
        ' A form timer ticks on the UI thread while the step's modal loop runs, so it can reach
        ' the boxes the step opens and is waiting on.
        Dim t As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Only visible modal forms are handled; the list is copied first
                               ' because closing a form changes OpenForms.
                               For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                   captions.Add(f.Text)
                                   Dim box = f.Controls.OfType(Of Windows.Forms.TextBox).FirstOrDefault()
                                   ' A box with no text box is closed unanswered; one with a text
                                   ' box gets the text and its OK button pressed, and First throws
                                   ' if that button is missing.
                                   If box Is Nothing Then f.Close() : Continue For
                                   box.Text = text
                                   f.Controls.OfType(Of Windows.Forms.Button).First(Function(b) b.Text = "OK").PerformClick()
                               Next
                           End Sub
        t.Start()
        stepToRun()
        ' The timer is stopped once the step returns, so it touches no form opened later.
        t.Stop()
        Return captions
    End Function

    <Fact>
    Public Sub ScanAnnotationIsStored()
        ' Clearing the default instance makes the next read of My.Forms build a fresh main window.
        Global.Platinum.My.MyProject.Forms.frmMain = Nothing
        Dim main = Global.Platinum.My.MyProject.Forms.frmMain
        ' Two boxes are met: the input box for the annotation, then the program's own message.
        Assert.Equal({"User Defined Image Categories", "Platinum"}, Typed(Sub() main.mnuAnnotation.PerformClick(), "Copy - Rowe clinic"))
        Dim options As New Platinum.clsProgramOptions
        ' The options are read back from the database, so the check covers what was stored, not
        ' what the form holds.
        options.GetProgramOptions()
        Assert.Equal("Copy - Rowe clinic", options.ScannerAnnotation)
    End Sub
End Class
