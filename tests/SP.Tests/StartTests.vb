<Collection("SP")>
Public Class StartTests
    Private ReadOnly Fx As SpFixture

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
    End Sub

    ' The splash as the program starts it, up to the Login window.
    Private Shared Sub Start()
        ' Other classes may have been through the start already: the main windows are put away and
        ' the splash runs again, as the program restarts it (Server, DB_Attach).
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Hide()
        Next
        SP.My.MySettings.Default.Mode = "Basic"
        With SP.My.MyProject.Forms.SplashScreen
            .Show()
            .PB.Value = 0
            .SplashTimer.Start()
        End With
        Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Login.Visible))
    End Sub

    <Fact>
    Public Sub Splash_then_login_refuses_a_wrong_password_and_admits_the_first_user()
        Dim forms = SP.My.MyProject.Forms
        Using d As New Dialogs
            Start()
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

    ' Leaving keeps the settings the program saved (Read_My_Setting, the shutdown), those still at
    ' their shipped defaults too; the next start reads that file, connects and reaches Login.
    <Fact>
    Public Sub A_second_start_reads_the_saved_settings_and_logs_in()
        SP.My.MySettings.Default.Save()
        SP.My.MySettings.Default.Reload()
        Using d As New Dialogs
            Start()
            SP.My.MyProject.Forms.Login.txtUser.Text = "admin"
            SP.My.MyProject.Forms.Login.txtPassword.Text = "admin"
            SP.My.MyProject.Forms.Login.btnLogin.PerformClick()
            Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Menu_Utama.Visible))
        End Using
    End Sub
End Class
