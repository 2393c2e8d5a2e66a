Imports SP.My.MyProject

' Loans (PB) and credit lines (KRK), run as a user runs them in Advance mode: through the
' MDI_Parent menus, on rows made here: members 947xxx, loans 94700xxx, savings 94709xxx, credit
' lines 94780xxx (numbers, so that the programs' MAX+1 account numbering keeps working).
<Collection("SP")>
Public Class LoanTests
    Private ReadOnly Fx As SpFixture

    ''' <summary>
    ''' Each test class instance brings the application to a logged-in, visible MDI_Parent in
    ''' Advance mode. The login runs only while User_ID is still empty, and MDI_Parent is shown only
    ''' if it is not already visible, so later instances reuse the running session.
    ''' </summary>
    Public Sub New(fx As SpFixture)
        Me.Fx = fx
        If String.IsNullOrEmpty(SP._Module.User_ID) Then
            Forms.Login.Show()
            Forms.Login.txtUser.Text = "admin"
            Forms.Login.txtPassword.Text = "admin"
            Forms.Login.btnLogin.PerformClick()
        End If
        ' Before MDI_Parent is shown, the splash version text is given at least nine characters
        ' and SDate is set to today. These are the values the splash would otherwise have
        ' supplied.
        If Not Forms.MDI_Parent.Visible Then
            ' What the start-up splash leaves for MDI_Parent (StartTests drives the splash itself).
            If Forms.SplashScreen.Version.Text.Length < 9 Then Forms.SplashScreen.Version.Text = "Version 1.0"
            If SP.FungsiTanggal.SDate.Date <> Today Then SP.FungsiTanggal.SDate = Now
            Forms.MDI_Parent.Show()
        End If
        ' Mode is set on every construction, so each test starts in Advance mode whatever an
        ' earlier test left. DoEvents then lets the forms finish showing before the first click.
        SP._Module.Mode = "Advance"
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Reads the first cell of the first row as an integer. This suits COUNT(*) queries, which
    ''' always return exactly one row.
    ''' </summary>
    Private Function Count(sql As String, ParamArray values As Object()) As Integer
        Return CInt(Fx.Query(sql, values).Rows(0)(0))
    End Function

    ' A key pressed in a control, as the user presses it: the control's KeyDown event.
    Private Shared Sub Press(c As Control, key As Keys)
        ' OnKeyDown is protected, so it is reached through reflection. Invoking it raises the
        ' control's KeyDown handlers just as a real key would; KeyPress and KeyUp are not raised.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(key)})
        ' Pumps messages so that anything the handler opened or changed (lookups, message boxes,
        ' filled fields) has settled before the caller asserts.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The text must be set before Enter is pressed, because the forms' Enter handlers read the
    ''' field's current value to look up or recalculate.
    ''' </summary>
    Private Shared Sub Type(t As Control, text As String)
        t.Text = text
        Press(t, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Same single-cell read as Count, but as Decimal for money columns. A NULL cell, such as SUM
    ''' over no rows, would fail in CDec.
    ''' </summary>
    Private Function Money(sql As String, ParamArray values As Object()) As Decimal
        Return CDec(Fx.Query(sql, values).Rows(0)(0))
    End Function

    ' A member (TBLNasabah) made for these tests.
    Private Sub Member(id As String, name As String)
        ' Inserts only when the member is absent, so repeated runs on the same database reuse the
        ' row instead of adding a duplicate.
        If Count("SELECT COUNT(*) FROM TBLNasabah WHERE No_ID=@p0", id) = 0 Then
            Fx.Exec("INSERT INTO TBLNasabah (No_ID,Nama_Nasabah,Alamat,Telephone) VALUES (@p0,@p1,'Jl. Kredit 9','0800947')", id, name)
        End If
    End Sub

    ' A loan opened through PB_Nasabah as Master Data > Kredit > Kredit Bulanan > New opens it.
    ' Amounts above PB_Otorisasi are saved only after Authorize accepts a supervisor's password.
    Private Sub OpenLoan(noRek As String, member As String, jenis As String, rate As String, months As String, amount As String, realisasi As Date, d As Dialogs)
        ' The menu opens the loan list, and New on that list opens PB_Nasabah for a new account.
        Forms.MDI_Parent.mnuKreditBulanan.PerformClick()
        Forms.PB_Nasabah_List.btnNew.PerformClick()
        Dim f = Forms.PB_Nasabah
        ' Fields are filled in the form's entry order, each confirmed with Enter. Entering
        ' txtNo_ID fills the member's name (see txtNama in the tests). txtAdm and txtTab_Wajib are
        ' percentages of the loan: 1 and 2 on 10,000,000 give 100,000 and 200,000. txtMaterai is
        ' an amount.
        Type(f.txtNo_Rek, noRek)
        Type(f.txtNo_ID, member)
        ' The loan type is chosen by its display text, with no Enter. A later assertion shows
        ' "Menurun" stored as Jenis "1".
        f.cboJenis.Text = jenis
        Type(f.txtBunga, rate)
        f.txtRealisasi.Value = realisasi
        Type(f.txtJW, months)
        Type(f.txtPinjaman, amount)
        Type(f.txtAdm, "1")
        Type(f.txtMaterai, "6000")
        Type(f.txtNotaris, "0")
        Type(f.txtAsuransi, "0")
        Type(f.txtTab_Wajib, "2")
        f.txtJaminan.Text = "BPKB PB"
        f.Chk_Lama.Checked = False
        ' Save. When the amount is above the in-memory PB_Otorisasi, Authorize appears and nothing
        ' is written until it accepts.
        f.btnSimpan.PerformClick()
    End Sub

    ' Allocation, sector and group tables, each from its Master Data menu.
    <Fact>
    Public Sub Allocation_sector_and_group_tables_take_new_rows()
        ' Message boxes raised inside the block are collected in d.Texts, so the tests can assert
        ' on the program's messages.
        Using d As New Dialogs
            Forms.MDI_Parent.mnuAlokasi.PerformClick()
            Forms.PB_Alokasi.txtAlokasi.Text = "PB Alokasi 1"
            Forms.PB_Alokasi.btnSimpan.PerformClick()
            ' The same allocation is saved a second time to provoke the duplicate message. The
            ' count of 1 asserted below shows that the second save added no row.
            Forms.PB_Alokasi.txtAlokasi.Text = "PB Alokasi 1"
            Forms.PB_Alokasi.btnSimpan.PerformClick()
            Assert.Contains("Alokasi Sudah Ada. Masukkan Alokasi Lain", d.Texts)
            Forms.PB_Alokasi.Close()
            Forms.MDI_Parent.mnuSektor.PerformClick()
            Forms.PB_Sektor.txtKode.Text = "901"
            Forms.PB_Sektor.txtSektor.Text = "PB Sektor 1"
            Forms.PB_Sektor.btnSimpan.PerformClick()
            Forms.PB_Sektor.Close()
            Forms.MDI_Parent.mnuKelompok.PerformClick()
            Forms.PB_Kelompok.txtKelompok.Text = "PB Kelompok 1"
            Forms.PB_Kelompok.btnSimpan.PerformClick()
            Forms.PB_Kelompok.Close()
        End Using
        ' Each table must hold exactly one row with the values typed, so the sector's code and
        ' name must also have been stored together.
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Piutang_B_Alokasi WHERE Alokasi='PB Alokasi 1'"))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Piutang_B_Sektor WHERE Sektor='PB Sektor 1' AND Kode='901'"))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Piutang_B_Kelompok WHERE Kelompok='PB Kelompok 1'"))
    End Sub

    <Fact>
    Public Sub A_loan_above_the_limit_is_saved_after_authorization_with_its_fees_and_schedule()
        Member("947001", "Budi Kredit")
        ' The limit as Settings saves it, read as the start reads it (the table gets its shipped value back).
        Fx.Exec("UPDATE My_Setting SET PB_Otorisasi=5000000")
        Forms.MDI_Parent.Read_My_Setting()
        Fx.Exec("UPDATE My_Setting SET PB_Otorisasi=10000000")
        ' The realisation date is the first of last month, which puts instalment 1 due on the
        ' first of this month.
        Dim start = Today.AddMonths(-1)
        Using d As New Dialogs
            OpenLoan("94700001", "947001", "Menurun", "2", "10", "10000000", New Date(start.Year, start.Month, 1), d)
            Dim f = Forms.PB_Nasabah
            Assert.Equal("Budi Kredit", f.txtNama.Text)
            ' Instalment principal for the declining type: 10,000,000 / 10 months = 1,000,000.
            Assert.Equal("1,000,000", f.txtAngsuran.Text)
            Assert.Equal("100,000", f.txtAdmIDR.Text)
            Assert.Equal("200,000", f.txtTab_WajibIDR.Text)
            Assert.True(Forms.Authorize.Visible)
            ' While Authorize is still open, no loan row with an amount exists. This proves the
            ' save waits for authorization.
            Assert.Equal(0, Count("SELECT COUNT(*) FROM PIUTANG_B_Nasabah WHERE No_Rek='94700001' AND Pinjaman>0"))
            Forms.Authorize.cboUsername.Text = "admin"
            ' A wrong password must be refused with a message. The correct one, entered next,
            ' completes the save.
            Forms.Authorize.txtPassword.Text = "wrong"
            Forms.Authorize.btnOK.PerformClick()
            Assert.Contains("Otorisasi Gagal", d.Texts)
            Forms.Authorize.txtPassword.Text = "admin"
            Forms.Authorize.btnOK.PerformClick()
            Assert.Contains("Data Tersimpan.", d.Texts)
            ' The payment plan (Print > Ilustrasi): declining interest 2% of the balance before each month.
            f.IlustrasiPembayaranToolStripMenuItem.PerformClick()
            ' Print > Ilustrasi fills PB_Ilustrasi for the account, and the test reads the plan
            ' straight from that table.
            Dim plan = Fx.Query("SELECT No_Angs,Pokok,Bunga,Jumlah,Sisa FROM PB_Ilustrasi WHERE No_Rek='94700001' ORDER BY No_Angs")
            Assert.Equal(10, plan.Rows.Count)
            ' Month 1: interest is 2% x 10,000,000 = 200,000, the payment is 1,000,000 + 200,000 =
            ' 1,200,000, and 9,000,000 is left.
            Assert.Equal({200000.0, 1200000.0, 9000000.0}, {CDbl(plan.Rows(0)("Bunga")), CDbl(plan.Rows(0)("Jumlah")), CDbl(plan.Rows(0)("Sisa"))})
            ' Month 10: interest is 2% x 1,000,000 = 20,000, the payment is 1,020,000, and the
            ' balance reaches 0.
            Assert.Equal({20000.0, 1020000.0, 0.0}, {CDbl(plan.Rows(9)("Bunga")), CDbl(plan.Rows(9)("Jumlah")), CDbl(plan.Rows(9)("Sisa"))})
            ' The plan's report window is closed, then the loan form and its list, so the next
            ' test starts with none of them open.
            Forms.Reports_General.Close()
            f.Close()
            Forms.PB_Nasabah_List.Close()
        End Using
        Dim row = Fx.Query("SELECT * FROM PIUTANG_B_Nasabah WHERE No_Rek='94700001'").Rows(0)
        Assert.Equal({"947001", "1", "10"}, {CStr(row("No_ID")), CStr(row("Jenis")), CStr(row("JW"))})
        ' Adm and Tab_Wajib are stored as amounts (1% and 2% of 10,000,000), not as the
        ' percentages typed.
        Assert.Equal({10000000D, 100000D, 6000D, 200000D}, {CDec(row("Pinjaman")), CDec(row("Adm")), CDec(row("Materai")), CDec(row("Tab_Wajib"))})
        Assert.Equal(1000000D, Money("SELECT Angsuran FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700001'"))
    End Sub

    ' A loan of 10,000,000 at 2% a month on the declining balance over 10 months, paid out on the
    ' first of last month (so instalment 1 fell due on the first of this month), with Rp 2,000,000
    ' in its linked savings account 94709xxx for auto-debit.
    Private Sub LoanWithSavings(noRek As String, memberId As String, jenis As String)
        ' Builds a declining-style loan with an auto-debit savings account, reused by the
        ' instalment test.
        Member(memberId, "Sari Angsuran")
        ' The limit is set in memory to 0. The flows below click no Authorize, so they rely on the
        ' save going straight through at this limit.
        SP.My.MySettings.Default.PB_Otorisasi = 0
        Dim start = Today.AddMonths(-1)
        Using d As New Dialogs
            OpenLoan(noRek, memberId, jenis, "2", "10", "10000000", New Date(start.Year, start.Month, 1), d)
            Forms.PB_Nasabah.Close()
            Forms.PB_Nasabah_List.Close()
        End Using
        ' The savings account shares the loan's last three digits: "94700002".Substring(5) =
        ' "002", which gives "94709002".
        Dim tbs = "94709" & noRek.Substring(5)
        ' The savings row is inserted directly, active, with an opening balance of 2,000,000 that
        ' the auto-debit later draws on.
        Fx.Exec("INSERT INTO TBS_Nasabah (No_Rek,No_ID,Suku_Bunga,Saldo_Awal,Aktif) VALUES (@p0,@p1,0,2000000,1)", tbs, memberId)
        Fx.Exec("UPDATE PIUTANG_B_Nasabah SET TBS_Rek=@p0 WHERE No_Rek=@p1", tbs, noRek)
    End Sub

    ' Instalments and their rules: instalment = principal/term; interest on the balance; a late instalment
    ' pays PB_Denda % of the instalment; auto-debit takes the payment from the linked savings.
    <Fact>
    Public Sub Instalments_in_cash_with_penalty_and_by_auto_debit_then_the_loan_card()
        LoanWithSavings("94700002", "947002", "Menurun")
        ' Penalty is 2% of the instalment with no tolerance days, so every day late counts.
        SP.My.MySettings.Default.PB_Denda = 2
        SP.My.MySettings.Default.Toleransi = 0
        SP.My.MySettings.Default.PB_Perhitungan_Denda = "Angsuran"
        SP._Module.EditBunga = True
        Using d As New Dialogs
            Forms.MDI_Parent.mnuPB_Transaksi.PerformClick()
            Forms.PB_Angsuran_List.btnNew.PerformClick()
            Dim f = Forms.PB_Angsuran
            ' An unknown account number must raise the not-found message and fill nothing.
            Type(f.txtNo_Rek, "94799999")
            Assert.Contains("Nasabah Tidak Ditemukan. Masukkan kembali No. Nasabah atau tekan F5 untuk mencari.", d.Texts)
            ' Paid ten days after the due date: interest 2% x 10,000,000, penalty 2% x 1,000,000.
            f.dtTanggal.Value = New Date(Today.Year, Today.Month, 1).AddDays(10)
            Type(f.txtNo_Rek, "94700002")
            Assert.Equal("Sari Angsuran", f.txtNama.Text)
            ' Enter on an empty instalment number fills the next unpaid one, here 1.
            Type(f.txtNo_Angsuran, "")
            Assert.Equal({"1", "10"}, {f.txtNo_Angsuran.Text, f.txtKeterlambatan.Text})
            ' Minimum due: principal 1,000,000 + interest 200,000 + penalty 2% x 1,000,000 =
            ' 20,000, giving 1,220,000.
            Assert.Equal({"1,000,000", "200,000", "20,000", "1,220,000"}, {f.txtPokok.Text, f.txtBunga.Text, f.txtDenda.Text, f.txtMinimum2.Text})
            ' Enter on an empty amount fills the payment. The remaining balance becomes 10,000,000
            ' - 1,000,000 = 9,000,000.
            Type(f.txtJumlah, "")
            Assert.Equal("9,000,000", f.txtSisa2.Text)
            f.btnSimpan.PerformClick()
            Assert.Contains("Data Tersimpan", d.Texts)
            ' The second, on time and by auto-debit: interest 2% x 9,000,000, no penalty.
            Type(f.txtNo_Rek, "94700002")
            Type(f.txtNo_Angsuran, "")
            Assert.Equal({"2", "1,000,000", "180,000", "0", "1,180,000"}, {f.txtNo_Angsuran.Text, f.txtPokok.Text, f.txtBunga.Text, f.txtDenda.Text, f.txtMinimum2.Text})
            Type(f.txtJumlah, "")
            ' Choosing auto-debit makes the save debit the linked savings account rather than take
            ' cash.
            f.cboCaraBayar.Text = "Auto Debet"
            f.btnSimpan.PerformClick()
            f.Close()
            Forms.PB_Angsuran_List.Close()
        End Using
        Dim paid = Fx.Query("SELECT No_Angsuran,Pokok,Bunga,Denda,Jumlah FROM PIUTANG_B_Header WHERE No_Rek='94700002' ORDER BY No_Angsuran")
        Assert.Equal(2, paid.Rows.Count)
        Assert.Equal({1000000D, 200000D, 20000D, 1220000D}, {CDec(paid.Rows(0)("Pokok")), CDec(paid.Rows(0)("Bunga")), CDec(paid.Rows(0)("Denda")), CDec(paid.Rows(0)("Jumlah"))})
        Assert.Equal({1000000D, 180000D, 0D, 1180000D}, {CDec(paid.Rows(1)("Pokok")), CDec(paid.Rows(1)("Bunga")), CDec(paid.Rows(1)("Denda")), CDec(paid.Rows(1)("Jumlah"))})
        ' Two principal payments of 1,000,000 leave 10,000,000 - 2,000,000 = 8,000,000.
        Assert.Equal(8000000D, Money("SELECT Sisa FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700002'"))
        Dim debit = Fx.Query("SELECT Kode_Trx,Debet,Saldo FROM TBS_Transaksi WHERE No_Rek='94709002'").Rows(0)
        ' The savings debit is 1,180,000, leaving 2,000,000 - 1,180,000 = 820,000. The amounts are
        ' compared as "0"-formatted strings, so decimal scale does not affect the match.
        Assert.Equal({"2003", "1180000", "820000"}, {CStr(debit("Kode_Trx")), CDec(debit("Debet")).ToString("0"), CDec(debit("Saldo")).ToString("0")})
        Assert.Equal(820000D, Money("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='94709002'"))
        ' The loan card (Laporan > Kredit > Penerimaan Angsuran > Per Nasabah) runs the balance down.
        Using d As New Dialogs
            Forms.MDI_Parent.PerNasabahToolStripMenuItem.PerformClick()
            Dim f = Forms.PB_Angsuran_Per_Nasabah
            Type(f.txtNo_Rek, "94700002")
            Assert.Equal({"10,000,000", "8,000,000"}, {f.txtPinjaman.Text, f.txtSisa.Text})
            ' The grid's blank new-entry row is excluded, so exactly the two paid instalments are
            ' counted.
            Assert.Equal(2, f.DG.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' The card's balance column falls by one instalment's principal per row: 9,000,000,
            ' then 8,000,000.
            Assert.Equal({9000000D, 8000000D}, {CDec(f.DG.Rows(0).Cells("Sisa").Value), CDec(f.DG.Rows(1).Cells("Sisa").Value)})
            f.Close()
        End Using
    End Sub

    ' A credit line opened as Master Data > Kredit > Kredit Rekening Koran > New opens it,
    ' on the first of this month, with no balance carried in.
    Private Sub OpenCreditLine(noRek As String, memberId As String, d As Dialogs)
        Member(memberId, "Dewi Rekening")
        Forms.MDI_Parent.mnuKRK.PerformClick()
        Forms.KRK_Nasabah_List.btnNew.PerformClick()
        Dim f = Forms.KRK_Nasabah
        ' Any question the form asks when the account number is entered is answered No. Prompts
        ' after that get OK.
        d.Answer = DialogResult.No
        Type(f.txtNo_Rek, noRek)
        d.Answer = DialogResult.OK
        Type(f.txtNo_ID, memberId)
        Type(f.txtBunga, "1.5")
        Type(f.txtBunga_Giro, "0.5")
        f.dtTanggalBuka.Value = New Date(Today.Year, Today.Month, 1)
        Type(f.txtJW, "12")
        ' The limit is 20,000,000. Adm "1" is a percentage of it, stored as 200,000 (asserted in
        ' the credit-line test).
        Type(f.txtLimit, "20000000")
        Type(f.txtAdm, "1")
        Type(f.txtMaterai, "6000")
        Type(f.txtNotaris, "0")
        Type(f.txtAsuransi, "0")
        ' The opening balance is set without Enter, so no handler runs for that field.
        f.txtSaldo_Awal.Text = "0"
        f.txtJaminan.Text = "SHM KR"
        f.txtPK.Text = "PK-KR-1"
        f.Chk_Lama.Checked = False
        ' The save also writes the line's opening transaction, with Kode_Trx 1000.
        f.btnSimpan.PerformClick()
        f.Close()
        Forms.KRK_Nasabah_List.Close()
    End Sub

    ' One teller transaction (Transaksi Rekening Koran > New), dated the given day of this month.
    Private Sub CreditLineTrx(noRek As String, kode As String, day As Integer, amount As String)
        ' Convenience form for a transaction in this month. The day must exist in the current
        ' month; the callers use 5, 10, 20 and 21.
        CreditLineTrx(noRek, kode, New Date(Today.Year, Today.Month, day), amount)
    End Sub

    Private Sub CreditLineTrx(noRek As String, kode As String, day As Date, amount As String)
        Forms.MDI_Parent.mnuKRKTrx.PerformClick()
        Forms.KRK_Transaksi_List.btnNew.PerformClick()
        Dim f = Forms.KRK_Transaksi
        f.dtTanggal.Value = day
        Type(f.txtNo_Rek, noRek)
        ' The transaction type is picked by its code through SelectedValue, then confirmed with
        ' Enter so the form applies it before the amount is typed.
        f.cboJenisTrx.SelectedValue = kode
        Press(f.cboJenisTrx, Keys.Enter)
        Type(f.txtNominal, amount)
        Type(f.txtKeterangan, "")
        f.btnSimpan.PerformClick()
        f.Close()
        Forms.KRK_Transaksi_List.Close()
    End Sub

    <Fact>
    Public Sub Credit_line_drawdown_deposit_limit_and_month_end_interest()
        ' Both settings are set in memory: no authorization limit for credit lines, and a monthly
        ' admin fee of 5,000, asserted on the 4002 rows.
        SP.My.MySettings.Default.KRK_Otorisasi = 0
        SP.My.MySettings.Default.KRK_Adm = 5000
        Using d As New Dialogs
            OpenCreditLine("94780001", "947003", d)
            ' A line never drawn: no interest this month, only the admin fee.
            OpenCreditLine("94780002", "947013", d)
            Dim line = Fx.Query("SELECT Suku_Bunga,[Limit],Adm,Aktif FROM KRK_Nasabah WHERE No_Rek='94780001'").Rows(0)
            ' Rate and limit are stored as typed, while Adm becomes 1% of the 20,000,000 limit,
            ' that is 200,000.
            Assert.Equal({1.5D, 20000000D, 200000D}, {CDec(line("Suku_Bunga")), CDec(line("Limit")), CDec(line("Adm"))})
            Assert.Equal(1, Count("SELECT COUNT(*) FROM KRK_Transaksi WHERE No_Rek='94780001' AND Kode_Trx='1000'"))
            ' Drawdown of 10,000,000 on the 10th, deposit of 4,000,000 on the 20th; a drawdown
            ' over the limit is cut to what the limit leaves.
            d.Answer = DialogResult.No
            CreditLineTrx("94780001", "2001", 10, "10000000")
            CreditLineTrx("94780001", "1001", 20, "4000000")
            ' Balance 6,000,000 with limit 20,000,000 leaves 14,000,000. The 30,000,000 request is
            ' cut to that amount, with the limit message.
            CreditLineTrx("94780001", "2001", 21, "30000000")
            Assert.Contains("Saldo Sudah Mencapai Limit. Transaksi Tidak Dapat Dilanjutkan.", d.Texts)
        End Using
        ' The opening 1000 row is left out, and the three teller rows come back in date order
        ' (10th, 20th, 21st).
        Dim trx = Fx.Query("SELECT Kode_Trx,Debet,Kredit,Saldo FROM KRK_Transaksi WHERE No_Rek='94780001' AND Kode_Trx<>'1000' ORDER BY Tgl_Trx")
        Assert.Equal(3, trx.Rows.Count)
        Assert.Equal({10000000D, 0D, 10000000D}, {CDec(trx.Rows(0)("Debet")), CDec(trx.Rows(0)("Kredit")), CDec(trx.Rows(0)("Saldo"))})
        Assert.Equal({0D, 4000000D, 6000000D}, {CDec(trx.Rows(1)("Debet")), CDec(trx.Rows(1)("Kredit")), CDec(trx.Rows(1)("Saldo"))})
        Assert.Equal({14000000D, 20000000D}, {CDec(trx.Rows(2)("Debet")), CDec(trx.Rows(2)("Saldo"))})
        Assert.Equal(20000000D, Money("SELECT Saldo FROM KRK_Nasabah_Q WHERE No_Rek='94780001'"))
        ' Interest: 1.5% a month, by day: 10,000,000 for the 10 days 10th-20th, 6,000,000 for the day
        ' 20th-21st, 20,000,000 from the 21st to the month's last day (L days in the month).
        Using d As New Dialogs
            ' Yes confirms the month-end run, which posts interest, giro interest and admin fees
            ' for the month.
            d.Answer = DialogResult.Yes
            Forms.MDI_Parent.mnuKRKBunga.PerformClick()
            Forms.KRK_Bunga.btnSimpan.PerformClick()
            ' The expected message is built with Format(Today, "MMM yy"), so its month name
            ' follows the current culture.
            Assert.Contains("Transaksi Bunga RC,Bunga Giro dan Administrasi Rekening Koran Bulan " & Format(Today, "MMM yy") & " Sukses.", d.Texts)
            Forms.KRK_Transaksi_List.Close()
        End Using
        Dim L = Date.DaysInMonth(Today.Year, Today.Month)
        ' In a 31-day month: (150,000 x 10 + 90,000 x 1 + 300,000 x 10) / 31 = 148,064.5 -> 148,100.
        Dim expected = Math.Ceiling((150000D * 10 + 90000D * 1 + 300000D * (L - 21)) / L / 100) * 100
        ' The 4001 row is the interest charge, and it raises the balance from 20,000,000 by the
        ' same amount.
        Dim interest = Fx.Query("SELECT Debet,Saldo FROM KRK_Transaksi WHERE No_Rek='94780001' AND Kode_Trx='4001'").Rows(0)
        Assert.Equal({expected, 20000000D + expected}, {CDec(interest("Debet")), CDec(interest("Saldo"))})
        ' Each admin row (5,000) carries its own line's balance.
        Dim adm = Fx.Query("SELECT Saldo FROM KRK_Transaksi WHERE Kode_Trx='4002' AND No_Rek IN ('94780001','94780002') ORDER BY No_Rek")
        Assert.Equal({20005000D + expected, 5000D}, adm.Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0))).ToArray())
    End Sub

    ' The credit-application register (Master Data > Administrasi Kredit) and its print-outs.
    <Fact>
    Public Sub An_application_is_registered_and_printed_as_a_request()
        Member("947004", "Agus Pemohon")
        Using d As New Dialogs
            Forms.MDI_Parent.AdministrasiKreditToolStripMenuItem.PerformClick()
            Dim f = Forms.Administrasi_Kredit
            ' Saving an empty form must be refused as incomplete, before any field is filled.
            f.btnSimpan.PerformClick()
            Assert.Contains("Data belum Lengkap.", d.Texts)
            Type(f.txtNo_ID, "947004")
            Type(f.txtPinjaman, "5000000")
            Type(f.txtBunga, "1.5")
            Type(f.txtJW, "12")
            f.txtJaminan.Text = "BPKB PB-947004"
            f.btnSimpan.PerformClick()
            Assert.Contains("Data Tersimpan", d.Texts)
            ' No_Reg is assigned by the program, so it is read back and used to reload the
            ' application.
            Dim reg = Fx.Query("SELECT No_Reg,Pinjaman,Bunga,JW FROM Administrasi_Kredit WHERE No_ID='947004'").Rows(0)
            Assert.Equal({5000000D, 1.5D, 12D}, {CDec(reg("Pinjaman")), CDec(reg("Bunga")), CDec(reg("JW"))})
            f.txtNo_Reg.Text = CStr(reg("No_Reg"))
            ' Entering the registration number reloads the application and fills the applicant's
            ' name from the member table.
            Press(f.txtNo_Reg, Keys.Enter)
            Assert.Equal("Agus Pemohon", f.txtNama.Text)
            f.mnuPermohonan.PerformClick()
            Dim doc = Forms.Report_Adm.CR.ReportSource
            ' Backslashes are turned into slashes, so the path check works with either separator.
            Assert.EndsWith("Permohonan.rpt", CStr(doc.FileName).Replace("\", "/"))
            ' The report is filtered to this application through its record selection formula.
            Assert.Contains(CStr(reg("No_Reg")), CStr(doc.RecordSelectionFormula))
            Forms.Report_Adm.Close()
            f.Close()
        End Using
    End Sub

    ' The loan agreement from PB_Nasabah's print menu, for the loan on screen.
    <Fact>
    Public Sub The_loan_agreement_prints_for_the_loan_on_screen()
        Member("947005", "Wayan Perjanjian")
        SP.My.MySettings.Default.PB_Otorisasi = 0
        Using d As New Dialogs
            ' A fixed-type loan realised today. The agreement must print for this account, as the
            ' selection formula shows.
            OpenLoan("94700005", "947005", "Menetap", "1.5", "6", "3000000", Today, d)
            Forms.PB_Nasabah.SuratPerjanjianPinjamanToolStripMenuItem.PerformClick()
            Dim doc = Forms.Report_Adm.CR.ReportSource
            Assert.EndsWith("Adm/PB/Perjanjian.rpt", CStr(doc.FileName).Replace("\", "/"))
            Assert.Contains("94700005", CStr(doc.RecordSelectionFormula))
            Forms.Report_Adm.Close()
            Forms.PB_Nasabah.Close()
            Forms.PB_Nasabah_List.Close()
        End Using
    End Sub

    ' Mandatory loan savings (2% of the loan, kept at disbursement) are withdrawn, never beyond
    ' what is left.
    <Fact>
    Public Sub Mandatory_savings_are_withdrawn_up_to_what_is_left()
        Member("947007", "Made Wajib")
        SP.My.MySettings.Default.PB_Otorisasi = 0
        Using d As New Dialogs
            ' Mandatory savings start at 2% of 3,000,000 = 60,000, the txtSaldo_Lalu shown below.
            OpenLoan("94700007", "947007", "Menetap", "1.5", "6", "3000000", Today, d)
            Forms.PB_Nasabah.Close()
            Forms.PB_Nasabah_List.Close()
            Forms.MDI_Parent.mnuPB_TW.PerformClick()
            Forms.TB_Header_List.btnNew.PerformClick()
            Dim f = Forms.TB_Transaksi_Penarikan
            Type(f.txtNo_Rek, "94700007")
            Assert.Equal({"Made Wajib", "60,000"}, {f.txtNama.Text, f.txtSaldo_Lalu.Text})
            ' Setting Text without Enter is enough to trigger the over-balance message for 100,000
            ' against 60,000.
            f.txtNominal.Text = "100000"
            Assert.Contains("Penarikan melebihi saldo tabungan wajib. Jumlah penarikan akan disesuaikan.", d.Texts)
            ' A valid amount shows what remains: 60,000 - 25,000 = 35,000.
            f.txtNominal.Text = "25000"
            Assert.Equal("35,000", f.txtSaldo.Text)
            ' The amount is entered again with Enter so the form's Enter path runs before saving.
            Type(f.txtNominal, "25000")
            Type(f.txtKeterangan, "")
            f.btnSimpan.PerformClick()
            Assert.Contains("Data Tersimpan", d.Texts)
            f.Close()
            Forms.TB_Header_List.Close()
        End Using
        ' Only the saved 25,000 is recorded; the 100,000 attempt wrote nothing.
        Assert.Equal(25000D, Money("SELECT SUM(Penarikan) FROM TB_Header WHERE No_Rek='94700007'"))
    End Sub

    ' Legacy loans are adjusted from Transaksi > Kredit > Penyesuaian (list, then its entry form).
    <Fact>
    Public Sub The_legacy_adjustment_list_opens_its_entry_form()
        Using d As New Dialogs
            Forms.MDI_Parent.mnuPB_Penyesuaian.PerformClick()
            Assert.True(Forms.PB_Penyesuaian_List.Visible)
            Forms.PB_Penyesuaian_List.btnNew.PerformClick()
            Assert.True(Forms.PB_Penyesuaian.Visible)
            Forms.PB_Penyesuaian.Close()
            Forms.PB_Penyesuaian_List.Close()
            ' Opening the list and its entry form must raise no message at all.
            Assert.Empty(d.Texts)
        End Using
    End Sub

    ' Arrears letter then extension on a flat loan three instalments behind: arrears are the unpaid months'
    ' principal (P/term) and interest (rate x P); extending it adds the arrears' interest and the
    ' fee, less cash paid, to the balance.
    <Fact>
    Public Sub Arrears_letter_then_extension_capitalises_the_unpaid_interest()
        Member("947010", "Ketut Tunggak")
        SP.My.MySettings.Default.PB_Otorisasi = 0
        ' Realised on the first of the month three months ago, so instalments fell due two months
        ' ago, last month and this month. All three are unpaid.
        Dim start = Today.AddMonths(-3)
        Using d As New Dialogs
            OpenLoan("94700010", "947010", "Menetap", "2", "10", "10000000", New Date(start.Year, start.Month, 1), d)
            Forms.PB_Nasabah.Close()
            Forms.PB_Nasabah_List.Close()
            Forms.MDI_Parent.SuratPeringatanToolStripMenuItem1.PerformClick()
            Dim w = Forms.PB_Peringatan
            Type(w.txtNo_Rek, "94700010")
            ' Arrears: principal 3 x 1,000,000 = 3,000,000, flat interest 3 x 2% x 10,000,000 =
            ' 600,000, total 3,600,000.
            Assert.Equal({"Ketut Tunggak", "3,000,000", "600,000", "0", "0", "3,600,000"}, {w.txtNama.Text, w.txtPokok.Text, w.txtBunga.Text, w.txtDenda.Text, w.txtKurang.Text, w.txtJumlah.Text})
            w.btnPrint.PerformClick()
            Assert.EndsWith("PB Peringatan.rpt", CStr(Forms.Report_Adm.CR.ReportSource.FileName).Replace("\", "/"))
            Forms.Report_Adm.Close()
            w.Close()
            Forms.MDI_Parent.mnuPBPerpanjang.PerformClick()
            Dim f = Forms.PB_Perpanjang
            Type(f.txtNo_Rek, "94700010")
            Type(f.txtJW, "6")
            ' New due date is realisation + 10 + 6 = 16 months.
            Assert.Equal(New Date(start.Year, start.Month, 1).AddMonths(16), f.dtJT_New.Value.Date)
            Type(f.txtAdm, "50000")
            Type(f.txtCash, "150000")
            ' Amount due is 600,000 interest + 50,000 fee = 650,000. Less 150,000 cash, 500,000 is
            ' added, which takes 10,000,000 to 10,500,000.
            Assert.Equal({"650,000", "500,000", "10,500,000"}, {f.txtTagihan.Text, f.txtPiutang.Text, f.txtSaldo.Text})
            ' The prompt on saving is answered No.
            d.Answer = DialogResult.No
            f.btnSimpan.PerformClick()
            f.Close()
        End Using
        Dim ext = Fx.Query("SELECT JW,Administrasi,Tagihan,Cash,Piutang,Saldo FROM Piutang_B_Perpanjang WHERE No_Rek='94700010'").Rows(0)
        ' ItemArray follows the SELECT order, so each expected value lines up with its column.
        Assert.Equal({6D, 50000D, 650000D, 150000D, 500000D, 10500000D}, ext.ItemArray.Select(Function(v) CDec(v)).ToArray())
        Assert.Equal(10500000D, Money("SELECT Sisa FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700010'"))
        ' The loan's term and due date take the extension: 10 + 6 months from the realisation.
        Dim q = Fx.Query("SELECT JW, JT FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700010'").Rows(0)
        Assert.Equal(16, CInt(q("JW")))
        ' The view's due date must equal the form's new date, realisation + 16 months.
        Assert.Equal(New Date(start.Year, start.Month, 1).AddMonths(16), CDate(q("JT")))
    End Sub

    ' Credit-quality classes (Tools > Setup Klasifikasi Kredit).
    <Fact>
    Public Sub A_classification_class_is_saved_and_updated()
        Using d As New Dialogs
            Forms.MDI_Parent.mnuSetupKlasifikasi.PerformClick()
            Dim f = Forms.Klasifikasi
            f.txtKlasifikasi_ID.Text = "PB9"
            f.txtKlasifikasi.Text = "Kurang Lancar PB"
            f.txtMin.Text = "91"
            f.txtMax.Text = "120"
            f.txtJTMax.Text = "30"
            f.btnSimpan.PerformClick()
            ' Saving the same ID again with a new maximum must update the row. A single row with
            ' Max 180 shows it was not inserted twice.
            f.txtKlasifikasi_ID.Text = "PB9"
            f.txtKlasifikasi.Text = "Kurang Lancar PB"
            f.txtMin.Text = "91"
            f.txtMax.Text = "180"
            f.txtJTMax.Text = "30"
            f.btnSimpan.PerformClick()
            f.Close()
        End Using
        Dim k = Fx.Query("SELECT [Min],[Max],JTMax FROM Klasifikasi WHERE Klasifikasi_ID='PB9'")
        Assert.Equal(1, k.Rows.Count)
        Assert.Equal({91, 180, 30}, k.Rows(0).ItemArray.Select(Function(v) CInt(v)).ToArray())
    End Sub

    ' Last month's closing balance is carried into this month as a "Pemindahan Saldo" row.
    <Fact>
    Public Sub Last_months_balance_is_carried_forward()
        SP.My.MySettings.Default.KRK_Otorisasi = 0
        Dim last = Today.AddMonths(-1)
        Using d As New Dialogs
            OpenCreditLine("94780004", "947014", d)
            ' Opening date and opening transaction are moved to the first of last month, so the
            ' line behaves as if opened then.
            Fx.Exec("UPDATE KRK_Nasabah SET Tgl_Buka=@p0 WHERE No_Rek='94780004'", New Date(last.Year, last.Month, 1))
            Fx.Exec("UPDATE KRK_Transaksi SET Tgl_Trx=@p0 WHERE No_Rek='94780004'", New Date(last.Year, last.Month, 1))
            d.Answer = DialogResult.No
            ' A drawdown dated the 15th of last month gives last month a closing balance of
            ' 7,500,000.
            CreditLineTrx("94780004", "2001", New Date(last.Year, last.Month, 15), "7500000")
            d.Answer = DialogResult.Yes
            Forms.MDI_Parent.mnuKRKPindah.PerformClick()
            Forms.KRK_Pemindahan_Saldo.btnStart.PerformClick()
            Forms.KRK_Pemindahan_Saldo.Close()
        End Using
        Dim carried = Fx.Query("SELECT Debet,Kredit,Saldo,Tgl_Trx FROM KRK_Transaksi WHERE No_Rek='94780004' AND Kode_Trx='1002'")
        Assert.Equal(1, carried.Rows.Count)
        ' The carry row moves no money: debit and credit are 0 and it only restates the 7,500,000
        ' balance.
        Assert.Equal({0D, 0D, 7500000D}, {CDec(carried.Rows(0)("Debet")), CDec(carried.Rows(0)("Kredit")), CDec(carried.Rows(0)("Saldo"))})
        Assert.Equal(7500000D, Money("SELECT Saldo FROM KRK_Nasabah_Q WHERE No_Rek='94780004'"))
    End Sub

    ' Extending a credit line by 6 months and 5,000,000 charges its fee to the account;
    ' the statement's "recalculate" rebuilds each running balance from the movements.
    <Fact>
    Public Sub Extension_raises_limit_and_term_and_the_statement_recalculates_balances()
        SP.My.MySettings.Default.KRK_Otorisasi = 0
        Using d As New Dialogs
            OpenCreditLine("94780005", "947015", d)
            d.Answer = DialogResult.No
            ' A 3,000,000 drawdown on the 5th gives the line a balance before the extension.
            CreditLineTrx("94780005", "2001", 5, "3000000")
            Forms.MDI_Parent.mnuKRKPerpanjang.PerformClick()
            Forms.KRK_Perpanjang_List.btnNew.PerformClick()
            Dim f = Forms.KRK_Perpanjang
            Type(f.txtNo_Rek, "94780005")
            Type(f.txtJW, "6")
            Type(f.txtLimit, "5000000")
            Type(f.txtAdm, "100000")
            ' New limit is 20,000,000 + 5,000,000 = 25,000,000. The fee is charged to the account:
            ' 3,000,000 + 100,000 = 3,100,000.
            Assert.Equal({"25,000,000", "3,100,000"}, {f.txtLimit_New.Text, f.txtSaldo.Text})
            f.btnSimpan.PerformClick()
            f.Close()
            Forms.KRK_Perpanjang_List.Close()
        End Using
        Dim line = Fx.Query("SELECT JW,[Limit],JT,Saldo FROM KRK_Nasabah_Q WHERE No_Rek='94780005'").Rows(0)
        Assert.Equal({18D, 25000000D, 3100000D}, {CDec(line("JW")), CDec(line("Limit")), CDec(line("Saldo"))})
        ' Term 12 + 6 = 18 months, counted from the opening date on the first of this month.
        Assert.Equal(New Date(Today.Year, Today.Month, 1).AddMonths(18), CDate(line("JT")).Date)
        Assert.Equal(100000D, Money("SELECT Debet FROM KRK_Transaksi WHERE No_Rek='94780005' AND Kode_Trx='4003'"))
        ' Every running balance is zeroed, so the later check proves that recalculation rebuilt
        ' them from the debits and credits.
        Fx.Exec("UPDATE KRK_Transaksi SET Saldo=0 WHERE No_Rek='94780005'")
        Using d As New Dialogs
            Forms.MDI_Parent.CetakRekeningKoranToolStripMenuItem.PerformClick()
            Dim r = Forms.KRK_Rekening_Koran
            Type(r.txtNo_Rek, "94780005")
            r.btnRecalulate.PerformClick()
            Assert.Contains("Kalkulasi Ulang Rekening Koran No. 94780005 Sukses.", d.Texts)
            r.btnPrint.PerformClick()
            Assert.True(Forms.Reports_General.Visible)
            Forms.Reports_General.Close()
            r.Close()
        End Using
        Dim saldo = Fx.Query("SELECT Saldo FROM KRK_Transaksi WHERE No_Rek='94780005' ORDER BY Tgl_Trx, Jam")
        ' Rebuilt in date and time order: opening row 0, after the drawdown 3,000,000, after the
        ' fee 3,100,000.
        Assert.Equal({0D, 3000000D, 3100000D}, saldo.Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0))).ToArray())
    End Sub

    ' Annuity rule: payment P.r.(1+r)^n/((1+r)^n-1) rounded up to 1,000; each month's interest is
    ' r x balance (rounded up to 100), the rest repays principal, the last month clears the balance.
    <Fact>
    Public Sub Annuity_loan_has_a_level_payment_and_its_plan_splits_interest_from_principal()
        Member("947012", "Nyoman Anuitas")
        SP.My.MySettings.Default.PB_Otorisasi = 0
        Using d As New Dialogs
            OpenLoan("94700012", "947012", "Anuitas", "1", "12", "12000000", Today, d)
            Forms.PB_Nasabah.IlustrasiPembayaranToolStripMenuItem.PerformClick()
            Dim plan = Fx.Query("SELECT Pokok,Bunga,Jumlah,Sisa FROM PB_Ilustrasi WHERE No_Rek='94700012' ORDER BY No_Angs")
            Assert.Equal(12, plan.Rows.Count)
            ' 12,000,000 x 1% x 1.01^12 / (1.01^12 - 1) is about 1,066,186, rounded up to
            ' 1,067,000. Interest 120,000 leaves principal 947,000 and balance 11,053,000.
            Assert.Equal({947000.0, 120000.0, 1067000.0, 11053000.0}, plan.Rows(0).ItemArray.Select(Function(v) CDbl(v)).ToArray())
            ' Month 2 interest: 1% x 11,053,000 = 110,530, rounded up to 110,600. Principal is
            ' 1,067,000 - 110,600 = 956,400.
            Assert.Equal({956400.0, 110600.0, 1067000.0, 10096600.0}, plan.Rows(1).ItemArray.Select(Function(v) CDbl(v)).ToArray())
            Assert.Equal(0.0, CDbl(plan.Rows(11)("Sisa")))
            ' Because the last month clears whatever is left, the principal column sums to exactly
            ' the loan.
            Assert.Equal(12000000.0, plan.Rows.Cast(Of DataRow).Sum(Function(r) CDbl(r("Pokok"))))
            Forms.Reports_General.Close()
            Forms.PB_Nasabah.Close()
            Forms.PB_Nasabah_List.Close()
        End Using
        Assert.Equal(1067000D, Money("SELECT Angsuran FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700012'"))
    End Sub

    ' Paying more than the balance is cut to what clears it; a cleared loan leaves the active list
    ' and the instalment screen warns that it is paid off.
    <Fact>
    Public Sub Overpayment_is_cut_to_the_balance_and_a_paid_off_loan_is_marked_paid()
        Member("947011", "Putu Lunas")
        SP.My.MySettings.Default.PB_Otorisasi = 0
        ' With the penalty at 0, paying an instalment due on the first of this month later in the
        ' month adds nothing.
        SP.My.MySettings.Default.PB_Denda = 0
        Dim start = Today.AddMonths(-1)
        Using d As New Dialogs
            OpenLoan("94700011", "947011", "Menetap", "1", "1", "1000000", New Date(start.Year, start.Month, 1), d)
            Forms.PB_Nasabah.Close()
            Forms.PB_Nasabah_List.Close()
            Forms.MDI_Parent.mnuPB_Transaksi.PerformClick()
            Forms.PB_Angsuran_List.btnNew.PerformClick()
            Dim f = Forms.PB_Angsuran
            Type(f.txtNo_Rek, "94700011")
            Type(f.txtNo_Angsuran, "")
            ' One-month loan: principal 1,000,000, interest 1% x 1,000,000 = 10,000, minimum
            ' 1,010,000.
            Assert.Equal({"1,000,000", "10,000", "1,010,000"}, {f.txtPokok.Text, f.txtBunga.Text, f.txtMinimum2.Text})
            Type(f.txtJumlah, "1500000")
            Assert.Contains("Pembayaran Melebihi Tagihan Pokok. Jumlah Bayar Akan disesuaikan.", d.Texts)
            ' The 1,500,000 is cut to 1,010,000, which clears the principal, so the remaining
            ' balance shows 0.
            Assert.Equal({"1,010,000", "1,000,000", "0"}, {f.txtJumlah.Text, f.txtPokok.Text, f.txtSisa2.Text})
            f.btnSimpan.PerformClick()
            ' Re-entering the account now raises the paid-off question, answered No so the form
            ' does not go on.
            d.Answer = DialogResult.No
            Type(f.txtNo_Rek, "94700011")
            Assert.Contains("Kredit ini sudah lunas. Lanjutkan?", d.Texts)
            f.Close()
            Forms.PB_Angsuran_List.Close()
        End Using
        ' Both the balance and Status read 0 once the loan is cleared; Money is used for both
        ' columns.
        Assert.Equal({0D, 0D}, {Money("SELECT Sisa FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700011'"), Money("SELECT Status FROM PIUTANG_B_Nasabah_Q WHERE No_Rek='94700011'")})
        Assert.Equal(1010000D, Money("SELECT Jumlah FROM PIUTANG_B_Header WHERE No_Rek='94700011'"))
    End Sub
End Class
