Imports System.IO
Imports System.IO.Directory
Imports System.Text


Partial Public Class frmScanDocs
    Inherits DevExpress.XtraEditors.XtraForm

    Dim gstrClientPath As String
    Friend WithEvents ztb_SDocs As DevExpress.XtraEditors.ZoomTrackBarControl
    Friend WithEvents cmb_Physicians As System.Windows.Forms.ComboBox
    Friend WithEvents ckNoAnnotation As System.Windows.Forms.CheckBox
    Friend WithEvents ckbDownScale As System.Windows.Forms.CheckBox
    Friend WithEvents mo_Scanner As AxSCANNERLib.AxScanner
    Friend WithEvents cbo_AnnoPosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSDesc As System.Windows.Forms.TextBox
    Friend WithEvents cmbSCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtSFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmbsearchName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbScanTo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbScanForm As DevExpress.XtraEditors.ComboBoxEdit

#Region "View Button Clicks"

    Private Sub btnView_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnView.ItemClick
        mo_Scanner.View = 6
        mo_Scanner.FileLeft = 0
        ztb_SDocs.EditValue = 6
    End Sub

    Private Sub BtnPreview_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnPreview.ItemClick
        mo_Scanner.View = 7
        mo_Scanner.FileLeft = 0
        ztb_SDocs.EditValue = 7
    End Sub

    Private Sub Button15_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Button15.ItemClick
        mo_Scanner.View = 9
    End Sub

    Private Sub btnWidth_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnWidth.ItemClick
        mo_Scanner.View = 10
    End Sub

#End Region

#Region "Trackbar and Zoom Events"
    Private Sub ztb_SDocs_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Only values 1 to 7 change View. Other values leave it as it is, but FileLeft is still
        ' reset.
        Select Case ztb_SDocs.EditValue
            Case 1
                mo_Scanner.View = 1
            Case 2
                mo_Scanner.View = 2
            Case 3
                mo_Scanner.View = 3
            Case 4
                mo_Scanner.View = 4
            Case 5
                mo_Scanner.View = 5
            Case 6
                mo_Scanner.View = 6
            Case 7
                mo_Scanner.View = 7
        End Select
        mo_Scanner.FileLeft = 0
    End Sub
#End Region

