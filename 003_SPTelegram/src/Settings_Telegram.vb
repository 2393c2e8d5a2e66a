Imports MetroFramework
Imports System.Data.SqlClient
''' <summary>
''' Windows Forms screen for the Telegram settings: on load it shows the saved token and user name,
''' then reads company details from the local System table into application settings. Saving stores
''' both text values, then adds a row to the online SPLite table keyed by the user name, with the
''' company name and an expiry one month from today. SELECT_System runs at load so that Dalsatro
''' holds the company name the insert uses.
''' </summary>
Public Class Settings_Telegram
    Dim Reader As SqlDataReader
    Private Sub Settings_Telegram_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.TrayIcon
        Me.Style = MetroColorStyle.Orange

        txtTelegramToken.Text = My.Settings.TelegramToken
        txtTelegramUserName.Text = My.Settings.TelegramUserName

        SELECT_System()

    End Sub

    Friend Sub SELECT_System()
        Try
            Dim CMD As New SqlCommand

            With CMD
                .Connection = Public_Var.SQL_Conn.Open
                .CommandText = "SELECT * FROM System"
            End With

            ' With CloseConnection, closing the reader in Finally also closes its connection.
            Reader = CMD.ExecuteReader(CommandBehavior.CloseConnection)

            ' Only the first row is read; an empty table leaves the three settings unchanged.
            If Reader.Read Then

                My.Settings.Dalsatro = Reader("NamaPerusahaan")
                My.Settings.Alamat = Reader("Alamat")
                My.Settings.Telepon = Reader("Tlp")

            End If
        Catch ex As Exception
            MsgBox("ERROR Read System : " & ex.Message, MsgBoxStyle.Critical)

        Finally
            If Reader IsNot Nothing Then Reader.Close()
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Me.Cursor = Cursors.WaitCursor
        Try

            My.Settings.TelegramToken = txtTelegramToken.Text
            My.Settings.TelegramUserName = txtTelegramUserName.Text
            My.Settings.Save()
            'setting license bot telegram (sp lite)

            Dim CMD As New SqlCommand

            Dim IMEI As String = My.Settings.TelegramUserName
            Dim Nama_Komputer As String = My.Settings.Dalsatro
            ' DateAdd limits day overflow to the last day of the shorter month, so a month-end
            ' start gives that month's final day.
            Dim Tgl_Baru As String = Format(DateAdd(DateInterval.Month, 1, Date.Today.Date), "yyyy-MM-dd")

            With CMD
                .Connection = Public_Var.Online_Conn.Online
                .Parameters.Clear()
                .Parameters.AddWithValue("@IMEI", IMEI)
                .Parameters.AddWithValue("@Company", Nama_Komputer)
                .Parameters.AddWithValue("@Expired", Tgl_Baru)
                ' NOT EXISTS makes a repeat save with the same user name insert nothing, so the
                ' stored expiry is not pushed forward.
                .CommandText = "INSERT INTO SPLite (IMEI, Company, Expired) SELECT * FROM (SELECT @IMEI as IMEI, @Company as Company, @Expired as Expired) t WHERE NOT EXISTS(SELECT IMEI FROM SPLite b WHERE t.IMEI = b.IMEI) "
                .ExecuteNonQuery()
            End With


            Telegram_Pending.btnRefreshExpired.PerformClick()


            MsgBox("Saved", MsgBoxStyle.Information)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        ' The Catch shows any error without rethrowing, so the cursor is reset on every path.
        Me.Cursor = Cursors.Default
    End Sub
End Class
