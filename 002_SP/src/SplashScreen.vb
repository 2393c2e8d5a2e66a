''' <summary>
''' The program's first window (the main form of My Project/Application.Designer.vb). It stays
''' hidden after start-up, so closing Login, Menu_Utama or MDI_Parent does not end the program;
''' Server and DB_Attach show it again with PB reset and SplashTimer restarted.
''' </summary>
Public Class SplashScreen

    ''' <summary>
    ''' Reads the server date (MDI_Parent compares it with the PC date on load) and hands over to
    ''' Login. A failed connection opens the server settings instead.
    ''' </summary>
    Private Sub CEK_Server()
        Try
            Dim cmd As New SqlClient.SqlCommand("Select GetDate()", CONN.Open)
            SDate = cmd.ExecuteScalar
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            MsgBox("Koneksi Ke Server Gagal" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            Me.Hide()
            Server.Show()
            Exit Sub
        End Try
        ' No activation key exists, so the program always runs as a trial.
        Status_Aktivasi = "Uji Coba"
        PB.Value = PB.Maximum
        Me.Hide()
        With Login
            .Show()
            .txtUser.Select()
        End With
    End Sub

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MDI_Parent drops the first 8 characters ("Version ") and shows the rest.
        Version.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
    End Sub

    Private Sub SplashTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SplashTimer.Tick
        ' "Localhost" is the setting's first-run value: the server has to be chosen first.
        If My.Settings.Server = "Localhost" Then
            SplashTimer.Stop()
            Me.Hide()
            Server.Show()
        Else
            PB.Value += 10
            lblProcess.Text = "Processing : Checking Server Connection " & CStr(PB.Value) & " %"
            If PB.Value >= 70 Then
                SplashTimer.Stop()
                CEK_Server()
            End If
        End If
    End Sub
End Class
