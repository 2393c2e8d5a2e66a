<Collection("SP")>
Public Class StartTests
    Private ReadOnly Fx As SpFixture

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
    End Sub

    <Fact>
    Public Sub Splash_then_login_refuses_a_wrong_password_and_admits_the_first_user()
        Dim forms = SP.My.MyProject.Forms
        ' Other classes may have been through the start already: the main windows are put away and
        ' the splash runs again, as the program restarts it (Server, DB_Attach).
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Hide()
        Next
        SP.My.MySettings.Default.Mode = "Basic"
        Using d As New Dialogs
            With forms.SplashScreen
                .Show()
                .PB.Value = 0
                .SplashTimer.Start()
            End With
            Assert.True(WaitUntil(Function() forms.Login.Visible))
            forms.Login.txtUser.Text = "admin"
            forms.Login.txtPassword.Text = "wrong"
            forms.Login.btnLogin.PerformClick()
            Assert.Equal("User Name atau Password Salah", d.Last)
            Assert.True(forms.Login.Visible)
            Assert.False(forms.Menu_Utama.Visible)
            forms.Login.txtPassword.Text = "admin"
            forms.Login.btnLogin.PerformClick()
            Assert.True(WaitUntil(Function() forms.Menu_Utama.Visible))
            Assert.Equal("admin", SP._Module.User_ID)
        End Using
    End Sub
End Class
