Imports System.Data.SqlClient

''' <summary>
''' Checks a user name and password against Users and keeps that user's ID, name and level in shared
''' variables. It then opens Menu_Utama or MDI_Parent depending on the mode setting.
''' </summary>
Public Class Login

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        txtUser.Select()
    End Sub

    ''' <summary>
    ''' Passwords are stored and compared as typed, as Authorize and Users do.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Name and password are matched in one query, so a wrong name and a wrong password
            ' give the same message.
            .CommandText = "SELECT * FROM Users WHERE UserName=@UserName And Password=@Password"
            .Parameters.AddWithValue("@UserName", txtUser.Text)
            .Parameters.AddWithValue("@Password", txtPassword.Text)
        End With
        Try
            Reader = cmd.ExecuteReader
            ' Only the first matching row is used, and Level is copied into UserLevel as well.
            If Reader.Read Then
                User_ID = Reader.Item("User_ID").ToString
                Username = Reader.Item("UserName").ToString
                Level = Reader.Item("Level").ToString
                UserLevel = Level
                CONN.Close()
            Else
                ' On a failed match the password is cleared and focused, and the name is left as
                ' typed.
                CONN.Close()
                MsgBox("User Name atau Password Salah", MsgBoxStyle.Critical)
                txtPassword.Text = ""
                txtPassword.Select()
                Exit Sub
            End If
        Catch ex As Exception
            CONN.Close()
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try

        ' Hak_Akses also sets Editing and EditBunga, which the Basic screens use as well.
        MDI_Parent.Hak_Akses()
        ' Hide rather than Close: it does not raise FormClosing, so the program keeps running and
        ' the form can be shown again after a logout.
        Me.Hide()
        ' The global Mode is set to match the setting, and other screens check it when deciding
        ' whether to open as MDI children.
        If My.Settings.Mode = "Basic" Then
            Mode = "Basic"
            Menu_Utama.Show()
        Else
            Mode = "Advance"
            MDI_Parent.Show()
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole program at once.
    ''' </summary>
    Private Sub btnBatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatal.Click
        End
    End Sub

    Private Sub Login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The hidden SplashScreen is the main form, so closing the login window ends the program here.
        If e.CloseReason = CloseReason.UserClosing Then End
    End Sub
End Class
