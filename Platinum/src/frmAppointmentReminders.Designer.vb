<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppointmentReminders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppointmentReminders))
        Me.gridReminders = New DevExpress.XtraGrid.GridControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfirmedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancelledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.deReminderDate = New DevExpress.XtraEditors.DateEdit()
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.optNone = New System.Windows.Forms.RadioButton()
        Me.optConfirmed = New System.Windows.Forms.RadioButton()
        Me.optCancelled = New System.Windows.Forms.RadioButton()
        Me.optNoShow = New System.Windows.Forms.RadioButton()
        Me.optKept = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.gridReminders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deReminderDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.deReminderDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridReminders
        '
        Me.gridReminders.ContextMenuStrip = Me.ContextMenuStrip1
        Me.gridReminders.Location = New System.Drawing.Point(12, 101)
        Me.gridReminders.MainView = Me.GridView1
        Me.gridReminders.Name = "gridReminders"
        Me.gridReminders.Size = New System.Drawing.Size(816, 506)
        Me.gridReminders.TabIndex = 0
        Me.gridReminders.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoneToolStripMenuItem, Me.ConfirmedToolStripMenuItem, Me.CancelledToolStripMenuItem, Me.KeptToolStripMenuItem, Me.NoShowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(132, 114)
        '
        'NoneToolStripMenuItem
        '
        Me.NoneToolStripMenuItem.Name = "NoneToolStripMenuItem"
        Me.NoneToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.NoneToolStripMenuItem.Text = "Unconfirmed"
        '
        'ConfirmedToolStripMenuItem
        '
        Me.ConfirmedToolStripMenuItem.Name = "ConfirmedToolStripMenuItem"
        Me.ConfirmedToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ConfirmedToolStripMenuItem.Text = "Confirmed"
        '
        'CancelledToolStripMenuItem
        '
        Me.CancelledToolStripMenuItem.Name = "CancelledToolStripMenuItem"
        Me.CancelledToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.CancelledToolStripMenuItem.Text = "Cancelled"
        '
        'KeptToolStripMenuItem
        '
        Me.KeptToolStripMenuItem.Name = "KeptToolStripMenuItem"
        Me.KeptToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.KeptToolStripMenuItem.Text = "Kept"
        '
        'NoShowToolStripMenuItem
        '
        Me.NoShowToolStripMenuItem.Name = "NoShowToolStripMenuItem"
        Me.NoShowToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.NoShowToolStripMenuItem.Text = "No Show"
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.gridReminders
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Image = Global.Platinum.My.Resources.Resources.Printer24
        Me.btnPrint.Location = New System.Drawing.Point(720, 51)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(86, 30)
        Me.btnPrint.TabIndex = 28
        Me.btnPrint.Text = "Print"
        '
        'deReminderDate
        '
        Me.deReminderDate.EditValue = Nothing
        Me.deReminderDate.Location = New System.Drawing.Point(56, 48)
        Me.deReminderDate.Name = "deReminderDate"
        Me.deReminderDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.deReminderDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.deReminderDate.Size = New System.Drawing.Size(122, 20)
        Me.deReminderDate.TabIndex = 29
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(504, 51)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(75, 30)
        Me.btnRefresh.TabIndex = 30
        Me.btnRefresh.Text = "Refresh"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(753, 630)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 20)
        Me.btnClose.TabIndex = 31
        Me.btnClose.Text = "Close"
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Location = New System.Drawing.Point(211, 41)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(36, 17)
        Me.optAll.TabIndex = 32
        Me.optAll.TabStop = True
        Me.optAll.Text = "All"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'optNone
        '
        Me.optNone.AutoSize = True
        Me.optNone.Checked = True
        Me.optNone.Location = New System.Drawing.Point(211, 64)
        Me.optNone.Name = "optNone"
        Me.optNone.Size = New System.Drawing.Size(72, 17)
        Me.optNone.TabIndex = 33
        Me.optNone.TabStop = True
        Me.optNone.Text = "Unconfirm"
        Me.optNone.UseVisualStyleBackColor = True
        '
        'optConfirmed
        '
        Me.optConfirmed.AutoSize = True
        Me.optConfirmed.Location = New System.Drawing.Point(305, 41)
        Me.optConfirmed.Name = "optConfirmed"
        Me.optConfirmed.Size = New System.Drawing.Size(74, 17)
        Me.optConfirmed.TabIndex = 34
        Me.optConfirmed.TabStop = True
        Me.optConfirmed.Text = "Confirmed"
        Me.optConfirmed.UseVisualStyleBackColor = True
        '
        'optCancelled
        '
        Me.optCancelled.AutoSize = True
        Me.optCancelled.Location = New System.Drawing.Point(305, 64)
        Me.optCancelled.Name = "optCancelled"
        Me.optCancelled.Size = New System.Drawing.Size(71, 17)
        Me.optCancelled.TabIndex = 35
        Me.optCancelled.TabStop = True
        Me.optCancelled.Text = "Cancelled"
        Me.optCancelled.UseVisualStyleBackColor = True
        '
        'optNoShow
        '
        Me.optNoShow.AutoSize = True
        Me.optNoShow.Location = New System.Drawing.Point(409, 41)
        Me.optNoShow.Name = "optNoShow"
        Me.optNoShow.Size = New System.Drawing.Size(67, 17)
        Me.optNoShow.TabIndex = 36
        Me.optNoShow.TabStop = True
        Me.optNoShow.Text = "No show"
        Me.optNoShow.UseVisualStyleBackColor = True
        '
        'optKept
        '
        Me.optKept.AutoSize = True
        Me.optKept.Location = New System.Drawing.Point(409, 64)
        Me.optKept.Name = "optKept"
        Me.optKept.Size = New System.Drawing.Size(47, 17)
        Me.optKept.TabIndex = 37
        Me.optKept.TabStop = True
        Me.optKept.Text = "Kept"
        Me.optKept.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 614)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(269, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Right-click on appointment to set confirmation status of patient"
        '
        'frmAppointmentReminders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 673)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optKept)
        Me.Controls.Add(Me.optNoShow)
        Me.Controls.Add(Me.optCancelled)
        Me.Controls.Add(Me.optConfirmed)
        Me.Controls.Add(Me.optNone)
        Me.Controls.Add(Me.optAll)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.deReminderDate)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.gridReminders)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAppointmentReminders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Appointment Reminders"
        CType(Me.gridReminders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deReminderDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.deReminderDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridReminders As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents deReminderDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents optNone As System.Windows.Forms.RadioButton
    Friend WithEvents optConfirmed As System.Windows.Forms.RadioButton
    Friend WithEvents optCancelled As System.Windows.Forms.RadioButton
    Friend WithEvents optNoShow As System.Windows.Forms.RadioButton
    Friend WithEvents optKept As System.Windows.Forms.RadioButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfirmedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoShowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
