<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientPopup
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientPopup))
        Me.lblPatientName = New System.Windows.Forms.Label()
        Me.lblPatientAddress = New System.Windows.Forms.Label()
        Me.lblPatientCity = New System.Windows.Forms.Label()
        Me.lbHPh = New System.Windows.Forms.Label()
        Me.lblPatientHomePhone = New System.Windows.Forms.Label()
        Me.lblPatientWorkPhone = New System.Windows.Forms.Label()
        Me.lblWPh = New System.Windows.Forms.Label()
        Me.lblPatientCellPhone = New System.Windows.Forms.Label()
        Me.lblCPh = New System.Windows.Forms.Label()
        Me.ssPatientPopup = New System.Windows.Forms.StatusStrip()
        Me.statusUserName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statusDateEntered = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPatientEmail = New System.Windows.Forms.Label()
        Me.lblPatEmail = New System.Windows.Forms.Label()
        Me.lblQVInsuranceGroup = New System.Windows.Forms.Label()
        Me.lblQVInsurancePolicy = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.lblQVInsuranceDeduct = New System.Windows.Forms.Label()
        Me.lblQVInsuranceCoPay = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.lblQVInsuranceName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ssPatientPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPatientName
        '
        Me.lblPatientName.AutoSize = True
        Me.lblPatientName.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientName.Location = New System.Drawing.Point(12, 9)
        Me.lblPatientName.Name = "lblPatientName"
        Me.lblPatientName.Size = New System.Drawing.Size(78, 13)
        Me.lblPatientName.TabIndex = 2
        Me.lblPatientName.Text = "lblPatientName"
        '
        'lblPatientAddress
        '
        Me.lblPatientAddress.AutoSize = True
        Me.lblPatientAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientAddress.Location = New System.Drawing.Point(12, 22)
        Me.lblPatientAddress.Name = "lblPatientAddress"
        Me.lblPatientAddress.Size = New System.Drawing.Size(88, 13)
        Me.lblPatientAddress.TabIndex = 3
        Me.lblPatientAddress.Text = "lblPatientAddress"
        '
        'lblPatientCity
        '
        Me.lblPatientCity.AutoSize = True
        Me.lblPatientCity.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientCity.Location = New System.Drawing.Point(12, 35)
        Me.lblPatientCity.Name = "lblPatientCity"
        Me.lblPatientCity.Size = New System.Drawing.Size(67, 13)
        Me.lblPatientCity.TabIndex = 4
        Me.lblPatientCity.Text = "lblPatientCity"
        '
        'lbHPh
        '
        Me.lbHPh.AutoSize = True
        Me.lbHPh.BackColor = System.Drawing.Color.Transparent
        Me.lbHPh.ForeColor = System.Drawing.Color.Blue
        Me.lbHPh.Location = New System.Drawing.Point(12, 59)
        Me.lbHPh.Name = "lbHPh"
        Me.lbHPh.Size = New System.Drawing.Size(51, 13)
        Me.lbHPh.TabIndex = 5
        Me.lbHPh.Text = "HomePh"
        '
        'lblPatientHomePhone
        '
        Me.lblPatientHomePhone.AutoSize = True
        Me.lblPatientHomePhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientHomePhone.Location = New System.Drawing.Point(65, 59)
        Me.lblPatientHomePhone.Name = "lblPatientHomePhone"
        Me.lblPatientHomePhone.Size = New System.Drawing.Size(109, 13)
        Me.lblPatientHomePhone.TabIndex = 6
        Me.lblPatientHomePhone.Text = "lblPatientHomePhone"
        '
        'lblPatientWorkPhone
        '
        Me.lblPatientWorkPhone.AutoSize = True
        Me.lblPatientWorkPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientWorkPhone.Location = New System.Drawing.Point(65, 72)
        Me.lblPatientWorkPhone.Name = "lblPatientWorkPhone"
        Me.lblPatientWorkPhone.Size = New System.Drawing.Size(57, 13)
        Me.lblPatientWorkPhone.TabIndex = 8
        Me.lblPatientWorkPhone.Text = "WorkPhH"
        '
        'lblWPh
        '
        Me.lblWPh.AutoSize = True
        Me.lblWPh.BackColor = System.Drawing.Color.Transparent
        Me.lblWPh.ForeColor = System.Drawing.Color.Blue
        Me.lblWPh.Location = New System.Drawing.Point(12, 72)
        Me.lblWPh.Name = "lblWPh"
        Me.lblWPh.Size = New System.Drawing.Size(49, 13)
        Me.lblWPh.TabIndex = 7
        Me.lblWPh.Text = "Work Ph"
        '
        'lblPatientCellPhone
        '
        Me.lblPatientCellPhone.AutoSize = True
        Me.lblPatientCellPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientCellPhone.Location = New System.Drawing.Point(65, 85)
        Me.lblPatientCellPhone.Name = "lblPatientCellPhone"
        Me.lblPatientCellPhone.Size = New System.Drawing.Size(53, 13)
        Me.lblPatientCellPhone.TabIndex = 10
        Me.lblPatientCellPhone.Text = "CellPhH"
        '
        'lblCPh
        '
        Me.lblCPh.AutoSize = True
        Me.lblCPh.BackColor = System.Drawing.Color.Transparent
        Me.lblCPh.ForeColor = System.Drawing.Color.Blue
        Me.lblCPh.Location = New System.Drawing.Point(12, 85)
        Me.lblCPh.Name = "lblCPh"
        Me.lblCPh.Size = New System.Drawing.Size(40, 13)
        Me.lblCPh.TabIndex = 9
        Me.lblCPh.Text = "CellPh"
        '
        'ssPatientPopup
        '
        Me.ssPatientPopup.AutoSize = False
        Me.ssPatientPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusUserName, Me.statusDateEntered})
        Me.ssPatientPopup.Location = New System.Drawing.Point(0, 231)
        Me.ssPatientPopup.Name = "ssPatientPopup"
        Me.ssPatientPopup.Size = New System.Drawing.Size(212, 23)
        Me.ssPatientPopup.SizingGrip = False
        Me.ssPatientPopup.TabIndex = 11
        Me.ssPatientPopup.Text = "StatusStrip1"
        '
        'statusUserName
        '
        Me.statusUserName.AutoSize = False
        Me.statusUserName.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.statusUserName.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.statusUserName.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.statusUserName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusUserName.Name = "statusUserName"
        Me.statusUserName.Size = New System.Drawing.Size(104, 18)
        Me.statusUserName.Text = "Last Updated By:"
        '
        'statusDateEntered
        '
        Me.statusDateEntered.AutoSize = False
        Me.statusDateEntered.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.statusDateEntered.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.statusDateEntered.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.statusDateEntered.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusDateEntered.Name = "statusDateEntered"
        Me.statusDateEntered.Size = New System.Drawing.Size(104, 18)
        Me.statusDateEntered.Text = "Last Update Date:"
        '
        'lblPatientEmail
        '
        Me.lblPatientEmail.AutoSize = True
        Me.lblPatientEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientEmail.Location = New System.Drawing.Point(65, 98)
        Me.lblPatientEmail.Name = "lblPatientEmail"
        Me.lblPatientEmail.Size = New System.Drawing.Size(58, 13)
        Me.lblPatientEmail.TabIndex = 13
        Me.lblPatientEmail.Text = "lblPatEmail"
        '
        'lblPatEmail
        '
        Me.lblPatEmail.AutoSize = True
        Me.lblPatEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblPatEmail.ForeColor = System.Drawing.Color.Blue
        Me.lblPatEmail.Location = New System.Drawing.Point(12, 98)
        Me.lblPatEmail.Name = "lblPatEmail"
        Me.lblPatEmail.Size = New System.Drawing.Size(32, 13)
        Me.lblPatEmail.TabIndex = 12
        Me.lblPatEmail.Text = "Email"
        '
        'lblQVInsuranceGroup
        '
        Me.lblQVInsuranceGroup.AutoSize = True
        Me.lblQVInsuranceGroup.Location = New System.Drawing.Point(60, 154)
        Me.lblQVInsuranceGroup.Name = "lblQVInsuranceGroup"
        Me.lblQVInsuranceGroup.Size = New System.Drawing.Size(36, 13)
        Me.lblQVInsuranceGroup.TabIndex = 22
        Me.lblQVInsuranceGroup.Text = "Group#"
        '
        'lblQVInsurancePolicy
        '
        Me.lblQVInsurancePolicy.AutoSize = True
        Me.lblQVInsurancePolicy.Location = New System.Drawing.Point(60, 170)
        Me.lblQVInsurancePolicy.Name = "lblQVInsurancePolicy"
        Me.lblQVInsurancePolicy.Size = New System.Drawing.Size(35, 13)
        Me.lblQVInsurancePolicy.TabIndex = 21
        Me.lblQVInsurancePolicy.Text = "Policy#"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.ForeColor = System.Drawing.Color.Blue
        Me.Label78.Location = New System.Drawing.Point(12, 198)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(27, 13)
        Me.Label78.TabIndex = 20
        Me.Label78.Text = "Ded:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.ForeColor = System.Drawing.Color.Blue
        Me.Label79.Location = New System.Drawing.Point(12, 184)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(38, 13)
        Me.Label79.TabIndex = 19
        Me.Label79.Text = "Co-Pay"
        '
        'lblQVInsuranceDeduct
        '
        Me.lblQVInsuranceDeduct.AutoSize = True
        Me.lblQVInsuranceDeduct.Location = New System.Drawing.Point(60, 198)
        Me.lblQVInsuranceDeduct.Name = "lblQVInsuranceDeduct"
        Me.lblQVInsuranceDeduct.Size = New System.Drawing.Size(42, 13)
        Me.lblQVInsuranceDeduct.TabIndex = 18
        Me.lblQVInsuranceDeduct.Text = "Ded$/%"
        '
        'lblQVInsuranceCoPay
        '
        Me.lblQVInsuranceCoPay.AutoSize = True
        Me.lblQVInsuranceCoPay.Location = New System.Drawing.Point(60, 184)
        Me.lblQVInsuranceCoPay.Name = "lblQVInsuranceCoPay"
        Me.lblQVInsuranceCoPay.Size = New System.Drawing.Size(38, 13)
        Me.lblQVInsuranceCoPay.TabIndex = 17
        Me.lblQVInsuranceCoPay.Text = "Co-Pay"
        '
        'Label84
        '
        Me.Label84.AutoEllipsis = True
        Me.Label84.ForeColor = System.Drawing.Color.Blue
        Me.Label84.Location = New System.Drawing.Point(12, 170)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(39, 14)
        Me.Label84.TabIndex = 16
        Me.Label84.Text = "Policy#:"
        '
        'Label85
        '
        Me.Label85.AutoEllipsis = True
        Me.Label85.ForeColor = System.Drawing.Color.Blue
        Me.Label85.Location = New System.Drawing.Point(12, 154)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 16)
        Me.Label85.TabIndex = 15
        Me.Label85.Text = "Group#:"
        '
        'lblQVInsuranceName
        '
        Me.lblQVInsuranceName.AutoEllipsis = True
        Me.lblQVInsuranceName.ForeColor = System.Drawing.Color.Black
        Me.lblQVInsuranceName.Location = New System.Drawing.Point(60, 140)
        Me.lblQVInsuranceName.Name = "lblQVInsuranceName"
        Me.lblQVInsuranceName.Size = New System.Drawing.Size(140, 14)
        Me.lblQVInsuranceName.TabIndex = 14
        Me.lblQVInsuranceName.Text = "Name:"
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Name:"
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(12, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Insurance (Click to see more...)"
        '
        'frmPatientPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(212, 254)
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
        Me.Controls.Add(Me.ssPatientPopup)
        Me.Controls.Add(Me.lblPatientCellPhone)
        Me.Controls.Add(Me.lblCPh)
        Me.Controls.Add(Me.lblPatientWorkPhone)
        Me.Controls.Add(Me.lblWPh)
        Me.Controls.Add(Me.lblPatientHomePhone)
        Me.Controls.Add(Me.lbHPh)
        Me.Controls.Add(Me.lblPatientCity)
        Me.Controls.Add(Me.lblPatientAddress)
        Me.Controls.Add(Me.lblPatientName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPatientPopup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patient Info"
        Me.ssPatientPopup.ResumeLayout(False)
        Me.ssPatientPopup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPatientName As System.Windows.Forms.Label
    Friend WithEvents lblPatientAddress As System.Windows.Forms.Label
    Friend WithEvents lblPatientCity As System.Windows.Forms.Label
    Friend WithEvents lbHPh As System.Windows.Forms.Label
    Friend WithEvents lblPatientHomePhone As System.Windows.Forms.Label
    Friend WithEvents lblPatientWorkPhone As System.Windows.Forms.Label
    Friend WithEvents lblWPh As System.Windows.Forms.Label
    Friend WithEvents lblPatientCellPhone As System.Windows.Forms.Label
    Friend WithEvents lblCPh As System.Windows.Forms.Label
    Friend WithEvents ssPatientPopup As System.Windows.Forms.StatusStrip
    Friend WithEvents statusUserName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents statusDateEntered As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPatientEmail As System.Windows.Forms.Label
    Friend WithEvents lblPatEmail As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceGroup As System.Windows.Forms.Label
    Friend WithEvents lblQVInsurancePolicy As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceDeduct As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceCoPay As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
