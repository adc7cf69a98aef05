''' <summary>
''' Help > About: the program's name, version and copyright.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' Each label is filled from the assembly attributes that My.Application.Info reads, so the
    ''' About box needs no change when they change.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblProduct.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
