' Lets a user choose a patient and a category, then saves the pages held by the scanner control
' scnDocs as a TIF, PDF/A, DOCX or other-format file, and records that file's relative path
' through the AddImagePath stored procedure. The save click reads both lists, numbers the image
' from the Images row count and creates the patient's folder. For a PDF it sets the metadata and
' the optional stamp before writing the file, then stores the path and an audit entry and clears
' the pages. The two fill methods load the Combo_Item lists that the save reads. Every database
' method opens the shared gConnection only if it is closed and closes it when done, even if it was
' open before.
Imports System.IO
Imports System.IO.Directory
Imports System.Text


Partial Public Class frmScanDocs
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Root folder put in front of the patient folder when writing the file; the database gets only
    ''' the part after it.
    ''' </summary>
    Dim gstrClientPath As String

    ' Labels and file parts of a saved scan: the file is <department path><image id>.<extension>.
    Private Const gstrPatientCaption As String = "Patient"
    Private Const strATT_CATEGORY_FILECAB As String = "Category"
    Private Const strATT_SCAN_EXTENSION As String = "."
    Private Const strATT_SCAN_EXTENSION_TIF As String = "tif"
    Private Const strATT_SCAN_EXTENSION_PDFA As String = "pdf"
    Private Const strATT_SCAN_EXTENSION_DOCX As String = "docx"
    ' Parameters of AddImagePath.
    Private Const strFLD_PATIENTID As String = "@PatientID"
    Private Const strFLD_DEPARTMENTID As String = "@DepartmentID"
    Private Const strFLD_DESCRIPTION As String = "@Description"
    Private Const strFLD_ENTEREDBY As String = "@EnteredBy"
    Private Const strFLD_PATHNAME As String = "@PathName"
    Private Const strFLD_DOCUMENTDESCRIPTION As String = "@DocumentDescription"

    ''' <summary>
    ''' The id of the item chosen in the list, or 0 after telling the user to choose one.
    ''' </summary>
    Private Function ReturnPatientIDFrompatient(ByVal cbo As ComboBox, ByVal Caption As String) As Long
        ' A result of 0 means there is no selection and makes the caller stop. An item whose
        ' Item_Value is 0 gives the same result.
        If cbo.SelectedItem Is Nothing Then
            MsgBox("Please select a " & Caption & ".", MsgBoxStyle.Exclamation, Me.Text)
            Return 0
        End If
        Return CType(cbo.SelectedItem, Combo_Item).Item_Value
    End Function

    ''' <summary>
    ''' Does the same check as ReturnPatientIDFrompatient, but for a DevExpress ComboBoxEdit; the
    ''' save uses it for the category list.
    ''' </summary>
    Private Function IsProperty(ByVal cbo As DevExpress.XtraEditors.ComboBoxEdit, ByVal Caption As String) As Long
        If cbo.SelectedItem Is Nothing Then
            MsgBox("Please select a " & Caption & ".", MsgBoxStyle.Exclamation, Me.Text)
            Return 0
        End If
        Return CType(cbo.SelectedItem, Combo_Item).Item_Value
    End Function

    ''' <summary>
    ''' A number for the new image file: one more than the images saved so far.
    ''' </summary>
    Private Function GetTempImgID() As Integer
        ' For example, 41 rows in Images gives image number 42. The Finally block closes the
        ' connection whether or not the query succeeds.
        Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM Images", gConnection)
        Try
            If gConnection.State = ConnectionState.Closed Then gConnection.Open()
            Return CInt(cmd.ExecuteScalar()) + 1
        Finally
            gConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' The patient's folder under the images path, relative to it, ending in a separator.
    ''' </summary>
    Private Function GetDepartmentPath(ByVal PatientId As Integer) As String
        ' For example, patient 1234 gives "1234\" on Windows, so the image number can be appended
        ' directly.
        Return CStr(PatientId) & Path.DirectorySeparatorChar
    End Function

    ''' <summary>
    ''' CreateDirectory creates any missing folders and does nothing if the folder already exists.
    ''' Only a failure, such as a bad path or no rights, shows the message and returns False.
    ''' </summary>
    Private Function ImagePathExists(ByVal FolderPath As String) As Boolean
        Try
            Directory.CreateDirectory(FolderPath)
            Return True
        Catch ex As Exception
            MsgBox("The images folder " & FolderPath & " cannot be used: " & ex.Message, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End Try
    End Function
    Friend WithEvents cmb_Physicians As System.Windows.Forms.ComboBox
    Friend WithEvents ckbDownScale As System.Windows.Forms.CheckBox
    Friend WithEvents txtSDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmbSCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmbsearchName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbScanForm As DevExpress.XtraEditors.ComboBoxEdit

#Region "View Button Clicks"

    ''' <summary>
    ''' Setting trkZoom also raises its EditValueChanged handler, which sets view 6 again and resets
    ''' FileLeft.
    ''' </summary>
    Private Sub btnView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnView.ItemClick
        scnDocs.View = 6
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 6
    End Sub

    Private Sub BtnPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnPreview.ItemClick
        scnDocs.View = 7
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 7
    End Sub

    Private Sub Button15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Button15.ItemClick
        scnDocs.View = 9
    End Sub

    Private Sub btnWidth_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWidth.ItemClick
        scnDocs.View = 10
    End Sub

#End Region

#Region "Trackbar and Zoom Events"
    ''' <summary>
    ''' Only values 1 to 7 change the view; any other value leaves it unchanged, but FileLeft is
    ''' still reset. On Error Resume Next skips any error raised here.
    ''' </summary>
    Private Sub ztb_SDocs_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trkZoom.EditValueChanged
        On Error Resume Next
        Select Case trkZoom.EditValue
            Case 1
                scnDocs.View = 1
            Case 2
                scnDocs.View = 2
            Case 3
                scnDocs.View = 3
            Case 4
                scnDocs.View = 4
            Case 5
                scnDocs.View = 5
            Case 6
                scnDocs.View = 6
            Case 7
                scnDocs.View = 7
        End Select
        scnDocs.FileLeft = 0
    End Sub
#End Region

#Region "Save Document Function and button click"

    Private Sub btnSaveDoc_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barSaveAsItem.ItemClick
        ' The patient is checked first, then the category. Each check shows its own message and
        ' ends the save before any number is taken or any folder is created.
        If ReturnPatientIDFrompatient(cmb_Physicians, gstrPatientCaption) = 0 Then Exit Sub
        If IsProperty(cmbSCategory, strATT_CATEGORY_FILECAB) = 0 Then Exit Sub

        Dim iImgID As Integer
        Dim iDeptID As Integer
        Dim iPatientID As Integer
        Dim strFileName As String
        Dim strFileName2 As String
        Dim strImagePaths As String
        Dim strFileExtension As String
        iDeptID = CType(cmbSCategory.SelectedItem, Combo_Item).Item_Value
        iPatientID = CType(cmb_Physicians.SelectedItem, Combo_Item).Item_Value
        ' This format value picks the save branch below and becomes the file extension.
        strFileExtension = cmbScanForm.EditValue
        iImgID = GetTempImgID()
        ' For patient 1234, image 42 and "pdf", this gives "1234\42.pdf", the relative path stored
        ' in the database. strFileName2 adds the client root in front, and strFileName leaves out
        ' the extension because the generic Save receives the format separately.
        strImagePaths = GetDepartmentPath(iPatientID) & iImgID & strATT_SCAN_EXTENSION & strFileExtension

        strFileName2 = gstrClientPath & GetDepartmentPath(iPatientID) & iImgID & strATT_SCAN_EXTENSION & strFileExtension
        strFileName = gstrClientPath & GetDepartmentPath(iPatientID) & iImgID
        If Not ImagePathExists(gstrClientPath & GetDepartmentPath(iPatientID)) Then
            Exit Sub
        End If

        scnDocs.View = 5
        Dim SaveTiff As Integer
        If cmbScanForm.EditValue = strATT_SCAN_EXTENSION_TIF Then
            ' The compression comes from the list index, so the order of the cboTIFCompression items must
            ' match the scanner's compression values.
            scnDocs.TIFCompression = cboTIFCompression.SelectedIndex
            SaveTiff = scnDocs.SaveAllPage2TIF(strFileName2, True, 1)

        ElseIf cmbScanForm.EditValue = strATT_SCAN_EXTENSION_PDFA Then
            scnDocs.TIFCompression = cboTIFCompression.SelectedIndex

            ' Metadata and the PDF/A flag must be set before the optional stamp and before
            ' SaveAllPage2PDF writes the file.
            PdfSecureSetting()
            If Me.chkAnnotationAdd.Checked Then AddPDFAnnotation()

            scnDocs.PDFUseJPEGCompression = False
            SaveTiff = scnDocs.SaveAllPage2PDF(strFileName2, True, 1)

        ElseIf cmbScanForm.EditValue = strATT_SCAN_EXTENSION_DOCX Then
            ' CBool of a CheckState is False only for Unchecked. The format handler disables and
            ' unchecks ckbDownScale for DOCX, so this argument is False unless the box is changed
            ' in code.
            SaveTiff = scnDocs.SaveAllPage2Docx(strFileName2, CBool(Me.ckbDownScale.CheckState), 1)

        Else
            ' Any other format value goes to Save with the extension-less name and the format
            ' value itself.
            SaveTiff = scnDocs.Save(strFileName, cmbScanForm.EditValue)
        End If
        ' Any nonzero return from the save call counts as success.
        If SaveTiff Then
            ' SaveImagePathToDatabase returns a Boolean; False compares equal to 0. In that case
            ' the file stays on disk and the pages stay loaded.
            If SaveImagePathToDatabase(strImagePaths) = 0 Then
                Dim SavePath As MsgBoxResult = MsgBox("The path to the images could not be saved to the database.  Make sure that the " & vbCrLf & _
                          "file permissions at the images folder location on the server (shared folder drive) are read/write/modify " & vbCrLf & _
                          "otherwise the images may not display in the patient chart.", MsgBoxStyle.Exclamation, "Patient Images")
                Exit Sub
            End If

            ' The audit entry is written only after both the file and its path are stored. After
            ' that the scanned pages are removed from the control.
            InsertAudit(Me.Text, "Saving Scanned Image", iPatientID)
            'DELETE All Pages....since we just saved them.
            Dim DeleteAllPages As Boolean = scnDocs.DeleteAllPages()
        Else
            ' When the file save fails, this same message is shown, nothing is written to the
            ' database, and the pages stay loaded so the save can be tried again.
            Dim SavePath As MsgBoxResult = MsgBox("The path to the images could not be saved to the database.  Make sure that the " & vbCrLf & _
                              "file permissions at the images folder location on the server (shared folder drive) are read/write/modify " & vbCrLf & _
                              "otherwise the images may not display in the patient chart.", MsgBoxStyle.Exclamation, "Patient Images")


        End If
    End Sub

    ''' <summary>
    ''' Reads the patient and category again from the lists rather than taking them as arguments.
    ''' The result is True unless an exception occurs; in that case it closes the connection, sends
    ''' the error report and returns False.
    ''' </summary>
    Public Function SaveImagePathToDatabase(ByVal strPath As String) As Boolean
        Dim Result As Boolean = True
        Try
            Dim X As SqlClient.SqlCommand
            Dim iDepID As Integer
            Dim iPatID As Integer
            Dim strDesc As String
            Dim strTitle As String
            Dim SQL As String
            iDepID = CType(cmbSCategory.SelectedItem, Combo_Item).Item_Value
            iPatID = CType(cmb_Physicians.SelectedItem, Combo_Item).Item_Value
            ' The text is trimmed before being sent as the description; the title field is handled
            ' the same way on the next line.
            strDesc = "" & Trim(txtSDesc.Text)
            strTitle = "" & Trim(txtSFileName.Text)

            SQL = "AddImagePath"

            X = New SqlClient.SqlCommand(SQL, gConnection)
            X.CommandType = CommandType.StoredProcedure
            X.Parameters.AddWithValue(strFLD_PATIENTID, iPatID)
            X.Parameters.AddWithValue(strFLD_DEPARTMENTID, iDepID)
            X.Parameters.AddWithValue(strFLD_DESCRIPTION, strDesc)
            X.Parameters.AddWithValue(strFLD_ENTEREDBY, gUserName)
            X.Parameters.AddWithValue(strFLD_PATHNAME, strPath)
            X.Parameters.AddWithValue(strFLD_DOCUMENTDESCRIPTION, strTitle)
            ' The connection is opened only if it is closed, but it is always closed afterwards.
            If gConnection.State = ConnectionState.Closed Then X.Connection.Open()
            Dim RowOK As Integer = X.ExecuteNonQuery()
            gConnection.Close()
        Catch ex As Exception
            Result = False
            gConnection.Close()
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Draws the stamp text from the program options onto the PDF in red Arial Narrow at size 12.
    ''' The alignment comes from cboAnnotationAlign, so an item must be selected there or reading
    ''' Item_Value fails.
    ''' </summary>
    Public Sub AddPDFAnnotation()
        Dim Opt As clsProgramOptions
        Opt = New clsProgramOptions
        Opt.GetProgramOptions()
        Dim strStamp As String = Opt.ScannerAnnotation
        scnDocs.PDFInitAnnotation()
        'here we need to embed the font
        Dim FullFontName As Long = scnDocs.PDFAddFont("Arial Narrow", True, True)
        Dim IsEmbedded As Boolean = scnDocs.PDFEmbedFont(FullFontName)
        'Set the font's color
        scnDocs.PDFSetTextColor(255, 0, 0)
        ' Draw the annotation with an embedded font
        Dim Drawnow As Boolean = scnDocs.PDFDrawTextAlign(0, 0, 10, strStamp, FullFontName, 12, CType(cboAnnotationAlign.SelectedItem, Combo_Item).Item_Value)
    End Sub

    ''' <summary>
    ''' Fills the PDF metadata from the values saved in frmPDFProperties. The indexes map as 0
    ''' author, 1 creator, 2 producer, 3 title and 4 subject. The keyword is always the category. An
    ''' empty title becomes the patient's full name, the category and today's date, separated by
    ''' spaces.
    ''' </summary>
    Public Sub PdfSecureSetting()
        Dim iPatId As Integer
        iPatId = CType(cmb_Physicians.SelectedItem, Combo_Item).Item_Value

        Dim PatInf As clsPatient
        PatInf = New clsPatient
        PatInf.GetPatientInformation(iPatId)

        ' The properties set in frmPDFProperties; an empty author, title or subject gives the
        ' practice's or the document's own.
        Dim PdfProperties() As String = frmPDFProperties.ReadPdfProperties()
        ' IIf evaluates both branches, so the caption is read even when a stored author exists.
        scnDocs.PDFAuthor = IIf(PdfProperties(0) = "", frmMain.barheaderAssign.Caption, PdfProperties(0))
        scnDocs.PDFCreator = PdfProperties(1)
        scnDocs.PDFKeyword = cmbSCategory.EditValue.ToString
        scnDocs.PDFProducer = PdfProperties(2)
        scnDocs.PDFTitle = IIf(PdfProperties(3) = "", "" & PatInf.FullName & " " & cmbSCategory.EditValue.ToString & " " & Today.Date, PdfProperties(3))
        scnDocs.PDFSubject = IIf(PdfProperties(4) = "", cmbSCategory.EditValue.ToString, PdfProperties(4))
        scnDocs.PDFOutputPDFA = True
    End Sub

#End Region

    ''' <summary>
    ''' TIF and PDF enable compression and down-scaling and check the down-scale box, but only PDF
    ''' enables the stamp options. Every other format disables all of them and unchecks
    ''' down-scaling.
    ''' </summary>
    Private Sub cmbScanForm_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbScanForm.EditValueChanged

        If cmbScanForm.EditValue = strATT_SCAN_EXTENSION_TIF Then
            cboTIFCompression.Enabled = True
            ckbDownScale.Enabled = True
            ckbDownScale.CheckState = CheckState.Checked
            chkAnnotationAdd.Enabled = False
            cboAnnotationAlign.Enabled = False
        ElseIf cmbScanForm.EditValue = strATT_SCAN_EXTENSION_PDFA Then
            cboTIFCompression.Enabled = True
            ckbDownScale.Enabled = True
            ckbDownScale.CheckState = CheckState.Checked
            chkAnnotationAdd.Enabled = True
            cboAnnotationAlign.Enabled = True

        Else
            cboTIFCompression.Enabled = False
            ckbDownScale.Enabled = False
            ckbDownScale.CheckState = CheckState.Unchecked
            cboAnnotationAlign.Enabled = False
            chkAnnotationAdd.Enabled = False


        End If
    End Sub

    ''' <summary>
    ''' The three rotation buttons each turn the displayed image by a fixed angle.
    ''' </summary>
    Private Sub Button14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        scnDocs.Rotate90()
    End Sub

    Private Sub Button13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Button13.ItemClick
        scnDocs.Rotate180()
    End Sub

    Private Sub Button12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        scnDocs.Rotate270()
    End Sub

    ''' <summary>
    ''' Both lists are cleared and refilled from the same rows, so cmbsearchName holds only the ids,
    ''' in the same order as the named items in cmb_Physicians. A row with a null name is still
    ''' added, with empty text.
    ''' </summary>
    Public Sub FillPatientComboBox()
        Try
            Dim strSQL As String = "GetPatients"
            Dim strFullName As String = ""
            Dim X As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, gConnection)
            Dim lngPID As Long
            Dim dr As SqlClient.SqlDataReader
            cmb_Physicians.Items.Clear()
            cmbsearchName.Items.Clear()
            X.CommandType = CommandType.StoredProcedure
            If gConnection.State = ConnectionState.Closed Then X.Connection.Open()
            dr = X.ExecuteReader
            While dr.Read()
                Dim strPName As String = ""
                If Not dr.IsDBNull(1) Then
                    strPName = "" & dr.GetString(1)
                    ' The name is padded to 25 characters so the column 2 text lines up.
                    strPName = strPName.PadRight(25)
                    If Not dr.IsDBNull(2) Then
                        Try
                            ' The first ten characters of column 2 are grouped 3-3-4, so
                            ' "0123456789" becomes "012-345-6789". A value shorter than ten
                            ' characters makes Substring throw, and the name is then kept without
                            ' it.
                            strPName = strPName & dr.GetString(2).Substring(0, 3) & "-" & dr.GetString(2).Substring(3, 3) & "-" & dr.GetString(2).Substring(6, 4)
                        Catch
                            strPName = strPName
                        End Try
                    End If
                End If
                ' Column 0 must convert to Long, or the exception ends the whole fill and the
                ' lists stay partly filled.
                lngPID = CType(dr.GetValue(0), Long)
                cmb_Physicians.Items.Add(New Combo_Item(lngPID, strPName))
                cmbsearchName.Items.Add(lngPID)
            End While
            dr.Close()
            X = Nothing
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the categories as id and name pairs; rows with a null id are skipped. The category id
    ''' is the value the save sends as the department id.
    ''' </summary>
    Public Sub FillCategoryComboBox()
        Try
            Dim strSQL As String = "GetScanningCategory"
            Dim strFullName As String = ""
            Dim X As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, gConnection)
            Dim lngPID As Long
            Dim dr As SqlClient.SqlDataReader
            cmbSCategory.Properties.Items.Clear()
            X.CommandType = CommandType.Text
            If gConnection.State = ConnectionState.Closed Then X.Connection.Open()
            dr = X.ExecuteReader
            While dr.Read()
                Dim strPDepName As String = ""
                If Not dr.IsDBNull(0) Then
                    lngPID = CType(dr.GetValue(0), Long)
                    strPDepName = dr.GetString(1)
                    cmbSCategory.Properties.Items.Add(New Combo_Item(lngPID, strPDepName))
                End If
            End While
            dr.Close()
            X = Nothing
            gConnection.Close()
        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            gConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows the selected patient's id. No Handles clause is attached, and reading Item_Value fails
    ''' if no patient is selected.
    ''' </summary>
    Private Sub cmbScanTo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(CType(cmb_Physicians.SelectedItem, Combo_Item).Item_Value)
    End Sub

End Class
