''' <summary>
''' The insurance plan maintenance dialog frmInsuranceCompany opens; the caller only shows it.
''' </summary>
Public Class frmMaintenanceInsurancePlan

End Class
