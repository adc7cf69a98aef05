' The program keeps its connection and signed-in user in shared globals, so test classes run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SettingsTests
    ' The connection the table adapters use is pointed at a server through the user override.
    <Fact>
    Public Sub UserOverrideOfTheConnectionIsKeptOnSave()
        Dim settings = Global.Platinum.My.MySettings.Default
        settings.SetUserOverride("PlatinumConnectionString", "Data Source=127.0.0.1,1;Initial Catalog=Override")
        settings.Save()
        Assert.Equal("Data Source=127.0.0.1,1;Initial Catalog=Override", settings.PlatinumConnectionStringUserOverride)
        Assert.Equal("Data Source=127.0.0.1,1;Initial Catalog=Override", settings.PlatinumConnectionString)
    End Sub
End Class
