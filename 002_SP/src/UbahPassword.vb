Imports System.Data.SqlClient

''' <summary>
''' Changes the logged-in user's (User_ID) password, stored as typed like the rest of Users.
''' </summary>
Public Class UbahPassword

    Private Sub UbahPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Focus starts on the old password.
        txtPasswordLama.Select()
    End Sub

    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        ' The new password must be non-empty and equal to the confirmation. Focus goes to the
        ' confirmation for retyping.
        If txtPasswordBaru.Text = "" Or txtPasswordBaru.Text <> txtKonfirmasi.Text Then
            MsgBox("Password Baru Kosong Atau Tidak Sama", MsgBoxStyle.Exclamation)
            txtKonfirmasi.Select()
            Exit Sub
        End If
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            ' Because the old password is part of the WHERE, checking it and changing it happen in
            ' one statement. The comparison is against the stored text as typed.
            .CommandText = "UPDATE Users SET Password=@PasswordBaru WHERE User_ID=@User_ID AND Password=@PasswordLama"
            .Parameters.AddWithValue("@PasswordBaru", txtPasswordBaru.Text)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@PasswordLama", txtPasswordLama.Text)
        End With
        Try
            ' No row changes when the old password is wrong.
            If cmd.ExecuteNonQuery() > 0 Then
                ' Each branch closes the connection before logging or showing a message.
                CONN.Close()
                LOG("Edit", "Ubah Password", User_ID, 0, "")
                MsgBox("Password Berhasil Diubah", MsgBoxStyle.Information)
                Me.Close()
            Else
                CONN.Close()
                MsgBox("Password Lama Salah", MsgBoxStyle.Critical)
                ' Only the old password is cleared. The new password and its confirmation are
                ' kept.
                txtPasswordLama.Text = ""
                txtPasswordLama.Select()
            End If
        Catch ex As Exception
            CONN.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
