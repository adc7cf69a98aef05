<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrescription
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
        Me.txtPrescriptionID = New System.Windows.Forms.TextBox
        Me.icdClass = New System.Windows.Forms.TextBox
        Me.grdPrescriptions = New DevExpress.XtraGrid.GridControl
        Me.grdvPrescriptions = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.dsActivity = New Platinum.dsActivity
        Me.taPrescriptions = New Platinum.dsActivityTableAdapters.usp_GetPatientActivityTableAdapter
        CType(Me.grdPrescriptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvPrescriptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPrescriptionID
        '
        Me.txtPrescriptionID.Location = New System.Drawing.Point(12, 232)
        Me.txtPrescriptionID.Name = "txtPrescriptionID"
        Me.txtPrescriptionID.Size = New System.Drawing.Size(25, 20)
        Me.txtPrescriptionID.Visible = False
        '
        'icdClass
        '
        Me.icdClass.Location = New System.Drawing.Point(42, 232)
        Me.icdClass.Name = "icdClass"
        Me.icdClass.Size = New System.Drawing.Size(25, 20)
        Me.icdClass.Visible = False
        '
        'grdPrescriptions
        '
        Me.grdPrescriptions.DataSource = Me.dsActivity.usp_GetPatientActivity
        Me.grdPrescriptions.Location = New System.Drawing.Point(12, 12)
        Me.grdPrescriptions.MainView = Me.grdvPrescriptions
        Me.grdPrescriptions.Name = "grdPrescriptions"
        Me.grdPrescriptions.Size = New System.Drawing.Size(416, 206)
        Me.grdPrescriptions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grdvPrescriptions})
        '
        'grdvPrescriptions
        '
        Me.grdvPrescriptions.GridControl = Me.grdPrescriptions
        Me.grdvPrescriptions.Name = "grdvPrescriptions"
        Me.grdvPrescriptions.OptionsBehavior.Editable = False
        Me.grdvPrescriptions.OptionsView.ShowGroupPanel = False
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(342, 226)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 30)
        Me.btnClose.Text = "&Close"
        '
        'frmPrescription
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(440, 268)
        Me.Controls.Add(Me.txtPrescriptionID)
        Me.Controls.Add(Me.icdClass)
        Me.Controls.Add(Me.grdPrescriptions)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrescription"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prescriptions"
        CType(Me.grdPrescriptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvPrescriptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPrescriptionID As System.Windows.Forms.TextBox
    Friend WithEvents icdClass As System.Windows.Forms.TextBox
    Friend WithEvents grdPrescriptions As DevExpress.XtraGrid.GridControl
    Friend WithEvents grdvPrescriptions As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dsActivity As Platinum.dsActivity
    Friend WithEvents taPrescriptions As Platinum.dsActivityTableAdapters.usp_GetPatientActivityTableAdapter
End Class
