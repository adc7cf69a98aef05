Imports System.Windows.Forms

' Changing a password (frmChangePassword, as frmLogin opens it) saves it encrypted through spSatisfyChange, with its new expiry date.
Public Class PasswordTests
    Implements IClassFixture(Of SqlServerFixture)

    Public Sub New(fixture As SqlServerFixture)
        UseDatabase(fixture)
    End Sub

    <Fact>
    Public Sub ChangedPasswordIsStoredEncryptedAndExpiresLater()
        ' With these settings a saved password should expire 30 days from today.
        Sql("UPDATE tblProgramOptions SET PasswordExpires = 1, PasswordExpireDays = 30") ' as Options' OK stores them
        ' The old password is encrypted with the same key used to decrypt below. An expiry of
        ' yesterday makes it already out of date, and the returned id locates the stored row.
        Dim id = CInt(Sql("INSERT INTO userlist (loginName, loginPassword, PasswordExpirationDate) VALUES ('clerk', @p0, @p1); SELECT SCOPE_IDENTITY()",
                          Platinum.clsSecurity.EncryptString("password", A.gEncryptionKey), Today.AddDays(-1)))
        Dim dlg As New Platinum.frmChangePassword
        ' ShowDialog cannot be called on a form that is already visible.
        dlg.Visible = False
        dlg.txtUserName.Text = "clerk"
        dlg.txtPassword.Text = "Fresh42"
        dlg.txtConfirm.Text = "Fresh42"
        Dim others As New List(Of String), clicked = False
        Dim closer As New Timer With {.Interval = 200}
        ' Each tick clicks OK once when the dialog itself is the visible modal form. Any other
        ' modal form has its title recorded and is closed.
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                        If f Is dlg AndAlso Not clicked Then
                                            clicked = True : dlg.OK.PerformClick()
                                        Else
                                            others.Add(f.Text) : f.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            ' ShowDialog blocks, and the timer's ticks run inside its message loop; Finally stops
            ' the timer even if the assertion fails.
            Assert.Equal(DialogResult.OK, dlg.ShowDialog())
        Finally
            closer.Stop()
        End Try
        ' No box other than the dialog may have appeared.
        Assert.Empty(others)
        Dim stored = CStr(Sql("SELECT Password FROM tblUser WHERE UserId = @p0", id))
        Assert.Equal("Fresh42", Platinum.clsSecurity.DecryptString(stored, A.gEncryptionKey))
        ' Only the date part is compared, so the time of day at which the test runs does not
        ' matter.
        Assert.Equal(Today.AddDays(30), CDate(Sql("SELECT PasswordExpirationDate FROM tblUser WHERE UserId = @p0", id)).Date) ' not asked again at the next login
    End Sub
End Class
