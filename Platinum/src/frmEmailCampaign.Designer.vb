<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailCampaign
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailCampaign))
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtDisclaimer = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtSignature = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtMessage = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cboName = New System.Windows.Forms.ComboBox
        Me.gridLinks = New System.Windows.Forms.DataGridView
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLink = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAddLink = New System.Windows.Forms.Button
        Me.btnDeleteCampaign = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDeleteLink = New System.Windows.Forms.Button
        Me.tcMember = New System.Windows.Forms.Panel
        Me.tcProspect = New System.Windows.Forms.Panel
        CType(Me.gridLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(53, 407)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(85, 13)
        Me.Label29.TabIndex = 43
        Me.Label29.Text = "Auto Unsubscibe:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDisclaimer
        '
        Me.txtDisclaimer.Location = New System.Drawing.Point(154, 404)
        Me.txtDisclaimer.MaxLength = 5000
        Me.txtDisclaimer.Multiline = True
        Me.txtDisclaimer.Name = "txtDisclaimer"
        Me.txtDisclaimer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDisclaimer.Size = New System.Drawing.Size(563, 47)
        Me.txtDisclaimer.TabIndex = 4
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(56, 323)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 13)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "Email Signature:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSignature
        '
        Me.txtSignature.Location = New System.Drawing.Point(154, 320)
        Me.txtSignature.MaxLength = 500
        Me.txtSignature.Multiline = True
        Me.txtSignature.Name = "txtSignature"
        Me.txtSignature.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSignature.Size = New System.Drawing.Size(214, 78)
        Me.txtSignature.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(58, 100)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 13)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = "Email Message:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(154, 97)
        Me.txtMessage.MaxLength = 8000
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(563, 217)
        Me.txtMessage.TabIndex = 2
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(46, 74)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 13)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Email Subject Line:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(154, 71)
        Me.txtSubject.MaxLength = 100
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(563, 21)
        Me.txtSubject.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Campaign Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(0, 1)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(301, 21)
        Me.txtName.TabIndex = 0
        '
        'cboName
        '
        Me.cboName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboName.DropDownWidth = 290
        Me.cboName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName.FormattingEnabled = True
        Me.cboName.Location = New System.Drawing.Point(0, 0)
        Me.cboName.MaxDropDownItems = 10
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(301, 22)
        Me.cboName.TabIndex = 88
        Me.cboName.Tag = ""
        '
        'tcMember
        '
        Me.tcMember.Controls.Add(Me.txtName)
        Me.tcMember.Location = New System.Drawing.Point(154, 36)
        Me.tcMember.Name = "tcMember"
        Me.tcMember.Size = New System.Drawing.Size(301, 23)
        '
        'tcProspect
        '
        Me.tcProspect.Controls.Add(Me.cboName)
        Me.tcProspect.Location = New System.Drawing.Point(154, 36)
        Me.tcProspect.Name = "tcProspect"
        Me.tcProspect.Size = New System.Drawing.Size(301, 23)
        Me.tcProspect.Visible = False
        '
        'gridLinks
        '
        Me.gridLinks.AllowUserToAddRows = False
        Me.gridLinks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridLinks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colLink})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(53, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridLinks.DefaultCellStyle = DataGridViewCellStyle5
        Me.gridLinks.Location = New System.Drawing.Point(154, 464)
        Me.gridLinks.Name = "gridLinks"
        Me.gridLinks.RowHeadersVisible = False
        Me.gridLinks.RowHeadersWidth = 25
        Me.gridLinks.Size = New System.Drawing.Size(563, 112)
        Me.gridLinks.TabIndex = 91
        '
        'colDescription
        '
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Width = 170
        '
        'colLink
        '
        Me.colLink.HeaderText = "Link"
        Me.colLink.Name = "colLink"
        Me.colLink.ReadOnly = True
        Me.colLink.Width = 700
        '
        'btnAddLink
        '
        Me.btnAddLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnAddLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddLink.Image = Global.Platinum.My.Resources.Resources.Add
        Me.btnAddLink.Location = New System.Drawing.Point(4, 464)
        Me.btnAddLink.Name = "btnAddLink"
        Me.btnAddLink.Size = New System.Drawing.Size(136, 30)
        Me.btnAddLink.TabIndex = 92
        Me.btnAddLink.Tag = ""
        Me.btnAddLink.Text = "Add a link below"
        Me.btnAddLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddLink.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddLink.UseVisualStyleBackColor = True
        '
        'btnDeleteCampaign
        '
        Me.btnDeleteCampaign.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteCampaign.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnDeleteCampaign.Location = New System.Drawing.Point(249, 604)
        Me.btnDeleteCampaign.Name = "btnDeleteCampaign"
        Me.btnDeleteCampaign.Size = New System.Drawing.Size(144, 30)
        Me.btnDeleteCampaign.TabIndex = 89
        Me.btnDeleteCampaign.Tag = ""
        Me.btnDeleteCampaign.Text = "Delete Campaign"
        Me.btnDeleteCampaign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteCampaign.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteCampaign.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(637, 604)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Tag = ""
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnUpdate
        '
        Me.btnUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Image = Global.Platinum.My.Resources.Resources.Button_Accept
        Me.btnUpdate.Location = New System.Drawing.Point(540, 604)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(80, 30)
        Me.btnUpdate.TabIndex = 5
        Me.btnUpdate.Tag = ""
        Me.btnUpdate.Text = "Save"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnDeleteLink
        '
        Me.btnDeleteLink.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDeleteLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteLink.Image = Global.Platinum.My.Resources.Resources.Button_Cancel
        Me.btnDeleteLink.Location = New System.Drawing.Point(4, 500)
        Me.btnDeleteLink.Name = "btnDeleteLink"
        Me.btnDeleteLink.Size = New System.Drawing.Size(136, 30)
        Me.btnDeleteLink.TabIndex = 93
        Me.btnDeleteLink.Tag = ""
        Me.btnDeleteLink.Text = "Remove from link list"
        Me.btnDeleteLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteLink.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDeleteLink.UseVisualStyleBackColor = True
        '
        'frmEmailCampaign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 655)
        Me.Controls.Add(Me.btnDeleteLink)
        Me.Controls.Add(Me.btnAddLink)
        Me.Controls.Add(Me.gridLinks)
        Me.Controls.Add(Me.btnDeleteCampaign)
        Me.Controls.Add(Me.tcProspect)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tcMember)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtDisclaimer)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtSignature)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtSubject)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmailCampaign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Campaign"
        CType(Me.gridLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDisclaimer As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtSignature As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents btnDeleteCampaign As System.Windows.Forms.Button
    Friend WithEvents gridLinks As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddLink As System.Windows.Forms.Button
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLink As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDeleteLink As System.Windows.Forms.Button
    Friend WithEvents tcMember As System.Windows.Forms.Panel
    Friend WithEvents tcProspect As System.Windows.Forms.Panel
End Class
