''' <summary>
''' Named look-ups of the program's string table used by the maintenance forms (the SQL that
''' frmUsers runs by resource name). The table is not in the source, so every entry is empty.
''' </summary>
Public NotInheritable Class ResourceSQL
    Public Shared ReadOnly Property IDR_USER_LOGIN_NAME_DUPES As String
        Get
            Return String.Empty
        End Get
    End Property
    Public Shared ReadOnly Property IDR_USER_LOGIN_NAME_DUPES_UPDATE As String
        Get
            Return String.Empty
        End Get
    End Property
    Public Shared ReadOnly Property IDR_USER_PROVIDERS_DELETE As String
        Get
            Return String.Empty
        End Get
    End Property
End Class
