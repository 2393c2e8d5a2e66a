<Collection("SP")>
Public Class StartTests
    Private ReadOnly Fx As SpFixture

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
    End Sub

    <Fact>
    Public Sub Splash_then_login_refuses_a_wrong_password_and_admits_the_first_user()
        Using d As New Dialogs
            Dim splash = SP.My.MyProject.Forms.SplashScreen
            splash.Show()
            Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Login.Visible))
            SP.My.MyProject.Forms.Login.txtUser.Text = "admin"
            SP.My.MyProject.Forms.Login.txtPassword.Text = "wrong"
            SP.My.MyProject.Forms.Login.btnLogin.PerformClick()
            Assert.Equal("User Name atau Password Salah", d.Last)
            Assert.True(SP.My.MyProject.Forms.Login.Visible)
            SP.My.MyProject.Forms.Login.txtPassword.Text = "admin"
            SP.My.MyProject.Forms.Login.btnLogin.PerformClick()
            Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Menu_Utama.Visible))
            Assert.Equal("admin", SP._Module.User_ID)
        End Using
    End Sub
End Class
