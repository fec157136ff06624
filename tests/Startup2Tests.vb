Imports System.Reflection

' The login dialog as the start shows it: a wrong password is refused and only the password field
' is cleared; the right one validates the user.
Public Class Startup2Tests

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndAdmitsTheRightOne()
        Dim sFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cynedexpwd.ini")
        Dim oOk As MethodInfo = GetType(Login).GetMethod("pbOk_Click", BindingFlags.Instance Or BindingFlags.NonPublic)
        Using oLogin As New Login("cynedex", sFile, 0)
            oLogin.dfUser.Text = "Chef"
            oLogin.dfPassword.Text = "wrong"
            oOk.Invoke(oLogin, {oLogin.pbOk, EventArgs.Empty})
            Assert.False(oLogin.UserValidated)
            Assert.Equal("Chef", oLogin.dfUser.Text)
            Assert.Equal("", oLogin.dfPassword.Text)

            oLogin.dfPassword.Text = "Chef-Start1"
            oOk.Invoke(oLogin, {oLogin.pbOk, EventArgs.Empty})
            Assert.True(oLogin.UserValidated)
            Assert.Equal("Chef", oLogin.User)
        End Using
    End Sub

End Class
