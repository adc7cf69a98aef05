<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientNumberPattern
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientNumberPattern))
        Me.optTwoDigitYr = New System.Windows.Forms.RadioButton()
        Me.optFourDigitYear = New System.Windows.Forms.RadioButton()
        Me.optLastYearNumber = New System.Windows.Forms.RadioButton()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lblCust = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'optTwoDigitYr
        '
        Me.optTwoDigitYr.AutoSize = True
        Me.optTwoDigitYr.Checked = True
        Me.optTwoDigitYr.Location = New System.Drawing.Point(9, 18)
        Me.optTwoDigitYr.Name = "optTwoDigitYr"
        Me.optTwoDigitYr.Size = New System.Drawing.Size(141, 18)
        Me.optTwoDigitYr.TabIndex = 0
        Me.optTwoDigitYr.TabStop = True
        Me.optTwoDigitYr.Text = "Two Digit Year Pattern"
        Me.optTwoDigitYr.UseVisualStyleBackColor = True
        '
        'optFourDigitYear
        '
        Me.optFourDigitYear.AutoSize = True
        Me.optFourDigitYear.Location = New System.Drawing.Point(9, 51)
        Me.optFourDigitYear.Name = "optFourDigitYear"
        Me.optFourDigitYear.Size = New System.Drawing.Size(151, 18)
        Me.optFourDigitYear.TabIndex = 1
        Me.optFourDigitYear.Text = "Four Digit Year Pattern"
        Me.optFourDigitYear.UseVisualStyleBackColor = True
        '
        'optLastYearNumber
        '
        Me.optLastYearNumber.AutoSize = True
        Me.optLastYearNumber.Location = New System.Drawing.Point(9, 89)
        Me.optLastYearNumber.Name = "optLastYearNumber"
        Me.optLastYearNumber.Size = New System.Drawing.Size(178, 18)
        Me.optLastYearNumber.TabIndex = 2
        Me.optLastYearNumber.Text = "Last Five/Six Digit of the Year"
        Me.optLastYearNumber.UseVisualStyleBackColor = True
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(30, 34)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(174, 14)
        Me.lbl2.TabIndex = 3
        Me.lbl2.Text = "i.e. 100301 or 1003000001"
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.Location = New System.Drawing.Point(30, 72)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(174, 14)
        Me.lbl4.TabIndex = 4
        Me.lbl4.Text = "i.e. 201003 or 201000001"
        '
        'lblCust
        '
        Me.lblCust.AutoSize = True
        Me.lblCust.Location = New System.Drawing.Point(30, 110)
        Me.lblCust.Name = "lblCust"
        Me.lblCust.Size = New System.Drawing.Size(305, 14)
        Me.lblCust.TabIndex = 5
        Me.lblCust.Text = "i.e. 03001 or 00001 (* the last the first of the year)"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(243, 142)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 32)
        Me.btnCancel.TabIndex = 56
        Me.btnCancel.Tag = "008"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(121, 142)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 32)
        Me.btnUpdate.TabIndex = 55
        Me.btnUpdate.Tag = "008"
        Me.btnUpdate.Text = "Save"
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'frmPatientNumberPattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 184)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblCust)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.optLastYearNumber)
        Me.Controls.Add(Me.optFourDigitYear)
        Me.Controls.Add(Me.optTwoDigitYr)
        Me.Font = New System.Drawing.Font("MS Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPatientNumberPattern"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Patient Number Pattern"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optTwoDigitYr As System.Windows.Forms.RadioButton
    Friend WithEvents optFourDigitYear As System.Windows.Forms.RadioButton
    Friend WithEvents optLastYearNumber As System.Windows.Forms.RadioButton
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lblCust As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
End Class
