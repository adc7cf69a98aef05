<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProviderColors
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProviderColors))
        Me.dgvProviders = New System.Windows.Forms.DataGridView()
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colResource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOrdinal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colButton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cboColor = New DevExpress.XtraEditors.ColorEdit()
        Me.cboLocation = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnCloseColor = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        CType(Me.dgvProviders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvProviders
        '
        Me.dgvProviders.AllowUserToAddRows = False
        Me.dgvProviders.AllowUserToDeleteRows = False
        Me.dgvProviders.AllowUserToResizeColumns = False
        Me.dgvProviders.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Transparent
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvProviders.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvProviders.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvProviders.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colID, Me.colResource, Me.colOrdinal, Me.colButton})
        Me.dgvProviders.GridColor = System.Drawing.Color.White
        Me.dgvProviders.Location = New System.Drawing.Point(19, 79)
        Me.dgvProviders.Name = "dgvProviders"
        Me.dgvProviders.ReadOnly = True
        Me.dgvProviders.RowHeadersVisible = False
        Me.dgvProviders.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgvProviders.Size = New System.Drawing.Size(224, 237)
        Me.dgvProviders.TabIndex = 1
        '
        'colID
        '
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.ReadOnly = True
        Me.colID.Visible = False
        '
        'colResource
        '
        Me.colResource.HeaderText = "Provider"
        Me.colResource.Name = "colResource"
        Me.colResource.ReadOnly = True
        Me.colResource.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colResource.Width = 175
        '
        'colOrdinal
        '
        Me.colOrdinal.HeaderText = "Ordinal"
        Me.colOrdinal.Name = "colOrdinal"
        Me.colOrdinal.ReadOnly = True
        Me.colOrdinal.Visible = False
        Me.colOrdinal.Width = 20
        '
        'colButton
        '
        Me.colButton.HeaderText = ""
        Me.colButton.Name = "colButton"
        Me.colButton.ReadOnly = True
        Me.colButton.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colButton.Width = 25
        '
        'cboColor
        '
        Me.cboColor.EditValue = System.Drawing.Color.Empty
        Me.cboColor.Location = New System.Drawing.Point(19, 48)
        Me.cboColor.Name = "cboColor"
        Me.cboColor.Properties.AutoHeight = False
        Me.cboColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cboColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.cboColor.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cboColor.Properties.ShowSystemColors = False
        Me.cboColor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboColor.ShowToolTips = False
        Me.cboColor.Size = New System.Drawing.Size(180, 28)
        Me.cboColor.TabIndex = 2
        Me.cboColor.Visible = False
        '
        'cboLocation
        '
        Me.cboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLocation.FormattingEnabled = True
        Me.cboLocation.Location = New System.Drawing.Point(70, 21)
        Me.cboLocation.Name = "cboLocation"
        Me.cboLocation.Size = New System.Drawing.Size(173, 22)
        Me.cboLocation.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Location"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(163, 330)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 32)
        Me.btnCancel.TabIndex = 56
        Me.btnCancel.Tag = "UpdateAppointment"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(41, 330)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 32)
        Me.btnUpdate.TabIndex = 55
        Me.btnUpdate.Tag = "UpdateAppointment"
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnCloseColor
        '
        Me.btnCloseColor.Location = New System.Drawing.Point(198, 49)
        Me.btnCloseColor.Name = "btnCloseColor"
        Me.btnCloseColor.Size = New System.Drawing.Size(45, 22)
        Me.btnCloseColor.TabIndex = 57
        Me.btnCloseColor.Text = "Close"
        Me.btnCloseColor.UseVisualStyleBackColor = True
        Me.btnCloseColor.Visible = False
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(249, 106)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(20, 74)
        Me.btnUp.TabIndex = 58
        Me.btnUp.Text = "^"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(249, 186)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(20, 74)
        Me.btnDown.TabIndex = 59
        Me.btnDown.Text = "˅"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'frmProviderColors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(285, 373)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.btnCloseColor)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboLocation)
        Me.Controls.Add(Me.cboColor)
        Me.Controls.Add(Me.dgvProviders)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProviderColors"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Provider Colors"
        CType(Me.dgvProviders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvProviders As System.Windows.Forms.DataGridView
    Friend WithEvents cboColor As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents cboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCloseColor As System.Windows.Forms.Button
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colResource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrdinal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colButton As System.Windows.Forms.DataGridViewButtonColumn
End Class
