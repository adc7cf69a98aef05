<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConcurrency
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConcurrency))
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvConcurrency = New System.Windows.Forms.DataGridView()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.txtUpdate = New System.Windows.Forms.TextBox()
        Me.FieldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Original = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YourChanges = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CurrentValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvConcurrency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvConcurrency
        '
        Me.dgvConcurrency.AllowUserToAddRows = False
        Me.dgvConcurrency.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvConcurrency.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvConcurrency.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FieldName, Me.Original, Me.YourChanges, Me.CurrentValues})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvConcurrency.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvConcurrency.Location = New System.Drawing.Point(12, 70)
        Me.dgvConcurrency.Name = "dgvConcurrency"
        Me.dgvConcurrency.RowHeadersVisible = False
        Me.dgvConcurrency.Size = New System.Drawing.Size(555, 288)
        Me.dgvConcurrency.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(429, 372)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(138, 30)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "         Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnSave.Location = New System.Drawing.Point(267, 372)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(138, 30)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "     Accept Changes"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtMessage
        '
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMessage.Location = New System.Drawing.Point(12, 13)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.Size = New System.Drawing.Size(554, 51)
        Me.txtMessage.TabIndex = 3
        Me.txtMessage.TabStop = False
        Me.txtMessage.Tag = "ControlValue"
        Me.txtMessage.Text = resources.GetString("txtMessage.Text")
        '
        'txtUpdate
        '
        Me.txtUpdate.Location = New System.Drawing.Point(18, 374)
        Me.txtUpdate.Name = "txtUpdate"
        Me.txtUpdate.Size = New System.Drawing.Size(165, 20)
        Me.txtUpdate.TabIndex = 4
        Me.txtUpdate.Visible = False
        '
        'FieldName
        '
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FieldName.DefaultCellStyle = DataGridViewCellStyle2
        Me.FieldName.HeaderText = "Field Name"
        Me.FieldName.MinimumWidth = 100
        Me.FieldName.Name = "FieldName"
        Me.FieldName.ReadOnly = True
        '
        'Original
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Original.DefaultCellStyle = DataGridViewCellStyle3
        Me.Original.HeaderText = "Original Value"
        Me.Original.MinimumWidth = 150
        Me.Original.Name = "Original"
        Me.Original.ReadOnly = True
        Me.Original.Width = 150
        '
        'YourChanges
        '
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YourChanges.DefaultCellStyle = DataGridViewCellStyle4
        Me.YourChanges.HeaderText = "Your Changes"
        Me.YourChanges.Name = "YourChanges"
        Me.YourChanges.ReadOnly = True
        Me.YourChanges.Width = 150
        '
        'CurrentValues
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentValues.DefaultCellStyle = DataGridViewCellStyle5
        Me.CurrentValues.HeaderText = "Current Values"
        Me.CurrentValues.MinimumWidth = 150
        Me.CurrentValues.Name = "CurrentValues"
        Me.CurrentValues.ReadOnly = True
        Me.CurrentValues.Width = 150
        '
        'frmConcurrency
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 411)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtUpdate)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.dgvConcurrency)
        Me.Name = "frmConcurrency"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SOME STUFF HAPPENED"
        CType(Me.dgvConcurrency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvConcurrency As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents txtUpdate As System.Windows.Forms.TextBox
    Friend WithEvents FieldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Original As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YourChanges As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CurrentValues As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
