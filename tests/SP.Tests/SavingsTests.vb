Imports System.IO
Imports System.Reflection

' Savings (TBS), time deposits (TBJ) and term savings (CALDATRO), driven through the program's own
' forms as the Basic menus (or, where only Advance has the item, the MDI_Parent menu) open them.
' Account keys start with "77".
<Collection("SP")>
Public Class SavingsTests
    ''' <summary>
    ''' The shared SpFixture for the "SP" xUnit collection, used here for Exec, Query and its Output
    ''' folder. xUnit hands it to the constructor of each test instance.
    ''' </summary>
    Private ReadOnly Fx As SpFixture

    ''' <summary>
    ''' xUnit builds a new SavingsTests for every Fact, so this constructor runs before each test.
    ''' Every seed insert is guarded by WHERE NOT EXISTS so that repeated runs add nothing twice.
    ''' </summary>
    Public Sub New(fx As SpFixture)
        Me.Fx = fx
        LogIn()
        ' The single customer 77M1 that every savings, deposit and term account in this class is
        ' opened for. OpenSavings checks that typing 77M1 fills the name "Made Savings" from this
        ' row.
        Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, Alamat, Kota, Provinsi, No_Identitas, Pekerjaan, Telephone, TempatLahir, TanggalLahir, Agama, Sex) " &
                "SELECT '77M1', 'Made Savings', 'Jl. Tujuh', 'Denpasar', 'Bali', 'KTP77', 'Petani', '0811', 'Denpasar', '1980-01-01', 'Hindu', 'L' " &
                "WHERE NOT EXISTS (SELECT 1 FROM TBLNasabah WHERE No_ID='77M1')")
        ' Savings types exist before the account form first loads its list.
        AddJenis("77 Umum")
        ' "77 Bunga" is the type used by the monthly interest test.
        AddJenis("77 Bunga")
        ' "77 Produk" is the type whose later change the product test pushes to its accounts.
        AddJenis("77 Produk")
        ' The term-savings type that OpenTerm and the premium-table test select by name.
        Fx.Exec("INSERT INTO CALDATRO_Jenis (Jenis) SELECT '77 Berjangka' WHERE NOT EXISTS (SELECT 1 FROM CALDATRO_Jenis WHERE Jenis='77 Berjangka')")
        ' The premium row 50,000 with rate 6 that OpenTerm's accounts look up.
        ' Term_account_opens_takes_premiums_and_closes_with_penalty reads this 6 back as the
        ' account's Suku_Bunga. The 100,000 row is not seeded; the premium-table test adds it
        ' through the form.
        Fx.Exec("INSERT INTO CALDATRO_Tabel (Jenis, Premi, Bunga) SELECT '77 Berjangka', 50000, 6 WHERE NOT EXISTS (SELECT 1 FROM CALDATRO_Tabel WHERE Jenis='77 Berjangka' AND Premi=50000)")
        ' OpenSavings and OpenTerm type collector 77K and expect the form to show "Kolektor Tujuh"
        ' from this row.
        Fx.Exec("INSERT INTO TBS_Kolektor (ID_Kolektor, Nama, Alamat) SELECT '77K', 'Kolektor Tujuh', '-' WHERE NOT EXISTS (SELECT 1 FROM TBS_Kolektor WHERE ID_Kolektor='77K')")
    End Sub

    ''' <summary>
    ''' Shows Menu_Utama if it is hidden, then sets the module mode to "Basic". Every helper that
    ''' walks the Basic menus calls this first, so a test that switched to Advance earlier is
    ''' brought back.
    ''' </summary>
    Private Shared Sub Basic()
        ' This works on the default form instance. The menu clicks below go through the same
        ' My.Forms instances.
        If Not SP.My.MyProject.Forms.Menu_Utama.Visible Then SP.My.MyProject.Forms.Menu_Utama.Show()
        SP._Module.Mode = "Basic"
    End Sub

    ' Items only the Advance menu has: the "Swith To Advance Mode" tile shows MDI_Parent.
    Private Sub Advance()
        ' MDI_Parent is prepared and shown only the first time. Later calls only reset the mode.
        If Not SP.My.MyProject.Forms.MDI_Parent.Visible Then
            Using d As New Dialogs
                ' What the start-up splash leaves for MDI_Parent (StartTests drives the splash itself):
                ' its version text and the server date.
                With SP.My.MyProject.Forms.SplashScreen.Version
                    ' The version text is replaced only when it is shorter than 9 characters. An
                    ' empty text (length 0) becomes "Version 1.0", while a longer one already left
                    ' by the splash is kept.
                    If .Text.Length < 9 Then .Text = "Version 1.0"
                End With
                ' SDate is reloaded from the server's GETDATE only when its date is not today.
                ' Scalar always gets a row from this query, so CDate never sees Nothing here.
                If SP.FungsiTanggal.SDate.Date <> Date.Today Then SP.FungsiTanggal.SDate = CDate(Scalar("SELECT GETDATE()"))
                SP.My.MyProject.Forms.MDI_Parent.Show()
                ' The test fails here if MDI_Parent does not become visible.
                Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.MDI_Parent.Visible))
            End Using
        End If
        ' The mode is set on every call, even when MDI_Parent was already open, so a test that
        ' went back to Basic can switch again.
        SP._Module.Mode = "Advance"
    End Sub

    ' The user logs in once as admin (Basic mode, Menu_Utama).
    Private Shared Sub LogIn()
        ' After the first successful login User_ID reads "admin", and every later constructor
        ' returns here without touching the Login form.
        If SP._Module.User_ID = "admin" Then Return
        ' The Mode setting is set to Basic before the login is clicked. The wait below then
        ' expects Menu_Utama, not MDI_Parent, to appear.
        SP.My.MySettings.Default.Mode = "Basic"
        Using d As New Dialogs
            Dim login = SP.My.MyProject.Forms.Login
            login.Show()
            login.txtUser.Text = "admin"
            login.txtPassword.Text = "admin"
            login.btnLogin.PerformClick()
            ' The test fails if Menu_Utama never becomes visible after the login click.
            Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.Menu_Utama.Visible))
        End Using
    End Sub

    ' A key pressed in a control, as the user presses it.
    Private Shared Sub Press(c As Control, k As Keys)
        ' OnKeyDown is protected, so it is reached through reflection. MethodInfo.Invoke
        ' dispatches virtually, so a control's own override, such as DataGridView's handling of
        ' Delete, runs, and any KeyDown handlers fire. No KeyPress or KeyUp is raised and focus is
        ' not moved.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {New KeyEventArgs(k)})
        ' Pumps pending messages after the key, so work the handler posted to the message queue
        ' runs before the test goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Setting Text raises TextChanged, and the Enter press then runs the form's own Enter
    ''' handling. For example, Type(f.txtNo_ID, "77M1") is what fills txtNama with the customer's
    ''' name.
    ''' </summary>
    Private Shared Sub Type(c As Control, text As String)
        c.Text = text
        Press(c, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Returns the first cell of the first row, or Nothing when the query returns no rows. Callers
    ''' wrap the result in CInt or CDec, which turn Nothing into 0 in VB, so a missing row reads as
    ''' a zero count or balance.
    ''' </summary>
    Private Function Scalar(sql As String, ParamArray values As Object()) As Object
        Dim t = Fx.Query(sql, values)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function

    Private Function Printed(prefix As String) As String()
        ' Lists the files in the fixture's Output folder whose names start with the prefix, oldest
        ' write time first, so .Last() is the newest printout of that report.
        Return Directory.GetFiles(Fx.Output, prefix & "*").OrderBy(Function(f) File.GetLastWriteTime(f)).ToArray()
    End Function

    ' Opens a savings account through Master Data > Simpanan > Tabungan Sukarela > Insert.
    Private Sub OpenSavings(noRek As String, jenis As String, saldoAwal As Decimal)
        Basic()
        ' Answer = Yes replies Yes to any question the form asks while saving. d.Last is read at
        ' the end to confirm the save.
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnMasterData.PerformClick()
            SP.My.MyProject.Forms.Menu_MasterData.MnuTabungan.PerformClick()
            SP.My.MyProject.Forms.TBS_Nasabah_List.btnNew.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Nasabah
            Assert.True(WaitUntil(Function() f.Visible))
            ' The account number is typed before the customer ID, and each is confirmed with Enter
            ' as a user would.
            Type(f.txtNo_Rek, noRek)
            Type(f.txtNo_ID, "77M1")
            Assert.Equal("Made Savings", f.txtNama.Text)
            ' The selection is cleared first, so the Text assignment that follows changes the
            ' selection even when the combo still shows the type of the previous account, and the
            ' selection events run again.
            f.cboJenis.SelectedIndex = -1
            f.cboJenis.Text = jenis
            ' Chk_Lama is checked only for a non-zero opening balance. With saldoAwal 0 it is left
            ' unchecked and the zero is still written to txtSaldo_Awal.
            f.Chk_Lama.Checked = saldoAwal <> 0
            f.txtSaldo_Awal.Text = saldoAwal.ToString()
            ' Every savings account in this class is opened with 20 in txtPajak.
            f.txtPajak.Text = "20"
            ' Typing collector 77K must look up and show the seeded collector's name before
            ' saving.
            Type(f.txtKolektor, "77K")
            Assert.Equal("Kolektor Tujuh", f.txtNamaKolektor.Text)
            f.btnSimpan.PerformClick()
            ' The last message shown must be the save confirmation; any other text fails the open.
            Assert.Equal("Data Tersimpan", d.Last)
        End Using
    End Sub

    Private Sub AddJenis(name As String)
        ' Inserts by column position, with no column list, so the five values follow the column
        ' order of TBS_Jenis: the type name, 10000, 6, 50000 and 1000. @p0 is used twice, for the
        ' value and for the existence check.
        Fx.Exec("INSERT INTO TBS_Jenis SELECT @p0, 10000, 6, 50000, 1000 WHERE NOT EXISTS (SELECT 1 FROM TBS_Jenis WHERE Jenis=@p0)", name)
    End Sub

    ' One teller transaction through Transaksi > Tabungan > Transaksi > Insert.
    Private Function Teller(noRek As String, jenis As String, amount As Decimal, d As Dialogs) As String
        ' No Dialogs scope of its own: the caller's d stays open around this call, so the caller's
        ' Answer decides any confirmation, and afterwards its d.Last and d.Texts hold this
        ' transaction's messages.
        Basic()
        SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
        SP.My.MyProject.Forms.Menu_Transaksi.mnuTransaksiTabungan.PerformClick()
        SP.My.MyProject.Forms.TBS_Transaksi_List.btnNew.PerformClick()
        Dim f = SP.My.MyProject.Forms.TBS_Transaksi
        Assert.True(WaitUntil(Function() f.Visible))
        ' The number shown on the new, empty form is read before anything is typed and returned.
        ' The callers then find the stored row by it, so the number shown must be the number
        ' saved.
        Dim noTrx = f.txtNo_Trx.Text
        Type(f.txtNo_Rek, noRek)
        f.cboJenis.Text = jenis
        ' Every teller transaction here uses cash account 1111011001. The deposit/withdrawal test
        ' checks it in Kas_ID.
        f.cboAkun.SelectedValue = "1111011001"
        Type(f.txtNominal, amount.ToString())
        ' Enter in the description field finishes the entry before Simpan is clicked.
        Press(f.txtKeterangan, Keys.Enter)
        f.btnSimpan.PerformClick()
        ' Nothing is asserted about the save itself. The authorisation test depends on this,
        ' because its 15,000,000 withdrawal returns a number that is never stored.
        Return noTrx
    End Function

    <Fact>
    Public Sub Savings_product_is_saved_and_pushed_to_its_accounts()
        ' An account of type "77 Produk" is opened first, so the product change later has an
        ' account to update.
        OpenSavings("77000011", "77 Produk", 0)
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuJenisTBS.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Jenis
            Assert.True(WaitUntil(Function() f.Visible))
            ' Fills the five fields of the product form and saves. The first call creates "77
            ' Sukarela"; the second rewrites the existing "77 Produk".
            Dim save = Sub(jenis As String, endap As String, rate As String, minimum As String, adm As String)
                           f.txtJenis.Text = jenis
                           f.txtPengendapan.Text = endap
                           f.txtSuku_Bunga.Text = rate
                           f.txtSaldo_Min_Bunga.Text = minimum
                           f.txtAdm.Text = adm
                           f.btnSimpan.PerformClick()
                       End Sub
            save("77 Sukarela", "10000", "6", "50000", "1000")
            ' Reads back the new type's values in the order Pengendapan, rate, minimum and admin.
            ' The minimum in r(2) is not checked.
            Dim r = Fx.Query("SELECT Pengendapan, Suku_Bunga, Saldo_Min_Bunga, Administrasi FROM TBS_Jenis WHERE Jenis='77 Sukarela'").Rows(0)
            Assert.Equal(10000D, CDec(r(0)))
            Assert.Equal(6D, CDec(r(1)))
            Assert.Equal(1000D, CDec(r(3)))
            ' Changing a product and answering Yes pushes it to every account of that type.
            save("77 Produk", "20000", "5", "60000", "2000")
            Assert.Equal("Simpan Sukses. Update Data Nasabah Dengan Jenis 77 Produk ?", d.Last)
            f.Close()
        End Using
        ' The product's admin fee of 2,000 arrives on the account as Potongan_Bulanan, next to
        ' Pengendapan 20,000, rate 5 and minimum 60,000.
        Dim a = Fx.Query("SELECT Pengendapan, Suku_Bunga, Saldo_Min_Bunga, Potongan_Bulanan FROM TBS_Nasabah WHERE No_Rek='77000011'").Rows(0)
        Assert.Equal(20000D, CDec(a(0)))
        Assert.Equal(5D, CDec(a(1)))
        Assert.Equal(60000D, CDec(a(2)))
        Assert.Equal(2000D, CDec(a(3)))
    End Sub

    <Fact>
    Public Sub Account_opens_and_teller_deposit_and_withdrawal_keep_the_balance()
        ' 77000002 is opened only to receive the transfers at the end of this test.
        OpenSavings("77000001", "77 Umum", 0)
        OpenSavings("77000002", "77 Umum", 0)
        Dim acc = Fx.Query("SELECT Suku_Bunga, Aktif, Jurnal_ID, Kolektor, Jenis FROM TBS_Nasabah WHERE No_Rek='77000001'").Rows(0)
        Assert.Equal("77K", acc("Kolektor"))
        ' Opening an account writes a TBS_Transaksi row with Kode_Trx 1002 even at a zero opening
        ' balance. Scalar reads the first such row.
        Assert.Equal(1002, CInt(Scalar("SELECT Kode_Trx FROM TBS_Transaksi WHERE No_Rek='77000001'")))
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Dim t1 = Teller("77000001", "Setoran", 500000, d)
            Dim t2 = Teller("77000001", "Penarikan", 200000, d)
            ' ORDER BY No_Trx puts t1 before t2, so the numbers handed out must increase in the
            ' order the transactions were entered.
            Dim rows = Fx.Query("SELECT Kode_Trx, Debet, Kredit, Saldo, Kas_ID FROM TBS_Transaksi WHERE No_Trx IN (@p0, @p1) ORDER BY No_Trx", t1, t2)
            Assert.Equal(2, rows.Rows.Count)
            Assert.Equal(500000D, CDec(rows.Rows(0)("Kredit")))
            ' Worked balance: the deposit of 500,000 is a Kredit, giving 0 + 500,000 = 500,000.
            Assert.Equal(500000D, CDec(rows.Rows(0)("Saldo")))
            Assert.Equal(200000D, CDec(rows.Rows(1)("Debet")))
            ' The withdrawal of 200,000 is a Debet, giving 500,000 − 200,000 = 300,000.
            Assert.Equal(300000D, CDec(rows.Rows(1)("Saldo")))
            Assert.Equal("1111011001", rows.Rows(0)("Kas_ID") & "")
            ' The newest rptTBS_Transaksi printout is the receipt of t2, the withdrawal.
            Dim receipt = File.ReadAllText(Printed("rptTBS_Transaksi").Last())
            Assert.Contains("No_Trx = " & t2, receipt)
            ' Saldo_Lalu is the balance before the withdrawal (500,000). Jumlah is printed with a
            ' thousands separator, while Saldo_Lalu and Saldo are not.
            Assert.Contains("Saldo_Lalu = 500000", receipt)
            Assert.Contains("Jumlah = 200,000", receipt)
            Assert.Contains("Saldo = 300000", receipt)
            ' An unknown account number is refused.
            Type(SP.My.MyProject.Forms.TBS_Transaksi.txtNo_Rek, "77999999")
            Assert.StartsWith("Nasabah tidak ditemukan.", d.Last)
            ' Batal clears the refused entry, and the count below shows that nothing was stored
            ' under 77999999.
            SP.My.MyProject.Forms.TBS_Transaksi.btnBatal.PerformClick()
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Rek='77999999'")))
            ' Two transfers in a row on the same screen: each receiving leg is stored under its own number.
            Dim f = SP.My.MyProject.Forms.TBS_Transaksi
            ' Both transfers run on the same open form without reopening it. Each pass retypes the
            ' source account, the type, the target, the amount and the description before saving.
            For Each amount In {100000, 50000}
                Type(f.txtNo_Rek, "77000001")
                f.cboJenis.Text = "Transfer"
                Type(f.txtNo_Rek_Tf, "77000002")
                Type(f.txtNominal, amount.ToString())
                Press(f.txtKeterangan, Keys.Enter)
                f.btnSimpan.PerformClick()
            Next
        End Using
        ' Worked balances: 77000001 ends at 500,000 − 200,000 − 100,000 − 50,000 = 150,000, and
        ' 77000002 at 100,000 + 50,000 = 150,000. Both are read from TBS_Nasabah_Q.
        Assert.Equal({150000D, 150000D}, {CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000001'")), CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000002'"))})
    End Sub

    ' A day's teller transactions, with the shipped branch and computer codes, each take the next
    ' number of the day and are all stored.
    <Fact>
    Public Sub Five_deposits_in_a_day_are_stored_under_five_numbers()
        OpenSavings("77000012", "77 Umum", 0)
        ' Answer is left at its default here, unlike the other scopes that set Yes.
        Using d As New Dialogs
            For i = 1 To 5
                ' The amounts are 10,000, 20,000, 30,000, 40,000 and 50,000, which add up to
                ' 150,000.
                Teller("77000012", "Setoran", 10000 * i, d)
            Next
        End Using
        ' Kredit > 0 leaves out the zero opening row. COUNT(DISTINCT No_Trx) equal to COUNT(*)
        ' proves that no two of the five deposits shared a number.
        Dim r = Fx.Query("SELECT COUNT(*), COUNT(DISTINCT No_Trx), SUM(Kredit) FROM TBS_Transaksi WHERE No_Rek='77000012' AND Kredit > 0").Rows(0)
        Assert.Equal({5, 5, 150000}, {CInt(r(0)), CInt(r(1)), CInt(r(2))})
    End Sub

    ' The withdrawal limit of Settings (TBS_Otorisasi, 10,000,000 as shipped), read when the menu
    ' loads: a withdrawal above it goes to Authorize and is not saved until a supervisor accepts it;
    ' one under it is saved at once. In Basic mode the Authorize window opens in front, not in
    ' the hidden MDI_Parent.
    <Fact>
    Public Sub A_withdrawal_over_the_limit_in_settings_asks_for_authorisation()
        ' An opening balance of 20,000,000 covers both withdrawals, so neither is refused for lack
        ' of funds.
        OpenSavings("77000013", "77 Umum", 20000000)
        Using d As New Dialogs
            Teller("77000013", "Penarikan", 15000000, d)
            ' The 15,000,000 withdrawal is handed to the Authorize form with Source "TBS" and its
            ' amount, rather than being saved.
            Assert.Equal({"TBS", "15000000"}, {SP.My.MyProject.Forms.Authorize.Source, CStr(SP.My.MyProject.Forms.Authorize.Nominal)})
            Assert.False(SP.My.MyProject.Forms.Authorize.IsMdiChild)
            ' Batal drops the pending withdrawal before the next one is entered on the same form.
            SP.My.MyProject.Forms.TBS_Transaksi.btnBatal.PerformClick()
            Teller("77000013", "Penarikan", 5000000, d)
        End Using
        ' Only one Debet row exists, for the 5,000,000 withdrawal, so the 15,000,000 one was never
        ' stored. Cast(Of DataRow) is needed because DataRowCollection is not generic, and
        ' Assert.Equal compares the two sequences item by item.
        Assert.Equal({5000000D}, Fx.Query("SELECT Debet FROM TBS_Transaksi WHERE No_Rek='77000013' AND Debet > 0").Rows.Cast(Of DataRow).Select(Function(x) CDec(x(0))))
    End Sub

    ' Edit changes the account; Delete removes an account with only its opening row, and refuses one
    ' with transactions.
    <Fact>
    Public Sub Account_edit_and_delete_rules()
        OpenSavings("77000003", "77 Umum", 0)
        OpenSavings("77000004", "77 Umum", 0)
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' One deposit gives 77000004 a transaction beyond its opening row, which is what makes
            ' the later delete refuse it.
            Teller("77000004", "Setoran", 10000, d)
            Dim list = SP.My.MyProject.Forms.TBS_Nasabah_List
            ' Refreshes the list and makes the row whose first column matches the current cell.
            ' The assert fails if no row matched, because the current row then stays on another
            ' account.
            Dim pick = Sub(noRek As String)
                           list.btnRefresh.PerformClick()
                           For i = 0 To list.DG.RowCount - 1
                               If CStr(list.DG.Item(0, i).Value) = noRek Then list.DG.CurrentCell = list.DG.Item(0, i)
                           Next
                           Assert.Equal(noRek, CStr(list.DG.Item(0, list.DG.CurrentRow.Index).Value))
                       End Sub
            pick("77000003")
            list.EditDataToolStripMenuItem.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Nasabah
            ' Enter on the account number loads the existing account into the form, which switches
            ' the save button to "Update".
            Press(f.txtNo_Rek, Keys.Enter)
            Assert.Equal("Update", f.btnSimpan.Text)
            ' Changing the rate to 4 must reach Suku_Bunga through the Update path.
            f.txtBunga.Text = "4"
            f.btnSimpan.PerformClick()
            Assert.Equal(4D, CDec(Scalar("SELECT Suku_Bunga FROM TBS_Nasabah WHERE No_Rek='77000003'")))
            ' Editing a regular account keeps it regular: it is not flagged as old data.
            Assert.Equal("000", CStr(Scalar("SELECT Jurnal_ID FROM TBS_Nasabah WHERE No_Rek='77000003'")))
            pick("77000004")
            ' The Delete key is sent to the grid itself, which starts the list's delete.
            Press(list.DG, Keys.Delete)
            Assert.StartsWith("Anda Tidak Dapat Menghapus Nasabah Ini.", d.Last)
            ' A month-end carry-over row ('00', its own No_Trx) goes with the account.
            Fx.Exec("INSERT INTO TBS_Transaksi (No_Trx, No_Rek, Tgl_Trx, Kode_Trx, Debet, Kredit, Saldo, Keterangan, Jurnal_ID) VALUES ('77PS0003', '77000003', @p0, '1002', 0, 0, 0, 'Pemindahan Saldo', '00')", Date.Today)
            pick("77000003")
            ' Deleting 77000003 must now succeed despite the extra row. The counts after the scope
            ' show that both the account and all its transaction rows are gone.
            Press(list.DG, Keys.Delete)
            Assert.Equal("Transaksi Terhapus.", d.Last)
        End Using
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TBS_Nasabah WHERE No_Rek='77000003'")))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Rek='77000003'")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM TBS_Nasabah WHERE No_Rek='77000004'")))
    End Sub

    ' Interest = balance x rate / 12, tax 20% of interest above TBS_Pajak_Min (1,000), then the
    ' monthly admin fee: 1,200,000 at 6% gives 6,000 interest, 1,200 tax, 1,000 admin, 1,203,800 left.
    <Fact>
    Public Sub Monthly_interest_tax_and_admin_are_posted_per_account()
        OpenSavings("77000005", "77 Bunga", 1200000)
        ' Pusat and the monthly admin fee of 1,000 are set before the menu item opens
        ' TBS_Bunga_Auto. These settings are not reset after the test.
        SP.My.MySettings.Default.Pusat = True
        SP.My.MySettings.Default.TBS_Administrasi = 1000
        Basic()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
            SP.My.MyProject.Forms.Menu_Transaksi.mnuBungaTabungan.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Bunga_Auto
            Assert.True(WaitUntil(Function() f.Visible))
            f.btnSimpan.PerformClick()
            ' The joined text of every message shown must include the admin posting message.
            Assert.Contains("Penambahan Administrasi Bulan", String.Join("|", d.Texts))
        End Using
        ' The three codes come back ordered by No_Trx, which puts them in posting order: interest,
        ' then tax, then admin.
        Dim rows = Fx.Query("SELECT Kode_Trx, Debet, Kredit, Saldo FROM TBS_Transaksi WHERE No_Rek='77000005' AND Kode_Trx IN ('4001','4003','4002') ORDER BY No_Trx")
        Assert.Equal(3, rows.Rows.Count)
        Assert.Equal(6000D, CDec(rows.Rows(0)("Kredit")))
        Assert.Equal(1200D, CDec(rows.Rows(1)("Debet")))
        Assert.Equal(1000D, CDec(rows.Rows(2)("Debet")))
        ' Worked: 1,200,000 + 6,000 − 1,200 − 1,000 = 1,203,800 on the last row, matching the
        ' balance in TBS_Nasabah_Q below.
        Assert.Equal(1203800D, CDec(rows.Rows(2)("Saldo")))
        Assert.Equal(1203800D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000005'")))
    End Sub

    ' The month's carried-forward row holds the balance and moves no money.
    <Fact>
    Public Sub Carry_forward_writes_the_balance_of_active_accounts()
        OpenSavings("77000006", "77 Umum", 250000)
        ' The carry-over item exists only on MDI_Parent, so Advance opens it.
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuTBS_Pindah.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Pemindahan_Saldo
            Assert.True(WaitUntil(Function() f.Visible))
            f.btnStart.PerformClick()
            ' The run reports "Sukses" in its status label once it completes.
            Assert.Equal("Sukses", f.lblStatus.Text)
            f.Close()
        End Using
        Dim r = Fx.Query("SELECT Debet, Kredit, Saldo, Jurnal_ID FROM TBS_Transaksi WHERE No_Rek='77000006' AND Kode_Trx='1002'").Rows(0)
        ' The row holds the full 250,000 balance with Kredit 0, and the account's balance in
        ' TBS_Nasabah_Q is still 250,000.
        Assert.Equal(250000D, CDec(r("Saldo")))
        Assert.Equal(0D, CDec(r("Kredit")))
        Assert.Equal(250000D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000006'")))
    End Sub

    ' An old account under the minimum balance with no activity is closed and its balance withdrawn.
    <Fact>
    Public Sub Closing_by_criteria_withdraws_the_balance_and_deactivates()
        ' A balance of 5,000 is below the 10,000 minimum entered below.
        OpenSavings("77000007", "77 Umum", 5000)
        SP.My.MySettings.Default.Pusat = True
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuTBS_Tutup.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Penutupan
            Assert.True(WaitUntil(Function() f.Visible))
            f.txtMinSaldo.Text = "10000"
            f.btnGet.PerformClick()
            ' Only this test's accounts stay on the working list (Delete removes a row from it).
            For i = f.DG.RowCount - 1 To 0 Step -1
                If Not CStr(f.DG.Item(0, i).Value).StartsWith("77") Then
                    f.DG.CurrentCell = f.DG.Item(0, i)
                    Press(f.DG, Keys.Delete)
                End If
            Next
            ' A list loaded under another filter is not closed until it is loaded again.
            f.cboFilter.Text = "Tidak Aktif Dengan Saldo"
            ' This save, under a filter the list was not loaded with, must leave 77000007 active.
            f.btnSimpan.PerformClick()
            Assert.True(CBool(Scalar("SELECT Aktif FROM TBS_Nasabah WHERE No_Rek='77000007'")))
            f.cboFilter.Text = "Aktif"
            ' Refresh reloads the list under "Aktif" before the save that really closes accounts.
            f.btnRefresh.PerformClick()
            f.btnSimpan.PerformClick()
        End Using
        Dim r = Fx.Query("SELECT Debet, Saldo FROM TBS_Transaksi WHERE No_Rek='77000007' AND Kode_Trx='2002'").Rows(0)
        ' The closing withdrawal (Kode_Trx 2002) takes the whole 5,000. Afterwards the account is
        ' inactive and its balance is 0.
        Assert.Equal(5000D, CDec(r("Debet")))
        Assert.False(CBool(Scalar("SELECT Aktif FROM TBS_Nasabah WHERE No_Rek='77000007'")))
        Assert.Equal(0D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000007'")))
    End Sub

    ' History and passbook: the account's lines from a chosen one go to TBS_Print and the printer.
    <Fact>
    Public Sub Account_history_and_passbook_print()
        OpenSavings("77000008", "77 Umum", 0)
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' Two deposits, 100,000 and 50,000, give the history two listed lines.
            Teller("77000008", "Setoran", 100000, d)
            Teller("77000008", "Setoran", 50000, d)
            ' Basic is called again because Teller left the teller form in front.
            Basic()
            SP.My.MyProject.Forms.Menu_Utama.btnLaporan.PerformClick()
            SP.My.MyProject.Forms.Menu_Laporan.PerNasabahToolStripMenuItem1.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBS_Transaksi_Per_Nasabah
            Assert.True(WaitUntil(Function() f.Visible))
            Type(f.txtNo_Rek, "77000008")
            f.btnRecalulate.PerformClick()
            ' The opening row (1002) is not listed.
            Assert.Equal(2, f.DG.RowCount)
            ' Column 5 of the second line is the running balance: 100,000 + 50,000 = 150,000.
            Assert.Equal(150000D, CDec(f.DG.Item(5, 1).Value))
            f.DG.CurrentCell = f.DG.Item(0, 0)
            f.txtNo_Trx.Text = CStr(f.DG.Item(0, 0).Value)
            f.txtBarisMulai.Text = "1"
            f.txtJumlahBaris.Text = "2"
            ' The passbook printer name is set to 77Passbook, and the printout is then read from
            ' 77Passbook.prn in the fixture's Output folder.
            SP.My.MySettings.Default.Printer_Passbook = "77Passbook"
            f.btnPrintPassbook.PerformClick()
        End Using
        Dim spool = File.ReadAllText(Path.Combine(Fx.Output, "77Passbook.prn"))
        Assert.Contains("100,000", spool)
        Assert.Contains("150,000", spool)
        ' Both printed lines are recorded in TBS_Print with their No_Trx.
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM TBS_Print WHERE No_Rek='77000008' AND No_Trx IS NOT NULL")))
    End Sub

    ' The premium table opened beside the teller screen leaves the teller's transaction types alone.
    <Fact>
    Public Sub Teller_keeps_its_transaction_types_when_the_premium_table_opens()
        OpenSavings("77000014", "77 Umum", 0)
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' A first deposit is entered before the premium table is opened.
            Teller("77000014", "Setoran", 10000, d)
            Advance()
            SP.My.MyProject.Forms.MDI_Parent.mnuCALDATROTabel.PerformClick()
            Assert.True(WaitUntil(Function() SP.My.MyProject.Forms.CALDATRO_Tabel.Visible))
            ' The second deposit is entered while CALDATRO_Tabel is open.
            Dim noTrx = Teller("77000014", "Setoran", 20000, d)
            SP.My.MyProject.Forms.CALDATRO_Tabel.Close()
            ' That deposit must still be stored under Kode_Trx 1001. The & "" turns a missing
            ' value into an empty string, so the assert fails instead of throwing.
            Assert.Equal("1001", Scalar("SELECT Kode_Trx FROM TBS_Transaksi WHERE No_Trx=@p0", noTrx) & "")
        End Using
    End Sub

    ' A pledged amount stays locked: a withdrawal is cut back to what is above it.
    <Fact>
    Public Sub Pledged_savings_limit_withdrawals()
        OpenSavings("77000009", "77 Umum", 0)
        ' Loan 77L9 of 300,000 for customer 77M1 is inserted directly, ready to be pledged
        ' against.
        Fx.Exec("INSERT INTO PIUTANG_B_Nasabah (No_Rek, No_ID, Pinjaman, JW, Bunga) VALUES ('77L9', '77M1', 300000, 10, 1)")
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            Teller("77000009", "Setoran", 1000000, d)
            Dim list = SP.My.MyProject.Forms.TBS_Nasabah_List
            ' The list is searched by the customer name, then the account row is selected by its
            ' number.
            list.txtCariNama.Text = "Made Savings"
            list.btnRefresh.PerformClick()
            For i = 0 To list.DG.RowCount - 1
                If CStr(list.DG.Item(0, i).Value) = "77000009" Then list.DG.CurrentCell = list.DG.Item(0, i)
            Next
            list.JadikanJaminanKreditToolStripMenuItem.PerformClick()
            Dim j = SP.My.MyProject.Forms.TBS_Jaminan
            Assert.True(WaitUntil(Function() j.Visible))
            Type(j.txtNo_Rek_Tab, "77000009")
            Type(j.txtNo_Rek_Kredit, "77L9")
            ' Looking up the loan shows its remaining 300,000, the amount that the pledge then
            ' locks.
            Assert.Equal("300,000", j.txtSisa_Kredit.Text)
            j.btnSimpan.PerformClick()
            Assert.Equal("Sukses", d.Last)
            j.Close()
            ' Worked: a balance of 1,000,000 with 300,000 locked leaves 700,000 free, so the
            ' 800,000 asked for is cut to a Debet of 700,000.
            Dim noTrx = Teller("77000009", "Penarikan", 800000, d)
            Assert.Contains("saldo terkunci sebagai jaminan", String.Join("|", d.Texts))
            Assert.Equal(700000D, CDec(Scalar("SELECT Debet FROM TBS_Transaksi WHERE No_Trx=@p0", noTrx)))
        End Using
        ' The 300,000 left on the account is exactly the pledged amount.
        Assert.Equal(300000D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000009'")))
    End Sub

    ' Opens a deposit through Master Data > Simpanan > Deposito > Insert (monthly rate).
    Private Sub OpenDeposit(noRek As String, amount As Decimal, rate As Decimal, tbsRek As String)
        Basic()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnMasterData.PerformClick()
            SP.My.MyProject.Forms.Menu_MasterData.mnuDeposito.PerformClick()
            SP.My.MyProject.Forms.TBJ_Nasabah_List.btnNew.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBJ_Nasabah
            Assert.True(WaitUntil(Function() f.Visible))
            ' As with savings, the account number and customer ID are each confirmed with Enter.
            Type(f.txtNo_Rek, noRek)
            Type(f.txtNo_ID, "77M1")
            ' Every deposit here runs for 12 months. The deposit tests check that JT is 12 months
            ' after Tgl_Simpan.
            f.txtJW.Text = "12"
            f.txtBunga.Text = rate.ToString()
            Type(f.txtSimpanan, amount.ToString())
            ' The linked savings account must already exist, which is why each deposit test opens
            ' one first. Deposit interest is credited to it.
            Type(f.txtTBS_Rek, tbsRek)
            f.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan", d.Last)
        End Using
    End Sub

    ' A withdrawal through Transaksi > Deposito > Penarikan Deposito > Insert.
    Private Function Withdraw(noRek As String, amount As Decimal, penalty As Decimal, d As Dialogs) As String
        Basic()
        SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
        SP.My.MyProject.Forms.Menu_Transaksi.mnuPenarikanDeposito.PerformClick()
        SP.My.MyProject.Forms.TBJ_Transaksi_List.btnNew.PerformClick()
        Dim f = SP.My.MyProject.Forms.TBJ_Transaksi
        Assert.True(WaitUntil(Function() f.Visible))
        ' As in Teller, the number shown on the empty form is returned so that callers can find
        ' the stored row.
        Dim noTrx = f.txtNo_Trx.Text
        Type(f.txtNo_Rek, noRek)
        Type(f.txtNominal, amount.ToString())
        ' The penalty is typed as its own field and is not part of the amount.
        Type(f.txtPenalti, penalty.ToString())
        Press(f.txtKeterangan, Keys.Enter)
        f.btnSimpan.PerformClick()
        Return noTrx
    End Function

    Private Function Sisa(noRek As String) As Decimal
        ' CDec turns a missing row into 0, so an account absent from TBJ_Nasabah_Q reads the same
        ' as a fully withdrawn one.
        Return CDec(Scalar("SELECT Sisa FROM TBJ_Nasabah_Q WHERE No_Rek=@p0", noRek))
    End Function

    ' A withdrawal before maturity (confirmed) with a penalty; one over the remaining amount is cut back to it.
    <Fact>
    Public Sub Deposit_opens_and_withdrawals_reduce_what_remains()
        OpenSavings("77000020", "77 Umum", 0)
        OpenDeposit("77D00001", 5000000, 1, "77000020")
        Dim dep = Fx.Query("SELECT JW, JT, Tgl_Simpan, Simpanan, TBS_Rek FROM TBJ_Nasabah WHERE No_Rek='77D00001'").Rows(0)
        Assert.Equal(CDate(dep("Tgl_Simpan")).AddMonths(12), CDate(dep("JT")))
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' The withdrawal comes before maturity, so the form asks for confirmation first; the
            ' scope's Yes continues it.
            Dim t1 = Withdraw("77D00001", 2000000, 50000, d)
            Assert.Contains("Nasabah Belum Jatuh Tempo. Lanjutkan Penarikan?", d.Texts)
            Dim r = Fx.Query("SELECT Jumlah, Penalti FROM TBJ_Transaksi WHERE No_Trx=@p0", t1).Rows(0)
            Assert.Equal(2000000D, CDec(r("Jumlah")))
            Assert.Equal(50000D, CDec(r("Penalti")))
            ' Worked: 5,000,000 − 2,000,000 = 3,000,000 remaining. The 50,000 penalty is stored
            ' separately and does not reduce Sisa.
            Assert.Equal(3000000D, Sisa("77D00001"))
            ' Asking for 4,000,000 against 3,000,000 remaining is cut back to 3,000,000, which
            ' leaves Sisa at 0.
            Dim t2 = Withdraw("77D00001", 4000000, 0, d)
            Assert.Contains("Penarikan melebihi jumlah simpanan yang dimiliki. Jumlah penarikan akan disesuaikan.", d.Texts)
            Assert.Equal(3000000D, CDec(Scalar("SELECT Jumlah FROM TBJ_Transaksi WHERE No_Trx=@p0", t2)))
        End Using
        Assert.Equal(0D, Sisa("77D00001"))
    End Sub

    ' Edit changes the term and so the maturity; Delete removes a deposit without withdrawals and
    ' refuses one with a withdrawal.
    <Fact>
    Public Sub Deposit_edit_and_delete_rules()
        OpenSavings("77000010", "77 Umum", 0)
        OpenDeposit("77D00010", 1000000, 1, "77000010")
        OpenDeposit("77D00011", 1000000, 1, "77000010")
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' A withdrawal on 77D00011 is what makes its delete refuse later.
            Withdraw("77D00011", 100000, 0, d)
            ' Withdraw has already called Basic, so Menu_Utama is in front for this navigation.
            SP.My.MyProject.Forms.Menu_Utama.btnMasterData.PerformClick()
            SP.My.MyProject.Forms.Menu_MasterData.mnuDeposito.PerformClick()
            Dim list = SP.My.MyProject.Forms.TBJ_Nasabah_List
            Dim pick = Sub(noRek As String)
                           ' Status_Form is set to "" inside pick, so it is reset before each
                           ' refresh.
                           list.Status_Form = ""
                           list.btnRefresh.PerformClick()
                           For i = 0 To list.DG.RowCount - 1
                               If CStr(list.DG.Item(0, i).Value) = noRek Then list.DG.CurrentCell = list.DG.Item(0, i)
                           Next
                           Assert.Equal(noRek, CStr(list.DG.Item(0, list.DG.CurrentRow.Index).Value))
                       End Sub
            pick("77D00010")
            list.EditDataToolStripMenuItem.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBJ_Nasabah
            Assert.True(WaitUntil(Function() f.Visible))
            Press(f.txtNo_Rek, Keys.Enter)
            Assert.Equal("Update", f.btnSimpan.Text)
            f.txtJW.Text = "6"
            ' Enter on the linked savings field runs its lookup again before the update is saved.
            Press(f.txtTBS_Rek, Keys.Enter)
            f.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan", d.Last)
            Dim dep = Fx.Query("SELECT JW, JT, Tgl_Simpan FROM TBJ_Nasabah WHERE No_Rek='77D00010'").Rows(0)
            Assert.Equal(6, CInt(dep("JW")))
            ' JT is recomputed from the new term: Tgl_Simpan + 6 months.
            Assert.Equal(CDate(dep("Tgl_Simpan")).AddMonths(6), CDate(dep("JT")))
            pick("77D00011")
            Press(list.DG, Keys.Delete)
            Assert.StartsWith("Anda Tidak Dapat Menghapus Nasabah Ini.", d.Last)
            pick("77D00010")
            Press(list.DG, Keys.Delete)
            Assert.Equal("Transaksi Terhapus.", d.Last)
        End Using
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM TBJ_Nasabah WHERE No_Rek='77D00010'")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM TBJ_Nasabah WHERE No_Rek='77D00011'")))
    End Sub

    ' Monthly deposit interest = remaining x monthly rate; tax 20% only from TBJ_Pajak_Min (240,000).
    ' 10,000,000 at 1% pays 100,000 untaxed; 30,000,000 at 1% pays 300,000 - 60,000 = 240,000.
    ' Both are credited to the linked savings account (3001), and the list of automatic interest shows them.
    <Fact>
    Public Sub Deposit_interest_is_taxed_and_credited_to_savings()
        OpenSavings("77000030", "77 Umum", 0)
        OpenDeposit("77D00003", 10000000, 1, "77000030")
        OpenDeposit("77D00004", 30000000, 1, "77000030")
        SP.My.MySettings.Default.Pusat = True
        Basic()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
            SP.My.MyProject.Forms.Menu_Transaksi.mnuBungaDeposito.PerformClick()
            ' The status is read right after the menu click, with no wait, so the batch has
            ' already finished when the click returns.
            Assert.Equal("Sukses", SP.My.MyProject.Forms.TBJ_Bunga_Progress.lblStatus.Text)
            SP.My.MyProject.Forms.TBJ_Bunga_Progress.Close()
        End Using
        Dim b3 = Fx.Query("SELECT Jumlah, Pajak FROM TBJ_Bunga_Auto WHERE No_Rek='77D00003'").Rows(0)
        ' Worked: 10,000,000 × 1% = 100,000, which is below the 240,000 threshold, so Pajak is 0.
        Assert.Equal(100000D, CDec(b3("Jumlah")))
        Assert.Equal(0D, CDec(b3("Pajak")))
        Dim b4 = Fx.Query("SELECT Jumlah, Pajak FROM TBJ_Bunga_Auto WHERE No_Rek='77D00004'").Rows(0)
        ' Worked: 30,000,000 × 1% = 300,000, which reaches the threshold, so tax is 20% = 60,000
        ' and the net is 240,000.
        Assert.Equal(240000D, CDec(b4("Jumlah")))
        Assert.Equal(60000D, CDec(b4("Pajak")))
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Rek='77000030' AND Kode_Trx='3001'")))
        ' The linked savings account gets both net amounts: 100,000 + 240,000 = 340,000.
        Assert.Equal(340000D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000030'")))
        ' A second press in the same month finds no interest due and pays nothing again.
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
            SP.My.MyProject.Forms.Menu_Transaksi.mnuBungaDeposito.PerformClick()
            ' The second run in the same month shows only "No Data". The counts and balance below
            ' are unchanged from the first run.
            Assert.Equal("No Data", d.Last)
        End Using
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM TBJ_Bunga_Auto WHERE No_Rek IN ('77D00003','77D00004')")))
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM TBS_Transaksi WHERE No_Rek='77000030' AND Kode_Trx='3001'")))
        Assert.Equal(340000D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000030'")))
        Using d As New Dialogs
            SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
            SP.My.MyProject.Forms.Menu_Transaksi.mnuDaftarBungaDeposito.PerformClick()
            Dim l = SP.My.MyProject.Forms.TBJ_Auto_Bunga_List
            Assert.True(WaitUntil(Function() l.Visible))
            ' Typing the account number with Enter filters the automatic-interest list down to
            ' that deposit's single row.
            Type(l.txtNo_Rek, "77D00004")
            Assert.Equal(1, l.DG.RowCount)
            Assert.Equal(240000D, CDec(l.DG.Item("Jumlah", 0).Value))
        End Using
    End Sub

    ' Extending adds months to the maturity date.
    <Fact>
    Public Sub Extending_a_deposit_moves_its_maturity()
        OpenSavings("77000050", "77 Umum", 0)
        OpenDeposit("77D00005", 1000000, 1, "77000050")
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuTBJPerpanjang.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBJ_Perpanjang
            Assert.True(WaitUntil(Function() f.Visible))
            Type(f.txtNo_Rek, "77D00005")
            f.txtJW_Plus.Text = "6"
            ' Before saving, the form already shows the new maturity date as the stored JT + 6
            ' months.
            Assert.Equal(CDate(Scalar("SELECT JT FROM TBJ_Nasabah WHERE No_Rek='77D00005'")).AddMonths(6), f.dtJT_New.Value.Date)
            f.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan", d.Last)
        End Using
        ' The extension is recorded as JW_Plus 6 in TBJ_Perpanjang.
        Assert.Equal(6, CInt(Scalar("SELECT JW_Plus FROM TBJ_Perpanjang WHERE No_Rek='77D00005'")))
    End Sub

    ' The interest batch (Transaksi > Bunga Deposito) extends a matured "2 - Perpanjang Otomatis"
    ' deposit by its own term: 3 months on.
    <Fact>
    Public Sub A_matured_auto_renewing_deposit_is_extended_by_its_term()
        ' The deposit is inserted directly: opened three months ago with JW 3, so JT is today,
        ' with Auto_Perpanjang 2, Data_Lama 1 and Tahunan 0.
        Fx.Exec("INSERT INTO TBJ_Nasabah (No_Rek, No_ID, Tgl_Simpan, JW, JT, Suku_Bunga, Simpanan, Data_Lama, Auto_Perpanjang, Tahunan) VALUES ('77D00017', '77M1', @p0, 3, @p1, 1, 1000000, 1, 2, 0)", Date.Today.AddMonths(-3), Date.Today)
        SP.My.MySettings.Default.Pusat = True
        Basic()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnTransaksi.PerformClick()
            SP.My.MyProject.Forms.Menu_Transaksi.mnuBungaDeposito.PerformClick()
            ' The progress form is closed without reading its status. Only the extension row is
            ' checked.
            SP.My.MyProject.Forms.TBJ_Bunga_Progress.Close()
        End Using
        ' The batch adds the deposit's own term of 3 as JW_Plus.
        Assert.Equal(3, CInt(Scalar("SELECT JW_Plus FROM TBJ_Perpanjang WHERE No_Rek='77D00017'")))
    End Sub

    <Fact>
    Public Sub Changing_a_deposit_rate()
        OpenSavings("77000060", "77 Umum", 0)
        OpenDeposit("77D00006", 1000000, 1, "77000060")
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuTBJPerubahan.PerformClick()
            Dim f = SP.My.MyProject.Forms.TBJ_Perubahan_Bunga
            Assert.True(WaitUntil(Function() f.Visible))
            Type(f.txtNo_Rek, "77D00006")
            ' The rate is typed with a decimal point, and CDec reads it back as 1.25.
            Type(f.txtBunga, "1.25")
            f.btnSimpan.PerformClick()
        End Using
        Assert.Equal(1.25D, CDec(Scalar("SELECT Suku_Bunga FROM TBJ_Nasabah WHERE No_Rek='77D00006'")))
        ' Worked: 1,000,000 × 1.25% = 12,500 for Saldo_Bunga.
        Assert.Equal(12500D, CDec(Scalar("SELECT Saldo_Bunga FROM TBJ_Nasabah_Q WHERE No_Rek='77D00006'")))
    End Sub

    ' A pledged deposit cannot be withdrawn.
    <Fact>
    Public Sub Pledged_deposit_blocks_withdrawal()
        OpenSavings("77000070", "77 Umum", 0)
        OpenDeposit("77D00007", 2000000, 1, "77000070")
        ' Loan 77L7 of 1,500,000 is inserted directly, ready to be pledged against.
        Fx.Exec("INSERT INTO PIUTANG_B_Nasabah (No_Rek, No_ID, Pinjaman, JW, Bunga) VALUES ('77L7', '77M1', 1500000, 10, 1)")
        Basic()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.Menu_Utama.btnMasterData.PerformClick()
            SP.My.MyProject.Forms.Menu_MasterData.mnuDeposito.PerformClick()
            Dim list = SP.My.MyProject.Forms.TBJ_Nasabah_List
            list.btnRefresh.PerformClick()
            For i = 0 To list.DG.RowCount - 1
                If CStr(list.DG.Item(0, i).Value) = "77D00007" Then list.DG.CurrentCell = list.DG.Item(0, i)
            Next
            list.JadikanJaminanKreditToolStripMenuItem.PerformClick()
            Dim j = SP.My.MyProject.Forms.TBJ_Jaminan
            Assert.True(WaitUntil(Function() j.Visible))
            ' The pledge form opens with the selected deposit's number already filled in. It is
            ' typed again with Enter so that its lookup runs.
            Assert.Equal("77D00007", j.txtNo_Rek_Tab.Text)
            Type(j.txtNo_Rek_Tab, "77D00007")
            Type(j.txtNo_Rek_Kredit, "77L7")
            j.btnSimpan.PerformClick()
            Assert.Equal("Sukses", d.Last)
            j.Close()
            Withdraw("77D00007", 500000, 0, d)
            ' The refusal message names the loan the deposit is pledged to.
            Assert.Contains("Deposito Ini Dijadikan Jaminan Kredit Nomor 77L7", d.Last)
        End Using
        ' Nothing is withdrawn: the full 2,000,000 remains.
        Assert.Equal(2000000D, Sisa("77D00007"))
    End Sub

    <Fact>
    Public Sub Term_savings_type_is_added_once()
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuJenisCALDATRO.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Jenis
            Assert.True(WaitUntil(Function() f.Visible))
            f.txtJenis.Text = "77 Pendidikan"
            f.btnSimpan.PerformClick()
            f.txtJenis.Text = "77 Pendidikan"
            ' The second save of the same name is refused with the duplicate message.
            f.btnSimpan.PerformClick()
            Assert.Equal("Jenis Sudah Ada. Masukkan Jenis Lain", d.Last)
            f.Close()
        End Using
        ' Only one row for the name exists after both saves.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM CALDATRO_Jenis WHERE Jenis='77 Pendidikan'")))
    End Sub

    ' Year-1 payout of 100,000 a month at 0.5% a month, interest compounded monthly from month 2 and
    ' rounded down to 100 (My_Setting: Bulanan, rounding on, 100): 1,200,000 + 38,800 = 1,238,800.
    <Fact>
    Public Sub Premium_table_row_and_its_payout()
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuCALDATROTabel.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Tabel
            Assert.True(WaitUntil(Function() f.Visible))
            ' The type is picked by its text, then the premium and rate are each confirmed with
            ' Enter.
            f.cboJenis.Text = "77 Berjangka"
            Type(f.txtPremi, "100000")
            Type(f.txtBunga, "0.5")
            f.btnAdd.PerformClick()
            Assert.Equal("Sukses", d.Last)
            ' Recalculate fills the payout columns of the new row. Columns [1] and [2] are numeric
            ' names, so the query brackets them.
            f.btnRecalulate.PerformClick()
        End Using
        Dim r = Fx.Query("SELECT [1], [2] FROM CALDATRO_Tabel WHERE Jenis='77 Berjangka' AND Premi=100000").Rows(0)
        Assert.Equal(1238800D, CDec(r(0)))
        ' For year 2 only a lower bound is checked: more than 24 premiums of 100,000.
        Assert.True(CDec(r(1)) > 2400000D)
    End Sub

    ' Opens a term-savings account through Master Data > Simpanan > Tabungan Berjangka > Insert.
    Private Sub OpenTerm(noRek As String, premi As Decimal, Optional saldoAwal As Decimal = 0, Optional opened As Date = Nothing)
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuCALDATRO.PerformClick()
            SP.My.MyProject.Forms.CALDATRO_Nasabah_List.btnNew.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Nasabah
            Assert.True(WaitUntil(Function() f.Visible))
            Type(f.txtNo_Rek, noRek)
            Type(f.txtNo_ID, "77M1")
            f.cboJenis.Text = "77 Berjangka"
            ' An omitted date is Nothing, which for a Date is its minimum value, so the opening
            ' date is set only when a date was passed.
            If opened <> Nothing Then f.dtTgl_Buka.Value = opened
            f.txtJW.Text = "12"
            ' Confirming the premium with Enter looks up the rate for that premium in
            ' CALDATRO_Tabel; 50,000 gives 6.
            Type(f.txtPremi, premi.ToString())
            ' A penalty of 10,000 is what the early closings in the term tests take.
            Type(f.txtPenalti, "10000")
            ' As in OpenSavings, the opening-balance checkbox and amount are set only for a
            ' non-zero balance.
            If saldoAwal <> 0 Then
                f.Chk_Lama.Checked = True
                f.txtSaldo_Awal.Text = saldoAwal.ToString()
            End If
            Type(f.txtKolektor, "77K")
            ' Every term account is linked to savings account 77000080, the account the auto-debit
            ' test funds and debits.
            f.txtTBS_Rek.Text = "77000080"
            Press(f.txtTBS_Rek, Keys.Enter)
            f.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan", d.Last)
        End Using
    End Sub

    ' One deposit or closing through Transaksi > Tabungan Berjangka > Transaksi > Insert.
    Private Sub TermTrx(noRek As String, jenis As String, amount As Decimal, d As Dialogs)
        Advance()
        SP.My.MyProject.Forms.MDI_Parent.mnuCALDATROTrx.PerformClick()
        SP.My.MyProject.Forms.CALDATRO_Transaksi_List.btnNew.PerformClick()
        Dim f = SP.My.MyProject.Forms.CALDATRO_Transaksi
        Assert.True(WaitUntil(Function() f.Visible))
        Type(f.txtNo_Rek, noRek)
        f.cboJenis.Text = jenis
        ' A closing is entered without an amount, so the form works out the payout itself.
        If jenis <> "Penutupan" Then Type(f.txtNominal, amount.ToString())
        Press(f.txtKeterangan, Keys.Enter)
        f.btnSimpan.PerformClick()
    End Sub

    ' The premium and rate come from the table (50,000 -> 6); deposits add to the balance; closing
    ' before maturity takes the account's penalty: 150,000 paid out as 140,000 + 10,000 penalty.
    <Fact>
    Public Sub Term_account_opens_takes_premiums_and_closes_with_penalty()
        OpenTerm("77C00001", 50000)
        ' Rate 6 comes from the seeded premium row for 50,000.
        Assert.Equal(6D, CDec(Scalar("SELECT Suku_Bunga FROM CALDATRO_Nasabah WHERE No_Rek='77C00001'")))
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            TermTrx("77C00001", "Setoran", 50000, d)
            TermTrx("77C00001", "Setoran", 100000, d)
            ' Worked: 50,000 + 100,000 = 150,000 before the closing.
            Assert.Equal(150000D, CDec(Scalar("SELECT Saldo FROM CALDATRO_Nasabah_Q WHERE No_Rek='77C00001'")))
            TermTrx("77C00001", "Penutupan", 0, d)
            Assert.Equal("Data Tersimpan", d.Last)
        End Using
        Dim rows = Fx.Query("SELECT Kode_Trx, Debet, Kredit, Saldo FROM CALDATRO_Transaksi WHERE No_Rek='77C00001' ORDER BY No_Trx")
        ' The four rows are the two deposits, the 2001 payout and the 5001 penalty. Worked:
        ' 150,000 − 140,000 − 10,000 = 0.
        Assert.Equal(4, rows.Rows.Count)
        Assert.Equal(150000D, CDec(rows.Rows(1)("Saldo")))
        Assert.Equal("2001", rows.Rows(2)("Kode_Trx"))
        Assert.Equal(140000D, CDec(rows.Rows(2)("Debet")))
        Assert.Equal("5001", rows.Rows(3)("Kode_Trx"))
        Assert.Equal(10000D, CDec(rows.Rows(3)("Debet")))
        Assert.Equal(0D, CDec(Scalar("SELECT Saldo FROM CALDATRO_Nasabah_Q WHERE No_Rek='77C00001'")))
        Assert.False(CBool(Scalar("SELECT Aktif FROM CALDATRO_Nasabah WHERE No_Rek='77C00001'")))
    End Sub

    ' Delete removes a term account without transactions and refuses one with a deposit.
    <Fact>
    Public Sub Term_account_delete_rules()
        OpenTerm("77C00003", 50000)
        OpenTerm("77C00013", 50000)
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' One deposit on 77C00013 is what makes its delete refuse.
            TermTrx("77C00013", "Setoran", 50000, d)
            ' TermTrx has already called Advance, so MDI_Parent's menu is used directly.
            SP.My.MyProject.Forms.MDI_Parent.mnuCALDATRO.PerformClick()
            Dim list = SP.My.MyProject.Forms.CALDATRO_Nasabah_List
            Dim pick = Sub(noRek As String)
                           list.btnRefresh.PerformClick()
                           For i = 0 To list.DG.RowCount - 1
                               If CStr(list.DG.Item(0, i).Value) = noRek Then list.DG.CurrentCell = list.DG.Item(0, i)
                           Next
                           Assert.Equal(noRek, CStr(list.DG.Item(0, list.DG.CurrentRow.Index).Value))
                       End Sub
            pick("77C00013")
            Press(list.DG, Keys.Delete)
            Assert.StartsWith("Anda Tidak Dapat Menghapus Nasabah Ini.", d.Last)
            pick("77C00003")
            Press(list.DG, Keys.Delete)
            Assert.Equal("Transaksi Terhapus.", d.Last)
        End Using
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM CALDATRO_Nasabah WHERE No_Rek='77C00003'")))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM CALDATRO_Nasabah WHERE No_Rek='77C00013'")))
    End Sub

    ' Monthly interest on last month's closing balance, yearly rate / 12, rounded down to 100:
    ' 1,234,567 x 6% / 12 = 6,172.8 -> 6,100. An account maturing on the month's last day is not
    ' paid, nor counted in the total shown and printed.
    <Fact>
    Public Sub Monthly_term_interest()
        ' Opened two months ago with 1,234,567, so a previous month's closing balance exists for
        ' the interest.
        OpenTerm("77C00005", 50000, 1234567, Date.Today.AddMonths(-2))
        OpenTerm("77C00015", 50000, 600000, Date.Today.AddMonths(-2))
        ' 77C00015 is moved to mature on the last day of this month, which excludes it from
        ' payment and from the total.
        Fx.Exec("UPDATE CALDATRO_Nasabah SET JT=@p0 WHERE No_Rek='77C00015'", SP.Fungsi.GetLastDayOfMonth(Date.Today))
        SP.My.MySettings.Default.Pusat = True
        Advance()
        Dim shown As Decimal
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuCALDATROBunga.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Bunga
            Assert.True(WaitUntil(Function() f.Visible))
            ' The total shown when the form loads, before anything is posted.
            shown = CDec(f.txtBebanBunga.Text)
            ' Refresh, clicked while the rows are being posted, does not stop the posting.
            f.BeginInvoke(New MethodInvoker(AddressOf f.btnRefresh.PerformClick))
            f.btnSimpan.PerformClick()
            Assert.Contains("Penambahan Bunga Bulan", String.Join("|", d.Texts))
        End Using
        ' The total shown must equal every 4001 credit posted today, so the excluded account
        ' counted in neither.
        Assert.Equal(CDec(Scalar("SELECT SUM(Kredit) FROM CALDATRO_Transaksi WHERE Kode_Trx='4001' AND Tgl_Trx=@p0", Date.Today)), shown)
        Dim r = Fx.Query("SELECT Kode_Trx, Kredit, Saldo FROM CALDATRO_Transaksi WHERE No_Rek='77C00005'").Rows(0)
        Assert.Equal("4001", r("Kode_Trx"))
        Assert.Equal(6100D, CDec(r("Kredit")))
        ' Worked: 1,234,567 + 6,100 = 1,240,667.
        Assert.Equal(1240667D, CDec(Scalar("SELECT Saldo FROM CALDATRO_Nasabah_Q WHERE No_Rek='77C00005'")))
    End Sub

    <Fact>
    Public Sub Extending_a_term_account()
        OpenTerm("77C00006", 50000)
        ' JT is read before the extension, to compare against afterwards.
        Dim jt = CDate(Scalar("SELECT JT FROM CALDATRO_Nasabah WHERE No_Rek='77C00006'"))
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.mnuCALDATROPerpanjang.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Perpanjang
            Assert.True(WaitUntil(Function() f.Visible))
            Type(f.txtNo_Rek, "77C00006")
            f.txtJW_Plus.Text = "6"
            f.btnSimpan.PerformClick()
            Assert.Equal("Data Tersimpan", d.Last)
        End Using
        Dim r = Fx.Query("SELECT JW, JT FROM CALDATRO_Nasabah WHERE No_Rek='77C00006'").Rows(0)
        ' Worked: the term becomes 12 + 6 = 18 months, and JT moves 6 months later.
        Assert.Equal(18, CInt(r("JW")))
        Assert.Equal(jt.AddMonths(6), CDate(r("JT")))
    End Sub

    ' The due premiums move from savings into term savings (2003 / 1001); one without enough
    ' savings balance is marked as failed and moves nothing.
    <Fact>
    Public Sub Auto_debit_moves_premiums_from_savings()
        OpenSavings("77000080", "77 Umum", 0)
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' The savings account holds 120,000, enough for the 100,000 premium but not for both
            ' premiums.
            Teller("77000080", "Setoran", 120000, d)
        End Using
        OpenTerm("77C00007", 100000)
        OpenTerm("77C00017", 50000)
        ' Both premiums are due today and draw on the same savings account.
        Fx.Exec("INSERT INTO CALDATRO_AutoDebet (No_Rek, TBS_Rek, Nama, Jenis, Premi, Tgl_Premi) VALUES ('77C00007', '77000080', 'Made Savings', '77 Berjangka', 100000, @p0)", Date.Today)
        Fx.Exec("INSERT INTO CALDATRO_AutoDebet (No_Rek, TBS_Rek, Nama, Jenis, Premi, Tgl_Premi) VALUES ('77C00017', '77000080', 'Made Savings', '77 Berjangka', 50000, @p0)", Date.Today)
        Advance()
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            SP.My.MyProject.Forms.MDI_Parent.AutoDebetToolStripMenuItem.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_AutoDebet
            Assert.True(WaitUntil(Function() f.Visible))
            f.txtCariNama.Text = "Made Savings"
            ' The list is filtered by name before processing.
            f.btnProses.PerformClick()
        End Using
        Assert.Equal(100000D, CDec(Scalar("SELECT Saldo FROM CALDATRO_Nasabah_Q WHERE No_Rek='77C00007'")))
        Assert.Equal(0D, CDec(Scalar("SELECT Saldo FROM CALDATRO_Nasabah_Q WHERE No_Rek='77C00017'")))
        ' Worked: 120,000 − 100,000 = 20,000 is left, which is less than the 50,000 for 77C00017.
        ' These asserts rely on 77C00007 being processed first.
        Assert.Equal(20000D, CDec(Scalar("SELECT Saldo FROM TBS_Nasabah_Q WHERE No_Rek='77000080'")))
        Assert.Equal(100000D, CDec(Scalar("SELECT Debet FROM TBS_Transaksi WHERE No_Rek='77000080' AND Kode_Trx='2003'")))
        ' The failed premium is marked "Saldo Tidak Cukup", and its term account stays at 0.
        Assert.Equal("Saldo Tidak Cukup", Scalar("SELECT Keterangan FROM CALDATRO_AutoDebet WHERE No_Rek='77C00017'") & "")
        Assert.True(CBool(Scalar("SELECT Sukses FROM CALDATRO_AutoDebet WHERE No_Rek='77C00007'")))
    End Sub

    <Fact>
    Public Sub Term_history_and_passbook_print()
        OpenTerm("77C00008", 50000)
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            TermTrx("77C00008", "Setoran", 50000, d)
            TermTrx("77C00008", "Setoran", 50000, d)
            Advance()
            ' This item opens CALDATRO_Transaksi_Per_Nasabah, as the wait below checks.
            SP.My.MyProject.Forms.MDI_Parent.ToolStripMenuItem18.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Transaksi_Per_Nasabah
            Assert.True(WaitUntil(Function() f.Visible))
            Type(f.txtNo_Rek, "77C00008")
            f.btnRecalulate.PerformClick()
            Assert.Equal(2, f.DG.RowCount)
            ' The second listed line's running balance: 50,000 + 50,000 = 100,000.
            Assert.Equal(100000D, CDec(f.DG.Item(5, 1).Value))
            f.DG.CurrentCell = f.DG.Item(0, 0)
            f.txtNo_Trx.Text = CStr(f.DG.Item(0, 0).Value)
            f.txtBarisMulai.Text = "1"
            f.txtJumlahBaris.Text = "2"
            SP.My.MySettings.Default.Printer_Passbook = "77Passbook"
            f.btnPrintPassbook.PerformClick()
        End Using
        ' Both printed lines are recorded in CALDATRO_Print with their No_Trx.
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM CALDATRO_Print WHERE No_Rek='77C00008' AND No_Trx IS NOT NULL")))
        Assert.Contains("100,000", File.ReadAllText(Path.Combine(Fx.Output, "77Passbook.prn")))

        ' Closing pays out 90,000 and takes the 10,000 penalty: the next passbook lines (3 and 4)
        ' print each debit between the empty credit column and the balance.
        Dim printedBefore = File.ReadAllText(Path.Combine(Fx.Output, "77Passbook.prn")).Length
        Using d As New Dialogs With {.Answer = DialogResult.Yes}
            ' Worked: the balance of 100,000 pays out 90,000, and the 10,000 penalty set in
            ' OpenTerm brings it to 0.
            TermTrx("77C00008", "Penutupan", 0, d)
            SP.My.MyProject.Forms.MDI_Parent.ToolStripMenuItem18.PerformClick()
            Dim f = SP.My.MyProject.Forms.CALDATRO_Transaksi_Per_Nasabah
            Type(f.txtNo_Rek, "77C00008")
            f.btnRecalulate.PerformClick()
            Assert.Equal(4, f.DG.RowCount)
            f.DG.CurrentCell = f.DG.Item(0, 2)
            f.txtNo_Trx.Text = CStr(f.DG.Item(0, 2).Value)
            f.txtBarisMulai.Text = "3"
            f.txtJumlahBaris.Text = "4"
            f.btnPrintPassbook.PerformClick()
        End Using
        Dim closing = File.ReadAllText(Path.Combine(Fx.Output, "77Passbook.prn")).Substring(printedBefore)
        ' The payout line: 24 spaces for the empty credit column, then the 90,000 debit, 6 spaces,
        ' and the remaining balance of 10,000.
        Assert.Contains(Space(24) & "90,000" & Space(6) & "10,000", closing)
        ' The penalty line: 24 spaces, then the 10,000 debit followed by 12 spaces.
        Assert.Contains(Space(24) & "10,000" & Space(12), closing)
    End Sub
End Class
