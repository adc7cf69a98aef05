Namespace My.Resources
    ''' <summary>
    ''' My.Resources under the names the forms use, read from the one resource set of A.Resources
    ''' (A/Resources.resx) through its ResourceManager.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        ''' <summary>
        ''' Each value is read once, when the module's shared members are initialized, and the
        ''' property then always returns that same Bitmap object; HideModuleName lets callers write
        ''' My.Resources.Add. A caller that disposes the image leaves every other user with a
        ''' disposed object.
        ''' </summary>
        Friend ReadOnly Property Add As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Add"), System.Drawing.Bitmap)
        ''' <summary>
        ''' CType of a missing resource gives Nothing without error, but a resource of another type
        ''' throws InvalidCastException during initialization, which surfaces as
        ''' TypeInitializationException and blocks every member of this module.
        ''' </summary>
        Friend ReadOnly Property Button_Accept As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Button_Accept"), System.Drawing.Bitmap)
        Friend ReadOnly Property Button_Cancel As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Button_Cancel"), System.Drawing.Bitmap)
        Friend ReadOnly Property CompLogo As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("CompLogo"), System.Drawing.Bitmap)
        Friend ReadOnly Property Magnifier16 As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Magnifier16"), System.Drawing.Bitmap)
        Friend ReadOnly Property P2180 As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("P2180"), System.Drawing.Bitmap)
        Friend ReadOnly Property Period_16x16 As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Period_16x16"), System.Drawing.Bitmap)
        Friend ReadOnly Property Persons As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Persons"), System.Drawing.Bitmap)
        Friend ReadOnly Property pin_black As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("pin_black"), System.Drawing.Bitmap)
        ''' <summary>
        ''' All values load together at module initialization, not when a given member is first
        ''' read, so each resource added here adds its read to that first use.
        ''' </summary>
        Friend ReadOnly Property Printer24 As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Printer24"), System.Drawing.Bitmap)
        Friend ReadOnly Property Reload24 As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("Reload24"), System.Drawing.Bitmap)
        Friend ReadOnly Property syrimexLogo As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("syrimexLogo"), System.Drawing.Bitmap)
        ''' <summary>
        ''' The string passed to GetObject is the key, separate from the property name: renaming the
        ''' property alone keeps the lookup working, while renaming only the resource makes this
        ''' Nothing.
        ''' </summary>
        Friend ReadOnly Property unpin1616 As System.Drawing.Bitmap = CType(Global.A.Resources.ResourceManager.GetObject("unpin1616"), System.Drawing.Bitmap)

        ''' <summary>
        ''' Strings are read under the UI culture current at initialization; a later change of
        ''' CurrentUICulture does not reach these properties, unlike the ResourceSQL and RESX
        ''' getters, which look up on every read.
        ''' </summary>
        Friend ReadOnly Property SQLSelectAppointmentLabels As String = Global.A.Resources.ResourceManager.GetString("SQLSelectAppointmentLabels")
        Friend ReadOnly Property StrLoadCatColorsErr As String = Global.A.Resources.ResourceManager.GetString("StrLoadCatColorsErr")
        Friend ReadOnly Property StrRefreshOptErr As String = Global.A.Resources.ResourceManager.GetString("StrRefreshOptErr")
        ''' <summary>
        ''' A missing string key leaves the property Nothing; concatenating it gives an empty
        ''' string, while calling a method on it throws NullReferenceException.
        ''' </summary>
        Friend ReadOnly Property Sync_Error As String = Global.A.Resources.ResourceManager.GetString("Sync_Error")
        Friend ReadOnly Property System_Blank As String = Global.A.Resources.ResourceManager.GetString("System_Blank")
        Friend ReadOnly Property System_Hour As String = Global.A.Resources.ResourceManager.GetString("System_Hour")
        Friend ReadOnly Property System_Minute As String = Global.A.Resources.ResourceManager.GetString("System_Minute")
        Friend ReadOnly Property System_ProcScheduleCategories As String = Global.A.Resources.ResourceManager.GetString("System_ProcScheduleCategories")
        Friend ReadOnly Property System_TimeLength As String = Global.A.Resources.ResourceManager.GetString("System_TimeLength")
        Friend ReadOnly Property frmEmailOptions_Whatever As String = Global.A.Resources.ResourceManager.GetString("frmEmailOptions_Whatever")
        ''' <summary>
        ''' frmOptions_01 to frmOptions_18 are eighteen separate keys, each read independently; the
        ''' number is part of the key, so a key renamed in the resource file leaves the matching
        ''' property Nothing.
        ''' </summary>
        Friend ReadOnly Property frmOptions_01 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_01")
        Friend ReadOnly Property frmOptions_02 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_02")
        Friend ReadOnly Property frmOptions_03 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_03")
        Friend ReadOnly Property frmOptions_04 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_04")
        Friend ReadOnly Property frmOptions_05 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_05")
        Friend ReadOnly Property frmOptions_06 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_06")
        Friend ReadOnly Property frmOptions_07 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_07")
        Friend ReadOnly Property frmOptions_08 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_08")
        Friend ReadOnly Property frmOptions_09 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_09")
        Friend ReadOnly Property frmOptions_10 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_10")
        Friend ReadOnly Property frmOptions_11 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_11")
        Friend ReadOnly Property frmOptions_12 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_12")
        Friend ReadOnly Property frmOptions_13 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_13")
        Friend ReadOnly Property frmOptions_14 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_14")
        Friend ReadOnly Property frmOptions_15 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_15")
        Friend ReadOnly Property frmOptions_16 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_16")
        Friend ReadOnly Property frmOptions_17 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_17")
        Friend ReadOnly Property frmOptions_18 As String = Global.A.Resources.ResourceManager.GetString("frmOptions_18")
        ''' <summary>
        ''' This series begins at 02, so only keys 02 to 04 are exposed here.
        ''' </summary>
        Friend ReadOnly Property frm_Options_Number_02 As String = Global.A.Resources.ResourceManager.GetString("frm_Options_Number_02")
        Friend ReadOnly Property frm_Options_Number_03 As String = Global.A.Resources.ResourceManager.GetString("frm_Options_Number_03")
        Friend ReadOnly Property frm_Options_Number_04 As String = Global.A.Resources.ResourceManager.GetString("frm_Options_Number_04")
        Friend ReadOnly Property rstUpdateProblem As String = Global.A.Resources.ResourceManager.GetString("rstUpdateProblem")
        Friend ReadOnly Property strInsuranceCoLoad As String = Global.A.Resources.ResourceManager.GetString("strInsuranceCoLoad")
        Friend ReadOnly Property strRecLocked As String = Global.A.Resources.ResourceManager.GetString("strRecLocked")
        ''' <summary>
        ''' Every value in this module is fixed for the program's lifetime; a value that has to
        ''' follow a later culture change must be read from Global.A.Resources.ResourceManager
        ''' directly.
        ''' </summary>
        Friend ReadOnly Property strSelectCompany As String = Global.A.Resources.ResourceManager.GetString("strSelectCompany")
    End Module
End Namespace
