Imports Telegram.Bot
Imports BF = SPTelegram.Tests.BotFixture

' The jobs of 003_SPTelegram, each through the program's own code: the start, the settings
' window, the pending-SMS pop-up, and the bot answering members through the Telegram stand-in.
<Collection("bot")>
Public Class BotTests
    Private ReadOnly F As BotFixture

    Public Sub New(f As BotFixture)
        Me.F = f
    End Sub

    Private Shared Function Texts(items As List(Of SentItem)) As String
        Return String.Join(vbLf, items.Where(Function(i) i.Kind = "message").Select(Function(i) i.Text))
    End Function

    <Fact>
    Public Sub Start_ShowsMainWindowWithBotRunningAndLicenceRefused()
        Dim main = Application.OpenForms.OfType(Of SPTelegram.Telegram_Pending).SingleOrDefault()
        Assert.Empty(F.StartMessages)
        Assert.NotNull(main)
        Assert.False(F.Splash.Visible)
        Assert.Equal(Today, SPTelegram.Public_Var.SDate.Date)
        Assert.Equal("1111011001", SPTelegram.Public_Var.Kas)
        Assert.EndsWith("/v1/legacy/index", SPTelegram.Public_Var.URL)
        ' The online licence database is not had: the licence stays expired.
        Assert.True(SPTelegram.Public_Var.Expired)
        main.btnRefreshExpired.PerformClick()
        Assert.True(SPTelegram.Public_Var.Expired)
    End Sub

    <Fact>
    Public Sub Start_UnregisteredChatGetsRegisterKeyboard()
        Dim sent = F.Send("message" & vbTab & BF.Stranger & vbTab & "Tamu" & vbTab & "/start")
        Assert.Single(sent)
        Assert.Equal(CStr(BF.Stranger), sent(0).ChatId)
        Assert.Contains("Anda belum Terdaftar", sent(0).Text)
        Assert.Equal("[LOGIN] / [DAFTAR]", sent(0).Keyboard)
    End Sub

    <Fact>
    Public Sub Login_GreetsMemberByName()
        Dim sent = F.Send("message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & "LOGIN")
        Assert.Contains("Selamat Datang", sent(0).Text)
        Assert.Contains("Bapak Made Wirawan", sent(0).Text)
        Assert.Equal("[E-COMMERCE] / [SIMPANAN] / [PINJAMAN] / [INFO SAYA] / [RESTART]", sent(0).Keyboard)
    End Sub

    <Fact>
    Public Sub Kembali_ShowsMainMenu()
        Dim sent = F.Send("message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & "KEMBALI")
        Assert.Equal("Silahkan pilih menu", sent(0).Text)
        Assert.StartsWith("[E-COMMERCE]", sent(0).Keyboard)
    End Sub

    <Fact>
    Public Sub GatedMenus_AnswerExpiryMessageWhileLicenceHoldsThem()
        For Each item In {"INFO SAYA", "SIMPANAN", "PINJAMAN", "SALDO TABUNGAN", "MUTASI TABUNGAN", "MUTASI BULAN LALU", "SALDO PINJAMAN", "MUTASI PINJAMAN", "TAGIHAN"}
            Dim sent = F.Send("message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & item)
            Assert.Single(sent)
            Assert.StartsWith("Oops.. Terjadi Kesalahan pada server", sent(0).Text)
            Assert.StartsWith("[E-COMMERCE]", sent(0).Keyboard)
        Next
    End Sub

    <Fact>
    Public Sub Daftar_UnknownPhoneIsRefused_KnownPhoneRegisters()
        Dim sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "DAFTAR")
        Assert.Equal("Masukan Nomor HP yang terdaftar", sent(0).Text)
        sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "089999999999")
        Assert.Contains("tidak ditemukan", sent(0).Text)
        sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "081200000002")
        Assert.Contains("Berhasil didaftarkan", sent(0).Text)
        Assert.Contains("Ni Luh Sari", sent(0).Text)
        Assert.Equal(CStr(BF.Member2), F.Query("SELECT TelegramID FROM TBLNasabah WHERE No_ID=@a", "0002").Rows(0)(0))
        sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "/start")
        Assert.Contains("Ibu Ni Luh Sari", sent(0).Text)
    End Sub

    <Fact>
    Public Sub Beli_WrongPinIsRefused_RightPinTopsUpAndBooks()
        Dim uid As String = CStr(BF.Member1)
        Dim sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "E-COMMERCE")
        Assert.Equal("[BELI => BELI] [BAYAR => BAYAR] / [KEMBALI => KEMBALI]", sent(0).InlineKeyboard)
        sent = F.Send("callback" & vbTab & uid & vbTab & "BELI")
        Assert.Contains(sent, Function(i) i.Kind = "delete")
        Assert.Equal("[TELKOMSEL => TELKOMSEL] / [XL => XL]", sent.Last().InlineKeyboard)
        sent = F.Send("callback" & vbTab & uid & vbTab & "TELKOMSEL")
        ' Money columns come back with four decimals, as SQL Server gives them.
        Assert.Equal("[10000#Rp.11,000 => 10000#11000.0000#10200.0000] / [25000#Rp.26,000 => 25000#26000.0000#25100.0000]", sent.Last().InlineKeyboard)
        sent = F.Send("callback" & vbTab & uid & vbTab & "10000#11000.0000#10200.0000")
        Assert.Equal("[01.0001#Saldo : 500,000 => 01.0001#Saldo : 500,000]", sent.Last().InlineKeyboard)
        sent = F.Send("callback" & vbTab & uid & vbTab & "01.0001#Saldo : 500,000")
        Assert.Equal("Masukan No. HP/ID Pelanggan :", sent.Last().Text)
        sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "081234567890")
        Assert.Contains("IDPEL/No.Hp : 081234567890", sent(0).Text)
        Assert.Contains("Masukan PIN Untuk melanjutkan", sent(0).Text)

        sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "9999")
        Assert.Equal("PIN Salah", sent(0).Text)
        Assert.Empty(F.SupplierRequests)

        sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "1234")
        Assert.Equal("Transaksi Sedang Diproses", sent(0).Text)
        Dim request As String = F.SupplierRequests.Single()
        Assert.Contains("<pulsa_code>htelkomsel10000</pulsa_code>", request)
        Assert.Contains("<hp>081234567890</hp>", request)

        Dim prepaid = F.Query("SELECT Tujuan, Code, Message, Pay_Tipe FROM MoPulPrepaid")
        Assert.Equal("081234567890", prepaid.Rows(0)("Tujuan"))
        Assert.Equal("htelkomsel10000", prepaid.Rows(0)("Code"))
        Dim tbs = F.Query("SELECT No_Rek, Kode_Trx, Debet, Saldo, Kas_ID FROM TBS_Transaksi WHERE No_Trx LIKE @a", "TT" & Format(Today, "yyMMdd") & "%")
        Assert.Equal("01.0001", tbs.Rows(0)("No_Rek"))
        Assert.Equal("5001", tbs.Rows(0)("Kode_Trx"))
        Assert.Equal(11000D, CDec(tbs.Rows(0)("Debet")))
        Assert.Equal(489000D, CDec(tbs.Rows(0)("Saldo")))
        Assert.Equal("1111011001", tbs.Rows(0)("Kas_ID"))
        Dim mopul = F.Query("SELECT Kode, HPP, Harga, Laba, TBS_Rek FROM MoPul_Transaksi")
        Assert.Equal(800D, CDec(mopul.Rows(0)("Laba")))
        Assert.Equal(0, F.Query("SELECT * FROM Telegram_Prepaid WHERE UID=@a AND Status=0", uid).Rows.Count)
    End Sub

    <Fact>
    Public Sub Inbox_FileFeedsTheBot()
        Dim before As Integer = TelegramBotClient.Sent.Count
        IO.Directory.CreateDirectory(TelegramBotClient.InboxFolder)
        IO.File.WriteAllText(IO.Path.Combine(TelegramBotClient.InboxFolder, "001.txt"), "message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & "KEMBALI" & vbLf)
        Dim until As Date = Now.AddSeconds(10)
        Do While TelegramBotClient.Sent.Count = before AndAlso Now < until
            Threading.Thread.Sleep(100)
        Loop
        Assert.Equal("Silahkan pilih menu", TelegramBotClient.Sent(before).Text)
        Assert.Contains("Silahkan pilih menu", IO.File.ReadAllText(IO.Path.Combine(F.Output, "telegram-sent.txt")))
    End Sub

    <Fact>
    Public Sub SettingsWindow_SavesTokenForTheNextStartAndLicenceRegistrationFails()
        Using d As New Dialogs
            Dim w As New SPTelegram.Settings_Telegram
            w.Show()
            w.txtTelegramToken.Text = "7654321:new-token"
            w.txtTelegramUserName.Text = "coop_test_bot"
            w.btnSave.PerformClick()
            Assert.Equal("7654321:new-token", SPTelegram.My.MySettings.Default.TelegramToken)
            ' The online licence database refuses, so the registration's insert has no connection.
            Assert.Equal({"ExecuteNonQuery: Connection property has not been initialized."}, d.Texts)
            Assert.True(SPTelegram.Public_Var.Expired)
            w.Close()
        End Using
        ' The next start reads the saved file: the token is there, and so is what was left as shipped
        ' (the licence server's connection).
        Dim s = SPTelegram.My.MySettings.Default
        s.Reload()
        Assert.Equal("7654321:new-token", s.TelegramToken)
        Assert.Equal(s.Properties("Web_Conn").DefaultValue, s.Web_Conn)
    End Sub

    <Fact>
    Public Sub TrayPopup_CountsPendingSms()
        F.Exec("INSERT INTO SMS (Phone, Content, TelegramID) VALUES (@a, @b, @c)", "081200000001", "Setoran 50,000", CStr(BF.Member1))
        F.Exec("INSERT INTO SMS (Phone, Content, TelegramID) VALUES (@a, @b, @c)", "081200000002", "Angsuran 100,000", "")
        Dim expected As Integer = CInt(F.Query("SELECT COUNT(*) FROM SMS").Rows(0)(0))
        Dim t As New SPTelegram.Tray_Display
        t.Show()
        Assert.Equal(CStr(expected), t.txtCount.Text)
        t.Close()
    End Sub
End Class

' Rules the flows rest on.
<Collection("bot")>
Public Class RuleTests
    <Fact>
    Public Sub DateCheck_TimeServerGivesToday_UnreachableServerFails()
        Assert.Equal(Today, SPTelegram.Fungsi.GetNISTTime("time.nist.gov").Date)
        Assert.Equal(Date.MinValue, SPTelegram.Fungsi.GetNISTTime("127.0.0.2"))
    End Sub

End Class
