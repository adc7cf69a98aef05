Imports System.Windows.Forms

' Users (Tools > Users in frmMain) opening: the user-group list and the password-expiry check, on a fresh database.
Public Class UsersGroupTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the main window's load stops where the clinic has none
    End Sub

    <Fact>
    Public Sub UsersOpensWithOnlyTheLoggedInListsBoxAndKeepsTheGroupListsFirstEntry()
        Dim main = MainWithPatient()
        Dim boxes = Answered(Sub() main.bbUsers.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmUsers
        Assert.Equal({"Platinum Error"}, boxes) ' the logged-in list's: its procedure's name is not in the source
        Assert.Equal({"UserGroup_Name"}, f.cbo_UserGroup.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray())
        Assert.Equal(0, f.cbo_UserGroup.SelectedIndex)
        f.Close()
    End Sub

    <Fact>
    Public Sub SecondUserSavedThroughUsersLogsInAndOpensUsers()
        Assert.Empty(LogInNewUser("jdoe", "John", "Doe", "Q"))
        Assert.Empty(LogInNewUser("asmith", "Ann", "Smith", "R")) ' saved while jdoe is logged in
        Assert.Equal("asmith", A.modGeneral.gUserName)
        Dim main = MainWithPatient()
        Dim boxes = Answered(Sub() main.bbUsers.PerformClick())
        Application.DoEvents()
        Assert.DoesNotContain("Clerk.Password_Expire", boxes)
        Assert.True(Global.Platinum.My.MyProject.Forms.frmUsers.Visible)
        Global.Platinum.My.MyProject.Forms.frmUsers.Close()
    End Sub
End Class