#Region "Save Document Function and button click"

    Private Sub btnSaveDoc_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both checks must pass before the casts below, which read SelectedItem from these combos
        ' and fail when nothing is selected.
        If ReturnPatientIDFrompatient(cmb_Physicians, gstrPatientCaption) = 0 Then Exit Sub
        If IsProperty(cmbSCategory, strATT_CATEGORY_FILECAB) = 0 Then Exit Sub

        Dim iImgID As Integer
        Dim iDeptID As Integer
        Dim iPatientID As Integer
        Dim strFileName As String
        Dim strFileName2 As String
        Dim strImagePaths As String
        Dim strFileExtension As String
        iDeptID = CType(cmbSCategory.SelectedItem, clsComboData).ItemID
        iPatientID = CType(cmb_Physicians.SelectedItem, clsComboData).ItemID
        strFileExtension = cmbScanForm.EditValue
        iImgID = GetTempImgID()
        ' The database gets this path without gstrClientPath, while the file is written to the
        ' full path below. Both are the department path, then iImgID, then strATT_SCAN_EXTENSION,
        ' then the chosen format, so for iImgID 57 both end in 57 & strATT_SCAN_EXTENSION &
        ' format.
        strImagePaths = GetDepartmentPath(iPatientID) & iImgID & strATT_SCAN_EXTENSION & strFileExtension

        strFileName2 = gstrClientPath & GetDepartmentPath(iPatientID) & iImgID & strATT_SCAN_EXTENSION & strFileExtension
        ' This name has no extension because the fallback Save call passes the format as its own
        ' argument.
        strFileName = gstrClientPath & GetDepartmentPath(iPatientID) & iImgID
        ' If the folder check fails, nothing is written to disk or to the database.
        If Not ImagePathExists(gstrClientPath & GetDepartmentPath(iPatientID)) Then
            Exit Sub
        End If

        mo_Scanner.View = 5
        Dim SaveTiff As Integer
        If cmbScanForm.EditValue = strATT_SCAN_EXTENSION_TIF Then
            ' The compression comes from the list index, so the order of the cmbScanTo items must
            ' match the scanner's compression values.
            mo_Scanner.TIFCompression = cmbScanTo.SelectedIndex
            SaveTiff = mo_Scanner.SaveAllPage2TIF(strFileName2, True, 1)

        ElseIf cmbScanForm.EditValue = strATT_SCAN_EXTENSION_PDFA Then
            mo_Scanner.TIFCompression = cmbScanTo.SelectedIndex

            ' Metadata and the annotation are set before SaveAllPage2PDF so they go into the file
            ' it writes.
            PdfSecureSetting()
            ' The annotation is added when this box is checked.
            If Me.ckNoAnnotation.Checked Then AddPDFAnnotation()

            mo_Scanner.PDFUseJPEGCompression = False
            SaveTiff = mo_Scanner.SaveAllPage2PDF(strFileName2, True, 1)

        ElseIf cmbScanForm.EditValue = strATT_SCAN_EXTENSION_DOCX Then
            ' Checked and Indeterminate both convert to True here. For this format the box is
            ' unchecked and disabled, so it passes False.
            SaveTiff = mo_Scanner.SaveAllPage2Docx(strFileName2, CBool(Me.ckbDownScale.CheckState), 1)

        Else
            SaveTiff = mo_Scanner.Save(strFileName, cmbScanForm.EditValue)
        End If
        ' Any non-zero return counts as a successful save.
        If SaveTiff Then
            ' The file is already on disk at this point. Returning here leaves the pages loaded,
            ' so the save can be repeated.
            If SaveImagePathToDatabase(strImagePaths) = 0 Then
                Dim SavePath As MsgBoxResult = MsgBox("The path to the images could not be saved to the database.  Make sure that the " & vbCrLf & _
                          "file permissions at the images folder location on the server (shared folder drive) are read/write/modify " & vbCrLf & _
                          "otherwise the images may not display in the patient chart.", MsgBoxStyle.Exclamation, "Patient Images")
                Exit Sub
            End If

            UpdateRecord("Saving Scanned Image")
            'DELETE All Pages....since we just saved them.
            Dim DeleteAllPages As Boolean = mo_Scanner.DeleteAllPages()
        Else
            Dim SavePath As MsgBoxResult = MsgBox("The path to the images could not be saved to the database.  Make sure that the " & vbCrLf & _
                              "file permissions at the images folder location on the server (shared folder drive) are read/write/modify " & vbCrLf & _
                              "otherwise the images may not display in the patient chart.", MsgBoxStyle.Exclamation, "Patient Images")


        End If
    End Sub

    Public Function SaveImagePathToDatabase(ByVal strPath As String) As Boolean
        ' Only an exception makes this False. The row count from ExecuteNonQuery is not checked.
        Dim Result As Boolean = True
        Try
            Dim X As SqlClient.SqlCommand
            Dim iDepID As Integer
            Dim iPatID As Integer
            Dim strDesc As String
            Dim strTitle As String
            Dim SQL As String
            iDepID = CType(cmbSCategory.SelectedItem, clsComboData).ItemID
            iPatID = CType(cmb_Physicians.SelectedItem, clsComboData).ItemID
            strDesc = "" & Trim(txtSDesc.Text)
            strTitle = "" & Trim(txtSFileName.Text)

            SQL = "AddImagePath"

            X = New SqlClient.SqlCommand(SQL, gSQLConn)
            X.Parameters.AddWithValue(strFLD_PATIENTID, iPatID)
            X.Parameters.AddWithValue(strFLD_DEPARTMENTID, iDepID)
            X.Parameters.AddWithValue(strFLD_DESCRIPTION, strDesc)
            X.Parameters.AddWithValue(strFLD_ENTEREDBY, gUserName)
            X.Parameters.AddWithValue(strFLD_PATHNAME, strPath)
            X.Parameters.AddWithValue(strFLD_DOCUMENTDESCRIPTION, strTitle)
            ' The shared connection is opened only if it is closed. It is closed afterwards on
            ' both paths, even if it was open on entry.
            If gSQLConn.State = ConnectionState.Closed Then X.Connection.Open()
            Dim RowOK As Integer = X.ExecuteNonQuery()
            gSQLConn.Close()
        Catch ex As Exception
            Result = False
            gSQLConn.Close()
            ShowErrors(Me, ex.StackTrace, ex.Message, True, "")
        End Try
        Return Result
    End Function

    Public Sub AddPDFAnnotation()
        Dim Opt As clsProgramOptions
        Opt = New clsProgramOptions
        Opt.GetProgramOptions()
        Dim strStamp As String = Opt.ScannerAnnotation
        mo_Scanner.PDFInitAnnotation()
        'here we need to embed the font
        Dim FullFontName As Long = mo_Scanner.PDFAddFont("Arial Narrow", True, True)
        Dim IsEmbedded As Boolean = mo_Scanner.PDFEmbedFont(FullFontName)
        'Set the font's color
        mo_Scanner.PDFSetTextColor(255, 0, 0)
        ' Draw the annotation with an embedded font
        Dim Drawnow As Boolean = mo_Scanner.PDFDrawTextAlign(0, 0, 10, strStamp, FullFontName, 12, CType(cbo_AnnoPosition.SelectedItem, clsComboData).ItemID)
    End Sub

    Public Sub PdfSecureSetting()
        Dim iPatId As Integer
        iPatId = CType(cmb_Physicians.SelectedItem, clsComboData).ItemID

        Dim PatInf As clsPatient
        PatInf = New clsPatient
        PatInf.GetPatientInformation(iPatId)

        mo_Scanner.PDFAuthor = frmMain.barheaderAssign.Caption
        mo_Scanner.PDFCreator = "lorvaNix"
        mo_Scanner.PDFKeyword = cmbSCategory.EditValue.ToString
        mo_Scanner.PDFProducer = "lorvaNix"
        mo_Scanner.PDFTitle = "" & PatInf.FullName & " " & cmbSCategory.EditValue.ToString & " " & Today.Date
        mo_Scanner.PDFSubject = cmbSCategory.EditValue.ToString
        ' Without this flag the output is a plain PDF, not PDF/A.
        mo_Scanner.PDFOutputPDFA = True
    End Sub

