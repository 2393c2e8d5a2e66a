Imports Telegram.Bot
Imports BF = SPTelegram.Tests.BotFixture

' The functions of 003_SPTelegram, each through the program's own code: the start, the settings
' window, the pending-SMS pop-up, and the bot answering members through the Telegram stand-in.
<Collection("bot")>
Public Class BotTests
    ''' <summary>
    ''' The one fixture shared by every test in the "bot" collection, so these tests share its
    ''' database, its bot client and the sent items that build up across tests.
    ''' </summary>
    Private ReadOnly F As BotFixture

    ''' <summary>
    ''' xUnit hands in the single collection fixture instance rather than building a new one per
    ''' test class.
    ''' </summary>
    Public Sub New(f As BotFixture)
        Me.F = f
    End Sub

    ''' <summary>
    ''' Joins the text of the "message" items with line feeds and skips other kinds such as deletes,
    ''' so a whole reply can be checked with one Contains.
    ''' </summary>
    Private Shared Function Texts(items As List(Of SentItem)) As String
        Return String.Join(vbLf, items.Where(Function(i) i.Kind = "message").Select(Function(i) i.Text))
    End Function

    ' The licence check stays in force (the online licence database refuses): the gated menus are
    ' tried from behind it, with the test itself clearing Expired for the body only.
    Private Sub Licensed(body As Action)
        ' Expired is a shared static that every other test relies on being True, so the gated body
        ' runs with it cleared.
        SPTelegram.Public_Var.Expired = False
        Try
            body()
        Finally
            ' This is in Finally so that a failing assertion in the body still leaves the licence
            ' refused for the tests that follow.
            SPTelegram.Public_Var.Expired = True
        End Try
    End Sub

    <Fact>
    Public Sub Start_ShowsMainWindowWithBotRunningAndLicenceRefused()
        ' SingleOrDefault throws if two of these windows are open, so this also checks that the
        ' start opened exactly one.
        Dim main = Application.OpenForms.OfType(Of SPTelegram.Telegram_Pending).SingleOrDefault()
        Assert.Empty(F.StartMessages)
        Assert.NotNull(main)
        Assert.False(F.Splash.Visible)
        Assert.Equal(Today, SPTelegram.Public_Var.SDate.Date)
        Assert.Equal("1111011001", SPTelegram.Public_Var.Kas)
        Assert.EndsWith("/v1/legacy/index", SPTelegram.Public_Var.URL)
        ' The online licence database is not had: the licence stays expired.
        Assert.True(SPTelegram.Public_Var.Expired)
        ' Asking for the licence again changes nothing, because the online check still refuses.
        main.btnRefreshExpired.PerformClick()
        Assert.True(SPTelegram.Public_Var.Expired)
    End Sub

    <Fact>
    Public Sub Start_UnregisteredChatGetsRegisterKeyboard()
        ' Send takes one tab-separated update (kind, chat id, sender name, text) and returns the
        ' items the bot sent in answer to it.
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
        Assert.Contains("Koperasi Simpan Pinjam", sent(0).Text)
        Assert.Equal("[E-COMMERCE] / [SIMPANAN] / [PINJAMAN] / [INFO SAYA] / [RESTART]", sent(0).Keyboard)
    End Sub

    ' Two chats write at the same time: the client raises an update while an earlier one is still
    ' being handled (here each chat's updates come on a thread of their own). Each chat gets its
    ' own answers.
    <Fact>
    Public Sub Start_TwoChatsAtOnceEachGetTheirOwnAnswer()
        ' Sent keeps growing across tests, so only items after this count belong to this test.
        Dim before As Integer = TelegramBotClient.Sent.Count
        Dim n As Integer = 20
        Dim chats As New List(Of Threading.Thread)
        For Each id In {BF.Member1, BF.Stranger}
            ' Each thread captures its own id and delivers n "/start" updates, so the two chats'
            ' updates interleave with each other.
            chats.Add(New Threading.Thread(Sub()
                                               For i = 1 To n
                                                   TelegramBotClient.Deliver("message" & vbTab & id & vbTab & "Tamu" & vbTab & "/start")
                                               Next
                                           End Sub))
        Next
        chats.ForEach(Sub(t) t.Start())
        chats.ForEach(Sub(t) t.Join())
        ' Polls for up to 30 seconds until 2n answers arrive; on timeout the assertions below
        ' report the shortfall.
        Dim until As Date = Now.AddSeconds(30)
        Do While TelegramBotClient.Sent.Count - before < 2 * n AndAlso Now < until
            Threading.Thread.Sleep(50)
        Loop
        ' The last handler lets the next update in just after its answer.
        Threading.Thread.Sleep(300)
        Dim sent = TelegramBotClient.Sent.Skip(before).ToList()
        ' A member's chat must never receive the stranger's answer or the reverse: 20 greetings go
        ' to the member and 20 register prompts go to the stranger.
        Assert.Equal(n, sent.Where(Function(i) i.ChatId = CStr(BF.Member1) AndAlso i.Text.Contains("Bapak Made Wirawan")).Count())
        Assert.Equal(n, sent.Where(Function(i) i.ChatId = CStr(BF.Stranger) AndAlso i.Text.Contains("Anda belum Terdaftar")).Count())
        ' Exactly 2n in total means no update was answered twice and none was dropped.
        Assert.Equal(2 * n, sent.Count)
    End Sub

    <Fact>
    Public Sub Kembali_ShowsMainMenu()
        Dim sent = F.Send("message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & "KEMBALI")
        Assert.Equal("Silahkan pilih menu", sent(0).Text)
        Assert.StartsWith("[E-COMMERCE]", sent(0).Keyboard)
    End Sub

    <Fact>
    Public Sub GatedMenus_AnswerExpiryMessageWhileLicenceHoldsThem()
        ' Expired stays True here, so every gated menu must fall back to the server-error text and
        ' the main keyboard.
        For Each item In {"INFO SAYA", "SIMPANAN", "PINJAMAN", "SALDO TABUNGAN", "MUTASI TABUNGAN", "MUTASI BULAN LALU", "SALDO PINJAMAN", "MUTASI PINJAMAN", "TAGIHAN"}
            Dim sent = F.Send("message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & item)
            Assert.Single(sent)
            Assert.Equal("Oops.. Terjadi Kesalahan pada server" & vbNewLine & "Silahkan hubungi" & vbNewLine & "Koperasi Simpan Pinjam" & vbNewLine & "untuk info lebih lanjut", sent(0).Text)
            Assert.StartsWith("[E-COMMERCE]", sent(0).Keyboard)
        Next
    End Sub

    <Fact>
    Public Sub Daftar_UnknownPhoneIsRefused_KnownPhoneRegisters()
        ' DAFTAR on its own only asks for the phone number, and the next message from the same
        ' chat is taken as that number.
        Dim sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "DAFTAR")
        Assert.Equal("Masukan Nomor HP yang terdaftar", sent(0).Text)
        ' This number matches no member and is refused.
        sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "089999999999")
        Assert.Contains("tidak ditemukan", sent(0).Text)
        sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "081200000002")
        Assert.Contains("Berhasil didaftarkan", sent(0).Text)
        Assert.Contains("Ni Luh Sari", sent(0).Text)
        ' The registration writes the chat id into the member row with No_ID "0002", bound to @a.
        Assert.Equal(CStr(BF.Member2), F.Query("SELECT TelegramID FROM TBLNasabah WHERE No_ID=@a", "0002").Rows(0)(0))
        ' Once registered, "/start" greets the chat by the member's name instead of offering to
        ' register.
        sent = F.Send("message" & vbTab & BF.Member2 & vbTab & "Sari" & vbTab & "/start")
        Assert.Contains("Ibu Ni Luh Sari", sent(0).Text)
    End Sub

    <Fact>
    Public Sub Beli_WrongPinIsRefused_RightPinTopsUpAndBooks_SaldoTabunganShowsTheBalanceAsItStands()
        Dim uid As String = CStr(BF.Member1)
        Dim sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "E-COMMERCE")
        ' Inline keyboards are rendered as "[label => callback data]", with " / " between rows.
        Assert.Equal("[BELI => BELI] [BAYAR => BAYAR] / [KEMBALI => KEMBALI]", sent(0).InlineKeyboard)
        sent = F.Send("callback" & vbTab & uid & vbTab & "BELI")
        Assert.Contains(sent, Function(i) i.Kind = "delete")
        Assert.Equal("[TELKOMSEL => TELKOMSEL] / [XL => XL]", sent.Last().InlineKeyboard)
        sent = F.Send("callback" & vbTab & uid & vbTab & "TELKOMSEL")
        ' Money columns come back with four decimals, as SQL Server gives them.
        Assert.Equal("[10000#Rp.11,000 => 10000#11000.0000#10200.0000] / [25000#Rp.26,000 => 25000#26000.0000#25100.0000]", sent.Last().InlineKeyboard)
        ' The callback data carries nominal#price#cost, and the price and cost are what get booked
        ' later.
        sent = F.Send("callback" & vbTab & uid & vbTab & "10000#11000.0000#10200.0000")
        Assert.Equal("[01.0001#Saldo : 500,000 => 01.0001#Saldo : 500,000]", sent.Last().InlineKeyboard)
        ' Another chat picks a dearer nominal before this member picks the account: the price
        ' checked and booked below stays this member's own.
        Dim other As String = CStr(BF.Stranger)
        ' This chat's own selections come between the member's, and the booked price must still be
        ' the one the member chose.
        F.Send("callback" & vbTab & other & vbTab & "BELI")
        F.Send("callback" & vbTab & other & vbTab & "TELKOMSEL")
        F.Send("callback" & vbTab & other & vbTab & "25000#26000.0000#25100.0000")
        sent = F.Send("callback" & vbTab & uid & vbTab & "01.0001#Saldo : 500,000")
        Assert.Equal("Masukan No. HP/ID Pelanggan :", sent.Last().Text)
        sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "081234567890")
        Assert.Contains("IDPEL/No.Hp : 081234567890", sent(0).Text)
        Assert.Contains("Masukan PIN Untuk melanjutkan", sent(0).Text)

        ' A wrong PIN stops the sale before any supplier request is made.
        sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "9999")
        Assert.Equal("PIN Salah", sent(0).Text)
        Assert.Empty(F.SupplierRequests)

        ' With the right PIN the request goes to the shipped URL, and the sale is booked as
        ' pending.
        sent = F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "1234")
        Assert.Equal("Transaksi Sedang Diproses", sent(0).Text)
        Dim request As String = F.SupplierRequests.Single()
        Assert.Contains("<pulsa_code>htelkomsel10000</pulsa_code>", request)
        Assert.Contains("<hp>081234567890</hp>", request)

        Dim prepaid = F.Query("SELECT Tujuan, Code, Message, Pay_Tipe FROM MoPulPrepaid")
        Assert.Equal("081234567890", prepaid.Rows(0)("Tujuan"))
        Assert.Equal("htelkomsel10000", prepaid.Rows(0)("Code"))
        ' Savings rows from the bot take No_Trx "TT" plus the date as yyMMdd, so the LIKE pattern
        ' finds today's rows.
        Dim tbs = F.Query("SELECT No_Rek, Kode_Trx, Debet, Saldo, Kas_ID FROM TBS_Transaksi WHERE No_Trx LIKE @a", "TT" & Format(Today, "yyMMdd") & "%")
        Assert.Equal("01.0001", tbs.Rows(0)("No_Rek"))
        Assert.Equal("5001", tbs.Rows(0)("Kode_Trx"))
        ' The debit is the price from the callback, so the new balance is 500,000 − 11,000 =
        ' 489,000.
        Assert.Equal(11000D, CDec(tbs.Rows(0)("Debet")))
        Assert.Equal(489000D, CDec(tbs.Rows(0)("Saldo")))
        Assert.Equal("1111011001", tbs.Rows(0)("Kas_ID"))
        Dim mopul = F.Query("SELECT Kode, HPP, Harga, Laba, TBS_Rek FROM MoPul_Transaksi")
        ' The profit is the price less the cost: 11,000 − 10,200 = 800.
        Assert.Equal(800D, CDec(mopul.Rows(0)("Laba")))
        ' No unfinished draft for this chat is left with Status 0 once the sale is booked.
        Assert.Equal(0, F.Query("SELECT * FROM Telegram_Prepaid WHERE UID=@a AND Status=0", uid).Rows.Count)

        Licensed(Sub()
                     ' The balance is read from the savings rows as they stand now, not from the
                     ' menu label shown earlier.
                     Assert.Contains("Saldo      : 489,000", F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "SALDO TABUNGAN")(0).Text)
                     ' A deposit made at SP's teller while the bot runs.
                     F.Exec("INSERT INTO TBS_Transaksi (No_Trx, No_Rek, Tgl_Trx, Kode_Trx, Debet, Kredit, Saldo, Keterangan, Jurnal_ID, User_ID, Kas_ID) VALUES (@a, @b, @c, @d, @e, @f, @g, @h, @i, @j, @k)",
                            "TS0002", "01.0001", Today, "1001", 0D, 100000D, 589000D, "Setoran", "Auto", "admin", "1111011001")
                     ' After the teller's row with Saldo 589,000, the next request reports the new
                     ' balance.
                     Assert.Contains("Saldo      : 589,000", F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "SALDO TABUNGAN")(0).Text)
                 End Sub)

        ' A supplier that answers a phone top-up with SUCCESS at once (status 1): the sale is booked
        ' as a pending one is, the savings debited and the sale recorded.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        Dim supplier As New Net.HttpListener
        supplier.Prefixes.Add("http://127.0.0.1:" & port & "/")
        supplier.Start()
        ' Only one context is accepted, so the listener answers exactly one supplier request.
        supplier.BeginGetContext(Sub(ar)
                                     Dim ctx = supplier.EndGetContext(ar)
                                     Dim body = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0""?><mp><status>1</status><message>SUCCESS</message><sn>SN9001</sn><balance>900000</balance><tr_id>9001</tr_id></mp>")
                                     ctx.Response.OutputStream.Write(body, 0, body.Length)
                                     ctx.Response.Close()
                                 End Sub, Nothing)
        ' The URL is shared state, so it is restored in Finally to keep the later tests on the
        ' shipped address.
        Dim shipped As String = SPTelegram.Public_Var.URL
        SPTelegram.Public_Var.URL = "http://127.0.0.1:" & port & "/"
        Try
            Threading.Thread.Sleep(1000)    ' a new second: the draft's time is the ref_id
            F.Send("callback" & vbTab & uid & vbTab & "BELI")
            F.Send("callback" & vbTab & uid & vbTab & "TELKOMSEL")
            F.Send("callback" & vbTab & uid & vbTab & "25000#26000.0000#25100.0000")
            ' The account label now shows 589,000, matching the balance after the teller's
            ' deposit.
            F.Send("callback" & vbTab & uid & vbTab & "01.0001#Saldo : 589,000")
            F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "081298765432")
            ' A status of 1 in the reply makes the bot answer "Transaksi Sukses" instead of
            ' "Transaksi Sedang Diproses".
            Assert.Equal("Transaksi Sukses", F.Send("message" & vbTab & uid & vbTab & "Made" & vbTab & "1234")(0).Text)
        Finally
            SPTelegram.Public_Var.URL = shipped
            supplier.Stop()
        End Try
        Assert.Equal("htelkomsel25000", F.Query("SELECT Code FROM MoPulPrepaid WHERE Tujuan=@a", "081298765432").Rows(0)(0))
        ' The 26,000 debit is taken from the 589,000 balance, leaving 563,000.
        Assert.Equal(563000D, CDec(F.Query("SELECT Saldo FROM TBS_Transaksi WHERE No_Rek=@a AND Debet=@b", "01.0001", 26000D).Rows(0)(0)))
        ' 26,000 − 25,100 leaves a profit of 900.
        Assert.Equal(900D, CDec(F.Query("SELECT Laba FROM MoPul_Transaksi WHERE Kode=@a", "htelkomsel25000").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub Tagihan_SendsABillForEachLoan_WithAndWithoutAnEarlierShortfall()
        ' Two loans made in SP while the bot runs, three months in and unpaid; only the second has
        ' an earlier shortfall.
        For Each rek In {"PB.0001", "PB.0002"}
            ' Both loans are for 1,000,000, realised three months ago, with JW 10 and Bunga 1, so
            ' their bills differ only by the shortfall.
            F.Exec("INSERT INTO PIUTANG_B_Nasabah (No_Rek, No_ID, Jenis, Bunga, Pinjaman, Realisasi, JW) VALUES (@a, @b, @c, @d, @e, @f, @g)",
                   rek, "0001", "2", 1D, 1000000D, Today.AddMonths(-3), 10)
        Next
        ' This unpaid 50,000 shortfall belongs only to PB.0002.
        F.Exec("INSERT INTO PIUTANG_B_Kurang (No_Trx, No_Rek, No_Angsuran, Tgl_Bayar, Jumlah, Lunas) VALUES (@a, @b, @c, @d, @e, @f)",
               "PK0001", "PB.0002", "1", Today.AddMonths(-1), 50000D, False)
        Licensed(Sub()
                     Dim bills = F.Send("message" & vbTab & BF.Member1 & vbTab & "Made" & vbTab & "TAGIHAN")
                     ' One bill is sent per loan, in the order the loans were added.
                     Assert.Equal(2, bills.Count)
                     Assert.Contains("Rekening        : PB.0001", bills(0).Text)
                     Assert.Contains("Tunggakan Lalu  : 0" & vbNewLine & "    Tagihan Total   : 330,000", bills(0).Text)
                     ' The second bill is the first bill's 330,000 plus the 50,000 shortfall,
                     ' which gives 380,000.
                     Assert.Contains("Tunggakan Lalu  : 50,000" & vbNewLine & "    Tagihan Total   : 380,000", bills(1).Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SettingsWindow_SavesTokenForTheNextStartAndLicenceRegistrationFails()
        ' d gathers the texts of the dialogs shown while it is in use, and these are checked
        ' below.
        Using d As New Dialogs
            Dim w As New SPTelegram.Settings_Telegram
            w.Show()
            w.txtTelegramToken.Text = "7654321:new-token"
            w.txtTelegramUserName.Text = "coop_test_bot"
            ' Saving writes the token to the settings before the licence registration is tried, so
            ' the token is kept even though registration fails.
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
        ' Reload drops the values held in memory and reads the saved file again, as the next start
        ' would.
        s.Reload()
        Assert.Equal("7654321:new-token", s.TelegramToken)
        ' Web_Conn was never set, so it still holds its default value.
        Assert.Equal(s.Properties("Web_Conn").DefaultValue, s.Web_Conn)
    End Sub

    <Fact>
    Public Sub ServerWindow_PickingSqlServerAuthenticationEnablesThePassword()
        Dim w As New SPTelegram.Server
        w.Show()
        ' Windows Authentication needs no password, so the password box is disabled.
        w.cmbAuthentication.SelectedIndex = w.cmbAuthentication.Items.IndexOf("Windows Authentication")
        Assert.False(w.txtPassword.Enabled)
        w.cmbAuthentication.SelectedIndex = w.cmbAuthentication.Items.IndexOf("SQL Server Authentication")
        Assert.True(w.txtPassword.Enabled)
        w.Close()
    End Sub

    <Fact>
    Public Sub TrayPopup_CountsPendingSms()
        F.Exec("INSERT INTO SMS (Phone, Content, TelegramID) VALUES (@a, @b, @c)", "081200000001", "Setoran 50,000", CStr(BF.Member1))
        F.Exec("INSERT INTO SMS (Phone, Content, TelegramID) VALUES (@a, @b, @c)", "081200000002", "Angsuran 100,000", "")
        ' The count is read back from the table instead of fixed at 2, because earlier tests or
        ' the fixture may have left SMS rows behind.
        Dim expected As Integer = CInt(F.Query("SELECT COUNT(*) FROM SMS").Rows(0)(0))
        Dim t As New SPTelegram.Tray_Display
        t.Show()
        ' The pop-up shows every pending SMS row, including the one with an empty TelegramID.
        Assert.Equal(CStr(expected), t.txtCount.Text)
        t.Close()
    End Sub
End Class
