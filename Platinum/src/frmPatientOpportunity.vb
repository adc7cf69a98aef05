''' <summary>
''' The patient opportunity window of frmMain's patient menu; its caller only shows it, for the
''' patient frmMain has chosen.
''' </summary>
Public Class frmPatientOpportunity

End Class
