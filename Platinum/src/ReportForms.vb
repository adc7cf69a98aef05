''' <summary>
''' Names the report forms (frmPatientsForReports, frmReportSelector) use and no other file holds.
''' </summary>
Module ReportForms

    ' Machine type of this client; "CLSC DEMO" makes the report patient chooser a clinic chooser.
    Public gstrClientMachineType As String = ""

End Module

''' <summary>
''' Font names the designer parts ask for by control type: the default control font.
''' </summary>
Public NotInheritable Class FontProp
    Public Shared Function GetName(ByVal controlType As Type) As String
        Return Control.DefaultFont.Name
    End Function
End Class
