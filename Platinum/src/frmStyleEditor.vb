''' <summary>
''' The theme editor of frmMain: picks the skin every form is drawn with.
''' </summary>
Public Class frmStyleEditor

    Private Sub frmStyleEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cboSkin.Text = DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If cboSkin.Text <> "" Then DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName = cboSkin.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
