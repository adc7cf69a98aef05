''' <summary>
''' Prompts for text: Update stores the trimmed text box value in pPassing and closes only when
''' validation passes, while Cancel closes leaving pPassing unchanged.
''' </summary>
Public Class frmEnterText

    Public pPassing As String

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If Not A.Basic_Validation_Module.basic_Validate.sub_Text_Box(txtText, cLanguage.ReturnString(8665)) Then Exit Sub

        pPassing = Trim(txtText.Text)

        Me.Close()
    End Sub

End Class
