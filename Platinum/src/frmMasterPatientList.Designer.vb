<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterPatientList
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPatient = New DevExpress.XtraEditors.LabelControl()
        Me.grdPatientList = New DevExpress.XtraGrid.GridControl()
        Me.grdvPatientList = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.grdPatientList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvPatientList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPatient
        '
        Me.lblPatient.Appearance.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatient.Location = New System.Drawing.Point(12, 12)
        Me.lblPatient.Name = "lblPatient"
        Me.lblPatient.Size = New System.Drawing.Size(41, 16)
        Me.lblPatient.TabIndex = 0
        '
        'grdPatientList
        '
        Me.grdPatientList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPatientList.Location = New System.Drawing.Point(12, 40)
        Me.grdPatientList.MainView = Me.grdvPatientList
        Me.grdPatientList.Name = "grdPatientList"
        Me.grdPatientList.Size = New System.Drawing.Size(860, 510)
        Me.grdPatientList.TabIndex = 1
        Me.grdPatientList.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvPatientList})
        '
        'grdvPatientList
        '
        Me.grdvPatientList.GridControl = Me.grdPatientList
        Me.grdvPatientList.Name = "grdvPatientList"
        Me.grdvPatientList.OptionsBehavior.Editable = False
        Me.grdvPatientList.OptionsView.ShowGroupPanel = False
        '
        'frmMasterPatientList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 562)
        Me.Controls.Add(Me.grdPatientList)
        Me.Controls.Add(Me.lblPatient)
        Me.Name = "frmMasterPatientList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Master Patient List"
        CType(Me.grdPatientList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvPatientList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPatient As DevExpress.XtraEditors.LabelControl
    Friend WithEvents grdPatientList As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvPatientList As DevExpress.XtraGrid.Views.Grid.GridView
End Class
