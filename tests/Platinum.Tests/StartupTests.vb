Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports A

' The start-up: the login (frmLogin with clsUser, clsSecurity) and the licence check, on the stand-in.
Public Class StartupTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    ' Runs the step and closes every window it opens (message boxes); returns their captions.
    Private Shared Function Shown(stepToRun As Action) As List(Of String)
        Dim captions As New List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    ' The new forms are copied with ToList first, since closing
                                    ' one changes OpenForms while it is being walked.
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Except(before).ToList()
                                        captions.Add(f.Text) : f.Close()
                                    Next
                                End Sub
        closer.Start()
        stepToRun()
        closer.Stop()
        Return captions
    End Function

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndSignsInWithTheRightOne()
        Dim cmd As New SqlCommand("INSERT INTO userlist (loginName, loginPassword, PasswordExpirationDate) VALUES (@n, @p, @d); SELECT SCOPE_IDENTITY()", gConnection)
        cmd.Parameters.AddWithValue("@n", "nurse")
        ' The password is stored encrypted with gEncryptionKey rather than as plain text.
        cmd.Parameters.AddWithValue("@p", Global.Platinum.clsSecurity.EncryptString("Secret1", gEncryptionKey))
        cmd.Parameters.AddWithValue("@d", Today.AddDays(30))
        gConnection.Open()
        Dim id As Integer = CInt(cmd.ExecuteScalar())
        gConnection.Close()
        ' Cleared, so the refused login below can be shown to leave both of them unset.
        gLoginID = 0 : gUserName = ""

        Dim login As New Global.Platinum.frmLogin
        login.Show()
        ' The user name is given in another case and the password in the wrong case. The refusal
        ' must raise a window captioned with Platinum and sign nobody in.
        login.txtUserName.Text = "Nurse"
        login.txtPassword.Text = "secret1"
        Assert.Contains("Platinum", Shown(Sub() login.OK.PerformClick()))
        Assert.Equal(0, gLoginID)
        Assert.Equal("", gUserName)

        ' With the exact password, the name typed in another case is accepted: no window appears,
        ' the globals take the stored name and id, and the login form is disposed.
        login.txtPassword.Text = "Secret1"
        Assert.Empty(Shown(Sub() login.OK.PerformClick()))
        Assert.Equal(id, gLoginID)
        Assert.Equal("nurse", gUserName)
        Assert.True(login.IsDisposed)
    End Sub

    <Fact>
    Public Sub LicenceCheckRefusesWithoutAKey()
        ' With no licence row the check fails. A row encrypted with some other key must fail as
        ' well, and any message it raises is closed by Shown.
        Assert.False(CheckIfExistKey())
        Dim cmd As New SqlCommand("INSERT INTO tasksLicenseRequests (LicenseRequestID, LicenseSelected) VALUES (@k, 1)", gConnection)
        cmd.Parameters.AddWithValue("@k", Global.Platinum.clsSecurity.EncryptString("5_5_5_5_5_5_5_5", "some other key"))
        gConnection.Open()
        cmd.ExecuteNonQuery()
        gConnection.Close()
        Shown(Sub() Assert.False(CheckIfExistKey()))
    End Sub
End Class
