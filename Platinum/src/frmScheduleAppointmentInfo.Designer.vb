<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduleAppointmentInfo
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
        Me.MaskPhone1 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone1 = New System.Windows.Forms.Label
        Me.MaskPhone2 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone2 = New System.Windows.Forms.Label
        Me.MaskPhone3 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone3 = New System.Windows.Forms.Label
        Me.MaskPhone4 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone4 = New System.Windows.Forms.Label
        Me.MaskPhone5 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone5 = New System.Windows.Forms.Label
        Me.MaskPhone6 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone6 = New System.Windows.Forms.Label
        Me.MaskPhone7 = New System.Windows.Forms.MaskedTextBox
        Me.lbl_MaskPhone7 = New System.Windows.Forms.Label
        Me.txtInsurance = New System.Windows.Forms.TextBox
        Me.lbl_txtInsurance = New System.Windows.Forms.Label
        Me.txtGroup = New System.Windows.Forms.TextBox
        Me.lbl_txtGroup = New System.Windows.Forms.Label
        Me.txtPolicy = New System.Windows.Forms.TextBox
        Me.lbl_txtPolicy = New System.Windows.Forms.Label
        Me.txtCoPay = New System.Windows.Forms.TextBox
        Me.lbl_txtCoPay = New System.Windows.Forms.Label
        Me.txtDeductible = New System.Windows.Forms.TextBox
        Me.lbl_txtDeductible = New System.Windows.Forms.Label
        Me.barStaticUserEntered = New DevExpress.XtraBars.BarStaticItem
        Me.barStaticDateEntered = New DevExpress.XtraBars.BarStaticItem
        Me.btnClose = New System.Windows.Forms.Button
        Me.components = New System.ComponentModel.Container
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.barStaticUserEntered, Me.barStaticDateEntered})
        Me.BarManager1.StatusBar = Me.Bar1
        Me.Bar1.BarName = "Status"
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticUserEntered), New DevExpress.XtraBars.LinkPersistInfo(Me.barStaticDateEntered)})
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        '
        'MaskPhone1
        '
        Me.lbl_MaskPhone1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_MaskPhone1.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone1.Text = "Patient"
        Me.MaskPhone1.Location = New System.Drawing.Point(128, 12)
        Me.MaskPhone1.Name = "MaskPhone1"
        Me.MaskPhone1.Size = New System.Drawing.Size(180, 20)
        '
        'MaskPhone2
        '
        Me.lbl_MaskPhone2.Location = New System.Drawing.Point(12, 41)
        Me.lbl_MaskPhone2.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone2.Text = "Address"
        Me.MaskPhone2.Location = New System.Drawing.Point(128, 38)
        Me.MaskPhone2.Name = "MaskPhone2"
        Me.MaskPhone2.Size = New System.Drawing.Size(180, 20)
        '
        'MaskPhone3
        '
        Me.lbl_MaskPhone3.Location = New System.Drawing.Point(12, 67)
        Me.lbl_MaskPhone3.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone3.Text = "City, State, Zip"
        Me.MaskPhone3.Location = New System.Drawing.Point(128, 64)
        Me.MaskPhone3.Name = "MaskPhone3"
        Me.MaskPhone3.Size = New System.Drawing.Size(180, 20)
        '
        'MaskPhone4
        '
        Me.lbl_MaskPhone4.Location = New System.Drawing.Point(12, 93)
        Me.lbl_MaskPhone4.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone4.Text = "Home Phone"
        Me.MaskPhone4.Location = New System.Drawing.Point(128, 90)
        Me.MaskPhone4.Name = "MaskPhone4"
        Me.MaskPhone4.Size = New System.Drawing.Size(180, 20)
        '
        'MaskPhone5
        '
        Me.lbl_MaskPhone5.Location = New System.Drawing.Point(12, 119)
        Me.lbl_MaskPhone5.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone5.Text = "Work Phone"
        Me.MaskPhone5.Location = New System.Drawing.Point(128, 116)
        Me.MaskPhone5.Name = "MaskPhone5"
        Me.MaskPhone5.Size = New System.Drawing.Size(180, 20)
        '
        'MaskPhone6
        '
        Me.lbl_MaskPhone6.Location = New System.Drawing.Point(12, 145)
        Me.lbl_MaskPhone6.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone6.Text = "Cell Phone"
        Me.MaskPhone6.Location = New System.Drawing.Point(128, 142)
        Me.MaskPhone6.Name = "MaskPhone6"
        Me.MaskPhone6.Size = New System.Drawing.Size(180, 20)
        '
        'MaskPhone7
        '
        Me.lbl_MaskPhone7.Location = New System.Drawing.Point(12, 171)
        Me.lbl_MaskPhone7.Size = New System.Drawing.Size(110, 20)
        Me.lbl_MaskPhone7.Text = "E-mail"
        Me.MaskPhone7.Location = New System.Drawing.Point(128, 168)
        Me.MaskPhone7.Name = "MaskPhone7"
        Me.MaskPhone7.Size = New System.Drawing.Size(180, 20)
        '
        'txtInsurance
        '
        Me.lbl_txtInsurance.Location = New System.Drawing.Point(12, 197)
        Me.lbl_txtInsurance.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtInsurance.Text = "Insurance"
        Me.txtInsurance.Location = New System.Drawing.Point(128, 194)
        Me.txtInsurance.Name = "txtInsurance"
        Me.txtInsurance.Size = New System.Drawing.Size(180, 20)
        '
        'txtGroup
        '
        Me.lbl_txtGroup.Location = New System.Drawing.Point(12, 223)
        Me.lbl_txtGroup.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtGroup.Text = "Group #"
        Me.txtGroup.Location = New System.Drawing.Point(128, 220)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(180, 20)
        '
        'txtPolicy
        '
        Me.lbl_txtPolicy.Location = New System.Drawing.Point(12, 249)
        Me.lbl_txtPolicy.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtPolicy.Text = "Policy #"
        Me.txtPolicy.Location = New System.Drawing.Point(128, 246)
        Me.txtPolicy.Name = "txtPolicy"
        Me.txtPolicy.Size = New System.Drawing.Size(180, 20)
        '
        'txtCoPay
        '
        Me.lbl_txtCoPay.Location = New System.Drawing.Point(12, 275)
        Me.lbl_txtCoPay.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtCoPay.Text = "Co-Pay"
        Me.txtCoPay.Location = New System.Drawing.Point(128, 272)
        Me.txtCoPay.Name = "txtCoPay"
        Me.txtCoPay.Size = New System.Drawing.Size(180, 20)
        '
        'txtDeductible
        '
        Me.lbl_txtDeductible.Location = New System.Drawing.Point(12, 301)
        Me.lbl_txtDeductible.Size = New System.Drawing.Size(110, 20)
        Me.lbl_txtDeductible.Text = "Deductible"
        Me.txtDeductible.Location = New System.Drawing.Point(128, 298)
        Me.txtDeductible.Name = "txtDeductible"
        Me.txtDeductible.Size = New System.Drawing.Size(180, 20)
        Me.barStaticUserEntered.Name = "barStaticUserEntered"
        Me.barStaticDateEntered.Name = "barStaticDateEntered"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(228, 332)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 25)
        Me.btnClose.Text = "Close"
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'frmScheduleAppointmentInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 396)
        Me.Controls.Add(Me.lbl_MaskPhone1)
        Me.Controls.Add(Me.MaskPhone1)
        Me.Controls.Add(Me.lbl_MaskPhone2)
        Me.Controls.Add(Me.MaskPhone2)
        Me.Controls.Add(Me.lbl_MaskPhone3)
        Me.Controls.Add(Me.MaskPhone3)
        Me.Controls.Add(Me.lbl_MaskPhone4)
        Me.Controls.Add(Me.MaskPhone4)
        Me.Controls.Add(Me.lbl_MaskPhone5)
        Me.Controls.Add(Me.MaskPhone5)
        Me.Controls.Add(Me.lbl_MaskPhone6)
        Me.Controls.Add(Me.MaskPhone6)
        Me.Controls.Add(Me.lbl_MaskPhone7)
        Me.Controls.Add(Me.MaskPhone7)
        Me.Controls.Add(Me.lbl_txtInsurance)
        Me.Controls.Add(Me.txtInsurance)
        Me.Controls.Add(Me.lbl_txtGroup)
        Me.Controls.Add(Me.txtGroup)
        Me.Controls.Add(Me.lbl_txtPolicy)
        Me.Controls.Add(Me.txtPolicy)
        Me.Controls.Add(Me.lbl_txtCoPay)
        Me.Controls.Add(Me.txtCoPay)
        Me.Controls.Add(Me.lbl_txtDeductible)
        Me.Controls.Add(Me.txtDeductible)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.CancelButton = Me.btnClose
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScheduleAppointmentInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Appointment Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents lbl_MaskPhone1 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_MaskPhone2 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_MaskPhone3 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone3 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_MaskPhone4 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone4 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_MaskPhone5 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_MaskPhone6 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_MaskPhone7 As System.Windows.Forms.Label
    Friend WithEvents MaskPhone7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lbl_txtInsurance As System.Windows.Forms.Label
    Friend WithEvents txtInsurance As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtGroup As System.Windows.Forms.Label
    Friend WithEvents txtGroup As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtPolicy As System.Windows.Forms.Label
    Friend WithEvents txtPolicy As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtCoPay As System.Windows.Forms.Label
    Friend WithEvents txtCoPay As System.Windows.Forms.TextBox
    Friend WithEvents lbl_txtDeductible As System.Windows.Forms.Label
    Friend WithEvents txtDeductible As System.Windows.Forms.TextBox
    Friend WithEvents barStaticUserEntered As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barStaticDateEntered As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
