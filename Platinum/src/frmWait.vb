''' <summary>
''' Shown while a long task holds the UI thread; callers Show and Refresh it before the task and
''' Close it after.
''' </summary>
Public Class frmWait

End Class
