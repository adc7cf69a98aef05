<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVitals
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVitals))
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.btnUpdate = New DevExpress.XtraEditors.SimpleButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTemperature = New System.Windows.Forms.TextBox
        Me.txtHeartRate = New System.Windows.Forms.TextBox
        Me.deRecordDate = New DevExpress.XtraEditors.DateEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBloodPressure = New System.Windows.Forms.TextBox
        Me.teTime = New DevExpress.XtraEditors.TimeEdit
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.deRecordDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deRecordDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teTime.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(162, 181)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 32)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(55, 181)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(86, 32)
        Me.btnUpdate.TabIndex = 3
        Me.btnUpdate.Text = "Accept"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Temperature:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Heart Rate:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(69, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Date:"
        '
        'txtTemperature
        '
        Me.txtTemperature.Location = New System.Drawing.Point(110, 97)
        Me.txtTemperature.MaxLength = 50
        Me.txtTemperature.Name = "txtTemperature"
        Me.txtTemperature.Size = New System.Drawing.Size(139, 21)
        Me.txtTemperature.TabIndex = 1
        '
        'txtHeartRate
        '
        Me.txtHeartRate.Location = New System.Drawing.Point(110, 68)
        Me.txtHeartRate.MaxLength = 50
        Me.txtHeartRate.Name = "txtHeartRate"
        Me.txtHeartRate.Size = New System.Drawing.Size(139, 21)
        Me.txtHeartRate.TabIndex = 0
        '
        'deRecordDate
        '
        Me.deRecordDate.EditValue = Nothing
        Me.deRecordDate.Location = New System.Drawing.Point(109, 18)
        Me.deRecordDate.Name = "deRecordDate"
        Me.deRecordDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deRecordDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deRecordDate.Size = New System.Drawing.Size(140, 20)
        Me.deRecordDate.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Blood Pressure:"
        '
        'txtBloodPressure
        '
        Me.txtBloodPressure.Location = New System.Drawing.Point(109, 124)
        Me.txtBloodPressure.MaxLength = 50
        Me.txtBloodPressure.Name = "txtBloodPressure"
        Me.txtBloodPressure.Size = New System.Drawing.Size(139, 21)
        Me.txtBloodPressure.TabIndex = 2
        '
        'teTime
        '
        Me.teTime.EditValue = New Date(CType(0, Long))
        Me.teTime.Location = New System.Drawing.Point(108, 44)
        Me.teTime.Name = "teTime"
        Me.teTime.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.teTime.Properties.EditFormat.FormatString = "HH:mm:ss"
        Me.teTime.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.teTime.Properties.Mask.EditMask = "HH:mm:ss"
        Me.teTime.Size = New System.Drawing.Size(139, 20)
        Me.teTime.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(70, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Time:"
        '
        'frmVitals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(280, 237)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.teTime)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBloodPressure)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTemperature)
        Me.Controls.Add(Me.txtHeartRate)
        Me.Controls.Add(Me.deRecordDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVitals"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmVitals"
        CType(Me.deRecordDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deRecordDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teTime.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnUpdate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTemperature As System.Windows.Forms.TextBox
    Friend WithEvents txtHeartRate As System.Windows.Forms.TextBox
    Friend WithEvents deRecordDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBloodPressure As System.Windows.Forms.TextBox
    Friend WithEvents teTime As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
