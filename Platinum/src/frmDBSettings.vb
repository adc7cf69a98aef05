''' <summary>
''' The database's settings, one per row of ParamGrid; frmMain writes the current values into the
''' Value column.
''' </summary>
Public Class frmDBSettings
End Class
