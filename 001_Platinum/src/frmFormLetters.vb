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
    ''' The form is the container the letter designer opens its design windows in.
    ''' </summary>
    Private Sub frmFormLetters_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        xrDesignMdiController.ContainerControl = Me
    End Sub

End Class
