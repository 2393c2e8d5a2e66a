Imports CrystalDecisions.CrystalReports.Engine
Imports SP.My.MyProject

' Reports and the waste bank: each report opened as its menu opens it, read back
' from what the Crystal stand-in renders (the .rpt loaded, the selection formula, the parameters).
<Collection("SP")>
Public Class ReportTests
    Implements IDisposable
    ''' <summary>
    ''' Shared fixture from the "SP" collection, used here to seed rows and read results back.
    ''' </summary>
    Private ReadOnly Fx As SpFixture
    ''' <summary>
    ''' Taken before the constructor sets Basic, so Dispose restores the mode the previous class
    ''' used.
    ''' </summary>
    Private ReadOnly OldMode As String = SP._Module.Mode

    Public Sub New(fx As SpFixture)
        Me.Fx = fx
        ' Logs in only when no earlier class has, so one session serves the whole collection.
        If String.IsNullOrEmpty(SP._Module.User_ID) Then
            SP.SDate = Today
            Forms.SplashScreen.Show()
            WaitUntil(Function() Forms.Login.Visible)
            Forms.Login.txtUser.Text = "admin"
            Forms.Login.txtPassword.Text = "admin"
            Forms.Login.btnLogin.PerformClick()
        End If
        ' Shown only when hidden, because another class may already have opened the main window.
        If Not Forms.MDI_Parent.Visible Then Forms.MDI_Parent.Show()
        ' The start screen has done its part (MDI_Parent read its version): a fresh one is left
        ' for the start test.
        If Forms.SplashScreen.Visible = False AndAlso Forms.SplashScreen.PB.Value > 0 Then Forms.SplashScreen.Close()
        ' The report menus here are the Basic mode's.
        SP._Module.Mode = "Basic"
        ' Handles the queued window messages before the first menu click.
        Application.DoEvents()
    End Sub

    ' The menus of other test classes may run in the other mode: it is given back.
    Public Sub Dispose() Implements IDisposable.Dispose
        SP._Module.Mode = OldMode
    End Sub

    ' The report window the menu opened, as its viewer shows it ("" for an empty viewer); closes it.
    Private Shared Function Viewer() As String
        ' Every menu here opens this window. Its CR viewer holds the ReportDocument, whose text
        ' lists the .rpt file, the selection formula and the parameters. Closing it leaves no
        ' report window for the next call.
        Dim f = Forms.Reports_General
        Dim doc = TryCast(f.CR.ReportSource, ReportDocument)
        f.Close()
        Return If(doc Is Nothing, "", doc.RenderText())
    End Function

    ''' <summary>
    ''' Unlike Viewer, this clicks Preview first, so the report is read after this form has built
    ''' it. The date must be set before the call.
    ''' </summary>
    Private Shared Function WithDateViewer() As String
        Dim f = Forms.Reports_WithDate
        f.btnPreview.PerformClick()
        Dim doc = TryCast(f.CR.ReportSource, ReportDocument)
        f.Close()
        Return If(doc Is Nothing, "", doc.RenderText())
    End Function

    ''' <summary>
    ''' Uses CStr of the date part, the same conversion the rendered parameters show, so both sides
    ''' follow the same culture.
    ''' </summary>
    Private Shared Function D(value As Date) As String
        Return CStr(value.Date)
    End Function

    <Fact>
    Public Sub Loan_list_and_paid_off_loans_by_date_range()
        Using dl As New Dialogs
            ' The loan list comes from the Basic report menu and carries the title parameter
            ' checked below.
            Forms.Menu_Laporan.DaftarNasabahToolStripMenuItem.PerformClick()
            Dim t = Viewer()
            Assert.Contains("rptPB_Nasabah_List.rpt", t)
            Assert.Contains("Judul = DAFTAR KREDIT", t)
            Forms.MDI_Parent.KreditLunasToolStripMenuItem.PerformClick()
            With Forms.PB_Lunas
                ' Both ends of the range come back as the Dari and Sampai parameters.
                .dtDari.Value = #3/1/2026#
                .dtSampai.Value = #3/31/2026#
                .btnPrint.PerformClick()
                .Close()
            End With
            t = Viewer()
            Assert.Contains("rptPB_Lunas", t)
            Assert.Contains("Dari = " & D(#3/1/2026#), t)
            Assert.Contains("Sampai = " & D(#3/31/2026#), t)
            ' Neither report may raise a message box.
            Assert.Empty(dl.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Arrears_and_classification_print_their_reports()
        Using dl As New Dialogs
            Forms.Menu_Laporan.TunggakanToolStripMenuItem.PerformClick()
            Assert.Contains("rptPB_Tunggakan.rpt", Viewer())
            Forms.Menu_Laporan.KlasifikasiKreditSumariesToolStripMenuItem.PerformClick()
            Assert.Contains("Klasifikasi", Viewer())
        End Using
    End Sub

    <Fact>
    Public Sub Instalments_per_user_name_the_user_looked_up()
        Using dl As New Dialogs
            Forms.Menu_Laporan.PerUserToolStripMenuItem.PerformClick()
            With Forms.PB_Angsuran_Per_User
                ' An unknown id shows "Users tidak ditemukan". Looking up admin then fills
                ' txtUsername.
                .txtUserID.Text = "nobody"
                .CEK_User()
                Assert.Contains("Users tidak ditemukan", dl.Last)
                .txtUserID.Text = "admin"
                .CEK_User()
                Assert.NotEqual("", .txtUsername.Text)
                .dtDari.Value = #2/1/2026#
                .dtSampai.Value = #2/28/2026#
                .btnPrint.PerformClick()
                Dim t = Viewer()
                ' The report carries the name that was looked up, not the id that was typed.
                Assert.Contains("UserName = " & .txtUsername.Text, t)
                Assert.Contains("Dari = " & D(#2/1/2026#), t)
                .Close()
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Region_instalment_report_takes_both_dates_from_the_instalment_list()
        ' The region is inserted only when missing, so the test can rerun on the same database.
        If Fx.Query("SELECT Kode FROM Wilayah WHERE Kode='RW9'").Rows.Count = 0 Then
            Fx.Exec("INSERT INTO Wilayah (Kode, Wilayah) VALUES ('RW9', 'Wilayah Uji')")
        End If
        Using dl As New Dialogs With {.Answer = DialogResult.Yes}
            ' The region menu asks for a region first and opens the instalment list and the
            ' Wilayah picker. Its dates are set on the list before a region is chosen.
            Forms.MDI_Parent.PerWilayahToolStripMenuItem.PerformClick()
            Assert.Equal("Silahkan Pilih Wilayah.", dl.Last)
            Forms.PB_Angsuran_List.dtDari.Value = #6/1/2026#
            Forms.PB_Angsuran_List.dtSampai.Value = #6/20/2026#
            With Forms.Wilayah
                .DG.CurrentCell = .DG.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "RW9").Cells(0)
                ' GET_CODE takes the current cell's code and prints with the list's dates. Each
                ' date becomes a midnight DateTime literal in the selection formula.
                .GET_CODE()
                .Close()
            End With
            ' The list is closed before the report window is read.
            Forms.PB_Angsuran_List.Close()
            Dim t = Viewer()
            Assert.Contains("{Wilayah.Kode}='RW9' AND {PIUTANG_B_Header_Q.Tgl_Bayar} IN DateTime(2026, 6, 1, 0, 0, 0) TO DateTime(2026, 6, 20, 0, 0, 0)", t)
            Assert.Contains("Dari = " & D(#6/1/2026#), t)
            Assert.Contains("Sampai = " & D(#6/20/2026#), t)
        End Using
    End Sub

    <Fact>
    Public Sub Periodic_loan_list_cuts_at_the_chosen_date()
        Using dl As New Dialogs
            Forms.MDI_Parent.DaftarNasabahPeriodicToolStripMenuItem.PerformClick()
            With Forms.Periodic_Daftar_Nasabah
                ' "PB" selects the loan variant, which is why the Periodic PB layout is expected.
                Assert.Equal("PB", .Status_Form)
                .dtSampai.Value = #4/30/2026#
                ' Check must run first: it is what enables printing.
                .btnCheck.PerformClick()
                Assert.True(.btnPrint.Enabled)
                .ToolStripMenuItem1.PerformClick()
                Dim t = Viewer()
                Assert.Contains("Periodic\rptPB_Nasabah_List.rpt", t)
                ' Only loans realised by the chosen date with something still owed are selected.
                Assert.Contains("{Piutang_B_Nasabah_Q.Realisasi} <= DateTime(2026, 4, 30, 0, 0, 0) AND {Piutang_B_Nasabah_Q.Sisa}>0", t)
                .Close()
            End With
            Assert.Empty(dl.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Credit_line_transactions_per_user_carry_that_user()
        Using dl As New Dialogs
            Forms.MDI_Parent.ToolStripMenuItem29.PerformClick()
            With Forms.KRK_Transaksi_Per_User
                .txtUserID.Text = "admin"
                .CEK_User()
                .btnPrint.PerformClick()
                Dim t = Viewer()
                Assert.Contains("rptKRK_Transaksi_List_WithUser.rpt", t)
                ' The user id shows up twice, in the selection formula and as the UserID
                ' parameter.
                Assert.Contains("{KRK_Transaksi.User_ID}='admin'", t)
                Assert.Contains("UserID = admin", t)
                Assert.Contains("UserName = " & .txtUsername.Text, t)
                .Close()
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Savings_list_and_transactions_per_user()
        Using dl As New Dialogs
            Forms.Menu_Laporan.DaftarNasabahToolStripMenuItem1.PerformClick()
            Assert.Contains("rptTBS_Nasabah_List", Viewer())
            Forms.Menu_Laporan.PerUserToolStripMenuItem1.PerformClick()
            With Forms.TBS_Transaksi_Per_User
                .txtUserID.Text = "admin"
                .CEK_User()
                .btnPrint.PerformClick()
                Dim t = Viewer()
                Assert.Contains("rptTBS_Transaksi_List_WithUser.rpt", t)
                Assert.Contains("UserID = admin", t)
                .Close()
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Term_savings_transactions_per_user()
        Using dl As New Dialogs
            Forms.MDI_Parent.ToolStripMenuItem20.PerformClick()
            With Forms.CALDATRO_Transaksi_Per_User
                .txtUserID.Text = "admin"
                .CEK_User()
                .btnPrint.PerformClick()
                Dim t = Viewer()
                Assert.Contains("rptCALDATRO_Transaksi_List_WithUser.rpt", t)
                Assert.Contains("{CALDATRO_Transaksi.User_ID}='admin'", t)
                .Close()
            End With
        End Using
    End Sub

    <Fact>
    Public Sub Deposits_due_up_to_the_chosen_date()
        Using dl As New Dialogs
            Forms.Menu_Laporan.JatuhTempoToolStripMenuItem1.PerformClick()
            ' The due date is set before Preview. The formula keeps deposits due by then with a
            ' balance above zero.
            Forms.Reports_WithDate.dtSampai.Value = #5/31/2026#
            Dim t = WithDateViewer()
            Assert.Contains("rptTBJ_Nasabah_JT.rpt", t)
            Assert.Contains("{TBJ_Nasabah_Q.JT} <= DateTime(2026, 5, 31, 0, 0, 0) AND {TBJ_Nasabah_Q.Sisa}>0", t)
        End Using
    End Sub

    <Fact>
    Public Sub Deposit_list_and_deposit_list_by_region_load_their_own_layouts()
        Using dl As New Dialogs
            ' The plain list: from the Basic menu and from the main window's "Daftar Nasabah".
            Forms.Menu_Laporan.DaftarNasabahToolStripMenuItem2.PerformClick()
            ' Both entry points for the plain list load the same file, and the region entry loads
            ' its own.
            Assert.Contains("Report\rptTBJ_Nasabah_List.rpt", Viewer())
            Forms.MDI_Parent.ToolStripMenuItem38.PerformClick()
            Assert.Contains("Report\rptTBJ_Nasabah_List.rpt", Viewer())
            ' The main window's "Daftar Nasabah Per Wilayah".
            Forms.MDI_Parent.mnuLTBJ_Nasabah.PerformClick()
            Assert.Contains("Report\rptTBJ_Nasabah_List_Wilayah.rpt", Viewer())
            Assert.Empty(dl.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Member_list_and_member_savings_print_their_reports()
        Using dl As New Dialogs
            Forms.Menu_Laporan.DaftarAnggotaToolStripMenuItem.PerformClick()
            Dim m = Viewer()
            Assert.Contains("rptAnggota.rpt", m)
            ' The menu sets no date: every member, with no registration cut-off.
            Assert.DoesNotContain("TglRegistrasi", m)
            Forms.Menu_Laporan.SimpananAnggotaToolStripMenuItem.PerformClick()
            Dim t = WithDateViewer()
            Assert.Contains("rptAnggota_Simpanan.rpt", t)
            ' The default range starts on day 1 of the current month. It is built from Today, so
            ' the check holds on any run date, with months written without a leading zero.
            Assert.Contains("{Anggota_Simpanan.TglTrx} IN DateTime(" & Today.Year & ", " & Today.Month & ", 1, 0, 0, 0)", t)
        End Using
    End Sub

    <Fact>
    Public Sub Birthday_list_shows_the_customers_born_in_the_month()
        ' Two customers with birthdays in different months. Only the month is compared with the
        ' chosen one, not the year.
        Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, TanggalLahir) VALUES (@p0, @p1, @p2)", "RPT-U1", "Ultah Satu", #7/14/1980#)
        Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, TanggalLahir) VALUES (@p0, @p1, @p2)", "RPT-U2", "Ultah Dua", #8/2/1990#)
        Using dl As New Dialogs
            Forms.MDI_Parent.NasabahUlangTahunToolStripMenuItem.PerformClick()
            With Forms.Nasabah_List_Ultah
                ' Setting the month refreshes the grid on its own, with no button. The grid's
                ' source is a DataTable of customers.
                .dtBulan.Value = #7/1/2026#
                Dim ids = CType(.DG.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("No_ID"))).ToList()
                Assert.Contains("RPT-U1", ids)
                Assert.DoesNotContain("RPT-U2", ids)
                .Close()
            End With
            Assert.Empty(dl.Texts)
        End Using
    End Sub

    ' Laporan Kegiatan (Laporan Keuangan > Internal) selects the chosen day's rows of L_K.
    <Fact>
    Public Sub Activity_report_selects_the_days_rows_of_L_K()
        Using dl As New Dialogs
            Forms.MDI_Parent.InternalToolStripMenuItem.PerformClick()
            With Forms.Report_Accounting
                .cboLaporan.Text = "Laporan Kegiatan"
                .dtSampai.Value = #6/30/2026#
                .btnPrint.PerformClick()
                .Close()
            End With
            Dim t = Viewer()
            Assert.Contains("Laporan_Kegiatan.rpt", t)
            Assert.Contains("{L_K.Tanggal}=DateTime(2026, 6, 30, 0, 0, 0)", t)
            Assert.Empty(dl.Texts)
        End Using
        ' The table and column the report's selection reads are in the database.
        Fx.Query("SELECT Tanggal FROM L_K WHERE Tanggal=@p0", #6/30/2026#)
    End Sub

    ''' <summary>
    ''' Calls a form's event handler by name, private or public, with the form as sender. Lookups
    ''' that run on Enter or Delete are reached this way.
    ''' </summary>
    Private Shared Sub Key(target As Object, handler As String, k As Keys)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(target, {target, New KeyEventArgs(k)})
    End Sub

    Private Sub Customer(id As String, name As String)
        If Fx.Query("SELECT No_ID FROM TBLNasabah WHERE No_ID=@p0", id).Rows.Count = 0 Then
            ' The phone comes from the id's length: "RPW-N1" has 6 characters, giving "08116".
            Fx.Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, TanggalLahir, Telephone) VALUES (@p0, @p1, @p2, @p3)", id, name, #1/1/1985#, "0811" & id.Length)
        End If
    End Sub

    <Fact>
    Public Sub Waste_items_are_saved_and_repriced_and_an_empty_code_is_ignored()
        Using dl As New Dialogs
            Forms.MDI_Parent.MasterDataSampahToolStripMenuItem.PerformClick()
            With Forms.BS_Sampah
                ' The third item has an empty code, and the query below shows it was never stored.
                For Each item In {({"RPW1", "Kardus", "1500", "Kg"}), ({"RPW2", "Botol PET", "3000", "Kg"}), ({"", "Tanpa Kode", "10", "Kg"})}
                    .txtKode.Text = item(0) : .txtNama.Text = item(1) : .txtH_Beli.Text = item(2) : .txtSatuan.Text = item(3)
                    .btnSimpan.PerformClick()
                Next
                ' Saving an existing code reprices it. "1,750" with its separator is read as 1750.
                .txtKode.Text = "RPW1" : .txtNama.Text = "Kardus" : .txtH_Beli.Text = "1,750" : .txtSatuan.Text = "Kg"
                .btnSimpan.PerformClick()
                .Close()
            End With
            Dim rows = Fx.Query("SELECT Kode, H_Beli FROM BS_Sampah WHERE Kode IN ('RPW1', 'RPW2') OR Nama='Tanpa Kode' ORDER BY Kode")
            ' Exactly two rows, even though the query would also match "Tanpa Kode" by name.
            Assert.Equal("RPW1=1750|RPW2=3000", String.Join("|", rows.Rows.Cast(Of DataRow).Select(Function(r) r(0) & "=" & Format(r(1), "0"))))
            Assert.Empty(dl.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Waste_account_deposit_withdrawal_and_passbook()
        Customer("RPW-N1", "Sampah Satu")
        Using dl As New Dialogs
            Forms.MDI_Parent.MasterDataTabunganSampahToolStripMenuItem.PerformClick()
            Forms.BS_Nasabah_List.btnNew.PerformClick()
            Dim rek As String
            With Forms.BS_Nasabah
                .txtNo_ID.Text = "NOPE"
                ' An unknown id gives a message. The next lookup fills the name, and the form
                ' proposes the account number, which is kept for the checks below.
                Key(Forms.BS_Nasabah, "txtNo_ID_KeyDown", Keys.Enter)
                Assert.Contains("Nasabah tidak ditemukan", dl.Last)
                .txtNo_ID.Text = "RPW-N1"
                Key(Forms.BS_Nasabah, "txtNo_ID_KeyDown", Keys.Enter)
                Assert.Equal("Sampah Satu", .txtNama.Text)
                rek = .txtNo_Rek.Text
                .txtBunga.Text = "2"
                .txtSaldo_Awal.Text = "0"
                .btnSimpan.PerformClick()
                Assert.Equal("Data Tersimpan", dl.Last)
                .Close()
            End With
            Forms.BS_Nasabah_List.Close()
            Assert.Equal("RPW-N1", CStr(Fx.Query("SELECT No_ID FROM BS_Nasabah WHERE No_Rek=@p0", rek).Rows(0)(0)))

            ' Deposit: 3 kg at 2,000 and 4 kg at 500 make 8,000; then 5,000 is withdrawn.
            For Each item In {({"RPW3", "Besi", 2000}), ({"RPW4", "Kertas", 500})}
                ' Items are inserted only when missing, keeping their prices at 2,000 and 500 for
                ' the sum below.
                If Fx.Query("SELECT Kode FROM BS_Sampah WHERE Kode=@p0", item(0)).Rows.Count = 0 Then
                    Fx.Exec("INSERT INTO BS_Sampah (Kode, Nama, H_Beli, Satuan) VALUES (@p0, @p1, @p2, 'Kg')", item(0), item(1), item(2))
                End If
            Next
            Forms.MDI_Parent.BankSampahmnuTransaksi.PerformClick()
            Forms.BS_Transaksi_List.btnNew.PerformClick()
            Dim deposit As String
            With Forms.BS_Penerimaan
                ' The number is assigned when the form opens and is the key for reading the
                ' deposit back.
                deposit = .txtNo_Trx.Text
                .txtNo_Rek.Text = rek
                Key(Forms.BS_Penerimaan, "txtNo_Rek_KeyDown", Keys.Enter)
                ' Enter on the code looks up the item and Enter on the quantity adds the line: 3 ×
                ' 2,000 + 4 × 500 = 8,000.
                For Each item In {({"RPW3", "3"}), ({"RPW4", "4"})}
                    .txtKodeSampah.Text = item(0)
                    Key(Forms.BS_Penerimaan, "txtKodeSampah_KeyDown", Keys.Enter)
                    .txtQty.Text = item(1)
                    Key(Forms.BS_Penerimaan, "txtQty_KeyDown", Keys.Enter)
                Next
                Key(Forms.BS_Penerimaan, "txtKeterangan_KeyDown", Keys.Enter)
                .btnSimpan.PerformClick()
                .Close()
            End With
            Dim dep = Fx.Query("SELECT Kode_Trx, Kredit, Saldo FROM BS_Transaksi WHERE No_Trx=@p0", deposit).Rows(0)
            ' On a fresh account the credit and the new balance are both 8,000.
            Assert.Equal("1001|8000|8000", String.Join("|", dep(0), Format(dep(1), "0"), Format(dep(2), "0")))
            Assert.Equal(2, Fx.Query("SELECT * FROM BS_Transaksi_Detail WHERE No_Trx=@p0", deposit).Rows.Count)

            Forms.BS_Transaksi_List.btnPenarikan.PerformClick()
            Dim withdrawal As String
            With Forms.BS_Transaksi
                withdrawal = .txtNo_Trx.Text
                .txtNo_Rek.Text = rek
                Key(Forms.BS_Transaksi, "txtNo_Rek_KeyDown", Keys.Enter)
                ' The previous balance shown is the deposit just saved.
                Assert.Equal("8,000", .txtSaldo_Lalu.Text)
                ' A zero amount is refused with "Input Nominal".
                .txtNominal.Text = "0"
                Key(Forms.BS_Transaksi, "txtNominal_KeyDown", Keys.Enter)
                Assert.Equal("Input Nominal", dl.Last)
                ' A minus sign is not taken: a negative withdrawal would raise the balance.
                Dim minus As New KeyPressEventArgs("-"c)
                ' The KeyPress handler is called with the text box as sender. It refuses a key by
                ' changing KeyChar, which is what the check reads.
                .GetType().GetMethod("txtNominal_KeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Forms.BS_Transaksi, {Forms.BS_Transaksi.txtNominal, minus})
                Assert.NotEqual("-"c, minus.KeyChar)
                .txtNominal.Text = "5000"
                Key(Forms.BS_Transaksi, "txtNominal_KeyDown", Keys.Enter)
                Key(Forms.BS_Transaksi, "txtKeterangan_KeyDown", Keys.Enter)
                .btnSimpan.PerformClick()
                .Close()
            End With
            Forms.BS_Transaksi_List.Close()
            Dim wd = Fx.Query("SELECT Kode_Trx, Debet, Saldo FROM BS_Transaksi WHERE No_Trx=@p0", withdrawal).Rows(0)
            ' 8,000 less 5,000 leaves 3,000, stored as the debit's balance.
            Assert.Equal("2001|5000|3000", String.Join("|", wd(0), Format(wd(1), "0"), Format(wd(2), "0")))

            Forms.MDI_Parent.TransaksiPerNasabahToolStripMenuItem.PerformClick()
            With Forms.BS_Transaksi_Per_Nasabah
                .txtNo_Rek.Text = rek
                .dtDari.Value = #1/1/2026#
                .btnPrint.PerformClick()
                Dim t = Viewer()
                Assert.Contains("rptBS_Transaksi_Per Nasabah.rpt", t)
                ' The passbook selects only this account.
                Assert.Contains("{BS_Nasabah_Q.No_Rek}='" & rek & "'", t)
                .Close()
            End With
        End Using
    End Sub

    ' A stored account looked up on the account form keeps its rate when the rate field gets the
    ' focus, and the lookup leaves the shared connection closed. Cancel keeps a stored account,
    ' after New in the list and after a lookup that fails. Delete in the list takes the account's
    ' opening-balance row along.
    <Fact>
    Public Sub Waste_account_lookup_cancel_and_delete()
        Customer("RPW-N2", "Sampah Dua")
        ' Three accounts at 2.5%: a good lookup, a failing lookup and a delete.
        For Each rek In {"88000001", "88000002", "88000003"}
            Fx.Exec("INSERT INTO BS_Nasabah (No_Rek, No_ID, Suku_Bunga, Saldo_Awal, Aktif) VALUES (@p0, 'RPW-N2', 2.5, 0, 1)", rek)
        Next
        ' 88000002 has no opening balance stored: its lookup fails.
        Fx.Exec("UPDATE BS_Nasabah SET Saldo_Awal=NULL WHERE No_Rek='88000002'")
        ' The opening-balance row that Delete must remove along with 88000003.
        Fx.Exec("INSERT INTO BS_Transaksi (No_Trx, No_Rek, Tgl_Trx, Kode_Trx, Debet, Kredit, Saldo, Keterangan, Jurnal_ID) VALUES ('88SA0003', '88000003', @p0, '1002', 0, 0, 0, 'Saldo Awal', '00')", Date.Today)
        ' Returns 1 while an account is stored and 0 once it is gone.
        Dim stored = Function(rek As String) Fx.Query("SELECT No_Rek FROM BS_Nasabah WHERE No_Rek=@p0", rek).Rows.Count
        Using dl As New Dialogs
            Forms.MDI_Parent.MasterDataTabunganSampahToolStripMenuItem.PerformClick()
            Dim list = Forms.BS_Nasabah_List
            list.btnNew.PerformClick()
            With Forms.BS_Nasabah
                .txtNo_Rek.Text = "88000001"
                Key(Forms.BS_Nasabah, "txtNo_Rek_KeyDown", Keys.Enter)
                Assert.Equal("Sampah Dua", .txtNama.Text)
                Assert.Equal(ConnectionState.Closed, SP._Module.CONN.Koneksi.State)
                ' Focus leaves the rate field and comes back; DoEvents lets the focus events run
                ' before the rate is read.
                .btnBatal.Focus()
                .txtBunga.Focus()
                Application.DoEvents()
                Assert.True(.txtBunga.Focused)
                Assert.Equal(2.5D, CDec(.txtBunga.Text))
                ' New is clicked in the list while the form is open, then Cancel. The account
                ' looked up must still exist.
                list.btnNew.PerformClick()
                .btnBatal.PerformClick()
                Assert.Equal(1, stored("88000001"))
                .txtNo_Rek.Text = "88000002"
                Key(Forms.BS_Nasabah, "txtNo_Rek_KeyDown", Keys.Enter)
                ' The failed lookup reports a message starting "CEK_Rekening". Cancel after it
                ' must not remove the account.
                Assert.StartsWith("CEK_Rekening", dl.Last)
                .btnBatal.PerformClick()
                Assert.Equal(1, stored("88000002"))
                .Close()
            End With
            ' Yes confirms the delete question that Delete raises.
            dl.Answer = DialogResult.Yes
            list.btnRefresh.PerformClick()
            ' Leaves the current cell on the row for 88000003, whatever the list's order.
            For i = 0 To list.DG.RowCount - 1
                If CStr(list.DG.Item(0, i).Value) = "88000003" Then list.DG.CurrentCell = list.DG.Item(0, i)
            Next
            Key(list, "DG_KeyDown", Keys.Delete)
            Assert.Equal("Transaksi Terhapus.", dl.Last)
            Assert.Equal(0, stored("88000003"))
            ' The account's transactions are gone too, here its opening-balance row.
            Assert.Equal(0, Fx.Query("SELECT No_Trx FROM BS_Transaksi WHERE No_Rek='88000003'").Rows.Count)
            list.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Waste_bank_customer_list_is_limited_to_active_accounts_unless_checked()
        Using dl As New Dialogs
            Forms.MDI_Parent.MasterDataTabunganSampahToolStripMenuItem.PerformClick()
            With Forms.BS_Nasabah_List
                ' With the box unchecked, Print All still selects only active accounts.
                .chkAktif.Checked = False
                .CetakSemuaToolStripMenuItem.PerformClick()
                Dim t = Viewer()
                Assert.Contains("rptBS_Nasabah_List.rpt", t)
                Assert.Contains("{BS_Nasabah_Q.Aktif} = True", t)
                .Close()
            End With
        End Using
    End Sub
End Class
