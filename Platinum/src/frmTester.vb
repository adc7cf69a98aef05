''' <summary>
''' Opened by frmMain's Manage Schedule item.
''' </summary>
Public Class frmTester
End Class
