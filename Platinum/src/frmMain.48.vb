' Holds handlers on the main form that open secondary forms for the patient or assessor picked in
' cboPatients or cAssessor, plus a loader that fills the master patient list grid from a stored
' procedure. Each opening handler reads the picked Combo_Item's value as an integer id. It then
' calls FormAlreadyOpen and shows the target form, selects the matching entry there, and disables
' that combo so the choice cannot change. The numbered copies of each button forward to the first
' handler, so all copies act on the same selection. LoadContacts opens and closes the shared
' gConnection itself.
Imports Platinum.frmTickledItems
Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three text boxes are read by the scan, viewer and report handlers, which join their
    ''' texts with the strings from GetSQL(844) and GetSQL(430).
    ''' </summary>
    Friend WithEvents ejAd As System.Windows.Forms.TextBox
    Friend WithEvents ejTitle As System.Windows.Forms.TextBox
    Friend WithEvents ejAdd As TextBox
    Friend WithEvents btnReportNow As Button
    ''' <summary>
    ''' Supplies the id for the scan and viewer handlers; its items must be Combo_Item objects, or
    ''' the DirectCast in those handlers throws.
    ''' </summary>
    Friend WithEvents cAssessor As ComboBox
    Friend WithEvents dgData As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnCaseFileReport As Button
    Friend WithEvents cContacts As ComboBox