#End Region

    Private Sub cmbScanForm_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' TIF and PDF/A enable compression and check downscale by default. Only PDF/A enables the
        ' annotation controls. Other formats uncheck downscale as well as disabling it.
        If cmbScanForm.EditValue = strATT_SCAN_EXTENSION_TIF Then
            cmbScanTo.Enabled = True
            ckbDownScale.Enabled = True
            ckbDownScale.CheckState = CheckState.Checked
            ckNoAnnotation.Enabled = False
            cbo_AnnoPosition.Enabled = False
        ElseIf cmbScanForm.EditValue = strATT_SCAN_EXTENSION_PDFA Then
            cmbScanTo.Enabled = True
            ckbDownScale.Enabled = True
            ckbDownScale.CheckState = CheckState.Checked
            ckNoAnnotation.Enabled = True
            cbo_AnnoPosition.Enabled = True

        Else
            cmbScanTo.Enabled = False
            ckbDownScale.Enabled = False
            ckbDownScale.CheckState = CheckState.Unchecked
            cbo_AnnoPosition.Enabled = False
            ckNoAnnotation.Enabled = False


        End If
    End Sub

    Private Sub Button14_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Button14.ItemClick
        mo_Scanner.Rotate90()
    End Sub

    Private Sub Button13_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Button13.ItemClick
        mo_Scanner.Rotate180()
    End Sub

    Private Sub Button12_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles Button12.ItemClick
        mo_Scanner.Rotate270()
    End Sub

    Public Sub FillPatientComboBox()
        Try
            Dim strSQL As String = "GetPatients"
            Dim strFullName As String = ""
            Dim X As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, gSQLConn)
            Dim lngPID As Long
            Dim dr As SqlClient.SqlDataReader
            cmb_Physicians.Items.Clear()
            cmbsearchName.Items.Clear()
            X.CommandType = CommandType.StoredProcedure
            If gSQLConn.State = ConnectionState.Closed Then X.Connection.Open()
            dr = X.ExecuteReader
            While dr.Read()
                Dim strPName As String = ""
                If Not dr.IsDBNull(0) Then
                    strPName = "" & dr.GetString(1)
                    ' The name is padded to 25 characters so the column 2 text lines up. Column 1
                    ' must not be null when column 0 is set.
                    strPName = strPName.PadRight(25)
                    If Not dr.IsDBNull(2) Then
                        Try
                            ' Column 2 is split as 3-3-4, so "1234567890" becomes "123-456-7890".
                            ' A value shorter than 10 characters throws, and the catch keeps only
                            ' the name.
                            strPName = strPName & dr.GetString(2).Substring(0, 3) & "-" & dr.GetString(2).Substring(3, 3) & "-" & dr.GetString(2).Substring(6, 4)
                        Catch
                            strPName = strPName
                        End Try
                    End If
                End If
                ' A null column 0 also reaches this cast. The exception ends the loop, so the
                ' lists stay partly filled.
                lngPID = CType(dr.GetValue(0), Long)
                cmb_Physicians.Items.Add(New clsComboData(lngPID, strPName))
                ' This list holds only ids, added in the same order as cmb_Physicians, so the two
                ' share indexes.
                cmbsearchName.Items.Add(lngPID)
            End While
            dr.Close()
            X = Nothing
            gSQLConn.Close()
        Catch ex As Exception
            ShowErrors(Me, ex.StackTrace, ex.Message, True, "")
            gSQLConn.Close()
        End Try
    End Sub

    Public Sub FillCategoryComboBox()
        Try
            Dim strSQL As String = "GetScanningCategory"
            Dim strFullName As String = ""
            Dim X As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, gSQLConn)
            Dim lngPID As Long
            Dim dr As SqlClient.SqlDataReader
            cmbSCategory.Properties.Items.Clear()
            ' The procedure name is sent as text. SQL Server runs a lone procedure name as an EXEC
            ' because it is the first statement in the batch.
            X.CommandType = CommandType.Text
            If gSQLConn.State = ConnectionState.Closed Then X.Connection.Open()
            dr = X.ExecuteReader
            While dr.Read()
                Dim strPDepName As String = ""
                ' Rows with a null id are skipped here, unlike in the patient list.
                If Not dr.IsDBNull(0) Then
                    lngPID = CType(dr.GetValue(0), Long)
                    strPDepName = dr.GetString(1)
                    cmbSCategory.Properties.Items.Add(New clsComboData(lngPID, strPDepName))
                End If
            End While
            dr.Close()
            X = Nothing
            gSQLConn.Close()
        Catch ex As Exception
            ShowErrors(Me, ex.StackTrace, ex.Message, True, "")
            gSQLConn.Close()
        End Try

    End Sub

    Private Sub cmbScanTo_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(CType(cmb_Physicians.SelectedItem, clsComboData).ItemID)
    End Sub

End Class
