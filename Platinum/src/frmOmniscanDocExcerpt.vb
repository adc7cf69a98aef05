''' <summary>
''' The document preview frmMain closes when a page section is expanded.
''' </summary>
Public Class frmOmniscanDocExcerpt
End Class
