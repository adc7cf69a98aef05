''' <summary>
''' Lists available reports in a grid and runs the one double-clicked for the patient currently
''' chosen on the main form. Loading clears any selection so no row starts highlighted. A
''' double-click dispatches on the row's first-column text, either to a patient header report on
''' another form or to an email reminders form opened read-only for that patient. Closing disposes
''' the form.
''' </summary>
Public Class frmReportSelector

#Region " Report Variables "

#End Region


#Region " Form Load Events "

    Private Sub frmReportSelector_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmReportSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.dgvReports.ClearSelection()
        ' Clearing the selection alone can leave the grid's first cell current; dropping the
        ' current cell as well leaves no row marked when the form opens.
        Me.dgvReports.CurrentCell = Nothing
    End Sub

#End Region


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub dgvReports_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReports.CellDoubleClick
        ' An empty patient box, or one still showing the placeholder text, leaves the double-click
        ' with no effect.
        If frmMain.cboPatients.Text = "" Or _
            frmMain.cboPatients.Text = "Select a Report" Then

        Else
            ' The report id comes from the main form's patient selector, not from this grid's
            ' hidden column; with no patient chosen there, a double-click does nothing.
            Dim iReportId As Integer = CType(frmMain.cboPatients.SelectedItem, Combo_Item).Item_Value

            ' Rows are dispatched by the display text frmMain gives them in the first column.
            If Me.dgvReports.Item(0, Me.dgvReports.CurrentCellAddress.Y).Value = GetSQL(75696) Then
                frmPatientsForReports.PatientHeaderReport(iReportId)
            ElseIf Me.dgvReports.Item(0, Me.dgvReports.CurrentCellAddress.Y).Value = GetSQL(70966) Then
                LoadPatientEmailReminders(iReportId)
            End If

        End If
    End Sub

    Private Sub LoadPatientEmailReminders(ByVal iReportId As Integer)

        FormAlreadyOpen(frmPatientEmailReminders, True)

        ' Showing the form first means its Load handler has already run before the patient id and
        ' merge selection below are written into it.
        frmPatientEmailReminders.Show()
        frmPatientEmailReminders.txtPatientId.Text = iReportId.ToString()

        'Mantis 4216 Load the patient specific reminders
        Dim strReminder As String = "" & frmMain.ejAd.Text & ", " & _
            frmMain.ejAdd.Text & " " & _
            frmMain.ejTitle.Text
        'Mantis 4216 Load the patient specific reminders

        Try
            ' FindString gives the first item whose text starts with the name string, or -1 if
            ' none matches. Patients sharing a name prefix sit together, so the loop scans on from
            ' there for the matching id; for example, with matching names at 3 and 4 and the id at
            ' 4, index 4 is chosen.
            Dim iIndex As Integer = frmPatientEmailReminders.cboPatientMerge.FindString(strReminder)
            Dim bSelectedAddiFlag As Boolean = False

            If iIndex <> -1 Then
                For i As Integer = iIndex To frmPatientEmailReminders.cboPatientMerge.Items.Count - 1
                    If CType(frmPatientEmailReminders.cboPatientMerge.Items(i), Combo_Item).Item_Value = iReportId Then
                        frmPatientEmailReminders.cboPatientMerge.SelectedIndex = i
                        bSelectedAddiFlag = True
                        Exit For
                    End If
                Next
            End If

            ' The reminders form is locked to this one patient by disabling the selector and
            ' hiding its editing buttons.
            frmPatientEmailReminders.cboPatientMerge.Enabled = False
            frmPatientEmailReminders.btnPatientSelectMerge.Visible = False
            frmPatientEmailReminders.btnNew.Visible = False
            frmPatientEmailReminders.btnSave.Visible = False
            frmPatientEmailReminders.btnDelete.Visible = False
            frmPatientEmailReminders.btnAppointmentEmailSelection.Visible = False

            If Not bSelectedAddiFlag Then
                ' If the id was never found, the first entry is shown instead; an empty list makes
                ' this throw, which the handler below reports.
                frmPatientEmailReminders.cboPatientMerge.SelectedIndex = 0
            End If

        Catch ex As Exception
            CreateErrorEMailMessage(Me, ex.StackTrace, ex.Message, True, "")
        End Try

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

    End Sub
End Class
