Imports System.IO
Imports SP.My.MyProject

' Messaging, PPOB and internet banking, through the MDI menus: the SMS queue, the SMS
' templates, the chat authorization (agsXMPP stand-in, answers dropped in xmpp-inbox), the PPOB
' supplier (stubs/PPOB on 203.0.113.10, when this machine has that address) and the enrolment.
<Collection("SP")>
Public Class MessagingTests
    Implements IDisposable
    Private ReadOnly Fx As SpFixture
    ''' <summary>
    ''' Field initializers run before the constructor body. This captures the mode the previous test
    ''' class left, before it is forced to Basic, so Dispose can put it back.
    ''' </summary>
    Private ReadOnly OldMode As String = SP._Module.Mode

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
        ' An empty User_ID means nobody has logged in yet in this process. The splash and login
        ' run once, and later test classes reuse that session.
        If String.IsNullOrEmpty(SP._Module.User_ID) Then
            ' The working date is set to today before start-up runs, so anything it stamps uses
            ' the current day.
            SP.SDate = Today
            Forms.SplashScreen.Show()
            ' The splash screen brings up Login by itself. Its fields are filled only once it is
            ' visible.
            WaitUntil(Function() Forms.Login.Visible)
            Forms.Login.txtUser.Text = "admin"
            Forms.Login.txtPassword.Text = "admin"
            Forms.Login.btnLogin.PerformClick()
        End If
        ' An earlier class may already have shown the main window. It is shown only when hidden,
        ' so it is not opened twice.
        If Not Forms.MDI_Parent.Visible Then Forms.MDI_Parent.Show()
        ' The start screen has done its part (MDI_Parent read its version): a fresh one is left
        ' for the start test.
        If Forms.SplashScreen.Visible = False AndAlso Forms.SplashScreen.PB.Value > 0 Then Forms.SplashScreen.Close()
        ' Every menu click in this class goes through the Basic mode's menus.
        SP._Module.Mode = "Basic"
        ' Lets the window messages queued by the show and close calls be handled before the first
        ' test clicks anything.
        Application.DoEvents()
    End Sub

    ' The menus of other test classes may run in the other mode: it is given back.
    Public Sub Dispose() Implements IDisposable.Dispose
        SP._Module.Mode = OldMode
    End Sub

    ''' <summary>
    ''' Insert-if-missing, because the tests share one database and a customer left by an earlier
    ''' run is reused. The other columns come from the id: MSG-1 gets No_Identitas "IDMSG-1" and
    ''' Alamat "Jl. Uji MSG-1".
    ''' </summary>
    Private Sub Customer(id As String, name As String, phone As String)
        If Fx.Query("SELECT No_ID FROM TBLNasabah WHERE No_ID=@p0", id).Rows.Count = 0 Then
            Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, No_Identitas, Alamat, Telephone) VALUES (@p0, @p1, @p2, @p3, @p4)", id, name, "ID" & id, "Jl. Uji " & id, phone)
        End If
    End Sub

    <Fact>
    Public Sub Blast_template_is_edited_and_every_active_saver_is_queued_once()
        Customer("MSG-1", "Blast Satu", "081200000001")
        Customer("MSG-2", "Blast Dua", "081200000002")
        ' MSG-R1 is active with 150,000 and MSG-R2 is inactive with 80,000. The blast should reach
        ' only the first phone, which is why exactly one SMS is expected for the two numbers.
        Fx.Exec("INSERT INTO TBS_Nasabah (No_Rek, No_ID, Suku_Bunga, Saldo_Awal, Aktif) VALUES ('MSG-R1', 'MSG-1', 0, 150000, 1)")
        Fx.Exec("INSERT INTO TBS_Nasabah (No_Rek, No_ID, Suku_Bunga, Saldo_Awal, Aktif) VALUES ('MSG-R2', 'MSG-2', 0, 80000, 0)")
        ' Message boxes are caught here: Answer replies Yes to any question, Last is the latest
        ' text shown, and Texts holds every text.
        Using dl As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.mnuSetting.PerformClick()
            Forms.Settings.btnFSMS.PerformClick()
            With Forms.F_SMS
                .cboTransaksi.Text = "TBS_Blast"
                ' In the stored SMS, "#" becomes a carriage return, and (Nama), (NoRek) and
                ' (Saldo) are filled per saver. For MSG-1 this gives "Yth Blast Satu", a vbCr,
                ' then "Rek MSG-R1 Saldo Rp. 150,000".
                .txtFormat.Text = "Yth (Nama)#Rek (NoRek) Saldo Rp. (Saldo)"
                .btnSimpan.PerformClick()
                Assert.Equal("Sukses", dl.Last)
                .Close()
            End With
            Forms.Settings.Close()
            Assert.Equal("Yth (Nama)#Rek (NoRek) Saldo Rp. (Saldo)", CStr(Fx.Query("SELECT Format FROM SMS_Format WHERE Transaksi='TBS_Blast'").Rows(0)(0)))

            SP.My.MySettings.Default.Send_SMS = True
            Forms.MDI_Parent.SMSBlastToolStripMenuItem.PerformClick()
            With Forms.SMS_Blast
                ' The blast form takes its text from the TBS_Blast format, so the edit just saved
                ' must show up here.
                Assert.Equal("Yth (Nama)#Rek (NoRek) Saldo Rp. (Saldo)", .txtPesan.Text)
                .btnKirim.PerformClick()
                .Close()
            End With
            ' Only the suffix is checked: the queued count in front of it can include savers from
            ' other tests. The phone filter below is what pins this test's rows.
            Assert.Contains(dl.Texts, Function(t) t.EndsWith(" Pesan Diantrikan"))
            ' "Kembalikan Format Standard" puts back the six standard formats: the first start's.
            Forms.MDI_Parent.mnuSetting.PerformClick()
            Forms.Settings.btnFSMS.PerformClick()
            ' Restoring the defaults comes after the blast, so the queued SMS was built from the
            ' edited text. The exact list of six Transaksi keys then proves that no extra row
            ' remains.
            Forms.F_SMS.btnDefault.PerformClick()
            Assert.Equal("Sukses", dl.Last)
            Forms.F_SMS.Close()
            Forms.Settings.Close()
        End Using
        Assert.Equal({"CALDATRO_Trx=", "KRK_Trx=", "PB_Blast=", "PB_Trx=", "TBS_Blast=", "TBS_Trx="},
                     Fx.Query("SELECT Transaksi, Format FROM SMS_Format ORDER BY Transaksi").Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & r(1)).ToArray())
        ' The LIKE pattern matches both test phones and no other test's numbers, so one row means
        ' the inactive saver was skipped.
        Dim sms = Fx.Query("SELECT Phone, Content FROM SMS WHERE Phone LIKE '08120000000%'")
        Assert.Equal(1, sms.Rows.Count)
        Assert.Equal("081200000001", CStr(sms.Rows(0)(0)))
        Assert.Equal("Yth Blast Satu" & vbCr & "Rek MSG-R1 Saldo Rp. 150,000", CStr(sms.Rows(0)(1)))
    End Sub

    <Fact>
    Public Sub Enrolment_stores_password_and_pin_as_the_bot_reads_them_and_checks_the_pin()
        Customer("MSG-IB", "Banking Satu", "081300000009")
        Using dl As New Dialogs
            Forms.MDI_Parent.DaftarInternetBankingToolStripMenuItem.PerformClick()
            With Forms.Internet_Banking
                .txtNo_ID.Text = "MSG-IB"
                ' The lookup is called directly rather than through a key event. It fills the name
                ' from TBLNasabah.
                .CEK_Nasabah()
                Assert.Equal("Banking Satu", .txtNama.Text)
                .txtPassword.Text = "12345678" : .txtPassword2.Text = "12345678"
                .txtPIN.Text = "12345" : .txtPIN2.Text = "12345"
                ' A five-digit PIN is refused with a message. The second save uses six digits and
                ' succeeds.
                .btnSimpan.PerformClick()
                Assert.Equal("PIN Transaksi Harus 6 Digit Angka", dl.Last)
                .txtPIN.Text = "654321" : .txtPIN2.Text = "654321"
                .btnSimpan.PerformClick()
                Assert.Equal("Sukses", dl.Last)
                .Close()
            End With
        End Using
        ' The stored values are read only after the form closes. They are the products shown
        ' below, not the typed text.
        Dim r = Fx.Query("SELECT Password, PIN FROM TBLNasabah WHERE No_ID='MSG-IB'").Rows(0)
        ' 12345678 x 123456 and 654321 x 123456, as SPTelegram compares them.
        Assert.Equal("1524148023168", CStr(r(0)))
        Assert.Equal("80779853376", CStr(r(1)))
    End Sub

    <Fact>
    Public Sub Supervisor_answers_over_chat_refuse_then_authorize_a_password_reset()
        Customer("MSG-AU", "Otorisasi Satu", "081300000008")
        ' Password, PIN and the block flag are set first, so the reset's effect is visible: both
        ' cleared to NULL and Blocked false.
        Fx.Exec("UPDATE TBLNasabah SET Password='1', PIN='2', Blocked=1 WHERE No_ID='MSG-AU'")
        ' The request goes to JID_Reciever, which the sent log checks as the first field of its
        ' line.
        With SP.My.MySettings.Default
            .JID_Sender = "teller@chat.local"
            .JID_Password = "secret"
            .JID_Reciever = "supervisor@chat.local"
        End With
        ' The connection is opened before the reset, because the Authorize form sends its request
        ' over it.
        Forms.MDI_Parent.XMPP_Connect()
        ' WaitUntil returns whether XMPP_Status became true before the limit, so a connection that
        ' never comes up fails here.
        Assert.True(WaitUntil(Function() Forms.MDI_Parent.XMPP_Status, 20))
        ' Answers arrive as files in this folder, each holding "sender TAB body". The folder
        ' exists before the request, so the answers can be dropped in.
        Dim inbox = Path.Combine(Fx.Output, "xmpp-inbox")
        Directory.CreateDirectory(inbox)
        Using dl As New Dialogs
            Forms.MDI_Parent.DaftarInternetBankingToolStripMenuItem.PerformClick()
            Forms.Internet_Banking.txtNo_ID.Text = "MSG-AU"
            Forms.Internet_Banking.CEK_Nasabah()
            ' Reset opens Authorize. Its transaction and customer names are filled before the
            ' request is sent.
            Forms.Internet_Banking.btnReset.PerformClick()
            With Forms.Authorize
                .Transaksi = "Reset Password" : .Nasabah = "Otorisasi Satu"
                .btnXMPPReq.PerformClick()
                Assert.Contains("supervisor@chat.local" & vbTab & "Otorisasi Transaksi", File.ReadAllText(Path.Combine(Fx.Output, "xmpp-sent.txt")))
                ' A lower-case "n" from the supervisor refuses: the status reads "Otorisasi Gagal"
                ' and the password is still stored.
                File.WriteAllText(Path.Combine(inbox, "1.txt"), "supervisor@chat.local" & vbTab & "n")
                Assert.True(WaitUntil(Function() .lblStatus.Text = "Otorisasi Gagal", 10))
                Assert.NotNull(Fx.Query("SELECT Password FROM TBLNasabah WHERE No_ID='MSG-AU'").Rows(0)(0))
                ' The approving "Y" goes into a second file; the first one is not overwritten.
                File.WriteAllText(Path.Combine(inbox, "2.txt"), "supervisor@chat.local" & vbTab & "Y")
            End With
            ' The success dialog comes after the answer is picked up, so dl.Texts is polled
            ' instead of read at once.
            Assert.True(WaitUntil(Function() dl.Texts.Contains("Reset Sukses"), 10))
            Forms.Internet_Banking.Close()
        End Using
        Dim r = Fx.Query("SELECT Password, PIN, Blocked FROM TBLNasabah WHERE No_ID='MSG-AU'").Rows(0)
        Assert.True(IsDBNull(r(0)) AndAlso IsDBNull(r(1)))
        Assert.False(CBool(r(2)))
    End Sub

    <Fact>
    Public Sub Prepaid_top_up_paid_in_cash_and_from_savings_is_sold_by_the_supplier_and_recorded()
        ' Checks the machine's unicast addresses first, so a missing address fails with the setup
        ' hint instead of a connection error later.
        Assert.True(Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().SelectMany(Function(n) n.GetIPProperties().UnicastAddresses).Any(Function(a) a.Address.ToString() = "203.0.113.10"),
                    "the supplier's address 203.0.113.10 is not set on this machine (README: ip addr add 203.0.113.10/32 dev lo)")
        ' Runs the built PPOB stub with dotnet, bound to the supplier's address. Standard output
        ' is redirected so its readiness line can be read.
        Dim psi As New ProcessStartInfo("dotnet", """" & Path.Combine(StandIn.RepoRoot, "stubs", "PPOB", "bin", "Debug", "net10.0", "PPOB.dll") & """ --bind 203.0.113.10") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using ppob = Process.Start(psi)
            Try
                ' Reads lines until one says "listening". A null line means the process ended
                ' first, so the test fails instead of looping forever.
                Do
                    Dim line = ppob.StandardOutput.ReadLine()
                    Assert.NotNull(line)
                    If line.Contains("listening") Then Exit Do
                Loop
                ' The rest of the output is drained on a background thread, so a full pipe cannot
                ' block the supplier and the thread cannot keep the test process alive.
                Dim drain As New Threading.Thread(Sub() ppob.StandardOutput.ReadToEnd()) With {.IsBackground = True}
                drain.Start()
                ' Supplier credentials and DevMode are set before the form opens.
                SP.My.MySettings.Default.MoPulUser = "ppob"
                SP.My.MySettings.Default.MoPulKey = "ppobkey"
                SP.My.MySettings.Default.PPOB_DevMode = False
                Using dl As New Dialogs
                    Forms.MDI_Parent.PPOBToolStripMenuItem.PerformClick()
                    With Forms.MoPul
                        ' Reload fills MoPulPriceList, which is read back next.
                        .btnReload.PerformClick()
                        ' A pulse product sells at its nominal plus 2,000; the supplier's price is the HPP.
                        Dim price = Fx.Query("SELECT Harga, HPP FROM MoPulPriceList WHERE Kode='htelkomsel10000'").Rows(0)
                        Assert.Equal(12000D, CDec(price(0)))
                        Assert.Equal(10600D, CDec(price(1)))
                        .cboCaraBayar.SelectedItem = "Kas"
                        ' "08" is too short and is refused with "Nomor Salah".
                        .txtNumber.Text = "08"
                        .btnTopup.PerformClick()
                        Assert.Equal("Nomor Salah", dl.Last)
                        .txtNumber.Text = "081234567890"
                        ' Code 10 on the default type resolves to the 10,000 pulse product,
                        ' htelkomsel10000.
                        .txtKodePulsa.Text = "10"
                        ' The reference is read before the top-up because it is the key the
                        ' purchase is stored under in MoPulPrepaid.
                        Dim reff = .txtReff_ID.Text
                        .btnTopup.PerformClick()
                        Assert.Contains("TR_ID", .RTBResponse.Text)
                        Dim row = Fx.Query("SELECT Tujuan, Code, Status FROM MoPulPrepaid WHERE Ref_ID=@p0", reff).Rows(0)
                        Assert.Equal("081234567890", CStr(row(0)))
                        Assert.Equal("htelkomsel10000", CStr(row(1)))
                        ' The sale: price 12,000 less HPP 10,600 leaves 1,400, paid in cash.
                        Dim trx = Fx.Query("SELECT HPP, Harga, Laba, CaraBayar FROM MoPul_Transaksi WHERE Kode='htelkomsel10000'").Rows(0)
                        ' Format "0" drops the decimal places, so the money columns compare as
                        ' whole numbers.
                        Assert.Equal("10600|12000|1400|Kas", String.Join("|", Format(trx(0), "0"), Format(trx(1), "0"), Format(trx(2), "0"), trx(3)))

                        ' Paid from savings: a purchase that would take the balance below the minimum is
                        ' refused; the next is debited (5001) and the balance is 10,000 - 7,000.
                        Customer("MSG-PP", "Pulsa Tabungan", "081300000007")
                        ' A fresh savings account holding 10,000 with Pengendapan 0.
                        Fx.Exec("INSERT INTO TBS_Nasabah (No_Rek, No_ID, Suku_Bunga, Saldo_Awal, Aktif, Pengendapan) VALUES ('77700001', 'MSG-PP', 0, 10000, 1, 0)")
                        .cboCaraBayar.SelectedItem = "Tabungan"
                        .txtNo_Rek.Text = "77700001"
                        ' The account lookup sits in a private KeyDown handler. It is invoked by
                        ' reflection with Enter and fills the previous balance.
                        .GetType().GetMethod("txtNo_Rek_KeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Forms.MoPul, {Forms.MoPul, New KeyEventArgs(Keys.Enter)})
                        Assert.Equal("10,000", .txtSaldo_Lalu.Text)
                        .txtNumber.Text = "081234567891"
                        .txtKodePulsa.Text = "10"
                        ' Code 10 costs 12,000, more than the 10,000 balance, so it is refused.
                        ' Code 5 costs 5,000 + 2,000 = 7,000 and goes through.
                        .btnTopup.PerformClick()
                        Assert.StartsWith("Pembelian melebihi endapan", dl.Last)
                        .txtKodePulsa.Text = "5"
                        .btnTopup.PerformClick()
                        ' Only one row exists, so the refused purchase wrote nothing to
                        ' TBS_Transaksi.
                        Dim debit = Fx.Query("SELECT Kode_Trx, Debet, Saldo FROM TBS_Transaksi WHERE No_Rek='77700001'")
                        Assert.Equal(1, debit.Rows.Count)
                        Assert.Equal("5001|7000|3000", String.Join("|", debit.Rows(0)(0), Format(debit.Rows(0)(1), "0"), Format(debit.Rows(0)(2), "0")))
                        Assert.Equal("Tabungan", CStr(Fx.Query("SELECT CaraBayar FROM MoPul_Transaksi WHERE TBS_Rek='77700001'").Rows(0)(0)))
                        ' A PLN token that the supplier sells at once (status 1) is recorded as a sale too.
                        .cboCaraBayar.SelectedItem = "Kas"
                        ' Code 20 on the PLN Prepaid type resolves to hpln20000.
                        .cboTipe.SelectedItem = "PLN Prepaid"
                        .txtNumber.Text = "532110000001"
                        .txtKodePulsa.Text = "20"
                        .btnTopup.PerformClick()
                        Assert.Equal(1, Fx.Query("SELECT * FROM MoPul_Transaksi WHERE Kode='hpln20000'").Rows.Count)

                        ' Pascabayar lists the postpaid products; a bill inquiry is answered by the supplier.
                        .btnPascaBayar.PerformClick()
                        Assert.Equal({"BPJS Kesehatan", "PLN Pasca Bayar", "Telepon Pascabayar", "Telkom Speedy dan Telkom PSTN"},
                                     .cboTipe.Items.Cast(Of Object).Select(Function(i) .cboTipe.GetItemText(i)).ToArray())
                        .cboTipe.Text = "PLN Pasca Bayar"
                        .cboCaraBayar.SelectedItem = "Kas"
                        .txtNumber.Text = "532110000001"
                        ' On a postpaid type, Topup makes a bill inquiry. The answer is stored in
                        ' MoPulPostpaid and shown in Postpaid_Result, which is closed after the
                        ' check.
                        .btnTopup.PerformClick()
                        Assert.Equal("BUDI SANTOSO", CStr(Fx.Query("SELECT tr_name FROM MoPulPostpaid WHERE code='PLNPOSTPAID' AND hp='532110000001'").Rows(0)(0)))
                        Forms.Postpaid_Result.Close()
                        .Close()
                    End With
                End Using
            Finally
                ' Kill runs in Finally, so a failed assertion does not leave the supplier running
                ' and holding its address for the next run.
                If Not ppob.HasExited Then ppob.Kill()
            End Try
        End Using
    End Sub
End Class
