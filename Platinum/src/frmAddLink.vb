''' <summary>
''' Adds one description and link to the link list of the open frmEmailCampaign. The links are
''' stored when the campaign is saved.
''' </summary>
Public Class frmAddLink

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If Not A.Basic_Validation_Module.basic_Validate.sub_Text_Box(txtDescription, "Link Description") Then Exit Sub
        If Not A.Basic_Validation_Module.basic_Validate.sub_Text_Box(txtLink, "Link") Then Exit Sub

        frmEmailCampaign.gridLinks.Rows.Add(Trim(txtDescription.Text), Trim(txtLink.Text))
        txtDescription.Text = "" : txtLink.Text = ""
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
