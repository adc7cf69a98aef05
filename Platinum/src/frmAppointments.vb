''' <summary>
''' The appointments window opened from the main window's Appointments button.
''' </summary>
Public Class frmAppointments
End Class
