''' <summary>
''' Three shared Form references, readable and writable from anywhere in the program.
''' </summary>
Public Class clsFormsLibrary
    Public Shared frmApptCust As Form
    Public Shared myUserForm1 As Form
    Public Shared myUserForm2 As Form

End Class
