<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.gridTreatment = New System.Windows.Forms.DataGridView()
        Me.colGroup = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTreatmentType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDosage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFrequency = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDuration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colComments = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTreatmentId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblPlanName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblPatient = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.gridTreatment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gridTreatment)
        Me.Panel1.Controls.Add(Me.lblPlanName)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblDate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblEmail)
        Me.Panel1.Controls.Add(Me.lblPhone)
        Me.Panel1.Controls.Add(Me.lblCity)
        Me.Panel1.Controls.Add(Me.lblAddress)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Controls.Add(Me.lblPatient)
        Me.Panel1.Location = New System.Drawing.Point(3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(974, 726)
        Me.Panel1.TabIndex = 0
        '
        'gridTreatment
        '
        Me.gridTreatment.AllowUserToAddRows = False
        Me.gridTreatment.AllowUserToDeleteRows = False
        Me.gridTreatment.AllowUserToResizeColumns = False
        Me.gridTreatment.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.gridTreatment.BackgroundColor = System.Drawing.Color.White
        Me.gridTreatment.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTreatment.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGroup, Me.colTreatmentType, Me.colStartDate, Me.colDosage, Me.colFrequency, Me.colDuration, Me.colComments, Me.colTreatmentId})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTreatment.DefaultCellStyle = DataGridViewCellStyle1
        Me.gridTreatment.Location = New System.Drawing.Point(3, 133)
        Me.gridTreatment.Name = "gridTreatment"
        Me.gridTreatment.RowHeadersVisible = False
        Me.gridTreatment.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.gridTreatment.Size = New System.Drawing.Size(958, 580)
        Me.gridTreatment.TabIndex = 11
        '
        'colGroup
        '
        Me.colGroup.HeaderText = "Category"
        Me.colGroup.Name = "colGroup"
        Me.colGroup.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colTreatmentType
        '
        Me.colTreatmentType.HeaderText = "Treatment"
        Me.colTreatmentType.Name = "colTreatmentType"
        Me.colTreatmentType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colTreatmentType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTreatmentType.Width = 175
        '
        'colStartDate
        '
        Me.colStartDate.HeaderText = "Start Date"
        Me.colStartDate.Name = "colStartDate"
        '
        'colDosage
        '
        Me.colDosage.HeaderText = "Why Needed"
        Me.colDosage.Name = "colDosage"
        Me.colDosage.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDosage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colFrequency
        '
        Me.colFrequency.HeaderText = "Frequency"
        Me.colFrequency.Name = "colFrequency"
        Me.colFrequency.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colFrequency.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFrequency.Width = 120
        '
        'colDuration
        '
        Me.colDuration.HeaderText = "Duration"
        Me.colDuration.Name = "colDuration"
        Me.colDuration.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDuration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDuration.Width = 120
        '
        'colComments
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colComments.DefaultCellStyle = DataGridViewCellStyle2
        Me.colComments.HeaderText = "Comments"
        Me.colComments.Name = "colComments"
        Me.colComments.Width = 230
        '
        'colTreatmentId
        '
        Me.colTreatmentId.HeaderText = "colTreatmentId"
        Me.colTreatmentId.Name = "colTreatmentId"
        Me.colTreatmentId.Visible = False
        '
        'lblPlanName
        '
        Me.lblPlanName.AutoSize = True
        Me.lblPlanName.Location = New System.Drawing.Point(70, 106)
        Me.lblPlanName.Name = "lblPlanName"
        Me.lblPlanName.Size = New System.Drawing.Size(54, 13)
        Me.lblPlanName.TabIndex = 9
        Me.lblPlanName.Text = "lblPlanName"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "TREATMENT:"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(889, 46)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(51, 13)
        Me.lblDate.TabIndex = 6
        Me.lblDate.Text = "lblDate"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(839, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "DISCLOSURE:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(3, 72)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(31, 13)
        Me.lblEmail.TabIndex = 4
        Me.lblEmail.Text = "Tel: "
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(3, 59)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(37, 13)
        Me.lblPhone.TabIndex = 3
        Me.lblPhone.Text = "Email:"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(3, 46)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(26, 13)
        Me.lblCity.TabIndex = 2
        Me.lblCity.Text = "Fax:"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(3, 33)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(46, 13)
        Me.lblAddress.TabIndex = 1
        Me.lblAddress.Text = "Address:"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(3, 20)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(52, 13)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.Text = "lblAddress"
        '
        'lblPatient
        '
        Me.lblPatient.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.lblPatient.Location = New System.Drawing.Point(284, 20)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(417, 17)
        Me.lblPatient.TabIndex = 7
        Me.lblPatient.Text = "lblUsername"
        Me.lblPatient.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmPrintForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(989, 742)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPrintForm"
        Me.Text = "frmPrintForm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridTreatment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents lblPlanName As System.Windows.Forms.Label
    Friend WithEvents gridTreatment As System.Windows.Forms.DataGridView
    Friend WithEvents colGroup As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTreatmentType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDosage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFrequency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colComments As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTreatmentId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
