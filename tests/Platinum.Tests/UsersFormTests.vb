Imports System.Drawing
Imports System.Windows.Forms

' Users (Tools > Users in frmMain): its fields take the clicks a user makes, the expired-password warning, a user deactivated from the users grid on screen, on a fresh database.
Public Class UsersFormTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
        Sql("INSERT INTO Locations (Name, ClinicID) VALUES ('North Clinic', 0)") ' the main window's load stops where the clinic has none
    End Sub

    ' The control a click in the middle of the box lands on, the form scrolled to it as a user does: the topmost visible one there.
    Private Shared Function ClickedAt(f As Form, box As Control) As Control
        f.ScrollControlIntoView(box)
        Dim hit As Control = f, p = f.PointToClient(box.PointToScreen(New Point(box.Width \ 2, box.Height \ 2)))
        Do
            Dim child = hit.GetChildAtPoint(hit.PointToClient(f.PointToScreen(p)), GetChildAtPointSkip.Invisible)
            If child Is Nothing Then Return hit
            hit = child
        Loop
    End Function

    ' Options' Password Expires ticked and saved through Tools > Options.
    Private Shared Sub PasswordsExpire()
        Dim main = MainWithPatient()
        Answered(Sub() main.bbOptions.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmOptions
        f.txtSystemName.Text = "Main Clinic" : f.txtRingTime.Text = "5" : f.txtStamp.Text = "MC" ' checked before the save
        f.ckPasswordExpires.Checked = True
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
    End Sub

    <Fact>
    Public Sub UserTypedWhereTheBoxesAreClickedIsSaved()
        Answered(Sub() MainWithPatient().bbUsers.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmUsers
        Dim boxes As Control() = {f.txtLoginName, f.txtUsername, f.txtPass}, texts = {"mlee", "Mary Lee", "Secret1"}
        For i = 0 To 2
            Dim hit = ClickedAt(f, boxes(i))
            Assert.Same(boxes(i), hit)
            hit.Text = texts(i)
        Next
        f.txtLastname.Text = "Lee" : f.txtMiddlename.Text = "J"
        Answered(Sub() f.btnUpdate.PerformClick())
        f.Close()
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM userlist WHERE loginName = 'mlee' AND usersName = 'Mary Lee' AND pass = 'Secret1'")))
    End Sub

    <Fact>
    Public Sub UserDoubleClickedInTheUsersGridAndConfirmedIsDeactivatedAndAnotherStaysActive()
        SavedUser("pgone", "Pat", "Kay", "Q", True).Close()
        Dim f = SavedUser("pstay", "Pat", "Kay", "Q", True)
        Dim rows = f.dgvUsers.Controls.OfType(Of DataGridView)().Single()
        Assert.True(rows.Visible)
        rows.CurrentCell = rows.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CType(r.DataBoundItem, Data.DataRowView)("usersName").Equals("pgone")).Cells(0)
        Dim boxes = Answered(Sub() CalendarMoreTests.Raise(rows, "OnDoubleClick", EventArgs.Empty), "Yes")
        f.Close()
        Assert.Contains("Client", boxes)
        Assert.False(CBool(Sql("SELECT activestatus FROM userlist WHERE loginName = 'pgone'")))
        Assert.True(CBool(Sql("SELECT activestatus FROM userlist WHERE loginName = 'pstay'")))
    End Sub

    <Fact>
    Public Sub ExpiredUserOpeningUsersIsWarnedAndTheWindowCloses()
        PasswordsExpire()
        Assert.Empty(LogInNewUser("kold", "Kim", "Old", "K"))
        Sql("UPDATE userlist SET PasswordExpirationDate = @p0 WHERE loginName = 'kold'", Today.AddDays(-1))
        Dim boxes = Answered(Sub() MainWithPatient().bbUsers.PerformClick())
        Application.DoEvents()
        Assert.Contains("Clerk.Password_Expire", boxes)
        Assert.Empty(Application.OpenForms.OfType(Of Platinum.frmUsers)())
    End Sub

    <Fact>
    Public Sub UserSavedTodayLogsInAndOpensUsersWithoutTheWarning()
        PasswordsExpire()
        Assert.Empty(LogInNewUser("tnew", "Tom", "New", "T"))
        Dim boxes = Answered(Sub() MainWithPatient().bbUsers.PerformClick())
        Application.DoEvents()
        Assert.DoesNotContain("Clerk.Password_Expire", boxes)
        Assert.True(Global.Platinum.My.MyProject.Forms.frmUsers.Visible)
        Global.Platinum.My.MyProject.Forms.frmUsers.Close()
    End Sub
End Class
