''' <summary>
''' The appointment dialog: the waiting list fills in the appointment it books, and the recurrence
''' fields hold the series that clsRecurrence saves.
''' </summary>
Public Class frmAppointment
End Class