#Region " Web Portal "

    ''' <summary>
    ''' Runs the stored procedure named by GetSQL(162010) with id as its one parameter, named by
    ''' GetSQL(823), and binds the returned table to frmMasterPatientList's grid. A failure while
    ''' opening the connection or adding the parameter makes it return silently. Errors while
    ''' binding are reported through CreateErrorEMailMessage.
    ''' </summary>
    Private Sub LoadContacts(ByVal id As Integer)

        Dim ad As SqlDataAdapter
        Dim ds As New DataSet
        ad = New SqlDataAdapter

        Dim dt As New DataTable
        Dim sql As String = GetSQL(162010)
        dt.Dispose()

        ds.Clear()
        ds.Dispose()

        ' AddWithKey makes Fill also load the primary key schema, so the bound table carries the
        ' key columns defined in the database.
        ad.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ad.SelectCommand = New SqlCommand(sql, gConnection)

        Try
            If gConnection.State <> ConnectionState.Open Then
                gConnection.Open()
            End If

            ad.SelectCommand.CommandType = CommandType.StoredProcedure

            Dim sp As SqlParameter = ad.SelectCommand.Parameters.AddWithValue(GetSQL(823), id)

        Catch ex As Exception
            Exit Sub
        End Try

        ' Fill is outside both Try blocks, so a failing query raises to the caller instead of
        ' being reported. The table is named GetSQL(162057) so the next line can fetch it by the
        ' same name.
        ad.Fill(ds, GetSQL(162057))

        dt = ds.Tables(GetSQL(162057))

        ad.Dispose()

        gConnection.Close()

        Try
            frmMasterPatientList.grdPatientList.DataSource = dt
            frmMasterPatientList.Refresh()
            Call frmMasterPatientList.grdvPatientList.BestFitColumns()
            ' Runs after BestFitColumns so the fixed width overrides the fitted one. A result with
            ' fewer than four columns throws here, and the Catch below reports it.
            frmMasterPatientList.grdvPatientList.Columns(3).Width = 500
        Catch ex As Exception
            CreateErrorEMailMessage(Me, GetSQL(162076), ex.Message, True, "")
        End Try

        ds.Dispose()

    End Sub

    ''' <summary>
    ''' The same action is used by btnWaitingList2 to btnWaitingList5. It does nothing while no
    ''' patient is picked or the box shows the text GetSQL(60093).
    ''' </summary>
    Private Sub btnWaitingList1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWaitingList.Click

        If Me.cboPatients.Text = "" Or Me.cboPatients.Text = GetSQL(60093) Then
            Exit Sub
        End If

        Try

            ' SelectedItem is not checked in the guard above, so typed text with no picked item
            ' makes this line throw; the Catch then reports it by e-mail.
            Dim id As Integer = CInt(DirectCast(Me.cboPatients.SelectedItem, Combo_Item).Item_Value)
            Dim assid As Integer = id

            FormAlreadyOpen(frmAddWaitingList, True)

            ' The form is shown before its combos are searched and set, and stays open even if a
            ' later step throws.
            Call frmAddWaitingList.Show()

            ' The patient's id is found in cbopatientIndex, which lists the patients in
            ' cboPatient's order; -1 (not found) leaves the current selection as it is.
            Dim ST As Integer = frmAddWaitingList.cbopatientIndex.FindStringExact(CStr(assid))

            If ST <> -1 Then
                frmAddWaitingList.cboPatient.SelectedIndex = ST
            End If

            ' A new entry's expiry starts at today's date.
            frmAddWaitingList.deExpires.DateTime = Today

            ' The patient is locked so the new entry stays tied to the one picked here.
            frmAddWaitingList.cboPatient.Enabled = False


        Catch ex As Exception
            CreateErrorEMailMessage(Me, GetSQL(162117), ex.Message, True, "")
        End Try

    End Sub

    Private Sub btnScanDocs1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click

        If Me.cAssessor.Text = "" Or Me.cAssessor.Text = GetSQL(60093) Or Me.cAssessor.SelectedItem Is Nothing Then
            Exit Sub
        End If

        ' ScanValid runs only after the assessor check passes; a False result stops the handler
        ' before any form opens.
        If Not ScanValid() Then Exit Sub

        Dim id As Integer = CInt(DirectCast(Me.cAssessor.SelectedItem, Combo_Item).Item_Value)
        Dim i As Integer

        Dim q As String = "" & Me.ejAd.Text & GetSQL(844) & Me.ejAdd.Text & GetSQL(430) & Me.ejTitle.Text

        ' The scan form opens before the Try, so it stays shown even when the index lookup fails.
        FormAlreadyOpen(frmScanDocs, True)
        Call frmScanDocs.Show()

        Try
            ' The id is matched as the whole item text, so id 1 does not match "12". If setting
            ' the index throws, the first item is chosen instead.
            i = frmScanDocs.cmbsearchName.FindStringExact(CStr(id))
            ' The index found in cmbsearchName is applied to cmb_Physicians, so both lists must
            ' hold their entries in the same order. For example, if id 7 sits at index 2 of
            ' cmbsearchName, physician index 2 is chosen. A miss gives -1, which clears the
            ' selection without throwing.
            frmScanDocs.cmb_Physicians.SelectedIndex = i
        Catch
            frmScanDocs.cmb_Physicians.SelectedIndex = 0
        End Try

        frmScanDocs.cmb_Physicians.Enabled = False

    End Sub

    Private Sub btnViewer1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocs.Click

        ' EmailValid is tested before the assessor checks, so it runs even when no assessor is
        ' picked.
        If Not EmailValid() Then Exit Sub

        If Me.cAssessor.Text = "" Or Me.cAssessor.Text = GetSQL(60093) Or Me.cAssessor.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim id As Integer = CInt(DirectCast(Me.cAssessor.SelectedItem, Combo_Item).Item_Value)
        Dim q As String = "" & Me.ejAd.Text & GetSQL(844) & Me.ejAdd.Text & GetSQL(430) & Me.ejTitle.Text

        FormAlreadyOpen(frmViewer, True)
        Call frmViewer.Show()

        Dim i As Integer

        Try
            ' As in the scan handler, the position in ImagePatientLabel picks the entry in
            ' cboPatient, and -1 leaves cboPatient with no selection.
            i = frmViewer.ImagePatientLabel.FindStringExact(CStr(id))
            frmViewer.cboPatient.SelectedIndex = i
        Catch
            frmViewer.cboPatient.SelectedIndex = 0
        End Try

        ' Both the shown patient and its label list are locked, so the viewer stays on this id.
        frmViewer.cboPatient.Enabled = False
        frmViewer.ImagePatientLabel.Enabled = False

    End Sub

    Private Sub btnReports1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientReports.Click, ReportsToolStripMenuItem.Click

        If Me.cboPatients.Text = "" Or Me.cboPatients.Text = GetSQL(60093) Or Me.cboPatients.SelectedItem Is Nothing Then
            Exit Sub
        End If

        Dim id As Integer = CInt(DirectCast(Me.cboPatients.SelectedItem, Combo_Item).Item_Value)
        Dim q As String = "" & Me.ejAd.Text & GetSQL(844) & Me.ejAdd.Text & GetSQL(430) & Me.ejTitle.Text

        FormAlreadyOpen(frmReportSelector, True)

        ' The grid is cleared first, so repeated clicks do not pile up rows. Each click leaves
        ' exactly two rows, each pairing a report name string with the patient id.
        With frmReportSelector.dgvReports
            .Rows.Clear()
            Dim rowIndex As Integer = .Rows.Add(GetSQL(75696), id)
            .Rows.Add(GetSQL(70966), id)
        End With

        Dim result As DialogResult

        ' ShowDialog is modal, so this handler waits until the report selector closes.
        result = frmReportSelector.ShowDialog()

    End Sub

    ''' <summary>
    ''' Each numbered notes, alerts and history button forwards to the first button's handler,
    ''' passing Me as sender and the original event args.
    ''' </summary>
    Private Sub btnNotes2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesBasic2.Click
        btnLoadNotesBasic_Click(Me, e)
    End Sub

    Private Sub btnNotes3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesBasic3.Click
        btnLoadNotesBasic_Click(Me, e)
    End Sub

    Private Sub btnNotes4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesBasic4.Click
        btnLoadNotesBasic_Click(Me, e)
    End Sub

    Private Sub btnNotes5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesBasic5.Click
        btnLoadNotesBasic_Click(Me, e)
    End Sub

    Private Sub btnTickle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientAlerts2.Click
        btnPatientAlerts_Click(Me, e)
    End Sub

    Private Sub btnTickle3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientAlerts3.Click
        btnPatientAlerts_Click(Me, e)
    End Sub

    Private Sub btnTickle4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientAlerts4.Click
        btnPatientAlerts_Click(Me, e)
    End Sub

    Private Sub btnTickle5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientAlerts5.Click
        btnPatientAlerts_Click(Me, e)
    End Sub

    Private Sub btnHistory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApptHistory2.Click
        btnLoadNotesAll_Click(Me, e)
    End Sub

    Private Sub btnHistory3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApptHistory3.Click
        btnLoadNotesAll_Click(Me, e)
    End Sub

    Private Sub btnHistory4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApptHistory4.Click
        btnLoadNotesAll_Click(Me, e)
    End Sub

    Private Sub btnHistory5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApptHistory5.Click
        btnLoadNotesAll_Click(Me, e)
    End Sub

    Private Sub btnFollowUp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesLegacy2.Click
        btnLoadNotesProgress_Click(Me, e)
    End Sub

    Private Sub btnFollowUp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesLegacy3.Click
        btnLoadNotesProgress_Click(Me, e)
    End Sub

    Private Sub btnFollowUp4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesLegacy4.Click
        btnLoadNotesProgress_Click(Me, e)
    End Sub

    Private Sub btnFollowUp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientNotesLegacy5.Click
        btnLoadNotesProgress_Click(Me, e)
    End Sub

    ''' <summary>
    ''' The waiting-list, scan, viewer and report copies forward the same way. Their targets read
    ''' only this form's cboPatients or cAssessor, so every copy acts on one shared selection.
    ''' </summary>
    Private Sub btnWaitingList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWaitingList2.Click
        btnWaitingList1_Click(Me, e)
    End Sub

    Private Sub btnWaitingList3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWaitingList3.Click
        btnWaitingList1_Click(Me, e)
    End Sub

    Private Sub btnWaitingList4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWaitingList4.Click
        btnWaitingList1_Click(Me, e)
    End Sub

    Private Sub btnWaitingList5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddWaitingList5.Click
        btnWaitingList1_Click(Me, e)
    End Sub

    Private Sub btnScanDocs2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan2.Click
        btnScanDocs1_Click(Me, e)
    End Sub

    Private Sub btnScanDocs3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan3.Click
        btnScanDocs1_Click(Me, e)
    End Sub

    Private Sub btnScanDocs4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan4.Click
        btnScanDocs1_Click(Me, e)
    End Sub

    Private Sub btnScanDocs5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan5.Click
        btnScanDocs1_Click(Me, e)
    End Sub

    Private Sub btnViewer2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocs2.Click
        btnViewer1_Click(Me, e)
    End Sub

    Private Sub btnViewer3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocs3.Click
        btnViewer1_Click(Me, e)
    End Sub

    Private Sub btnViewer4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocs4.Click
        btnViewer1_Click(Me, e)
    End Sub

    Private Sub btnViewer5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDocs5.Click
        btnViewer1_Click(Me, e)
    End Sub

    Private Sub btnReports2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientReports2.Click
        btnReports1_Click(Me, e)
    End Sub

    Private Sub btnReports3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientReports3.Click
        btnReports1_Click(Me, e)
    End Sub

    Private Sub btnReports4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientReports4.Click
        btnReports1_Click(Me, e)
    End Sub

    Private Sub btnReports5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPatientReports5.Click
        btnReports1_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Only reveals btnCaseFileReport; nothing in this code hides it again.
    ''' </summary>
    Private Sub barFiles_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles barFiles.ItemClick
        Me.btnCaseFileReport.Visible = True
    End Sub

    ''' <summary>
    ''' Only reveals btnReportNow; as with the case file button, it stays visible afterwards.
    ''' </summary>
    Private Sub btnAssessment_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAssessment.ItemClick

        Me.btnReportNow.Visible = True

    End Sub

#End Region


End Class
