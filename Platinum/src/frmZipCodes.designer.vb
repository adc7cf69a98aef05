<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZipCodes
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZipCodes))
        Me.cboCity = New System.Windows.Forms.ComboBox()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddZipCode = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddCity = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteZipCode = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteCity = New DevExpress.XtraEditors.SimpleButton()
        Me.txtZipCode = New System.Windows.Forms.TextBox()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboCity
        '
        Me.cboCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboCity.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.FormattingEnabled = True
        Me.cboCity.Location = New System.Drawing.Point(53, 51)
        Me.cboCity.Margin = New System.Windows.Forms.Padding(1)
        Me.cboCity.MaxLength = 20
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(121, 22)
        Me.cboCity.TabIndex = 44
        Me.cboCity.Tag = ""
        '
        'txtState
        '
        Me.txtState.BackColor = System.Drawing.SystemColors.Window
        Me.txtState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(53, 75)
        Me.txtState.Margin = New System.Windows.Forms.Padding(1)
        Me.txtState.MaxLength = 2
        Me.txtState.Name = "txtState"
        Me.txtState.ReadOnly = True
        Me.txtState.Size = New System.Drawing.Size(59, 20)
        Me.txtState.TabIndex = 45
        Me.txtState.Tag = ""
        Me.txtState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(17, 78)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 14)
        Me.Label7.TabIndex = 52
        Me.Label7.Tag = ""
        Me.Label7.Text = "State"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 14)
        Me.Label6.TabIndex = 51
        Me.Label6.Tag = ""
        Me.Label6.Text = "Zip"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(24, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 14)
        Me.Label4.TabIndex = 50
        Me.Label4.Tag = ""
        Me.Label4.Text = "City"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(145, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 54
        Me.btnCancel.Text = "Cancel"
        '
        'btnAddZipCode
        '
        Me.btnAddZipCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddZipCode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddZipCode.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAddZipCode.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAddZipCode.Location = New System.Drawing.Point(181, 28)
        Me.btnAddZipCode.Name = "btnAddZipCode"
        Me.btnAddZipCode.Size = New System.Drawing.Size(22, 22)
        Me.btnAddZipCode.TabIndex = 55
        Me.btnAddZipCode.ToolTip = "Add new Zipcode"
        '
        'btnAddCity
        '
        Me.btnAddCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddCity.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAddCity.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAddCity.Location = New System.Drawing.Point(181, 51)
        Me.btnAddCity.Name = "btnAddCity"
        Me.btnAddCity.Size = New System.Drawing.Size(22, 22)
        Me.btnAddCity.TabIndex = 56
        Me.btnAddCity.ToolTip = "Add new City"
        '
        'btnDeleteZipCode
        '
        Me.btnDeleteZipCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteZipCode.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDeleteZipCode.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnDeleteZipCode.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDeleteZipCode.Location = New System.Drawing.Point(209, 28)
        Me.btnDeleteZipCode.Name = "btnDeleteZipCode"
        Me.btnDeleteZipCode.Size = New System.Drawing.Size(22, 22)
        Me.btnDeleteZipCode.TabIndex = 57
        Me.btnDeleteZipCode.ToolTip = "Delete Zip Code"
        '
        'btnDeleteCity
        '
        Me.btnDeleteCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteCity.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDeleteCity.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnDeleteCity.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDeleteCity.Location = New System.Drawing.Point(208, 51)
        Me.btnDeleteCity.Name = "btnDeleteCity"
        Me.btnDeleteCity.Size = New System.Drawing.Size(22, 22)
        Me.btnDeleteCity.TabIndex = 58
        Me.btnDeleteCity.ToolTip = "Delete City"
        '
        'txtZipCode
        '
        Me.txtZipCode.Location = New System.Drawing.Point(53, 28)
        Me.txtZipCode.MaxLength = 5
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(85, 21)
        Me.txtZipCode.TabIndex = 0
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmZipCodes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 162)
        Me.Controls.Add(Me.txtZipCode)
        Me.Controls.Add(Me.btnDeleteCity)
        Me.Controls.Add(Me.btnDeleteZipCode)
        Me.Controls.Add(Me.btnAddCity)
        Me.Controls.Add(Me.btnAddZipCode)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboCity)
        Me.Controls.Add(Me.txtState)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmZipCodes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zip / City and State"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboCity As System.Windows.Forms.ComboBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCity As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteZipCode As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteCity As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtZipCode As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
