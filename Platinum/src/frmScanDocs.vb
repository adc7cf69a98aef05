' Drives a document-scanning form: on load it fills the picker lists with fixed choices and the
' scanner's source names, then overlays the saved program options read through clsProgramOptions.
' The options checklist is restored both as ticked items and as a comma-joined display string in
' TWAIN, Clear, Feeder, Dup order. On scan, after a permission check, the ticked options and the
' list positions of the DPI and pixel-type choices become properties on scnDocs before Scan runs.
' SaveSettings writes the same control values back to the tblProgramOptions row keyed by UID
' 'platinum' over the shared gConnection. The view menu items set the page layout and keep trkZoom
' in step with it.
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Partial Public Class frmScanDocs
    Inherits DevExpress.XtraEditors.XtraForm

    ' The permission a user needs to scan; empty means any active user.
    Private m_PermissionKey As String = ""

    ''' <summary>
    ''' Shows the wait cursor until the scan hands control back to the message loop.
    ''' </summary>
    Private Sub LimitActivity()
        Cursor.Current = Cursors.WaitCursor
    End Sub

    ''' <summary>
    ''' Hands the chosen TIF compression (its list position) to the scanner.
    ''' </summary>
    Private Sub ProcessTIFCompress()
        If cboTIFCompression.SelectedIndex >= 0 Then scnDocs.TIFCompression = cboTIFCompression.SelectedIndex
    End Sub

    ''' <summary>
    ''' Every list is filled before any saved option is applied, because the checklist items are
    ''' later looked up by name (rpiShow.Items("TWAIN")) and those lookups need the items to exist.
    ''' </summary>
    Private Sub frmScanDocs_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        FillPatientComboBox()
        FillCategoryComboBox()

        Dim i As Integer
        ' Source names are added in the scanner's own index order, so a name's position in
        ' rpiSource equals the index btnScan_Click later passes to SelectImageSourceByIndex.
        For i = 0 To scnDocs.GetNumImageSources - 1
            rpiSource.Items.Add(scnDocs.GetImageSourceName(i))
        Next
        rpiPixelType.Items.Add("BW")
        rpiPixelType.Items.Add("Gray8")
        rpiPixelType.Items.Add("RGB")
        rpiPixelType.Items.Add("Pixel Type 4")
        cboPixelType.EditValue = "BW"

        rpiDPI.Items.Add("96")
        rpiDPI.Items.Add("200")
        rpiDPI.Items.Add("300")
        rpiDPI.Items.Add("600")
        cboDPI.EditValue = "96"

        rpiShow.Items.Add("TWAIN")
        rpiShow.Items.Add("Clear")
        rpiShow.Items.Add("Feeder")
        rpiShow.Items.Add("Dup")

        cboOutput.Properties.Items.Add("Multi-Page TIF")
        cboOutput.Properties.Items.Add("Single-Page TIF")
        cboOutput.Properties.Items.Add("Output Type 3")
        cboOutput.Properties.Items.Add("Output Type 4")
        cboOutput.Properties.Items.Add("Output Type 5")
        cboOutput.Properties.Items.Add("Output Type 6")
        cboOutput.Properties.Items.Add("Output Type 7")
        cboOutput.Properties.Items.Add("Output Type 8")
        cboOutput.Properties.Items.Add("Output Type 9")
        cboOutput.Properties.Items.Add("Output Type 10")
        cboOutput.Properties.Items.Add("Output Type 11")
        cboOutput.Properties.Items.Add("PDF")
        cboOutput.Properties.Items.Add("Single-Page JPG")
        cboOutput.Properties.Items.Add("Output Type 14")
        cboOutput.SelectedIndex = 0

        cboTIFCompression.Properties.Items.Add("LZW")
        cboTIFCompression.Properties.Items.Add("RLE")
        cboTIFCompression.Properties.Items.Add("CCITT4")
        cboTIFCompression.Properties.Items.Add("Uncompressed")
        cboTIFCompression.Properties.Items.Add("Default")
        ' Position 2 is CCITT4, the compression used unless a saved option replaces it below.
        cboTIFCompression.SelectedIndex = 2

        Dim clsPrgOptions As New clsProgramOptions
        clsPrgOptions.GetProgramOptions()
        ' gstrClientPath is a global set here from the options' ImagesPath, so the form's load
        ' updates it for any code that reads it afterwards.
        gstrClientPath = clsPrgOptions.ImagesPath
        If clsPrgOptions.ScannerDefault <> "" Then cboSource.EditValue = clsPrgOptions.ScannerDefault

        ' show collects the names of enabled options, each after the first prefixed by ", "; for
        ' example, with only TWAIN and Feeder enabled it ends as "TWAIN, Feeder".
        Dim show As String = ""
        If clsPrgOptions.ScannerShowTwain = True Then
            show = "TWAIN"
            rpiShow.Items("TWAIN").CheckState = CheckState.Checked
        End If
        If clsPrgOptions.ScannerClearImageBuffer = True Then
            If show = "" Then
                show = "Clear"
                rpiShow.Items("Clear").CheckState = CheckState.Checked
            Else
                show = show & ", Clear"
                rpiShow.Items("Clear").CheckState = CheckState.Checked
            End If
        End If
        If clsPrgOptions.ScannerEnableFeeder = True Then
            If show = "" Then
                show = "Feeder"
                rpiShow.Items("Feeder").CheckState = CheckState.Checked
            Else
                show = show & ", Feeder"
                rpiShow.Items("Feeder").CheckState = CheckState.Checked
            End If
        End If
        If clsPrgOptions.ScannerEnableDuplex = True Then
            If show = "" Then
                show = "Dup"
                rpiShow.Items("Dup").CheckState = CheckState.Checked
            Else
                show = show & ", Dup"
                rpiShow.Items("Dup").CheckState = CheckState.Checked
            End If
        End If
        ' The joined text is the checklist's displayed value, matching the CheckState already set
        ' on each item above.
        cboShow.EditValue = show

        If clsPrgOptions.ScannerDPI <> "" Then cboDPI.EditValue = clsPrgOptions.ScannerDPI
        If clsPrgOptions.ScannerPixelType <> "" Then cboPixelType.EditValue = clsPrgOptions.ScannerPixelType
        If clsPrgOptions.ScannerOutputType <> "" Then cboOutput.EditValue = clsPrgOptions.ScannerOutputType
        If clsPrgOptions.ScannerTIFCompression <> "" Then cboTIFCompression.EditValue = clsPrgOptions.ScannerTIFCompression
        ' Runs after the saved compression is applied so the scanner receives the final list
        ' position; for example, "CCITT4" is at position 2 and is passed as 2.
        ProcessTIFCompress()
        ' The compression picker is enabled only for the PDF and Single-Page JPG outputs and
        ' disabled for every other output choice.
        If cboOutput.EditValue = "PDF" Or cboOutput.EditValue = "Single-Page JPG" Then
            cboTIFCompression.Enabled = True
        Else
            cboTIFCompression.Enabled = False
        End If
        cboAnnotationAlign.Properties.Items.Add(New Combo_Item(0, "Align Left"))
        cboAnnotationAlign.Properties.Items.Add(New Combo_Item(1, "Align Right"))
        cboAnnotationAlign.Properties.Items.Add(New Combo_Item(2, "Align Center"))
        ' The saved alignment is used directly as a list position, which lines up with the
        ' Combo_Item values 0, 1 and 2 added in the same order.
        cboAnnotationAlign.SelectedIndex = clsPrgOptions.ScannerAnnotationAlign
        chkAnnotationAdd.Checked = clsPrgOptions.ScannerAnnotationAdd
    End Sub
    ''' <summary>
    ''' Reads every setting from the form's controls and stores them all with a single UPDATE; if
    ''' reading any control throws, the outer Catch ends the method without saving.
    ''' </summary>
    Private Sub SaveSettings()
        Try
            Dim source As String = "" & cboSource.EditValue.ToString
            ' Assigning a CheckState to a String stores its numeric value, so a ticked item is
            ' saved as "1" and an unticked one as "0".
            Dim ttwain As String = rpiShow.Items("TWAIN").CheckState
            Dim tbuffer As String = rpiShow.Items("Clear").CheckState
            Dim tfeeder As String = rpiShow.Items("Feeder").CheckState
            Dim tdup As String = rpiShow.Items("Dup").CheckState
            Dim dpi As String = "" & cboDPI.EditValue.ToString
            Dim tpixel As String = "" & cboPixelType.EditValue.ToString
            ' Concatenating EditValue directly turns a Nothing value into an empty string instead
            ' of throwing.
            Dim toutput As String = "" & cboOutput.EditValue
            Dim tcompress As String = "" & cboTIFCompression.EditValue
            Dim talign As Boolean = chkAnnotationAdd.Checked
            ' talign holds the add-annotation checkbox, and tannotation holds the Item_Value of
            ' the chosen alignment item; each is bound to the parameter that matches what it
            ' holds.
            Dim tannotation As String = CStr(CType(cboAnnotationAlign.EditValue, Combo_Item).Item_Value)
            ' The values are bound as parameters rather than joined into the SQL text, and the
            ' WHERE clause confines the update to the single 'platinum' row.
            Dim sql As String = "Update tblProgramOptions set " & _
                                "ScannerDefault=@ScannerDefault, " & _
                                "ScannerShowTwain=@ScannerShowTwain, " & _
                                "ScannerClearImageBuffer=@ScannerClearImageBuffer, " & _
                                "ScannerEnableFeeder=@ScannerEnableFeeder, " & _
                                "ScannerEnableDuplex=@ScannerEnableDuplex, " & _
                                "ScannerDPI=@ScannerDPI, " & _
                                "ScannerPixelType=@ScannerPixelType, " & _
                                "ScannerOutputType=@ScannerOutputType, " & _
                                "ScannerTIFCompression=@ScannerTIFCompression, " & _
                                "ScannerAnnotationAdd=@ScannerAnnotationAdd, " & _
                                "ScannerAnnotationAlign=@ScannerAnnotationAlign " & _
                                "where UID='platinum'"

            Try
                ' The connection is opened only if it is closed. The Close after the inner Try
                ' runs whether the update succeeded or failed, even when the connection was
                ' already open on entry.
                If gConnection.State = ConnectionState.Closed Then gConnection.Open()
                Dim Cmd2 As New SqlCommand(sql, gConnection)
                Cmd2.Parameters.AddWithValue("@ScannerDefault", source)
                Cmd2.Parameters.AddWithValue("@ScannerShowTwain", ttwain)
                Cmd2.Parameters.AddWithValue("@ScannerClearImageBuffer", tbuffer)
                Cmd2.Parameters.AddWithValue("@ScannerEnableFeeder", tfeeder)
                Cmd2.Parameters.AddWithValue("@ScannerEnableDuplex", tdup)
                Cmd2.Parameters.AddWithValue("@ScannerDPI", dpi)
                Cmd2.Parameters.AddWithValue("@ScannerPixelType", tpixel)
                Cmd2.Parameters.AddWithValue("@ScannerOutputType", toutput)
                Cmd2.Parameters.AddWithValue("@ScannerTIFCompression", tcompress)
                Cmd2.Parameters.AddWithValue("@ScannerAnnotationAdd", CStr(talign))
                Cmd2.Parameters.AddWithValue("@ScannerAnnotationAlign", tannotation)
                Dim i = Cmd2.ExecuteNonQuery
                Cmd2.Dispose()
            Catch ex As Exception
                ' Failures are reported through CreateErrorEMailMessage with the form, the stack
                ' trace and the message.
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try
            gConnection.Close()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The order is: select the source, set the option flags, set DPI and pixel type, then scan,
    ''' then set the view. Every setting must be in place before Scan is called.
    ''' </summary>
    Private Sub btnScan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BarButtonItem6.ItemClick
        LimitActivity()
        'Scan Something
        If Not clsSecurity.HasPermission(m_PermissionKey, gLoginID) Then
        Else
            Try
                Try
                    ' Looks up the chosen source name's position in rpiSource, which matches the
                    ' scanner's index. Any exception while selecting the source shows the power
                    ' and wiring message and leaves without scanning.
                    Dim index As Integer = rpiSource.Items.IndexOf(cboSource.EditValue)
                    Dim i As Integer = CInt(index.ToString)
                    scnDocs.SelectImageSourceByIndex(i)
                Catch
                    MsgBox("Scanner selected may not be active, please check power and other wiring and verify scanner is powered on.", MsgBoxStyle.Exclamation, "Scan Documents")
                    Exit Sub
                End Try
                ' Each checklist item sets its scanner flag either on or off, so an unticked item
                ' also clears a setting left over from an earlier scan.
                If rpiShow.Items("Feeder").CheckState = CheckState.Checked Then
                    scnDocs.FeederEnabled = True
                Else
                    scnDocs.FeederEnabled = False
                End If
                If rpiShow.Items("Dup").CheckState = CheckState.Checked Then
                    scnDocs.DuplexEnabled = True
                Else
                    scnDocs.DuplexEnabled = False
                End If
                If rpiShow.Items("Clear").CheckState = CheckState.Checked Then
                    scnDocs.ClearImageBuffer = True
                Else
                    scnDocs.ClearImageBuffer = False
                End If
                If rpiShow.Items("TWAIN").CheckState = CheckState.Checked Then
                    scnDocs.ShowTwainUI = True
                Else
                    scnDocs.ShowTwainUI = False
                End If
                ' DPI comes from the chosen item's list position: for example, "300" is at
                ' position 2 and sets DPI to 300. If the value is not in the list, IndexOf gives
                ' -1, no branch matches, and DPI keeps its previous value.
                Dim text As Integer = rpiDPI.Items.IndexOf(cboDPI.EditValue)
                Dim t As String = text.ToString
                If t = 0 Then
                    scnDocs.DPI = 96
                ElseIf t = 1 Then
                    scnDocs.DPI = 200
                ElseIf t = 2 Then
                    scnDocs.DPI = 300
                ElseIf t = 3 Then
                    scnDocs.DPI = 600
                End If
                ' The pixel type is also chosen by list position: BW at 0 maps to -1, Gray8 to 0,
                ' RGB to 1, and the fourth item to 2. A value missing from the list leaves
                ' PixelType unchanged.
                Dim text2 As Integer = rpiPixelType.Items.IndexOf(cboPixelType.EditValue)
                Dim t2 As String = text2.ToString
                If t2 = 0 Then
                    scnDocs.PixelType = -1
                ElseIf t2 = 1 Then
                    scnDocs.PixelType = 0
                ElseIf t2 = 2 Then
                    scnDocs.PixelType = 1
                ElseIf t2 = 3 Then
                    scnDocs.PixelType = 2
                End If
                scnDocs.SetCaptureArea(0, 0, 0, 0)
                scnDocs.Scan()        ' Scan images
                scnDocs.View = 10      ' Display scanned images
                scnDocs.FileLeft = 0     ' X coordinate where to start drawing the images (in 0.01mm)
                scnDocs.Focus()
            Catch ex As Exception
                ' Exceptions raised while setting options, scanning or changing the view are
                ' reported through the same error message routine.
                CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each view menu item sets View and the zoom track to the same count, from 1 to 5, and resets
    ''' FileLeft to 0 so drawing starts again at the left edge; for example, mnuThree sets both
    ''' values to 3.
    ''' </summary>
    Private Sub mnuSingle_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSingle.ItemClick
        scnDocs.View = 1
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 1
    End Sub
    Private Sub mnuDouble_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuDouble.ItemClick
        scnDocs.View = 2
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 2
    End Sub
    Private Sub mnuThree_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuThree.ItemClick
        scnDocs.View = 3
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 3
    End Sub
    Private Sub mnuFour_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFour.ItemClick
        scnDocs.View = 4
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 4
    End Sub
    Private Sub mnuFive_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFive.ItemClick
        scnDocs.View = 5
        scnDocs.FileLeft = 0
        trkZoom.EditValue = 5
    End Sub
End Class
