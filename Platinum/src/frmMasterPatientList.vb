''' <summary>
''' Shows the master patient list that frmPatientsForReports loads into its grid.
''' </summary>
Public Class frmMasterPatientList
End Class
