Imports System.Reflection
Imports SP.My.MyProject

' Accounting and fixed assets, run as a user runs them in Advance mode: through
' the MDI_Parent menus, on accounts of their own (codes ...99xx) and journals dated in March 2019,
' a month no other test posts in, so the ledger and statement figures are hand-worked here.
<Collection("SP")>
Public Class AccountingTests
    Private ReadOnly Fx As SpFixture
    Const Kas = "1111019901", Bank = "1111019902", Modal = "3111029901", Pendapatan = "4411029901", Biaya = "5511029901"
    Shared ReadOnly Dari As New Date(2019, 3, 1), Sampai As New Date(2019, 3, 31)
    Shared Posted, Assets As Boolean
    ' The fixed assets' own accounts: their cash, cost, accumulated depreciation and expense.
    Const Kas2 = "1111019903", Harta = "1121019901", Akumulasi = "1121039901", Susut = "5511029902"

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
        If String.IsNullOrEmpty(SP._Module.User_ID) Then
            SP.SDate = Today
            ' As the program starts: the splash (which MDI_Parent reads the version from), then Login.
            Forms.SplashScreen.Show()
            WaitUntil(Function() Forms.Login.Visible)
            Forms.Login.txtUser.Text = "admin"
            Forms.Login.txtPassword.Text = "admin"
            Forms.Login.btnLogin.PerformClick()
        End If
        If Not Forms.MDI_Parent.Visible Then Forms.MDI_Parent.Show()
        Application.DoEvents()
        ' The accounts the postings use, with balanced opening balances (Kas 1,000,000 = Modal).
        For Each a In {New Object() {1, 11, 111101, Kas, "Kas ACC", "Debet", 1000000, 1, 1, 1, 0},
                       New Object() {1, 11, 111101, Bank, "Bank ACC", "Debet", 0, 1, 1, 1, 0},
                       New Object() {3, 31, 311102, Modal, "Modal ACC", "Kredit", 1000000, 0, 0, 1, 0},
                       New Object() {4, 44, 441102, Pendapatan, "Pendapatan ACC", "Kredit", 0, 0, 0, 0, 1},
                       New Object() {5, 55, 551102, Biaya, "Biaya ACC", "Debet", 0, 0, 0, 0, 1},
                       New Object() {1, 11, 111101, Kas2, "Kas2 ACC", "Debet", 0, 1, 1, 1, 0},
                       New Object() {1, 12, 112101, Harta, "Inventaris ACC", "Debet", 0, 0, 0, 1, 0},
                       New Object() {1, 12, 112103, Akumulasi, "Akumulasi ACC", "Kredit", 0, 0, 0, 1, 0},
                       New Object() {5, 55, 551102, Susut, "Penyusutan ACC", "Debet", 0, 0, 0, 0, 1}}
            If Count("SELECT COUNT(*) FROM Akun_Daftar WHERE KodeAkun=@p0", a(3)) = 0 Then
                Fx.Exec("INSERT INTO Akun_Daftar (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM,Sandi,SandiDalsatro) " &
                        "VALUES (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,0,'',0)", a)
            End If
        Next
        ' The cash accounts the Kas lists offer, as the program reads them at its start.
        SP.SELECT_Akun_Startup()
    End Sub

    Private Function Count(sql As String, ParamArray values As Object()) As Integer
        Return CInt(Fx.Query(sql, values).Rows(0)(0))
    End Function

    Private Function Sum(sql As String, ParamArray values As Object()) As Decimal
        Dim v = Fx.Query(sql, values).Rows(0)(0)
        Return If(IsDBNull(v), 0D, CDec(v))
    End Function

    ' A key pressed on a control, as the form's KeyDown handlers receive it.
    Private Shared Sub Press(c As Control, k As Keys)
        c.GetType().GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    ' A control of a form by its name (the entry forms are driven alike, through their controls).
    Private Shared Function C(f As Form, name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    ' One line on an entry form (Transaksi_Kas_Masuk/Keluar/Mutasi/Jurnal): side, account, text, amount.
    Private Shared Sub Line(f As Form, side As String, akun As String, ket As String, amount As Decimal)
        C(f, "cmbPosisi").Text = side
        Press(C(f, "cmbPosisi"), Keys.Enter)
        C(f, "txtNokun").Text = akun
        Press(C(f, "txtNokun"), Keys.Enter)
        C(f, "txtKet").Text = ket
        Press(C(f, "txtKet"), Keys.Enter)
        C(f, "txtNominal").Text = amount.ToString()
        Press(C(f, "txtNominal"), Keys.Enter)
        C(f, "btnSubmit").PerformClick()
    End Sub

    ' One balanced voucher through the menu, its list's Insert and the entry form.
    Private Sub Voucher(menu As ToolStripMenuItem, f As Form, day As Date, lines As Object()())
        menu.PerformClick()
        Forms.List_Transaksi.btnNew.PerformClick()
        C(f, "dtTanggal").Value = day
        Press(C(f, "dtTanggal"), Keys.Enter)
        For Each l In lines
            Line(f, l(0), l(1), l(2), l(3))
        Next
        C(f, "btnSave").PerformClick()
        f.Close()
        Forms.List_Transaksi.Close()
    End Sub

    ' The four vouchers of March 2019 (hand-worked: Kas 1,050,000, Bank 60,000, Biaya 50,000 on
    ' the debit side; Pendapatan 150,000, Modal 1,010,000 on the credit side).
    Private Sub Post()
        If Posted Then Return
        Posted = True
        ' Each voucher's receipt is printed ("Cetak Bukti Transaksi?" Yes).
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Voucher(Forms.MDI_Parent.mnuBKM, Forms.Transaksi_Kas_Masuk, #3/11/2019#,
                    {New Object() {"Debet", Kas, "Jasa ACC", 150000D}, New Object() {"Kredit", Pendapatan, "Jasa ACC", 150000D}})
            Voucher(Forms.MDI_Parent.mnuBKK, Forms.Transaksi_Kas_Keluar, #3/12/2019#,
                    {New Object() {"Kredit", Kas, "Biaya ACC", 40000D}, New Object() {"Debet", Biaya, "Biaya ACC", 40000D}})
            Voucher(Forms.MDI_Parent.mnuMUT, Forms.Transaksi_Mutasi, #3/13/2019#,
                    {New Object() {"Debet", Bank, "Setor ACC", 60000D}, New Object() {"Kredit", Kas, "Setor ACC", 60000D}})
            Voucher(Forms.MDI_Parent.mnuNonKas, Forms.Transaksi_Jurnal, #3/14/2019#,
                    {New Object() {"Debet", Biaya, "Memo ACC", 10000D}, New Object() {"Kredit", Modal, "Memo ACC", 10000D}})
        End Using
    End Sub

    ' Cash in, cash out, transfer and non-cash journal, each saved only when balanced.
    <Fact>
    Public Sub Vouchers_are_saved_when_balanced_and_refused_otherwise()
        Post()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.mnuBKM.PerformClick()
            Forms.List_Transaksi.btnNew.PerformClick()
            Dim f = Forms.Transaksi_Kas_Masuk
            f.dtTanggal.Value = #3/15/2019#
            Press(f.dtTanggal, Keys.Enter)
            Line(f, "Kredit", "9999999999", "x", 5000D)
            Assert.Contains("Akun Dengan Nomor 9999999999 Tidak Ditemukan,Atau Akun Tersebut Merupan Akun Kas. Tekan F5 Untuk Mencari", d.Texts)
            Line(f, "Debet", Kas, "Titipan ACC", 5000D)
            f.btnSave.PerformClick()
            Assert.Equal("Tidak Bisa Menyimpan. Jurnal Belum Balance", d.Last)
            f.btnCancel.PerformClick()
            f.Close()
            Forms.List_Transaksi.Close()
        End Using
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE Tanggal=@p0", #3/15/2019#))
        Dim heads = Fx.Query("SELECT No_Trx, Jenis_Trx, Nominal FROM Jurnal_Head WHERE Tanggal BETWEEN @p0 AND @p1 ORDER BY No_Trx", Dari, Sampai)
        Assert.Equal({"1903111001 BKM 150000", "1903121001 BKK 40000", "1903131001 MUT 60000", "1903141001 JUM 10000"},
                     heads.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & " " & r(1).ToString & " " & CDec(r(2)).ToString("0")).ToArray())
        ' The printed receipts: the voucher layout of each type, with its number.
        For Each v In {"ACC_Kas_Masuk 1903111001", "ACC_Kas_Keluar 1903121001", "ACC_Mutasi 1903131001", "ACC_Memorial 1903141001"}
            Dim texts = IO.Directory.GetFiles(Fx.Output, v.Split(" "c)(0) & "_*.txt").Select(Function(f) IO.File.ReadAllText(f))
            Assert.Contains(texts, Function(t) t.Contains("Jurnal_ID = " & v.Split(" "c)(1)))
        Next
        ' The list of the cash-in vouchers shows the one of the chosen period.
        Forms.MDI_Parent.mnuBKM.PerformClick()
        Forms.List_Transaksi.dtDari.Value = Dari
        Forms.List_Transaksi.dtSampai.Value = Sampai
        Forms.List_Transaksi.btnRefresh.PerformClick()
        Assert.Equal(1, Forms.List_Transaksi.DG.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Forms.List_Transaksi.Close()
    End Sub

    ' Cancelling a voucher on one entry form keeps the lines another open form is staging.
    <Fact>
    Public Sub Cancelling_a_voucher_keeps_the_lines_of_another_open_voucher()
        Dim staged As Integer
        Using d As New Dialogs
            Forms.MDI_Parent.mnuBKK.PerformClick()
            Forms.List_Transaksi.btnNew.PerformClick()
            Dim k = Forms.Transaksi_Kas_Keluar
            k.dtTanggal.Value = #3/16/2019#
            Press(k.dtTanggal, Keys.Enter)
            Line(k, "Kredit", Kas, "Staged ACC", 7000D)
            Forms.MDI_Parent.mnuBKM.PerformClick()
            Forms.List_Transaksi.btnNew.PerformClick()
            Dim m = Forms.Transaksi_Kas_Masuk
            m.dtTanggal.Value = #3/16/2019#
            Press(m.dtTanggal, Keys.Enter)
            Line(m, "Debet", Kas, "Other ACC", 5000D)
            m.btnCancel.PerformClick()
            m.Close()
            staged = Count("SELECT COUNT(*) FROM Jurnal_Detail_Temp WHERE No_Trx=@p0", CLng(k.txtNo.Text))
            k.btnCancel.PerformClick()
            k.Close()
            Forms.List_Transaksi.Close()
        End Using
        Assert.Equal(1, staged)
    End Sub

    ' Every voucher's lines balance and each line is one-sided.
    <Fact>
    Public Sub Each_voucher_has_debits_equal_to_credits()
        Post()
        Dim t = Fx.Query("SELECT No_Trx, SUM(Debet), SUM(Kredit), COUNT(*) FROM Jurnal_Detail WHERE Tanggal BETWEEN @p0 AND @p1 GROUP BY No_Trx", Dari, Sampai)
        Assert.Equal(4, t.Rows.Count)
        For Each r As DataRow In t.Rows
            Assert.Equal(CDec(r(1)), CDec(r(2)))
            Assert.Equal(2, CInt(r(3)))
        Next
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE Tanggal BETWEEN @p0 AND @p1 AND Debet<>0 AND Kredit<>0", Dari, Sampai))
    End Sub

    ' The chart of accounts as a tree; a header under a group, then an account under it, each
    ' numbered from its parent.
    <Fact>
    Public Sub Chart_of_accounts_adds_a_header_and_an_account_under_it()
        Dim hid As String
        Using d As New Dialogs
            Forms.MDI_Parent.mnuAccountList.PerformClick()
            Dim tv = Forms.Account.TV
            tv.SelectedNode = tv.Nodes.Find("G55", True)(0)
            Forms.Account.btnTambah.PerformClick()
            hid = Forms.Account_Header.txtHID.Text
            Assert.StartsWith("555", hid)
            Forms.Account_Header.txtHeaderName.Text = "Header ACC"
            Forms.Account_Header.btnSave.PerformClick()
            tv.SelectedNode = tv.Nodes.Find("H" & hid, True)(0)
            Forms.Account.btnTambah.PerformClick()
            Assert.Equal(hid & "1001", Forms.Account_Daftar.txtKodeAkun.Text)
            Forms.Account_Daftar.txtNamaAkun.Text = "Akun ACC"
            Forms.Account_Daftar.cboPosisi.Text = "Debet"
            Forms.Account_Daftar.LR.Checked = True
            Forms.Account_Daftar.btnSave.PerformClick()
            Assert.Equal(1, tv.Nodes.Find("A" & hid & "1001", True).Length)
            Assert.Equal("H" & hid, tv.Nodes.Find("A" & hid & "1001", True)(0).Parent.Name)
            Forms.Account.Close()
        End Using
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Akun_Header WHERE HID=@p0 AND GID=55 AND CID=5", hid))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Akun_Daftar WHERE KodeAkun=@p0 AND HID=@p1 AND GID=55 AND CID=5 AND Normal_Post='Debet' AND LR=1", hid & "1001", hid))
    End Sub

    ' A category number another workstation took while the form stood open: the insert fails,
    ' its error is shown, and the form stays open with nothing said to be saved.
    <Fact>
    Public Sub Category_insert_that_fails_keeps_the_form_open()
        Using d As New Dialogs
            Forms.MDI_Parent.mnuAccountList.PerformClick()
            Forms.Account.btnKategori.PerformClick()
            Dim f = Forms.Account_Category
            Dim id = CInt(f.txtID.Text)
            Fx.Exec("INSERT INTO Akun_Category (ID, CategoryName) VALUES (@p0, 'Kategori ACC')", id)
            Try
                f.txtCategoryName.Text = "Kategori ACC2"
                f.btnSave.PerformClick()
                Assert.Contains(d.Texts, Function(t) t.Contains("PRIMARY KEY"))
                Assert.DoesNotContain("Data Tersimpan.", d.Texts)
                Assert.True(f.Visible)
                f.btnCancel.PerformClick()
            Finally
                Fx.Exec("DELETE FROM Akun_Category WHERE ID=@p0", id)
                Forms.Account.Close()
            End Try
        End Using
    End Sub

    ' Opening balances are edited in the grid only while the data is "On Progress".
    <Fact>
    Public Sub Opening_balances_are_saved_only_while_data_is_on_progress()
        Const Piutang = "1111039901", Hutang = "2211049901"
        Fx.Exec("INSERT INTO Akun_Daftar (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM) VALUES (1,11,111103,@p0,'Piutang ACC','Debet',0,0,0,1,0,0)", Piutang)
        Fx.Exec("INSERT INTO Akun_Daftar (CID,GID,HID,KodeAkun,NamaAkun,Normal_Post,Saldo_Awal,CF,MT,NR,LR,PM) VALUES (2,22,221104,@p0,'Hutang ACC','Kredit',0,0,0,1,0,0)", Hutang)
        Dim old = SP.My.MySettings.Default.Data_Awal
        Using d As New Dialogs
            SP.My.MySettings.Default.Data_Awal = "Locked"
            Forms.MDI_Parent.mnuSaldoAwal.PerformClick()
            Assert.True(Forms.Saldo_Awal.DG.ReadOnly)
            Assert.False(Forms.Saldo_Awal.btnSimpan.Enabled)
            Forms.Saldo_Awal.Close()
            SP.My.MySettings.Default.Data_Awal = "On Progress"
            Forms.MDI_Parent.mnuSaldoAwal.PerformClick()
            Dim dt = CType(Forms.Saldo_Awal.DG.DataSource, DataTable)
            dt.Select("KodeAkun='" & Piutang & "'")(0)("Saldo_Awal") = 300000D
            dt.Select("KodeAkun='" & Hutang & "'")(0)("Saldo_Awal") = 300000D
            Forms.Saldo_Awal.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan.", d.Last)
            Forms.Saldo_Awal.Close()
        End Using
        SP.My.MySettings.Default.Data_Awal = old
        Assert.Equal(300000D, Sum("SELECT Saldo_Awal FROM Akun_Daftar WHERE KodeAkun=@p0", Piutang))
        Assert.Equal(300000D, Sum("SELECT Saldo_Awal FROM Akun_Daftar WHERE KodeAkun=@p0", Hutang))
        ' The trial balance of the two stays balanced: 300,000 on each side.
        Assert.Equal(300000D, Sum("SELECT SUM(Debet) FROM rpt_Neraca_Saldo WHERE KodeAkun IN (@p0,@p1)", Piutang, Hutang))
        Assert.Equal(300000D, Sum("SELECT SUM(Kredit) FROM rpt_Neraca_Saldo WHERE KodeAkun IN (@p0,@p1)", Piutang, Hutang))
    End Sub

    ' The general journal of a period with its totals, and the search by text.
    <Fact>
    Public Sub Journal_inquiry_totals_the_period_and_search_finds_by_text()
        Post()
        Using d As New Dialogs
            Forms.MDI_Parent.mnuLAJUM.PerformClick()
            Dim j = Forms.Jurnal_Umum
            j.dtDari.Value = Dari
            j.dtSampai.Value = Sampai
            j.btnRefresh.PerformClick()
            Assert.Equal(8, j.DGJurnal.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            Assert.Equal(260000D, CDec(j.txtSumDebet.Text))
            Assert.Equal(260000D, CDec(j.txtSumKredit.Text))
            j.btnPrint.PerformClick()
            Assert.Contains("{Jurnal_Detail.Tanggal} IN " & SP.CrDateTime(Dari) & " TO " & SP.CrDateTime(Sampai), Forms.Report.CR.ReportSource.RenderText())
            Forms.Report.Close()
            ' The recap of the same period: its totals, and the period's lines copied for printing.
            j.btnRekap.PerformClick()
            Assert.Equal(260000D, CDec(Forms.Jurnal_Umum_Rekap.txtSumDebet.Text))
            Assert.Equal(260000D, CDec(Forms.Jurnal_Umum_Rekap.txtSumKredit.Text))
            Assert.Equal(8, Count("SELECT COUNT(*) FROM Jurnal_PI WHERE Tanggal BETWEEN @p0 AND @p1", Dari, Sampai))
            Forms.Jurnal_Umum_Rekap.Close()
            j.Close()
            Forms.MDI_Parent.mnuPencarian.PerformClick()
            j = Forms.Jurnal_Umum
            j.dtDari.Value = Dari
            j.dtSampai.Value = Sampai
            j.txtKeyword.Text = "Setor ACC"
            j.btnRefresh.PerformClick()
            Assert.Equal(2, j.DGJurnal.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            j.Close()
            Assert.Empty(d.Texts)
        End Using
    End Sub

    ' The ledger of an account: opening balance, period debits and credits, closing balance.
    <Fact>
    Public Sub General_ledger_gives_opening_movement_and_closing_balance()
        Post()
        Using d As New Dialogs
            Forms.MDI_Parent.mnuLABB.PerformClick()
            Dim b = Forms.Buku_Besar
            b.dtDari.Value = Dari
            b.dtSampai.Value = Sampai
            b.txtNokun.Text = Kas
            Press(b.txtNokun, Keys.Enter)
            Assert.Equal("Kas ACC", b.txtNakun.Text)
            b.btnRefresh.PerformClick()
            Assert.Equal(3, b.DGJurnal.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            ' Kas: 1,000,000 + 150,000 - 40,000 - 60,000 = 1,050,000.
            Assert.Equal(1000000D, CDec(b.txtAwal.Text))
            Assert.Equal(150000D, CDec(b.txtSumDebet.Text))
            Assert.Equal(100000D, CDec(b.txtSumKredit.Text))
            Assert.Equal(1050000D, CDec(b.txtSaldo.Text))
            ' The recap of the same account, its running balance written to BB_Rekap.
            b.btnRekap.PerformClick()
            Dim rk = Forms.Buku_Besar_Rekap
            rk.dtDari.Value = Dari
            rk.dtSampai.Value = Sampai
            rk.txtNokun.Text = Modal
            Press(rk.txtNokun, Keys.Enter)
            rk.btnRefresh.PerformClick()
            Assert.Equal(1010000D, CDec(rk.txtSaldo.Text))
            rk.Close()
            b.Close()
            Assert.Empty(d.Texts)
        End Using
        Assert.Equal({1010000D}, Fx.Query("SELECT Saldo FROM BB_Rekap").Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0))).ToArray())
    End Sub

    ' The ledger balances of every account posted, and the trial balance of them.
    <Fact>
    Public Sub Ledger_balances_and_trial_balance_of_the_postings()
        Post()
        Dim bal = Fx.Query("SELECT KodeAkun, Debet, Kredit FROM rpt_Neraca_Saldo WHERE KodeAkun IN (@p0,@p1,@p2,@p3,@p4) ORDER BY KodeAkun", Kas, Bank, Modal, Pendapatan, Biaya)
        Assert.Equal({Kas & " 1050000 0", Bank & " 60000 0", Modal & " 0 1010000", Pendapatan & " 0 150000", Biaya & " 50000 0"},
                     bal.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0")).ToArray())
        Assert.Equal(1160000D, bal.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(1))))
        Assert.Equal(1160000D, bal.Rows.Cast(Of DataRow).Sum(Function(r) CDec(r(2))))
        ' Balance sheet against profit and loss: assets 1,110,000 = equity 1,010,000 + profit
        ' (income 150,000 - costs 50,000 = 100,000).
        Dim side = Function(lr As Integer) Sum("SELECT SUM(N.Debet - N.Kredit) FROM rpt_Neraca_Saldo N JOIN Akun_Daftar A ON A.KodeAkun=N.KodeAkun WHERE A.LR=@p0 AND N.KodeAkun IN (@p1,@p2,@p3,@p4,@p5)", lr, Kas, Bank, Modal, Pendapatan, Biaya)
        Assert.Equal(100000D, side(0))
        Assert.Equal(-100000D, side(1))
    End Sub

    ' The statements open in their viewer with the internal or the official layout and the period.
    <Fact>
    Public Sub Financial_statements_print_internal_and_official_layouts()
        Using d As New Dialogs
            Forms.MDI_Parent.InternalToolStripMenuItem.PerformClick()
            Dim a = Forms.Report_Accounting
            a.dtDari.Value = Dari
            a.dtSampai.Value = Sampai
            a.cboLaporan.Text = "Neraca"
            a.btnPrint.PerformClick()
            Assert.EndsWith("ACC_Neraca.rpt", Forms.Report.CR.ReportSource.FileName.Replace("\", "/"))
            Forms.Report.Close()
            a.Close()
            Forms.MDI_Parent.ResmiDinasToolStripMenuItem.PerformClick()
            a = Forms.Report_Accounting
            a.dtDari.Value = Dari
            a.dtSampai.Value = Sampai
            a.cboLaporan.Text = "Laba Rugi"
            a.btnPrint.PerformClick()
            Assert.EndsWith("ACC_Laba_Rugi_Dinas.rpt", Forms.Report.CR.ReportSource.FileName.Replace("\", "/"))
            Dim text As String = Forms.Report.CR.ReportSource.RenderText()
            Assert.Contains("Dari = " & Dari.ToString(), text)
            Assert.Contains("Sampai = " & Sampai.ToString(), text)
            Assert.Contains("Rupiah = Rupiah", text)
            Forms.Report.Close()
            a.Close()
            Assert.Empty(d.Texts)
        End Using
    End Sub

    ' The comparative tables: balance-sheet accounts at the month end, profit and loss over
    ' the month and the year to date.
    <Fact>
    Public Sub Comparative_processing_fills_month_and_year_balances()
        Post()
        Using d As New Dialogs
            Forms.MDI_Parent.ProsesLaporanKomparatifToolStripMenuItem.PerformClick()
            Forms.Proses_Komparatif.dtSampai.Value = #3/20/2019#
            Forms.Proses_Komparatif.btnProses.PerformClick()
            Assert.Equal("Proses Selesai.", d.Last)
            Forms.Proses_Komparatif.Close()
        End Using
        Dim saldo = Function(t As String, k As String) Sum("SELECT Saldo FROM " & t & " WHERE KodeAkun=@p0", k)
        Assert.Equal(1050000D, saldo("R_NRB", Kas))
        Assert.Equal(1000000D, saldo("R_NRB1", Kas))
        Assert.Equal(1010000D, saldo("R_NRT", Modal))
        Assert.Equal(150000D, saldo("R_LRB", Pendapatan))
        Assert.Equal(50000D, saldo("R_LRT", Biaya))
        Assert.Equal(0D, saldo("R_LRB1", Biaya))
        Assert.Equal(0D, saldo("R_LRT1", Pendapatan))
        ' Month profit: income 150,000 - costs 50,000 = 100,000, the rise of equity less Modal's 10,000.
        Assert.Equal(100000D, saldo("R_LRB", Pendapatan) - saldo("R_LRB", Biaya))
    End Sub

    ' Closing a period marks its journals posted and copies them; cancelling undoes both.
    <Fact>
    Public Sub Close_the_books_and_cancel_the_close()
        Post()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.mnuTutupBuku.PerformClick()
            Forms.Tutup_Buku.dtDari.Value = Dari
            Forms.Tutup_Buku.dtSampai.Value = Sampai
            Forms.Tutup_Buku.btnProses.PerformClick()
            Assert.Equal("Proses Tutup Buku Selesai", d.Last)
            Forms.Tutup_Buku.Close()
            Assert.Equal(8, Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE Tanggal BETWEEN @p0 AND @p1 AND Posted=1", Dari, Sampai))
            Assert.Equal(4, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE Tanggal BETWEEN @p0 AND @p1 AND Posted=1", Dari, Sampai))
            Assert.Equal(8, Count("SELECT COUNT(*) FROM Jurnal_Closed WHERE Tanggal BETWEEN @p0 AND @p1", Dari, Sampai))
            ' The closed opening balances: Kas carries its posted balance, income starts again at 0.
            Assert.Equal(1050000D, Sum("SELECT Saldo_Awal FROM Akun_Awal_Closed WHERE KodeAkun=@p0", Kas))
            Assert.Equal(0D, Sum("SELECT Saldo_Awal FROM Akun_Awal_Closed WHERE KodeAkun=@p0", Pendapatan))
            Forms.MDI_Parent.mnuBatalTutupBuku.PerformClick()
            Forms.Tutup_Buku_Batal.dtDari.Value = Dari
            Forms.Tutup_Buku_Batal.dtSampai.Value = Sampai
            Forms.Tutup_Buku_Batal.btnProses.PerformClick()
            Forms.Tutup_Buku_Batal.Close()
        End Using
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE Tanggal BETWEEN @p0 AND @p1 AND Posted=1", Dari, Sampai))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE Tanggal BETWEEN @p0 AND @p1 AND Posted=1", Dari, Sampai))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Closed WHERE Tanggal BETWEEN @p0 AND @p1", Dari, Sampai))
    End Sub

    ' Assets as a user enters them: an asset type with its accounts, then two assets of it bought on
    ' 3 April 2019 from Kas2 (12,000,000 over 36 months and 5,000,000 over 24).
    Private Sub Register()
        If Assets Then Return
        Assets = True
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.DaftarAktivaTetapToolStripMenuItem.PerformClick()
            Forms.Aktiva_List.btnJenis.PerformClick()
            Dim j = Forms.Aktiva_Jenis
            j.txtJenis.Text = "ACC Jenis"
            j.txtAkunHargaPerolehan.Text = Harta
            j.txtAkunPenyusutan.Text = Akumulasi
            j.txtAkunBiaya.Text = Susut
            j.btnSimpan.PerformClick()
            j.Close()
            For Each a In {New Object() {"ACC-01", "Lemari ACC", 12000000D, 36D}, New Object() {"ACC-02", "Meja ACC", 5000000D, 24D}}
                Forms.Aktiva_List.btnNew.PerformClick()
                Dim f = Forms.Aktiva
                f.PopulateJenis()
                f.cboJenis.Text = "ACC Jenis"
                f.txtKode.Text = a(0)
                f.txtNama.Text = a(1)
                f.txtHargaPerolehan.Text = a(2).ToString()
                f.dtTanggalPerolehan.Value = #4/3/2019#
                f.txtUmurEkonomis.Text = a(3).ToString()
                f.txtUmurEkonomis.Select()
                Press(f, Keys.Enter)
                f.cboKas_ID.SelectedValue = Kas2
                f.btnSimpan.PerformClick()
                f.Close()
            Next
            Forms.Aktiva_List.btnPreview.PerformClick()
        End Using
    End Sub

    ' The register lists the assets with their monthly depreciation, price / months rounded.
    <Fact>
    Public Sub Asset_register_takes_a_type_and_its_assets()
        Register()
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Aktiva_Jenis WHERE Jenis='ACC Jenis' AND AkunHargaPerolehan=@p0 AND AkunPenyusutan=@p1 AND AkunBiaya=@p2", Harta, Akumulasi, Susut))
        Dim t = Fx.Query("SELECT Kode, HargaPerolehan, Penyusutan, Kas_ID, TanggalPerolehan FROM Aktiva_Daftar WHERE Kode LIKE 'ACC-%' ORDER BY Kode")
        Assert.Equal({"ACC-01 12000000 333333 " & Kas2 & " 2019-04-03", "ACC-02 5000000 208333 " & Kas2 & " 2019-04-03"},
                     t.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0") & " " & r(3) & " " & CDate(r(4)).ToString("yyyy-MM-dd")).ToArray())
        Assert.Equal(2, Forms.Aktiva_List.DG.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells("Kode").Value).StartsWith("ACC-")).Count())
    End Sub

    ' The month's depreciation, one posting per asset; a second run asks before redoing it.
    <Fact>
    Public Sub Monthly_depreciation_posts_each_asset_once_a_month()
        Register()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.DaftarAktivaTetapToolStripMenuItem.PerformClick()
            Forms.Aktiva_List.btnProses.PerformClick()
            Forms.Aktiva_List.btnProses.PerformClick()
            Assert.Contains("Ulangi Transaksi?", d.Last)
            Forms.Aktiva_List.btnListPenyusutan.PerformClick()
            Assert.Equal(2, Forms.AktivaPenyusutan_List.DG.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso CStr(r.Cells("Kode_Aktiva").Value).StartsWith("ACC-")).Count())
            Forms.AktivaPenyusutan_List.Close()
            Forms.Aktiva_List.btnPreview.PerformClick()
        End Using
        ' 12,000,000 / 36 = 333,333.33 -> 333,333; 5,000,000 / 24 = 208,333.33 -> 208,333.
        Dim t = Fx.Query("SELECT Kode_Aktiva, Penyusutan, Jurnal_ID FROM Aktiva_Penyusutan WHERE Kode_Aktiva LIKE 'ACC-%' ORDER BY Kode_Aktiva")
        Assert.Equal({"ACC-01 333333 Auto", "ACC-02 208333 Auto"},
                     t.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0") & " " & r(2)).ToArray())
        Assert.Equal(11666667D, Sum("SELECT NilaiBuku FROM Aktiva_Daftar_Q WHERE Kode='ACC-01'"))
        ' The daily journal of today posts it: expense debited, accumulated depreciation credited.
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.ProsesJurnalHarianToolStripMenuItem.PerformClick()
            Forms.Proses_Jurnal.dtDari.Value = Today
            Forms.Proses_Jurnal.dtSampai.Value = Today
            Forms.Proses_Jurnal.btnProses.PerformClick()
            Forms.Proses_Jurnal.Close()
        End Using
        Dim jid = CLng(Format(Today, "yyMMdd") & "1000")
        Assert.Equal(541666D, Sum("SELECT SUM(Debet) FROM Jurnal_Detail WHERE No_Trx=@p0 AND KodeAkun=@p1", jid, Susut))
        Assert.Equal(541666D, Sum("SELECT SUM(Kredit) FROM Jurnal_Detail WHERE No_Trx=@p0 AND KodeAkun=@p1", jid, Akumulasi))
    End Sub

    ' The day's automatic journal from the subledgers (savings in and out, asset purchases),
    ' balanced, rebuilt on a second run and removed by Batal, on a client whose short dates are
    ' day-first (3 April is 03/04/2019).
    <Fact>
    Public Sub Daily_journal_posts_the_days_subledger_rows_and_can_be_cancelled()
        Register()
        Dim day = #4/3/2019#
        If Count("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Trx='ACC-T1'") = 0 Then
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-T1','ACC-R1',@p0,'1001',0,200000,200000,'Setoran','Auto','admin',@p1)", day, Kas2)
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-T2','ACC-R1',@p0,'2001',50000,0,150000,'Penarikan','Auto','admin',@p1)", day, Kas2)
        End If
        Dim jid = 1904031000L
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.ProsesJurnalHarianToolStripMenuItem.PerformClick()
            Dim p = Forms.Proses_Jurnal
            p.dtDari.Value = day
            p.dtSampai.Value = day
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            Try
                p.btnProses.PerformClick()
                p.btnProses.PerformClick()
            Finally
                Threading.Thread.CurrentThread.CurrentCulture = culture
            End Try
            Assert.Empty(d.Texts)
            Dim lines = Fx.Query("SELECT KodeAkun, SUM(Debet), SUM(Kredit) FROM Jurnal_Detail WHERE No_Trx=@p0 GROUP BY KodeAkun ORDER BY KodeAkun", jid)
            ' Kas2: in 200,000 - out 50,000 and the assets' 17,000,000; savings the reverse.
            Assert.Equal({Kas2 & " 200000 17050000", Harta & " 17000000 0", "2211011001 50000 200000"},
                         lines.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0")).ToArray())
            Assert.Equal(Sum("SELECT SUM(Debet) FROM Jurnal_Detail WHERE No_Trx=@p0", jid), Sum("SELECT SUM(Kredit) FROM Jurnal_Detail WHERE No_Trx=@p0", jid))
            Assert.Equal(1, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx=@p0 AND Jenis_Trx='Auto' AND Nominal=250000", jid))
            ' The list of automatic transactions shows it.
            Forms.MDI_Parent.mnuAuto_Trx.PerformClick()
            Forms.List_Transaksi.dtDari.Value = day
            Forms.List_Transaksi.dtSampai.Value = day
            Forms.List_Transaksi.btnRefresh.PerformClick()
            Assert.Equal(1, Forms.List_Transaksi.DG.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
            Forms.List_Transaksi.Close()
            p.btnBatal.PerformClick()
            Assert.Equal("Sukses.", d.Last)
            p.Close()
        End Using
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE No_Trx=@p0", jid))
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx=@p0", jid))
    End Sub

    ' Cancelling one day of a processed range (6-7 May 2019) leaves the other day's journal.
    ' Each day's lines keep distinct line numbers and balance: on 6 May a KRK repayment (credit
    ' only) and a KRK charge of code 4004, on 7 May an installment paid from savings and a
    ' time-savings deposit (credit only). Batal and Close, clicked while the days are processed,
    ' do nothing.
    <Fact>
    Public Sub Cancelling_one_days_journal_leaves_the_other_days()
        If Count("SELECT COUNT(*) FROM KRK_Transaksi WHERE No_Trx='ACC-K1'") = 0 Then
            Fx.Exec("INSERT INTO KRK_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-K1','ACC-KR1',@p0,'2001',0,300000,0,'Angsuran','Auto','admin',@p1)", #5/6/2019#, Kas2)
            Fx.Exec("INSERT INTO KRK_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-K2','ACC-KR1',@p0,'4004',10000,0,10000,'Bunga','Auto','admin',@p1)", #5/6/2019#, Kas2)
            Fx.Exec("INSERT INTO PIUTANG_B_Header (No_Trx,No_Rek,Tgl_Bayar,Pokok,Bunga,Denda,Jumlah,Jurnal_ID,TBS_ID) VALUES ('ACC-P2','ACC-L2',@p0,500000,50000,10000,560000,'Auto','ACC-T5')", #5/7/2019#)
            Fx.Exec("INSERT INTO CALDATRO_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-C1','ACC-CR1',@p0,'1001',0,100000,100000,'Setoran','Auto','admin',@p1)", #5/7/2019#, Kas2)
        End If
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.ProsesJurnalHarianToolStripMenuItem.PerformClick()
            Dim p = Forms.Proses_Jurnal
            p.dtDari.Value = #5/6/2019#
            p.dtSampai.Value = #5/7/2019#
            p.BeginInvoke(New MethodInvoker(AddressOf p.btnBatal.PerformClick))
            p.BeginInvoke(New MethodInvoker(AddressOf p.btnClose.PerformClick))
            p.btnProses.PerformClick()
            Assert.False(p.IsDisposed)
            For Each jid In {1905061000L, 1905071000L}
                Assert.Equal(Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE No_Trx=@p0", jid), Count("SELECT COUNT(DISTINCT Idx) FROM Jurnal_Detail WHERE No_Trx=@p0", jid))
                Assert.Equal(Sum("SELECT SUM(Debet) FROM Jurnal_Detail WHERE No_Trx=@p0", jid), Sum("SELECT SUM(Kredit) FROM Jurnal_Detail WHERE No_Trx=@p0", jid))
            Next
            ' 6 May: KRK credit and its Kas debit, the charge's KRK debit and its KRK interest
            ' credit; 7 May: the installment's three credits, the savings debit, the time-savings
            ' credit and its Kas debit.
            Assert.Equal(10, Count("SELECT COUNT(*) FROM Jurnal_Detail WHERE No_Trx IN (1905061000,1905071000)"))
            ' The cross-check finds the charge in the KRK interest account alone.
            Forms.MDI_Parent.mnuCrossCek.PerformClick()
            Forms.Cross_Cek.dtDari.Value = #5/6/2019#
            Forms.Cross_Cek.dtSampai.Value = #5/6/2019#
            Forms.Cross_Cek.btnCheck.PerformClick()
            Assert.Equal({0D, 0D}, {CDec(Forms.Cross_Cek.RB3.Text), CDec(Forms.Cross_Cek.RG3.Text)})
            Forms.Cross_Cek.Close()
            p.dtSampai.Value = #5/6/2019#
            p.btnBatal.PerformClick()
            Assert.Equal("Sukses.", d.Last)
            p.Close()
        End Using
        Assert.Equal(0, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx=1905061000"))
        Assert.Equal(1, Count("SELECT COUNT(*) FROM Jurnal_Head WHERE No_Trx=1905071000"))
    End Sub

    ' In Basic mode (the Laporan Akuntansi tile): each recap opens in front, not inside the
    ' hidden MDI_Parent, and the ledger recap runs on from the balance at its start: Kas from 12
    ' March, 1,150,000 - 40,000 - 60,000 = 1,050,000, the ledger's closing balance.
    <Fact>
    Public Sub Basic_mode_recaps_open_in_front_and_end_at_the_ledger_balance()
        Post()
        Dim old = SP._Module.Mode
        SP._Module.Mode = "Basic"
        Try
            Using d As New Dialogs
                Forms.Menu_Utama.Show()
                Forms.Menu_Utama.btnLaporanAkuntansi.PerformClick()
                Forms.Menu_LaporanAkuntansi.btnJUM.PerformClick()
                Forms.Jurnal_Umum.btnRekap.PerformClick()
                Assert.True(Forms.Jurnal_Umum_Rekap.Visible AndAlso Not Forms.Jurnal_Umum_Rekap.IsMdiChild)
                Forms.Jurnal_Umum_Rekap.Close()
                Forms.Jurnal_Umum.Close()
                Forms.Menu_LaporanAkuntansi.btnBukuBesar.PerformClick()
                Dim b = Forms.Buku_Besar
                b.dtDari.Value = #3/12/2019#
                b.dtSampai.Value = Sampai
                b.txtNokun.Text = Kas
                Press(b.txtNokun, Keys.Enter)
                b.btnRefresh.PerformClick()
                b.btnRekap.PerformClick()
                Dim rk = Forms.Buku_Besar_Rekap
                Assert.True(rk.Visible AndAlso Not rk.IsMdiChild)
                rk.dtDari.Value = #3/12/2019#
                rk.dtSampai.Value = Sampai
                rk.btnRefresh.PerformClick()
                Dim last = CDec(Fx.Query("SELECT Saldo FROM BB_Rekap ORDER BY Tanggal DESC").Rows(0)(0))
                Assert.Equal({1050000D, 1050000D}, {CDec(b.txtSaldo.Text), last})
                rk.Close()
                b.Close()
                Forms.Menu_LaporanAkuntansi.btnBack.PerformClick()
                Forms.Menu_Utama.Hide()
                Assert.Empty(d.Texts)
            End Using
        Finally
            SP._Module.Mode = old
        End Try
    End Sub

    ' Picks an account in the account finder as the user does: the row, then Enter.
    Private Shared Sub Pick(code As String)
        Dim g = Forms.Find_Account.DGAkun
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(3).Value) = code).Cells(3)
        Press(g, Keys.Enter)
    End Sub

    ' The account a posting goes to, picked in the finder, saved to Settings and read back by
    ' the main window at once.
    <Fact>
    Public Sub Auto_journal_mapping_saves_the_picked_account()
        Dim old = Fx.Query("SELECT Laba_Ditahan FROM Settings").Rows(0)(0).ToString
        Using d As New Dialogs
            For Each code In {Modal, old}
                Forms.MDI_Parent.mnuAutoJurnal.PerformClick()
                Dim f = Forms.Conected_Account
                f.Button14.PerformClick()
                Pick(code)
                Assert.Equal(code, f.txtLabaDitahan_ID.Text)
                f.btnSave.PerformClick()
                Assert.Equal("Pengaturan Tersimpan", d.Last)
                Assert.Equal(code, Forms.MDI_Parent.Laba_Ditahan)
                Assert.Equal(1, Count("SELECT COUNT(*) FROM Settings"))
                Assert.Equal(code, Fx.Query("SELECT Laba_Ditahan FROM Settings").Rows(0)(0).ToString)
                f.Close()
            Next
        End Using
        ' The other mappings are written back unchanged.
        Assert.Equal("2211011001", Fx.Query("SELECT Simpanan_Sukarela FROM Settings").Rows(0)(0).ToString)
    End Sub

    ' The official balance-sheet, profit-and-loss and activity-report codes of an account.
    <Fact>
    Public Sub Official_report_codes_are_set_per_account()
        ' The balance-sheet codes are those the first start loads (131 Tabungan BPD ... 134).
        If Count("SELECT COUNT(*) FROM Sandi WHERE Sandi='ACC-R1'") = 0 Then
            Fx.Exec("INSERT INTO Sandi (Sandi, Keterangan) VALUES ('ACC-R1', 'Pendapatan ACC')")
        End If
        Using d As New Dialogs
            Forms.MDI_Parent.mnuSetupSandiNeraca.PerformClick()
            SetCode(Forms.Sandi_Neraca.DG, Forms.Sandi_Neraca.cboSandi, Kas, 131)
            Forms.Sandi_Neraca.btnSimpan.PerformClick()
            Forms.Sandi_Neraca.Close()
            Forms.MDI_Parent.mnuSetupSandiRL.PerformClick()
            Assert.False(Forms.Sandi_RL.DG.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells("KodeAkun").Value) = Kas))
            SetCode(Forms.Sandi_RL.DG, Forms.Sandi_RL.cboSandi, Pendapatan, "ACC-R1")
            Forms.Sandi_RL.btnSimpan.PerformClick()
            Forms.Sandi_RL.Close()
            ' The activity-report code list takes a new code, then an account gets it.
            Forms.MDI_Parent.mnuSetupLK.PerformClick()
            Forms.SandiDalsatro.btnTambah.PerformClick()
            Forms.SandiDalsatroAdd.txtKodeAkun.Text = "9901"
            Forms.SandiDalsatroAdd.txtNamaAkun.Text = "Pendapatan ACC"
            Forms.SandiDalsatroAdd.btnSave.PerformClick()
            SetCode(Forms.SandiDalsatro.DG, Forms.SandiDalsatro.cboSandi, Pendapatan, "9901")
            Forms.SandiDalsatro.btnSimpan.PerformClick()
            Forms.SandiDalsatro.Close()
            Assert.Empty(d.Texts)
        End Using
        Assert.Equal("131", Fx.Query("SELECT Sandi FROM Akun_Daftar WHERE KodeAkun=@p0", Kas).Rows(0)(0))
        Assert.Equal("ACC-R1", Fx.Query("SELECT Sandi FROM Akun_Daftar WHERE KodeAkun=@p0", Pendapatan).Rows(0)(0))
        Assert.Equal(9901D, CDec(Fx.Query("SELECT SandiDalsatro FROM Akun_Daftar WHERE KodeAkun=@p0", Pendapatan).Rows(0)(0)))
    End Sub

    Private Shared Sub SetCode(g As DataGridView, cbo As ComboBox, akun As String, code As Object)
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("KodeAkun").Value) = akun).Cells("KodeAkun")
        Press(g, Keys.Enter)
        cbo.SelectedValue = code
    End Sub

    ' Each subledger's movement of the period against the ledger's movement on its account;
    ' a savings row whose journal is missing shows as a difference until it is journalled again.
    <Fact>
    Public Sub Cross_check_compares_subledgers_with_the_ledger_and_rejournals()
        Register()
        Dim oldKas = SP.My.MySettings.Default.DefaultKas
        Dim day = #4/3/2019#
        If Count("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Trx='ACC-T1'") = 0 Then
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-T1','ACC-R1',@p0,'1001',0,200000,200000,'Setoran','Auto','admin',@p1)", day, Kas2)
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-T2','ACC-R1',@p0,'2001',50000,0,150000,'Penarikan','Auto','admin',@p1)", day, Kas2)
        End If
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Forms.MDI_Parent.ProsesJurnalHarianToolStripMenuItem.PerformClick()
            Forms.Proses_Jurnal.dtDari.Value = day
            Forms.Proses_Jurnal.dtSampai.Value = day
            Forms.Proses_Jurnal.btnProses.PerformClick()
            Forms.Proses_Jurnal.Close()
            Forms.MDI_Parent.mnuCrossCek.PerformClick()
            Dim c = Forms.Cross_Cek
            c.dtDari.Value = #4/1/2019#
            c.dtSampai.Value = #4/30/2019#
            c.btnCheck.PerformClick()
            ' Savings: in 200,000 - out 50,000 = 150,000 on both sides.
            Assert.Equal({150000D, 150000D, 0D}, {CDec(c.TT1.Text), CDec(c.TT2.Text), CDec(c.TT3.Text)})
            Assert.Equal(Drawing.Color.Aqua, c.TT3.BackColor)
            ' The savings tab, where its re-journal button is.
            Dim page As Control = c.btnRejurnalTBS
            Do Until TypeOf page Is TabPage
                page = page.Parent
            Loop
            c.TabControl1.SelectedTab = page
            c.btnRejurnalTBS.PerformClick()
            Assert.Equal("Saldo dan Saldo Neraca Sudah Balance. Penjurnalan Ulang Tidak Diperlukan.", d.Last)
            ' A teller deposit of 75,000 on 5 April whose voucher 1904051001 never reached the ledger;
            ' re-journalling posts its cash side to the cash account of the mapping, set first.
            Forms.MDI_Parent.mnuAutoJurnal.PerformClick()
            Forms.Conected_Account.Button1.PerformClick()
            Pick("1111011001")
            Forms.Conected_Account.btnSave.PerformClick()
            Forms.Conected_Account.Close()
            Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah) VALUES ('ACC-ID1', 'Nasabah ACC')")
            Fx.Exec("INSERT INTO TBS_Nasabah (No_Rek, No_ID, Aktif) VALUES ('ACC-R1', 'ACC-ID1', 1)")
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES ('ACC-T3','ACC-R1',@p0,'1001',0,75000,225000,'Setoran','1904051001','admin',@p1)", #4/5/2019#, Kas2)
            c.btnCheck.PerformClick()
            Assert.Equal({225000D, 150000D, 75000D}, {CDec(c.TT1.Text), CDec(c.TT2.Text), CDec(c.TT3.Text)})
            Assert.Equal(Drawing.Color.Red, c.TT3.BackColor)
            c.btnRejurnalTBS.PerformClick()
            Assert.Equal({225000D, 225000D, 0D}, {CDec(c.TT1.Text), CDec(c.TT2.Text), CDec(c.TT3.Text)})
            ' A repayment of 560,000 debited from savings ACC-R1 whose journal never reached the
            ' ledger: the loan re-journal rebuilds it and puts the savings debit back as it was.
            Fx.Exec("INSERT INTO PIUTANG_B_Nasabah (No_Rek, No_ID, TBS_Rek) VALUES ('ACC-L1', 'ACC-ID1', 'ACC-R1')")
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID) VALUES ('ACC-T4','ACC-R1',@p0,'2003',560000,0,0,'Auto Debet','Auto_Debet','admin')", #4/6/2019#)
            Fx.Exec("INSERT INTO PIUTANG_B_Header (No_Trx,No_Rek,Tgl_Bayar,Pokok,Bunga,Denda,Jumlah,Jurnal_ID,TBS_ID) VALUES ('ACC-P1','ACC-L1',@p0,500000,50000,10000,560000,'1904061001','ACC-T4')", #4/6/2019#)
            c.PBH()
            Assert.Equal("ACC-R1 560000", String.Join(" ", Fx.Query("SELECT No_Rek, Debet FROM TBS_Transaksi WHERE No_Trx='ACC-T4'").Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is String, v, CDec(v).ToString("0")))))
            Assert.Equal(560000D, CDec(Fx.Query("SELECT SUM(Debet) FROM Jurnal_Detail WHERE No_Trx=1904061001").Rows(0)(0)))
            c.Close()
        End Using
        ' The cash mapping as it was, for the tests after this one.
        SP.My.MySettings.Default.DefaultKas = oldKas
        SP.My.MySettings.Default.Save()
        Forms.MDI_Parent.Read_Setting()
        ' The voucher journalled again: cash debited, savings credited, 75,000 each.
        Dim j = Fx.Query("SELECT KodeAkun, Debet, Kredit FROM Jurnal_Detail WHERE No_Trx=1904051001 ORDER BY Idx")
        Assert.Equal({"1111011001 75000 0", "2211011001 0 75000"},
                     j.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0")).ToArray())
    End Sub
End Class
