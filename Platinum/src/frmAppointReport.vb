''' <summary>
''' The appointment report window opened from the calendar's appointment item.
''' </summary>
Public Class frmAppointReport
End Class
