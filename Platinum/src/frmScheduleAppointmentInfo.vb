''' <summary>
''' Shows the patient and insurance details of an appointment; the caller fills every field and
''' the status bar (who entered the appointment and when) before ShowDialog.
''' </summary>
Public Class frmScheduleAppointmentInfo
End Class
