''' <summary>
''' Named look-ups of the project's resources used by the maintenance forms (the SQL that
''' frmUsers runs by resource name).
''' </summary>
Public NotInheritable Class ResourceSQL
    ''' <summary>
    ''' No value is cached: this getter asks the ResourceManager again on every read, so a change to
    ''' CurrentUICulture takes effect on the next access.
    ''' </summary>
    Public Shared ReadOnly Property IDR_USER_LOGIN_NAME_DUPES As String
        Get
            ' No culture argument is passed, so the lookup follows CurrentUICulture and falls back
            ' to the neutral resources; a key absent from all of them returns Nothing rather than
            ' throwing.
            Return Global.A.Resources.ResourceManager.GetString("IDR_USER_LOGIN_NAME_DUPES")
        End Get
    End Property
    Public Shared ReadOnly Property IDR_USER_LOGIN_NAME_DUPES_UPDATE As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("IDR_USER_LOGIN_NAME_DUPES_UPDATE")
        End Get
    End Property
    ''' <summary>
    ''' The key string here is written out separately from the property name, so renaming the
    ''' property alone keeps working, while renaming only the resource key makes this return
    ''' Nothing.
    ''' </summary>
    Public Shared ReadOnly Property IDR_USER_PROVIDERS_DELETE As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("IDR_USER_PROVIDERS_DELETE")
        End Get
    End Property
End Class

''' <summary>
''' The resources frmReferringProvider reads its table names, procedure names and messages by.
''' </summary>
Public NotInheritable Class RESX
    ''' <summary>
    ''' These getters use the same per-read lookup as ResourceSQL and add no formatting, so callers
    ''' receive the stored text exactly as the resource file holds it.
    ''' </summary>
    Public Shared ReadOnly Property ReferringProviders As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("ReferringProviders")
        End Get
    End Property
    Public Shared ReadOnly Property DB_Update As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("DB_Update")
        End Get
    End Property
    Public Shared ReadOnly Property WithAudit As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("WithAudit")
        End Get
    End Property
    Public Shared ReadOnly Property NO As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("NO")
        End Get
    End Property
    Public Shared ReadOnly Property APPDATA_UPDATE_REJECTED As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("APPDATA_UPDATE_REJECTED")
        End Get
    End Property
    Public Shared ReadOnly Property MODULE_MIX As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("MODULE_MIX")
        End Get
    End Property
    Public Shared ReadOnly Property ReferringProviderMix As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("ReferringProviderMix")
        End Get
    End Property
    Public Shared ReadOnly Property HistoryReferringProviders As String
        Get
            ' Each key is looked up on its own; this one and the next are independent entries, and
            ' one can be missing while the other still returns text.
            Return Global.A.Resources.ResourceManager.GetString("HistoryReferringProviders")
        End Get
    End Property
    Public Shared ReadOnly Property SP_getHistoryReferringProviders As String
        Get
            Return Global.A.Resources.ResourceManager.GetString("SP_getHistoryReferringProviders")
        End Get
    End Property
End Class
