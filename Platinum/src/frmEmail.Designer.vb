<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmail))
        Me.gcEmail = New DevExpress.XtraGrid.GridControl()
        Me.gwEmail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPatientName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colApptDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEmail = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colApptId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPatientId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colResource = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colResourceId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.gcEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gwEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcEmail
        '
        Me.gcEmail.Location = New System.Drawing.Point(0, 0)
        Me.gcEmail.MainView = Me.gwEmail
        Me.gcEmail.Name = "gcEmail"
        Me.gcEmail.Size = New System.Drawing.Size(582, 242)
        Me.gcEmail.TabIndex = 0
        Me.gcEmail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gwEmail})
        '
        'gwEmail
        '
        Me.gwEmail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPatientName, Me.colApptDate, Me.colEmail, Me.colApptId, Me.colPatientId, Me.colResource, Me.colResourceId})
        Me.gwEmail.GridControl = Me.gcEmail
        Me.gwEmail.Name = "gwEmail"
        Me.gwEmail.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gwEmail.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.gwEmail.OptionsBehavior.Editable = False
        Me.gwEmail.OptionsBehavior.ReadOnly = True
        Me.gwEmail.OptionsView.ShowGroupExpandCollapseButtons = False
        Me.gwEmail.OptionsView.ShowGroupPanel = False
        '
        'colPatientName
        '
        Me.colPatientName.Caption = "Patient"
        Me.colPatientName.FieldName = "Patient_name"
        Me.colPatientName.Name = "colPatientName"
        Me.colPatientName.Visible = True
        Me.colPatientName.VisibleIndex = 0
        Me.colPatientName.Width = 79
        '
        'colApptDate
        '
        Me.colApptDate.Caption = "Date"
        Me.colApptDate.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colApptDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colApptDate.FieldName = "date"
        Me.colApptDate.Name = "colApptDate"
        Me.colApptDate.Visible = True
        Me.colApptDate.VisibleIndex = 1
        Me.colApptDate.Width = 79
        '
        'colEmail
        '
        Me.colEmail.Caption = "Email"
        Me.colEmail.FieldName = "email1"
        Me.colEmail.Name = "colEmail"
        Me.colEmail.Visible = True
        Me.colEmail.VisibleIndex = 2
        Me.colEmail.Width = 79
        '
        'colApptId
        '
        Me.colApptId.Caption = "ApptId"
        Me.colApptId.FieldName = "PracticeActivityID"
        Me.colApptId.Name = "colApptId"
        Me.colApptId.Visible = True
        Me.colApptId.VisibleIndex = 3
        Me.colApptId.Width = 72
        '
        'colPatientId
        '
        Me.colPatientId.Caption = "Id"
        Me.colPatientId.FieldName = "pid"
        Me.colPatientId.Name = "colPatientId"
        Me.colPatientId.Visible = True
        Me.colPatientId.VisibleIndex = 4
        Me.colPatientId.Width = 79
        '
        'colResource
        '
        Me.colResource.Caption = "Location"
        Me.colResource.FieldName = "location"
        Me.colResource.Name = "colResource"
        Me.colResource.Visible = True
        Me.colResource.VisibleIndex = 5
        Me.colResource.Width = 79
        '
        'colResourceId
        '
        Me.colResourceId.Caption = "Location Id"
        Me.colResourceId.FieldName = "ResourceID"
        Me.colResourceId.Name = "colResourceId"
        Me.colResourceId.Visible = True
        Me.colResourceId.VisibleIndex = 6
        Me.colResourceId.Width = 94
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl1.Location = New System.Drawing.Point(12, 257)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(401, 22)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "The program automatically closes when emailing has completed"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 15000
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Image = My.Resources.Resources.Button_Cancel
        Me.btnCancel.Location = New System.Drawing.Point(484, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 32)
        Me.btnCancel.TabIndex = 195
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Visible = False
        '
        'frmEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(582, 291)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.gcEmail)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Queueing Email"
        CType(Me.gcEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gwEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gcEmail As DevExpress.XtraGrid.GridControl
    Friend WithEvents gwEmail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPatientName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colApptDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEmail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colApptId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPatientId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colResource As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colResourceId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
End Class
