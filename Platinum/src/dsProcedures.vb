Partial Class dsProcedures
    Partial Class usp_GetPatientActivityDataTable

    End Class

End Class
