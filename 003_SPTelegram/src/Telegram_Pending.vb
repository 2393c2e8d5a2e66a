Imports System.Data.SqlClient
Imports MetroFramework
''' <summary>
''' The main window, opened by the splash screen once the data is loaded: it starts the bot,
''' holds the licence state (Public_Var.Expired) and opens the settings and the pending-SMS
''' pop-up. Closing it ends the program, since the splash screen stays hidden.
''' </summary>
Public Class Telegram_Pending

    Private Sub Telegram_Pending_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.TrayIcon
        Me.Style = MetroColorStyle.Orange
        TrayIcon.Icon = My.Resources.TrayIcon
        TrayIcon.Visible = True

        InitBot()
        lblBot.Text = "Bot : " & My.Settings.TelegramUserName
        btnRefreshExpired.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads the licence of this bot (by its user name) from the online database. Expired stays
    ''' True unless that database holds a licence that has not run out.
    ''' </summary>
    Private Sub btnRefreshExpired_Click(sender As Object, e As EventArgs) Handles btnRefreshExpired.Click
        Public_Var.Expired = True
        Try
            Dim CMD As New SqlCommand
            With CMD
                .Connection = Public_Var.Online_Conn.Online
                .CommandText = "SELECT Expired FROM SPLite WHERE IMEI=@IMEI"
                .Parameters.AddWithValue("@IMEI", My.Settings.TelegramUserName)
            End With
            Dim Tgl As Object = CMD.ExecuteScalar
            If Tgl IsNot Nothing AndAlso Not IsDBNull(Tgl) Then
                Public_Var.Expired = CDate(Tgl) < Today
                lblExpired.Text = "Expired : " & Format(CDate(Tgl), "dd-MM-yyyy")
            Else
                lblExpired.Text = "Expired : Belum Terdaftar"
            End If
        Catch ex As Exception
            lblExpired.Text = "Expired : " & ex.Message
        End Try
    End Sub

    Private Sub btnSetting_Click(sender As Object, e As EventArgs) Handles btnSetting.Click
        Settings_Telegram.Show()
    End Sub

    Private Sub btnPending_Click(sender As Object, e As EventArgs) Handles btnPending.Click, TrayIcon.Click
        Tray_Display.Show()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Telegram_Pending_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        TrayIcon.Visible = False
        Application.Exit()
    End Sub
End Class
