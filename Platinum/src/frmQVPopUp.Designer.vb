<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQVPopUp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQVPopUp))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblQVInsuranceGroup = New System.Windows.Forms.Label
        Me.lblQVInsurancePolicy = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.lblQVInsuranceDeduct = New System.Windows.Forms.Label
        Me.lblQVInsuranceCoPay = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.lblQVInsuranceName = New System.Windows.Forms.Label
        Me.lblPatientEmail = New System.Windows.Forms.Label
        Me.lblPatEmail = New System.Windows.Forms.Label
        Me.lblPatientCellPhone = New System.Windows.Forms.Label
        Me.lblCPh = New System.Windows.Forms.Label
        Me.lblPatientWorkPhone = New System.Windows.Forms.Label
        Me.lblWPh = New System.Windows.Forms.Label
        Me.lblPatientHomePhone = New System.Windows.Forms.Label
        Me.lbHPh = New System.Windows.Forms.Label
        Me.lblPatientCity = New System.Windows.Forms.Label
        Me.lblPatientAddress = New System.Windows.Forms.Label
        Me.lblPatientName = New System.Windows.Forms.Label
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.statusUserName = New DevExpress.XtraBars.BarStaticItem
        Me.statusDateEntered = New DevExpress.XtraBars.BarStaticItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(12, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 17)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Insurance Information"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 147)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 17)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Name:"
        '
        'lblQVInsuranceGroup
        '
        Me.lblQVInsuranceGroup.AutoSize = True
        Me.lblQVInsuranceGroup.Location = New System.Drawing.Point(60, 164)
        Me.lblQVInsuranceGroup.Name = "lblQVInsuranceGroup"
        Me.lblQVInsuranceGroup.Size = New System.Drawing.Size(37, 14)
        Me.lblQVInsuranceGroup.TabIndex = 44
        Me.lblQVInsuranceGroup.Text = "Policy:"
        '
        'lblQVInsurancePolicy
        '
        Me.lblQVInsurancePolicy.AutoSize = True
        Me.lblQVInsurancePolicy.Location = New System.Drawing.Point(60, 181)
        Me.lblQVInsurancePolicy.Name = "lblQVInsurancePolicy"
        Me.lblQVInsurancePolicy.Size = New System.Drawing.Size(35, 14)
        Me.lblQVInsurancePolicy.TabIndex = 43
        Me.lblQVInsurancePolicy.Text = "Group:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Blue
        Me.Label78.Location = New System.Drawing.Point(12, 211)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(26, 14)
        Me.Label78.TabIndex = 42
        Me.Label78.Text = "Copay:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Blue
        Me.Label79.Location = New System.Drawing.Point(12, 196)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(38, 14)
        Me.Label79.TabIndex = 41
        Me.Label79.Text = "Policy#:"
        '
        'lblQVInsuranceDeduct
        '
        Me.lblQVInsuranceDeduct.AutoSize = True
        Me.lblQVInsuranceDeduct.Location = New System.Drawing.Point(60, 211)
        Me.lblQVInsuranceDeduct.Name = "lblQVInsuranceDeduct"
        Me.lblQVInsuranceDeduct.Size = New System.Drawing.Size(41, 14)
        Me.lblQVInsuranceDeduct.TabIndex = 40
        Me.lblQVInsuranceDeduct.Text = "Deduct:"
        '
        'lblQVInsuranceCoPay
        '
        Me.lblQVInsuranceCoPay.AutoSize = True
        Me.lblQVInsuranceCoPay.Location = New System.Drawing.Point(60, 196)
        Me.lblQVInsuranceCoPay.Name = "lblQVInsuranceCoPay"
        Me.lblQVInsuranceCoPay.Size = New System.Drawing.Size(38, 14)
        Me.lblQVInsuranceCoPay.TabIndex = 39
        Me.lblQVInsuranceCoPay.Text = "Policy#:"
        '
        'Label84
        '
        Me.Label84.AutoEllipsis = True
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(12, 181)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(39, 15)
        Me.Label84.TabIndex = 38
        Me.Label84.Text = "Group:"
        '
        'Label85
        '
        Me.Label85.AutoEllipsis = True
        Me.Label85.ForeColor = System.Drawing.Color.Blue
        Me.Label85.Location = New System.Drawing.Point(12, 164)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 17)
        Me.Label85.TabIndex = 37
        Me.Label85.Text = "Policy:"
        '
        'lblQVInsuranceName
        '
        Me.lblQVInsuranceName.AutoEllipsis = True
        Me.lblQVInsuranceName.ForeColor = System.Drawing.Color.Black
        Me.lblQVInsuranceName.Location = New System.Drawing.Point(60, 149)
        Me.lblQVInsuranceName.Name = "lblQVInsuranceName"
        Me.lblQVInsuranceName.Size = New System.Drawing.Size(140, 15)
        Me.lblQVInsuranceName.TabIndex = 36
        Me.lblQVInsuranceName.Text = "Name:"
        '
        'lblPatientEmail
        '
        Me.lblPatientEmail.AutoSize = True
        Me.lblPatientEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientEmail.Location = New System.Drawing.Point(65, 106)
        Me.lblPatientEmail.Name = "lblPatientEmail"
        Me.lblPatientEmail.Size = New System.Drawing.Size(56, 14)
        Me.lblPatientEmail.TabIndex = 35
        Me.lblPatientEmail.Text = "lblPatEmail"
        '
        'lblPatEmail
        '
        Me.lblPatEmail.AutoSize = True
        Me.lblPatEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblPatEmail.ForeColor = System.Drawing.Color.Blue
        Me.lblPatEmail.Location = New System.Drawing.Point(12, 106)
        Me.lblPatEmail.Name = "lblPatEmail"
        Me.lblPatEmail.Size = New System.Drawing.Size(31, 14)
        Me.lblPatEmail.TabIndex = 34
        Me.lblPatEmail.Text = "Email:"
        '
        'lblPatientCellPhone
        '
        Me.lblPatientCellPhone.AutoSize = True
        Me.lblPatientCellPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientCellPhone.Location = New System.Drawing.Point(65, 92)
        Me.lblPatientCellPhone.Name = "lblPatientCellPhone"
        Me.lblPatientCellPhone.Size = New System.Drawing.Size(51, 14)
        Me.lblPatientCellPhone.TabIndex = 33
        Me.lblPatientCellPhone.Text = "000.000.0000"
        '
        'lblCPh
        '
        Me.lblCPh.AutoSize = True
        Me.lblCPh.BackColor = System.Drawing.Color.Transparent
        Me.lblCPh.ForeColor = System.Drawing.Color.Blue
        Me.lblCPh.Location = New System.Drawing.Point(12, 92)
        Me.lblCPh.Name = "lblCPh"
        Me.lblCPh.Size = New System.Drawing.Size(39, 14)
        Me.lblCPh.TabIndex = 32
        Me.lblCPh.Text = "Cell Ph:"
        '
        'lblPatientWorkPhone
        '
        Me.lblPatientWorkPhone.AutoSize = True
        Me.lblPatientWorkPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientWorkPhone.Location = New System.Drawing.Point(65, 78)
        Me.lblPatientWorkPhone.Name = "lblPatientWorkPhone"
        Me.lblPatientWorkPhone.Size = New System.Drawing.Size(54, 14)
        Me.lblPatientWorkPhone.TabIndex = 31
        Me.lblPatientWorkPhone.Text = "000.000.0000"
        '
        'lblWPh
        '
        Me.lblWPh.AutoSize = True
        Me.lblWPh.BackColor = System.Drawing.Color.Transparent
        Me.lblWPh.ForeColor = System.Drawing.Color.Blue
        Me.lblWPh.Location = New System.Drawing.Point(12, 78)
        Me.lblWPh.Name = "lblWPh"
        Me.lblWPh.Size = New System.Drawing.Size(47, 14)
        Me.lblWPh.TabIndex = 30
        Me.lblWPh.Text = "Work Ph:"
        '
        'lblPatientHomePhone
        '
        Me.lblPatientHomePhone.AutoSize = True
        Me.lblPatientHomePhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientHomePhone.Location = New System.Drawing.Point(65, 64)
        Me.lblPatientHomePhone.Name = "lblPatientHomePhone"
        Me.lblPatientHomePhone.Size = New System.Drawing.Size(106, 14)
        Me.lblPatientHomePhone.TabIndex = 29
        Me.lblPatientHomePhone.Text = "lblPatientHomePhone"
        '
        'lbHPh
        '
        Me.lbHPh.AutoSize = True
        Me.lbHPh.BackColor = System.Drawing.Color.Transparent
        Me.lbHPh.ForeColor = System.Drawing.Color.Blue
        Me.lbHPh.Location = New System.Drawing.Point(12, 64)
        Me.lbHPh.Name = "lbHPh"
        Me.lbHPh.Size = New System.Drawing.Size(49, 14)
        Me.lbHPh.TabIndex = 28
        Me.lbHPh.Text = "Home Ph:"
        '
        'lblPatientCity
        '
        Me.lblPatientCity.AutoSize = True
        Me.lblPatientCity.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientCity.Location = New System.Drawing.Point(12, 38)
        Me.lblPatientCity.Name = "lblPatientCity"
        Me.lblPatientCity.Size = New System.Drawing.Size(67, 14)
        Me.lblPatientCity.TabIndex = 27
        Me.lblPatientCity.Text = "lblPatientCity"
        '
        'lblPatientAddress
        '
        Me.lblPatientAddress.AutoSize = True
        Me.lblPatientAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientAddress.Location = New System.Drawing.Point(12, 24)
        Me.lblPatientAddress.Name = "lblPatientAddress"
        Me.lblPatientAddress.Size = New System.Drawing.Size(91, 14)
        Me.lblPatientAddress.TabIndex = 26
        Me.lblPatientAddress.Text = "lblPatientAddress"
        '
        'lblPatientName
        '
        Me.lblPatientName.AutoSize = True
        Me.lblPatientName.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientName.Location = New System.Drawing.Point(12, 10)
        Me.lblPatientName.Name = "lblPatientName"
        Me.lblPatientName.Size = New System.Drawing.Size(76, 14)
        Me.lblPatientName.TabIndex = 25
        Me.lblPatientName.Text = "lblPatientName"
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.statusUserName, Me.statusDateEntered})
        Me.BarManager1.MaxItemId = 2
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar3
        '
        Me.Bar3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bar3.Appearance.Options.UseFont = True
        Me.Bar3.BarName = "Custom 2"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.statusUserName), New DevExpress.XtraBars.LinkPersistInfo(Me.statusDateEntered)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Custom 2"
        '
        'statusUserName
        '
        Me.statusUserName.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusUserName.Appearance.Options.UseFont = True
        Me.statusUserName.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.statusUserName.Caption = "testuser"
        Me.statusUserName.Id = 0
        Me.statusUserName.Name = "statusUserName"
        Me.statusUserName.TextAlignment = System.Drawing.StringAlignment.Near
        Me.statusUserName.Width = 95
        '
        'statusDateEntered
        '
        Me.statusDateEntered.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusDateEntered.Appearance.Options.UseFont = True
        Me.statusDateEntered.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.statusDateEntered.Caption = "00-00-00"
        Me.statusDateEntered.Id = 1
        Me.statusDateEntered.Name = "statusDateEntered"
        Me.statusDateEntered.TextAlignment = System.Drawing.StringAlignment.Near
        Me.statusDateEntered.Width = 32
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(224, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 239)
        Me.barDockControlBottom.Size = New System.Drawing.Size(224, 27)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 239)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(224, 0)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 239)
        '
        'frmQVPopUp
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 266)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblQVInsuranceGroup)
        Me.Controls.Add(Me.lblQVInsurancePolicy)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.lblQVInsuranceDeduct)
        Me.Controls.Add(Me.lblQVInsuranceCoPay)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.lblQVInsuranceName)
        Me.Controls.Add(Me.lblPatientEmail)
        Me.Controls.Add(Me.lblPatEmail)
        Me.Controls.Add(Me.lblPatientCellPhone)
        Me.Controls.Add(Me.lblCPh)
        Me.Controls.Add(Me.lblPatientWorkPhone)
        Me.Controls.Add(Me.lblWPh)
        Me.Controls.Add(Me.lblPatientHomePhone)
        Me.Controls.Add(Me.lbHPh)
        Me.Controls.Add(Me.lblPatientCity)
        Me.Controls.Add(Me.lblPatientAddress)
        Me.Controls.Add(Me.lblPatientName)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQVPopUp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick View Patient"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceGroup As System.Windows.Forms.Label
    Friend WithEvents lblQVInsurancePolicy As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceDeduct As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceCoPay As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceName As System.Windows.Forms.Label
    Friend WithEvents lblPatientEmail As System.Windows.Forms.Label
    Friend WithEvents lblPatEmail As System.Windows.Forms.Label
    Friend WithEvents lblPatientCellPhone As System.Windows.Forms.Label
    Friend WithEvents lblCPh As System.Windows.Forms.Label
    Friend WithEvents lblPatientWorkPhone As System.Windows.Forms.Label
    Friend WithEvents lblWPh As System.Windows.Forms.Label
    Friend WithEvents lblPatientHomePhone As System.Windows.Forms.Label
    Friend WithEvents lbHPh As System.Windows.Forms.Label
    Friend WithEvents lblPatientCity As System.Windows.Forms.Label
    Friend WithEvents lblPatientAddress As System.Windows.Forms.Label
    Friend WithEvents lblPatientName As System.Windows.Forms.Label
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents statusUserName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents statusDateEntered As DevExpress.XtraBars.BarStaticItem
End Class
