<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddLab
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddLab))
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboLabType = New System.Windows.Forms.ComboBox
        Me.txtPatientId = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboLabLocation = New System.Windows.Forms.ComboBox
        Me.deDateOrdered = New DevExpress.XtraEditors.DateEdit
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.deDatePerformed = New DevExpress.XtraEditors.DateEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.deDateResultsRecieved = New DevExpress.XtraEditors.DateEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLabDescription = New System.Windows.Forms.TextBox
        Me.txtLabResults = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.txtLabId = New System.Windows.Forms.TextBox
        Me.tbIdentifier = New System.Windows.Forms.TextBox
        Me.tbSaver = New System.Windows.Forms.TextBox
        Me.btnAddDiagnosis = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.deDateOrdered.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deDateOrdered.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deDatePerformed.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deDatePerformed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deDateResultsRecieved.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deDateResultsRecieved.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(52, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 14)
        Me.Label1.TabIndex = 164
        Me.Label1.Tag = "LT"
        Me.Label1.Text = "TypeLabel"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLabType
        '
        Me.cboLabType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLabType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLabType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLabType.FormattingEnabled = True
        Me.cboLabType.Location = New System.Drawing.Point(121, 23)
        Me.cboLabType.Name = "cboLabType"
        Me.cboLabType.Size = New System.Drawing.Size(212, 22)
        Me.cboLabType.Sorted = True
        Me.cboLabType.TabIndex = 0
        Me.cboLabType.TabStop = False
        Me.cboLabType.Tag = "LT"
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(55, 349)
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(34, 21)
        Me.txtPatientId.TabIndex = 165
        Me.txtPatientId.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(55, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 14)
        Me.Label2.TabIndex = 167
        Me.Label2.Tag = "LT"
        Me.Label2.Text = "General"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboLabLocation
        '
        Me.cboLabLocation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboLabLocation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLabLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLabLocation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLabLocation.FormattingEnabled = True
        Me.cboLabLocation.Location = New System.Drawing.Point(121, 51)
        Me.cboLabLocation.Name = "cboLabLocation"
        Me.cboLabLocation.Size = New System.Drawing.Size(212, 22)
        Me.cboLabLocation.Sorted = True
        Me.cboLabLocation.TabIndex = 1
        Me.cboLabLocation.TabStop = False
        Me.cboLabLocation.Tag = "LT"
        '
        'deDateOrdered
        '
        Me.deDateOrdered.EditValue = Nothing
        Me.deDateOrdered.Location = New System.Drawing.Point(121, 79)
        Me.deDateOrdered.Name = "deDateOrdered"
        Me.deDateOrdered.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deDateOrdered.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deDateOrdered.Size = New System.Drawing.Size(118, 20)
        Me.deDateOrdered.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(31, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 14)
        Me.Label3.TabIndex = 169
        Me.Label3.Tag = "LT"
        Me.Label3.Text = "Date Ordered"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 221)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 14)
        Me.Label4.TabIndex = 171
        Me.Label4.Tag = "LT"
        Me.Label4.Text = "Date Recieved"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'deDatePerformed
        '
        Me.deDatePerformed.EditValue = Nothing
        Me.deDatePerformed.Location = New System.Drawing.Point(121, 192)
        Me.deDatePerformed.Name = "deDatePerformed"
        Me.deDatePerformed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deDatePerformed.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deDatePerformed.Size = New System.Drawing.Size(118, 20)
        Me.deDatePerformed.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 195)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 14)
        Me.Label5.TabIndex = 173
        Me.Label5.Tag = "LT"
        Me.Label5.Text = "Date Performed"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'deDateResultsRecieved
        '
        Me.deDateResultsRecieved.EditValue = Nothing
        Me.deDateResultsRecieved.Location = New System.Drawing.Point(121, 218)
        Me.deDateResultsRecieved.Name = "deDateResultsRecieved"
        Me.deDateResultsRecieved.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deDateResultsRecieved.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deDateResultsRecieved.Size = New System.Drawing.Size(118, 20)
        Me.deDateResultsRecieved.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(42, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 14)
        Me.Label6.TabIndex = 174
        Me.Label6.Tag = "LT"
        Me.Label6.Text = "Description"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLabDescription
        '
        Me.txtLabDescription.Location = New System.Drawing.Point(121, 108)
        Me.txtLabDescription.MaxLength = 3000
        Me.txtLabDescription.Multiline = True
        Me.txtLabDescription.Name = "txtLabDescription"
        Me.txtLabDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLabDescription.Size = New System.Drawing.Size(398, 76)
        Me.txtLabDescription.TabIndex = 3
        '
        'txtLabResults
        '
        Me.txtLabResults.Location = New System.Drawing.Point(121, 244)
        Me.txtLabResults.MaxLength = 3000
        Me.txtLabResults.Multiline = True
        Me.txtLabResults.Name = "txtLabResults"
        Me.txtLabResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLabResults.Size = New System.Drawing.Size(398, 76)
        Me.txtLabResults.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(39, 247)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 14)
        Me.Label7.TabIndex = 176
        Me.Label7.Tag = "LT"
        Me.Label7.Text = "Results"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(439, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Tag = "LT"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(342, 344)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 7
        Me.btnUpdate.Tag = "LT"
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'txtLabId
        '
        Me.txtLabId.Location = New System.Drawing.Point(95, 349)
        Me.txtLabId.Name = "txtLabId"
        Me.txtLabId.Size = New System.Drawing.Size(34, 21)
        Me.txtLabId.TabIndex = 180
        Me.txtLabId.Visible = False
        '
        'btnAddDiagnosis
        '
        Me.btnAddDiagnosis.AutoSize = True
        Me.btnAddDiagnosis.Image = My.Resources.Resources.Add
        Me.btnAddDiagnosis.Location = New System.Drawing.Point(361, 22)
        Me.btnAddDiagnosis.Name = "btnAddDiagnosis"
        Me.btnAddDiagnosis.Size = New System.Drawing.Size(24, 24)
        Me.btnAddDiagnosis.TabIndex = 181
        Me.btnAddDiagnosis.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAddDiagnosis, "Tooltip")
        Me.btnAddDiagnosis.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Image = My.Resources.Resources.Add
        Me.Button1.Location = New System.Drawing.Point(361, 50)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 182
        Me.Button1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button1, "AddInsuranceTooltip")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmAddLab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 395)
        '
        'tbIdentifier, tbSaver: the lab's identifier and who saved it, set by frmMain
        '
        Me.tbIdentifier.Name = "tbIdentifier"
        Me.tbIdentifier.Visible = False
        Me.tbSaver.Name = "tbSaver"
        Me.tbSaver.Visible = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnAddDiagnosis)
        Me.Controls.Add(Me.txtLabId)
        Me.Controls.Add(Me.tbIdentifier)
        Me.Controls.Add(Me.tbSaver)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.txtLabResults)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLabDescription)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.deDateResultsRecieved)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.deDatePerformed)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.deDateOrdered)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboLabLocation)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLabType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddLab"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AddLab"
        CType(Me.deDateOrdered.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deDateOrdered.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deDatePerformed.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deDatePerformed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deDateResultsRecieved.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deDateResultsRecieved.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboLabType As System.Windows.Forms.ComboBox
    Friend WithEvents txtPatientId As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboLabLocation As System.Windows.Forms.ComboBox
    Friend WithEvents deDateOrdered As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents deDatePerformed As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents deDateResultsRecieved As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLabDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtLabResults As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents txtLabId As System.Windows.Forms.TextBox
    Friend WithEvents tbIdentifier As System.Windows.Forms.TextBox
    Friend WithEvents tbSaver As System.Windows.Forms.TextBox
    Friend WithEvents btnAddDiagnosis As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
