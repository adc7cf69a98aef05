''' <summary>
''' The company selection frmFirstDatabaseConnection opens when the database has no users yet. The
''' source has no more of it than that call.
''' </summary>
Public Class frmCompanySelect
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        Me.Text = "Platinum"
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
