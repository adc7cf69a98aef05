Partial Public Class frmFormLetters
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Release child components only on explicit Dispose; the finalizer path must skip managed
        ' objects.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The form is the container the letter designer opens its design windows in. The letter the
    ''' program options keep (title and body) opens in its editor, for the text bars to edit and print.
    ''' </summary>
    Private Sub frmFormLetters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        xrDesignMdiController.ContainerControl = Me
        Me.Text = "Form Letters - " & GetSetting(applicationName, "Letters", "Title", "")
        richEditControl.Text = GetSetting(applicationName, "Letters", "Body", "")
    End Sub

End Class
