' Splash form that first carries user settings forward when the assembly version changes, then on
' each timer tick either sends a Localhost setup to the Server form or advances the progress bar.
' At 70 percent the timer is disposed and CEK_Server checks the computer date, opens the shared
' connection, loads the data and settings, and shows Telegram_Pending.
Imports System.Data.SqlClient
Imports MetroFramework


Public Class SplashScreen

    Dim SQL As New SQL_DB.SQL_Connection

    Private Sub CEK_Server()
        Dim Var As String
        Var = Fungsi.GetNISTTime("time.nist.gov").ToString()

        ' Only the date parts are compared, and any difference shows the error and lets End
        ' terminate the whole process at once.
        If DateTime.Today.Date = Public_Var.SDate.Date Then
            GoTo CONTINUE_PROC
        Else
            Public_Var.Pesan = "Tanggal Komputer Tidak Sesuai" & vbCrLf & "Aplikasi akan Keluar."
            MetroFramework.MetroMessageBox.Show(Me, Public_Var.Pesan, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
CONTINUE_PROC:
        Public_Var.SQL_Conn.Open()

        Data_Loader.Load_TBLNasabah()
        ' The three steps of 10 in this method take the bar from 70, where the timer stopped, to
        ' 100.
        PB.Value += 10
        Data_Loader.Load_TBS_Nasabah()
        PB.Value += 10
        Data_Loader.Load_PB_Nasabah()
        Data_Loader.Load_Mopul_Pricelist()
        Data_Loader.SELECT_Settings()
        Data_Loader.Read_Setting()
        ' The cooperative's name, read before the bot's messages are made from it.
        Settings_Telegram.SELECT_System()
        PB.Value += 10

        Me.Hide()
        Telegram_Pending.Show()
    End Sub

    Private Sub SplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12 'Memperbaiki Error Message Telegram.Bot

        Me.Icon = My.Resources.TrayIcon
        Me.Style = MetroColorStyle.Orange

        'Fungsi memastikan aplikasi tersebut kembali kesetelan sebelumnya (default) 
        'PENTING setiap pembuatan Installer, maka cek project properties versi harus diubah, jika tidak save as setting akan menimpa yang baru
        Dim objExAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim objAssemblyName As System.Reflection.AssemblyName = objExAssembly.GetName()
        Dim objVersion As System.Version = objAssemblyName.Version

        Dim progVersion = objVersion.ToString()
        Dim userVersion = My.Settings.ApplicationVersion

        ' A new assembly version makes Upgrade carry the previous version's saved settings
        ' forward, then stores the current version so this runs once per version.
        If userVersion <> objVersion.ToString() Then
            My.Settings.Upgrade()
            My.Settings.ApplicationVersion = progVersion
            My.Settings.Save()
        End If
    End Sub

    Private Sub SplashTimer_Tick(sender As Object, e As EventArgs) Handles SplashTimer.Tick
        If My.Settings.Server = "Localhost" Then
            SplashTimer.Dispose()
            Me.Hide()
            Server.Show()
        Else
            PB.Value += 10
            lblProcess.Text = "Processing : Checking Server Connection " & CStr(PB.Value) & " %"
            ' Disposing the timer first stops further ticks, so CEK_Server runs only once.
            If PB.Value = 70 Then
                SplashTimer.Dispose()
                CEK_Server()
            End If
        End If
    End Sub
End Class
