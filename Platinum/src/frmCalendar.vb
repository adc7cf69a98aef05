''' <summary>
''' A month calendar to look up dates.
''' </summary>
Public Class frmCalendar
End Class
