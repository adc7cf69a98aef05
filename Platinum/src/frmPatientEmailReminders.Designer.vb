<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPatientEmailReminders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPatientEmailReminders))
        Me.gcEmailReminders = New DevExpress.XtraGrid.GridControl
        Me.gvEmailReminders = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.lblPatient = New System.Windows.Forms.Label
        Me.cboPatient = New System.Windows.Forms.ComboBox
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblTo = New System.Windows.Forms.Label
        Me.deFrom = New DevExpress.XtraEditors.DateEdit
        Me.deTo = New DevExpress.XtraEditors.DateEdit
        Me.btnGo = New DevExpress.XtraEditors.SimpleButton
        Me.txtSource = New System.Windows.Forms.TextBox
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton
        Me.cboPatientIndex = New System.Windows.Forms.ComboBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtPatientId = New System.Windows.Forms.TextBox
        Me.cboPatientMerge = New System.Windows.Forms.ComboBox
        Me.btnPatientSelectMerge = New DevExpress.XtraEditors.SimpleButton
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnAppointmentEmailSelection = New DevExpress.XtraEditors.SimpleButton
        Me.lblGroup = New System.Windows.Forms.Label
        Me.cmbGroups = New System.Windows.Forms.ComboBox
        Me.SendEmailButton = New DevExpress.XtraEditors.SimpleButton
        CType(Me.gcEmailReminders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvEmailReminders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcEmailReminders
        '
        Me.gcEmailReminders.Location = New System.Drawing.Point(12, 71)
        Me.gcEmailReminders.MainView = Me.gvEmailReminders
        Me.gcEmailReminders.Name = "gcEmailReminders"
        Me.gcEmailReminders.Size = New System.Drawing.Size(913, 372)
        Me.gcEmailReminders.TabIndex = 0
        Me.gcEmailReminders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvEmailReminders})
        '
        'gvEmailReminders
        '
        Me.gvEmailReminders.GridControl = Me.gcEmailReminders
        Me.gvEmailReminders.Name = "gvEmailReminders"
        Me.gvEmailReminders.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.False
        Me.gvEmailReminders.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.False
        Me.gvEmailReminders.OptionsBehavior.Editable = False
        Me.gvEmailReminders.OptionsBehavior.ReadOnly = True
        Me.gvEmailReminders.OptionsCustomization.AllowColumnMoving = False
        Me.gvEmailReminders.OptionsView.ColumnAutoWidth = False
        Me.gvEmailReminders.OptionsView.EnableAppearanceEvenRow = True
        Me.gvEmailReminders.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.gvEmailReminders.OptionsView.ShowGroupPanel = False
        '
        'lblPatient
        '
        Me.lblPatient.AutoSize = True
        Me.lblPatient.Location = New System.Drawing.Point(34, 27)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(39, 13)
        Me.lblPatient.TabIndex = 1
        Me.lblPatient.Text = "Patient"
        '
        'cboPatient
        '
        Me.cboPatient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPatient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPatient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatient.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatient.FormattingEnabled = True
        Me.cboPatient.Location = New System.Drawing.Point(112, 23)
        Me.cboPatient.Name = "cboPatient"
        Me.cboPatient.Size = New System.Drawing.Size(311, 23)
        Me.cboPatient.TabIndex = 60
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Location = New System.Drawing.Point(497, 16)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(132, 13)
        Me.lblFrom.TabIndex = 61
        Me.lblFrom.Text = "Appointment created from"
        '
        'lblTo
        '
        Me.lblTo.AutoSize = True
        Me.lblTo.Location = New System.Drawing.Point(507, 39)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(122, 13)
        Me.lblTo.TabIndex = 62
        Me.lblTo.Text = "Appointment created to"
        '
        'deFrom
        '
        Me.deFrom.EditValue = Nothing
        Me.deFrom.Location = New System.Drawing.Point(644, 13)
        Me.deFrom.Name = "deFrom"
        Me.deFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deFrom.Size = New System.Drawing.Size(116, 20)
        Me.deFrom.TabIndex = 63
        '
        'deTo
        '
        Me.deTo.EditValue = Nothing
        Me.deTo.Location = New System.Drawing.Point(644, 36)
        Me.deTo.Name = "deTo"
        Me.deTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deTo.Size = New System.Drawing.Size(116, 20)
        Me.deTo.TabIndex = 64
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(805, 21)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(100, 25)
        Me.btnGo.TabIndex = 65
        Me.btnGo.Text = "Go"
        '
        'txtSource
        '
        Me.txtSource.Location = New System.Drawing.Point(21, 460)
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Size = New System.Drawing.Size(113, 20)
        Me.txtSource.TabIndex = 66
        Me.txtSource.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Image = My.Resources.Printer24
        Me.btnPrint.Location = New System.Drawing.Point(555, 460)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(86, 30)
        Me.btnPrint.TabIndex = 68
        Me.btnPrint.Text = "Print"
        Me.btnPrint.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = My.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(819, 460)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 30)
        Me.btnCancel.TabIndex = 69
        Me.btnCancel.Text = "Cancel"
        '
        'cboPatientIndex
        '
        Me.cboPatientIndex.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboPatientIndex.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPatientIndex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatientIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPatientIndex.FormattingEnabled = True
        Me.cboPatientIndex.Location = New System.Drawing.Point(112, 42)
        Me.cboPatientIndex.Name = "cboPatientIndex"
        Me.cboPatientIndex.Size = New System.Drawing.Size(311, 23)
        Me.cboPatientIndex.TabIndex = 70
        Me.cboPatientIndex.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(12, 4)
        Me.lblTitle.Name = "lblTitle"
        '
        'txtPatientId
        '
        Me.txtPatientId.Location = New System.Drawing.Point(21, 460)
        Me.txtPatientId.Name = "txtPatientId"
        Me.txtPatientId.Size = New System.Drawing.Size(113, 20)
        Me.txtPatientId.Visible = False
        '
        'cboPatientMerge
        '
        Me.cboPatientMerge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPatientMerge.Location = New System.Drawing.Point(12, 506)
        Me.cboPatientMerge.Name = "cboPatientMerge"
        Me.cboPatientMerge.Size = New System.Drawing.Size(250, 21)
        Me.cboPatientMerge.TabIndex = 71
        '
        'btnPatientSelectMerge
        '
        Me.btnPatientSelectMerge.Location = New System.Drawing.Point(268, 504)
        Me.btnPatientSelectMerge.Name = "btnPatientSelectMerge"
        Me.btnPatientSelectMerge.Size = New System.Drawing.Size(86, 25)
        Me.btnPatientSelectMerge.Text = "Select"
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(360, 504)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(86, 25)
        Me.btnNew.Text = "New"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(452, 504)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(86, 25)
        Me.btnSave.Text = "Save"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(544, 504)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(86, 25)
        Me.btnDelete.Text = "Delete"
        '
        'btnAppointmentEmailSelection
        '
        Me.btnAppointmentEmailSelection.Location = New System.Drawing.Point(636, 504)
        Me.btnAppointmentEmailSelection.Name = "btnAppointmentEmailSelection"
        Me.btnAppointmentEmailSelection.Size = New System.Drawing.Size(86, 25)
        Me.btnAppointmentEmailSelection.Text = "Appointments"
        '
        'lblGroup
        '
        Me.lblGroup.AutoSize = True
        Me.lblGroup.Location = New System.Drawing.Point(732, 509)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Text = "Group:"
        '
        'cmbGroups
        '
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(776, 506)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(120, 21)
        '
        'SendEmailButton
        '
        Me.SendEmailButton.Location = New System.Drawing.Point(819, 504)
        Me.SendEmailButton.Name = "SendEmailButton"
        Me.SendEmailButton.Size = New System.Drawing.Size(86, 25)
        Me.SendEmailButton.Text = "Send Email"
        '
        'frmPatientEmailReminders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(937, 540)
        Me.Controls.Add(Me.cboPatientIndex)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.txtPatientId)
        Me.Controls.Add(Me.cboPatientMerge)
        Me.Controls.Add(Me.btnPatientSelectMerge)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAppointmentEmailSelection)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.cmbGroups)
        Me.Controls.Add(Me.SendEmailButton)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.txtSource)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.deTo)
        Me.Controls.Add(Me.deFrom)
        Me.Controls.Add(Me.lblTo)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.cboPatient)
        Me.Controls.Add(Me.lblPatient)
        Me.Controls.Add(Me.gcEmailReminders)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPatientEmailReminders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patient Email Reminders"
        CType(Me.gcEmailReminders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvEmailReminders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gcEmailReminders As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvEmailReminders As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents lblPatient As System.Windows.Forms.Label
    Friend WithEvents cboPatient As System.Windows.Forms.ComboBox
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Friend WithEvents deFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents deTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnGo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSource As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboPatientIndex As System.Windows.Forms.ComboBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtPatientId As System.Windows.Forms.TextBox
    Friend WithEvents cboPatientMerge As System.Windows.Forms.ComboBox
    Friend WithEvents btnPatientSelectMerge As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAppointmentEmailSelection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents SendEmailButton As DevExpress.XtraEditors.SimpleButton
End Class
