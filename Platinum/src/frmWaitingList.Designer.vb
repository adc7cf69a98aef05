<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWaitingList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWaitingList))
        Me.gcWaitingList = New DevExpress.XtraGrid.GridControl
        Me.gvWaitingList = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAppointmentType = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colResource = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colExpirationDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPatientRemarks = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.colDateEntered = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPatientID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCreateAppointment = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.EditRecordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpPatient = New DevExpress.XtraEditors.GroupControl
        Me.txtQVPatientRemarks = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblQVOtherPhone = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblQVEmail = New System.Windows.Forms.Label
        Me.lblQVWorkPhone = New System.Windows.Forms.Label
        Me.lblQVCellPhone = New System.Windows.Forms.Label
        Me.lblQVHomePhone = New System.Windows.Forms.Label
        Me.lblQVCity = New System.Windows.Forms.Label
        Me.lblQVAddress = New System.Windows.Forms.Label
        Me.lblQVPatient = New System.Windows.Forms.Label
        Me.grpInsurance = New DevExpress.XtraEditors.GroupControl
        Me.lblQVInsuranceGroup = New System.Windows.Forms.Label
        Me.lblQVInsurancePolicy = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.lblQVInsuranceDeduct = New System.Windows.Forms.Label
        Me.lblQVInsuranceCoPay = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.lblQVInsuranceName = New System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label
        CType(Me.gcWaitingList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvWaitingList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.grpPatient, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPatient.SuspendLayout()
        CType(Me.grpInsurance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInsurance.SuspendLayout()
        Me.SuspendLayout()
        '
        'gcWaitingList
        '
        Me.gcWaitingList.Location = New System.Drawing.Point(12, 65)
        Me.gcWaitingList.MainView = Me.gvWaitingList
        Me.gcWaitingList.Name = "gcWaitingList"
        Me.gcWaitingList.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemMemoEdit1, Me.RepositoryItemMemoEdit2})
        Me.gcWaitingList.Size = New System.Drawing.Size(804, 518)
        Me.gcWaitingList.TabIndex = 0
        Me.gcWaitingList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvWaitingList})
        '
        'gvWaitingList
        '
        Me.gvWaitingList.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colName, Me.colAppointmentType, Me.colResource, Me.colExpirationDate, Me.colPatientRemarks, Me.colDateEntered, Me.colPatientID})
        Me.gvWaitingList.GridControl = Me.gcWaitingList
        Me.gvWaitingList.Name = "gvWaitingList"
        Me.gvWaitingList.OptionsBehavior.Editable = False
        Me.gvWaitingList.OptionsBehavior.ReadOnly = True
        Me.gvWaitingList.OptionsCustomization.AllowColumnMoving = False
        Me.gvWaitingList.OptionsCustomization.AllowFilter = False
        Me.gvWaitingList.OptionsCustomization.AllowGroup = False
        Me.gvWaitingList.OptionsCustomization.AllowQuickHideColumns = False
        Me.gvWaitingList.OptionsCustomization.AllowRowSizing = True
        Me.gvWaitingList.OptionsView.ColumnAutoWidth = False
        Me.gvWaitingList.OptionsView.EnableAppearanceEvenRow = True
        Me.gvWaitingList.OptionsView.RowAutoHeight = True
        Me.gvWaitingList.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.gvWaitingList.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.FixedWidth = True
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        Me.colID.Width = 40
        '
        'colName
        '
        Me.colName.Caption = "Name"
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 1
        Me.colName.Width = 153
        '
        'colAppointmentType
        '
        Me.colAppointmentType.Caption = "Type"
        Me.colAppointmentType.FieldName = "AppointmentType"
        Me.colAppointmentType.Name = "colAppointmentType"
        Me.colAppointmentType.Visible = True
        Me.colAppointmentType.VisibleIndex = 2
        Me.colAppointmentType.Width = 110
        '
        'colResource
        '
        Me.colResource.Caption = "Provider"
        Me.colResource.FieldName = "Provider"
        Me.colResource.Name = "colResource"
        Me.colResource.Visible = True
        Me.colResource.VisibleIndex = 3
        Me.colResource.Width = 120
        '
        'colExpirationDate
        '
        Me.colExpirationDate.Caption = "Expiration Date"
        Me.colExpirationDate.FieldName = "ExpirationDate"
        Me.colExpirationDate.Name = "colExpirationDate"
        Me.colExpirationDate.Visible = True
        Me.colExpirationDate.VisibleIndex = 5
        Me.colExpirationDate.Width = 92
        '
        'colPatientRemarks
        '
        Me.colPatientRemarks.AppearanceCell.Options.UseTextOptions = True
        Me.colPatientRemarks.AppearanceCell.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.colPatientRemarks.Caption = "Patient Remarks"
        Me.colPatientRemarks.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.colPatientRemarks.FieldName = "Patient Remarks"
        Me.colPatientRemarks.Name = "colPatientRemarks"
        Me.colPatientRemarks.Visible = True
        Me.colPatientRemarks.VisibleIndex = 6
        Me.colPatientRemarks.Width = 265
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemMemoEdit2.AppearanceDisabled.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit2.AppearanceDisabled.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemMemoEdit2.AppearanceReadOnly.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit2.AppearanceReadOnly.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        '
        'colDateEntered
        '
        Me.colDateEntered.Caption = "Date"
        Me.colDateEntered.FieldName = "DateEntered"
        Me.colDateEntered.Name = "colDateEntered"
        Me.colDateEntered.Visible = True
        Me.colDateEntered.VisibleIndex = 4
        Me.colDateEntered.Width = 89
        '
        'colPatientID
        '
        Me.colPatientID.Caption = "PatientID"
        Me.colPatientID.FieldName = "PatientID"
        Me.colPatientID.Name = "colPatientID"
        Me.colPatientID.OptionsColumn.FixedWidth = True
        Me.colPatientID.Visible = True
        Me.colPatientID.VisibleIndex = 7
        Me.colPatientID.Width = 88
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Appearance.Options.UseTextOptions = True
        Me.RepositoryItemMemoEdit1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreateAppointment, Me.ToolStripSeparator1, Me.EditRecordToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 54)
        '
        'mnuCreateAppointment
        '
        Me.mnuCreateAppointment.Name = "mnuCreateAppointment"
        Me.mnuCreateAppointment.Size = New System.Drawing.Size(182, 22)
        Me.mnuCreateAppointment.Text = "Create Appointment"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(179, 6)
        '
        'EditRecordToolStripMenuItem
        '
        Me.EditRecordToolStripMenuItem.Name = "EditRecordToolStripMenuItem"
        Me.EditRecordToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.EditRecordToolStripMenuItem.Text = "Edit Record"
        '
        'btnDelete
        '
        Me.btnDelete.AutoSize = True
        Me.btnDelete.Image = My.Resources.Resources.Button_Cancel
        Me.btnDelete.Location = New System.Drawing.Point(781, 23)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(26, 26)
        Me.btnDelete.TabIndex = 175
        Me.btnDelete.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Remove from waiting list.")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.AutoSize = True
        Me.btnAdd.Image = My.Resources.Resources.Add
        Me.btnAdd.Location = New System.Drawing.Point(744, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(24, 24)
        Me.btnAdd.TabIndex = 174
        Me.btnAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add a record")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Traditional Arabic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(886, 553)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 30)
        Me.btnCancel.TabIndex = 176
        Me.btnCancel.Tag = "5"
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Traditional Arabic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Location = New System.Drawing.Point(19, 23)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(174, 18)
        Me.LabelControl1.TabIndex = 177
        Me.LabelControl1.Text = "Patient Waiting List"
        '
        'grpPatient
        '
        Me.grpPatient.Appearance.Font = New System.Drawing.Font("Traditional Arabic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPatient.Appearance.Options.UseFont = True
        Me.grpPatient.Controls.Add(Me.txtQVPatientRemarks)
        Me.grpPatient.Controls.Add(Me.Label13)
        Me.grpPatient.Controls.Add(Me.lblQVOtherPhone)
        Me.grpPatient.Controls.Add(Me.Label12)
        Me.grpPatient.Controls.Add(Me.Label11)
        Me.grpPatient.Controls.Add(Me.Label9)
        Me.grpPatient.Controls.Add(Me.Label8)
        Me.grpPatient.Controls.Add(Me.lblQVEmail)
        Me.grpPatient.Controls.Add(Me.lblQVWorkPhone)
        Me.grpPatient.Controls.Add(Me.lblQVCellPhone)
        Me.grpPatient.Controls.Add(Me.lblQVHomePhone)
        Me.grpPatient.Controls.Add(Me.lblQVCity)
        Me.grpPatient.Controls.Add(Me.lblQVAddress)
        Me.grpPatient.Controls.Add(Me.lblQVPatient)
        Me.grpPatient.Location = New System.Drawing.Point(830, 65)
        Me.grpPatient.Name = "grpPatient"
        Me.grpPatient.Size = New System.Drawing.Size(176, 220)
        Me.grpPatient.TabIndex = 178
        Me.grpPatient.Text = "Patient"
        '
        'txtQVPatientRemarks
        '
        Me.txtQVPatientRemarks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtQVPatientRemarks.BackColor = System.Drawing.Color.White
        Me.txtQVPatientRemarks.Location = New System.Drawing.Point(5, 159)
        Me.txtQVPatientRemarks.Multiline = True
        Me.txtQVPatientRemarks.Name = "txtQVPatientRemarks"
        Me.txtQVPatientRemarks.ReadOnly = True
        Me.txtQVPatientRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtQVPatientRemarks.Size = New System.Drawing.Size(166, 54)
        Me.txtQVPatientRemarks.TabIndex = 19
        Me.txtQVPatientRemarks.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoEllipsis = True
        Me.Label13.Location = New System.Drawing.Point(5, 128)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 14)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Patient Remarks:"
        '
        'lblQVOtherPhone
        '
        Me.lblQVOtherPhone.AutoSize = True
        Me.lblQVOtherPhone.Location = New System.Drawing.Point(53, 114)
        Me.lblQVOtherPhone.Name = "lblQVOtherPhone"
        Me.lblQVOtherPhone.Size = New System.Drawing.Size(68, 13)
        Me.lblQVOtherPhone.TabIndex = 11
        Me.lblQVOtherPhone.Text = "DDL: 201-555"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Other:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Work:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Cell: "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Home:"
        '
        'lblQVEmail
        '
        Me.lblQVEmail.AutoEllipsis = True
        Me.lblQVEmail.Location = New System.Drawing.Point(5, 142)
        Me.lblQVEmail.Name = "lblQVEmail"
        Me.lblQVEmail.Size = New System.Drawing.Size(155, 14)
        Me.lblQVEmail.TabIndex = 6
        Me.lblQVEmail.Text = "Patient Remarks:"
        '
        'lblQVWorkPhone
        '
        Me.lblQVWorkPhone.AutoSize = True
        Me.lblQVWorkPhone.Location = New System.Drawing.Point(53, 100)
        Me.lblQVWorkPhone.Name = "lblQVWorkPhone"
        Me.lblQVWorkPhone.Size = New System.Drawing.Size(65, 13)
        Me.lblQVWorkPhone.TabIndex = 5
        Me.lblQVWorkPhone.Text = "123-455-567"
        '
        'lblQVCellPhone
        '
        Me.lblQVCellPhone.AutoSize = True
        Me.lblQVCellPhone.Location = New System.Drawing.Point(53, 86)
        Me.lblQVCellPhone.Name = "lblQVCellPhone"
        Me.lblQVCellPhone.Size = New System.Drawing.Size(57, 13)
        Me.lblQVCellPhone.TabIndex = 4
        Me.lblQVCellPhone.Text = "123-455-6"
        '
        'lblQVHomePhone
        '
        Me.lblQVHomePhone.AutoSize = True
        Me.lblQVHomePhone.Location = New System.Drawing.Point(53, 72)
        Me.lblQVHomePhone.Name = "lblQVHomePhone"
        Me.lblQVHomePhone.Size = New System.Drawing.Size(67, 13)
        Me.lblQVHomePhone.TabIndex = 3
        Me.lblQVHomePhone.Text = "333-555-0909"
        '
        'lblQVCity
        '
        Me.lblQVCity.AutoEllipsis = True
        Me.lblQVCity.Location = New System.Drawing.Point(5, 58)
        Me.lblQVCity.Name = "lblQVCity"
        Me.lblQVCity.Size = New System.Drawing.Size(155, 14)
        Me.lblQVCity.TabIndex = 2
        Me.lblQVCity.Text = "xxxxxx, xx 11111"
        '
        'lblQVAddress
        '
        Me.lblQVAddress.AutoEllipsis = True
        Me.lblQVAddress.Location = New System.Drawing.Point(5, 42)
        Me.lblQVAddress.Name = "lblQVAddress"
        Me.lblQVAddress.Size = New System.Drawing.Size(155, 16)
        Me.lblQVAddress.TabIndex = 1
        Me.lblQVAddress.Text = "xxxxxx"
        '
        'lblQVPatient
        '
        Me.lblQVPatient.AutoEllipsis = True
        Me.lblQVPatient.Location = New System.Drawing.Point(5, 28)
        Me.lblQVPatient.Name = "lblQVPatient"
        Me.lblQVPatient.Size = New System.Drawing.Size(155, 14)
        Me.lblQVPatient.TabIndex = 0
        Me.lblQVPatient.Text = "Name"
        '
        'grpInsurance
        '
        Me.grpInsurance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInsurance.Appearance.Font = New System.Drawing.Font("Traditional Arabic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpInsurance.Appearance.Options.UseFont = True
        Me.grpInsurance.Controls.Add(Me.lblQVInsuranceGroup)
        Me.grpInsurance.Controls.Add(Me.lblQVInsurancePolicy)
        Me.grpInsurance.Controls.Add(Me.Label78)
        Me.grpInsurance.Controls.Add(Me.Label79)
        Me.grpInsurance.Controls.Add(Me.lblQVInsuranceDeduct)
        Me.grpInsurance.Controls.Add(Me.lblQVInsuranceCoPay)
        Me.grpInsurance.Controls.Add(Me.Label84)
        Me.grpInsurance.Controls.Add(Me.Label85)
        Me.grpInsurance.Controls.Add(Me.lblQVInsuranceName)
        Me.grpInsurance.Location = New System.Drawing.Point(830, 291)
        Me.grpInsurance.Name = "grpInsurance"
        Me.grpInsurance.Size = New System.Drawing.Size(176, 112)
        Me.grpInsurance.TabIndex = 179
        Me.grpInsurance.Text = "Insurance"
        '
        'lblQVInsuranceGroup
        '
        Me.lblQVInsuranceGroup.Location = New System.Drawing.Point(53, 46)
        Me.lblQVInsuranceGroup.Name = "lblQVInsuranceGroup"
        Me.lblQVInsuranceGroup.Size = New System.Drawing.Size(110, 14)
        Me.lblQVInsuranceGroup.TabIndex = 10
        Me.lblQVInsuranceGroup.Text = "123456789"
        '
        'lblQVInsurancePolicy
        '
        Me.lblQVInsurancePolicy.Location = New System.Drawing.Point(53, 62)
        Me.lblQVInsurancePolicy.Name = "lblQVInsurancePolicy"
        Me.lblQVInsurancePolicy.Size = New System.Drawing.Size(110, 14)
        Me.lblQVInsurancePolicy.TabIndex = 9
        Me.lblQVInsurancePolicy.Text = "321"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(5, 90)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(26, 13)
        Me.Label78.TabIndex = 8
        Me.Label78.Text = "Ded"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(5, 76)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(38, 13)
        Me.Label79.TabIndex = 7
        Me.Label79.Text = "CoPay"
        '
        'lblQVInsuranceDeduct
        '
        Me.lblQVInsuranceDeduct.Location = New System.Drawing.Point(53, 90)
        Me.lblQVInsuranceDeduct.Name = "lblQVInsuranceDeduct"
        Me.lblQVInsuranceDeduct.Size = New System.Drawing.Size(107, 14)
        Me.lblQVInsuranceDeduct.TabIndex = 4
        Me.lblQVInsuranceDeduct.Text = "xxxxxx, xx 11111"
        '
        'lblQVInsuranceCoPay
        '
        Me.lblQVInsuranceCoPay.Location = New System.Drawing.Point(53, 76)
        Me.lblQVInsuranceCoPay.Name = "lblQVInsuranceCoPay"
        Me.lblQVInsuranceCoPay.Size = New System.Drawing.Size(104, 14)
        Me.lblQVInsuranceCoPay.TabIndex = 3
        Me.lblQVInsuranceCoPay.Text = "CoPay"
        '
        'Label84
        '
        Me.Label84.AutoEllipsis = True
        Me.Label84.Location = New System.Drawing.Point(5, 62)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(39, 14)
        Me.Label84.TabIndex = 2
        Me.Label84.Text = "Policy"
        '
        'Label85
        '
        Me.Label85.AutoEllipsis = True
        Me.Label85.Location = New System.Drawing.Point(5, 46)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 16)
        Me.Label85.TabIndex = 1
        Me.Label85.Text = "Group"
        '
        'lblQVInsuranceName
        '
        Me.lblQVInsuranceName.AutoEllipsis = True
        Me.lblQVInsuranceName.Location = New System.Drawing.Point(5, 30)
        Me.lblQVInsuranceName.Name = "lblQVInsuranceName"
        Me.lblQVInsuranceName.Size = New System.Drawing.Size(155, 14)
        Me.lblQVInsuranceName.TabIndex = 0
        Me.lblQVInsuranceName.Text = "Name"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(16, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(467, 13)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "Note(s): Drag patient to associated time slot and provider column to create an ap" & _
            "pointment."
        '
        'frmWaitingList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1009, 609)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpInsurance)
        Me.Controls.Add(Me.grpPatient)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.gcWaitingList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmWaitingList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Waiting List"
        CType(Me.gcWaitingList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvWaitingList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.grpPatient, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPatient.ResumeLayout(False)
        Me.grpPatient.PerformLayout()
        CType(Me.grpInsurance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInsurance.ResumeLayout(False)
        Me.grpInsurance.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcWaitingList As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvWaitingList As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colExpirationDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPatientRemarks As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateEntered As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemMemoEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents RepositoryItemMemoEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents colAppointmentType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colResource As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grpPatient As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtQVPatientRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblQVOtherPhone As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblQVEmail As System.Windows.Forms.Label
    Friend WithEvents lblQVWorkPhone As System.Windows.Forms.Label
    Friend WithEvents lblQVCellPhone As System.Windows.Forms.Label
    Friend WithEvents lblQVHomePhone As System.Windows.Forms.Label
    Friend WithEvents lblQVCity As System.Windows.Forms.Label
    Friend WithEvents lblQVAddress As System.Windows.Forms.Label
    Friend WithEvents lblQVPatient As System.Windows.Forms.Label
    Friend WithEvents grpInsurance As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblQVInsuranceGroup As System.Windows.Forms.Label
    Friend WithEvents lblQVInsurancePolicy As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceDeduct As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceCoPay As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents lblQVInsuranceName As System.Windows.Forms.Label
    Friend WithEvents colPatientID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCreateAppointment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
