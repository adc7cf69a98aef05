''' <summary>
''' Builds a printable copy of the open treatment plan and prints it during load. On load it fills
''' the header labels from the company record, then copies the patient, plan name and plan grid rows
''' from frmTreatmentPlan. It then shows the print dialog, and PrintPage renders Panel1 as a rotated
''' bitmap. After a confirmed print of an enabled plan it may save the plan, and the form closes
''' itself at the end of loading.
''' </summary>
Public Class frmPrintForm

    Private Sub frmRptPreview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim company As New clsCompany()
        company.GetCompanyInfo()
        lblCompany.Text = company.CompanyName
        lblAddress.Text = company.CompanyAddress
        lblCity.Text = company.CompanyCity
        ' Phone and fax are formatted only when exactly ten characters long; e.g. "0123456789"
        ' becomes "012 345-6789". Fax is shown only when the phone passed this check.
        If Len(company.CompanyPhone) = 10 Then
            lblPhone.Text = "Phone: " & company.CompanyPhone.Substring(0, 3).ToString & " " & company.CompanyPhone.Substring(3, 3).ToString & "-" & company.CompanyPhone.Substring(6, 4).ToString
            If Len(company.CompanyFax) = 10 Then
                lblPhone.Text &= "   Fax: " & company.CompanyFax.Substring(0, 3).ToString & " " & company.CompanyFax.Substring(3, 3).ToString & "-" & company.CompanyFax.Substring(6, 4).ToString
            End If
        End If
        lblEmail.Text = company.CompanyEmail
        lblDate.Text = Today()
        lblPatient.Text = frmTreatmentPlan.lblPatient.Caption
        lblPlanName.Text = frmTreatmentPlan.SelectedPlanName

        ' The plan grid's new-row line is no row of the plan.
        Dim planRows As Integer = frmTreatmentPlan.gridTreatment.RowCount - If(frmTreatmentPlan.gridTreatment.AllowUserToAddRows, 1, 0)
        ' Setting RowCount first creates the rows, so the loop can write cells 0 to 6 by index;
        ' the source grid needs at least seven columns.
        Me.gridTreatment.RowCount = planRows
        For i As Integer = 0 To planRows - 1
            gridTreatment.Rows(i).Cells(0).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(0).Value
            gridTreatment.Rows(i).Cells(1).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(1).Value
            gridTreatment.Rows(i).Cells(2).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(2).Value
            gridTreatment.Rows(i).Cells(3).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(3).Value
            gridTreatment.Rows(i).Cells(4).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(4).Value
            gridTreatment.Rows(i).Cells(5).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(5).Value
            gridTreatment.Rows(i).Cells(6).Value = frmTreatmentPlan.gridTreatment.Rows(i).Cells(6).Value
        Next
        gridTreatment.ClearSelection()

        PrintDialog1.Document = PrintDocument1
        ' Sharing the settings lets the dialog start from the document's printer, and the user's
        ' choice is copied back before Print raises PrintPage.
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.Print()

            ' The save prompt appears only for an enabled plan grid, and the plan is saved only on
            ' Yes.
            If frmTreatmentPlan.gridTreatment.Enabled = True Then
                If MsgBox("Have you completely discussed and reviewed all the treatments on this plan with the patient?", MsgBoxStyle.YesNo, "Notice") = MsgBoxResult.Yes Then
                    frmTreatmentPlan.SaveTreatmentPlan()
                End If
            End If

        End If
        Me.Close()
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The panel is drawn at its screen size and then turned a quarter turn, so its width
        ' becomes the printed height.
        Dim myBitmap As New Bitmap(Panel1.Width, Panel1.Height) 'convert panel1 into a bitmap
        Panel1.DrawToBitmap(myBitmap, New Rectangle(0, 0, Panel1.Width, Panel1.Height))
        myBitmap.RotateFlip(RotateFlipType.Rotate270FlipNone) 'rotate bitmap
        e.PageSettings.PrinterResolution.X = 1200
        e.PageSettings.PrinterResolution.Y = 1200
        ' set margins
        e.PageSettings.Margins.Right = 50
        e.PageSettings.Margins.Top = 50
        e.PageSettings.Margins.Bottom = 50
        'print the bitmap on printer page
        e.Graphics.DrawImageUnscaled(myBitmap, 20, 30, e.MarginBounds.Width, e.MarginBounds.Height)
        myBitmap.Dispose()
        ' The panel image is the whole output, so printing ends after this one page.
        e.HasMorePages = False
    End Sub
End Class
