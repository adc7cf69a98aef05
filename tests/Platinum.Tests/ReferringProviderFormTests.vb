Imports System.Windows.Forms

' Issue 44, from the main window's Referring Resources: the referring provider form's shown boxes are the ones it saves, and
' its duplicate-name check counts the providers of the name saved.
Public Class ReferringProviderFormTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' The form opened from the main window, the entry of that text picked in its list of providers.
    Private Shared Function Opened(main As Global.Platinum.frmMain, entry As String) As Global.Platinum.frmReferringProvider
        Answered(Sub() main.bbReferringResources.PerformClick())
        Dim f = Global.Platinum.My.MyProject.Forms.frmReferringProvider
        f.cboProviders.SelectedIndex = f.cboProviders.FindStringExact(entry)
        Return f
    End Function

    <Fact>
    Public Sub ProvidersTypedIntoTheShownBoxesAreSavedAndAPickedOneShowsItsEdit()
        Dim main = MainWithPatient()
        Dim f = Opened(main, "Tab Here to add new referring provider.")
        Assert.All(f.Controls.Cast(Of Control), Sub(c) Assert.True(f.ClientRectangle.Contains(c.Bounds), c.Name)) ' none below the form
        For Each name In {"Ann Lee", "Bo Orr"}
            f.txtFullname.Text = name
            Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Next
        Answered(Sub() f.Close(), "No")
        f = Opened(main, "Bo Orr")
        f.txtAddress2.Text = "Suite 4"
        f.txtCity.Text = "Salem"
        Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Answered(Sub() f.Close(), "No")
        f = Opened(main, "Bo Orr")
        Dim shown = String.Join("/", f.txtFullname.Text, f.txtAddress2.Text, f.txtCity.Text)
        Answered(Sub() f.Close(), "No")
        Assert.Equal("Bo Orr/Suite 4/Salem", shown)
    End Sub

    <Fact>
    Public Sub ANewProviderWithATakenNameIsRefusedAndAnEditKeepingItsNameSaves()
        Dim main = MainWithPatient()
        Dim f = Opened(main, "Tab Here to add new referring provider.")
        f.txtFullname.Text = "Cy Dunn"
        Assert.Empty(Answered(Sub() f.Button3.PerformClick()))
        Answered(Sub() f.Close(), "No")
        f = Opened(main, "Tab Here to add new referring provider.")
        f.txtFullname.Text = "Cy Dunn"
        Dim refused = Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No")
        f = Opened(main, "Cy Dunn")
        f.txtEmail.Text = "cy@dunn.test"
        Dim kept = Answered(Sub() f.Button3.PerformClick())
        Answered(Sub() f.Close(), "No")
        Assert.Equal({"This name already exists in the database!"}, refused)
        Assert.Empty(kept)
        Assert.Equal("cy@dunn.test", Sql("SELECT ReferringEmail FROM tblReferringProvider WHERE ReferringProvLName = 'Dunn'"))
        Assert.Equal(1, CInt(Sql("SELECT COUNT(*) FROM tblReferringProvider WHERE ReferringProvLName = 'Dunn'")))
    End Sub
End Class
