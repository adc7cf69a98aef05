' Gives selected settings a paired copy whose name adds a fixed suffix. SetUserOverride writes
' both values. The loaded handler copies a non-empty copy back over the base setting. The saving
' handler refreshes a non-empty copy from the base value before it is written.
Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Only names listed here are paired, so "PlatinumConnectionString" pairs with
        ''' "PlatinumConnectionStringUserOverride", and the settings indexer needs a setting of that
        ''' name to exist.
        ''' </summary>
        Private Shared userOverrides() As String = {"PlatinumConnectionString"}
        Private Shared userOverrideSuffix As String = "UserOverride"

        Public Sub SetUserOverride(ByVal [property] As String, ByVal value As String)
            Me([property]) = value
            If Array.IndexOf(userOverrides, [property]) >= 0 Then
                Me([property] + userOverrideSuffix) = value
            End If
        End Sub

        Private Sub userOverride_SettingsLoaded(ByVal sender As Object, ByVal e As System.Configuration.SettingsLoadedEventArgs) Handles Me.SettingsLoaded
            Dim overrideName As String
            For Each settingName As String In userOverrides
                overrideName = settingName + userOverrideSuffix
                ' An empty copy counts as unset, so the value loaded from configuration stays in
                ' effect.
                If CStr(Me(overrideName)).Length > 0 Then
                    Me(settingName) = Me(overrideName)
                End If
            Next
        End Sub

        ''' <summary>
        ''' The current value is copied into an override that is already set on every save, so a
        ''' value set through SetUserOverride persists.
        ''' </summary>
        Private Sub userOverride_SettingsSaving(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            Dim overrideName As String
            For Each settingName As String In userOverrides
                overrideName = settingName + userOverrideSuffix
                If CStr(Me(overrideName)).Length > 0 Then
                    Me(overrideName) = Me(settingName)
                End If
            Next
        End Sub

    End Class

End Namespace
