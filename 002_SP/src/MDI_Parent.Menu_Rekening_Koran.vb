' Menu click handlers for the main MDI window, each opening a child form or report screen. Most
' follow one sequence: attach the form to this window through MdiParent, call Show, then Focus.
' Many handlers attach the form only when the shared Mode value is not "Basic", while others
' always attach it. Shared values set before Show pass context to the opened form: ReportType for
' Reports_General, and Status_Transaksi, Status_Form or Source on particular forms. Msg holds the
' user's answer to confirmation prompts, and Editing gates one entry. The only database access is
' the interest handler, which checks KRK_Transaksi for rows already posted this month before
' deciding whether to open KRK_Bunga.
Imports System.Data.SqlClient
Partial Public Class MDI_Parent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens KRK_Transaksi_List as a child of this window whatever the Mode. Unlike the "Bunga"
    ''' entries below, it sets no Status_Transaksi before showing the list.
    ''' </summary>
    Private Sub TransaksiToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKRKTrx.Click
        With KRK_Transaksi_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Guards against posting the month's interest and administration twice. It looks in
    ''' KRK_Transaksi for rows dated in the current month that carry one of four fixed Kode_Trx
    ''' values and an interest description. If any are found it shows the existing list; otherwise
    ''' it opens KRK_Bunga, asking first when today is before month end.
    ''' </summary>
    Private Sub ProsesBungaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKRKBunga.Click
        Dim CMD As New SqlCommand
        With CMD
            ' The command runs on whatever connection CONN.Open returns, and the single reader
            ' below is its only use in this handler.
            .Connection = CONN.Open
            ' Both tests must hold for a row to count as a prior run. The code test picks the four
            ' posting codes, and the LIKE tests on Keterangan keep only rows whose text names an
            ' RC or Giro interest month.
            .CommandText = "Select * From KRK_Transaksi " & _
                   "WHERE Tgl_Trx Between @Dari AND @Sampai " & _
                   "AND (Kode_Trx='4001' OR Kode_Trx='4002' Or Kode_Trx='5001' OR Kode_Trx='5002') " & _
                   "AND (Keterangan Like '%Bunga RC Bulan%' OR Keterangan Like '%Bunga Giro Bulan%') Order By No_Trx"
            ' Binds @Dari and @Sampai to the first and last day of today's month as returned by
            ' the helpers. BETWEEN includes both ends.
            .Parameters.AddWithValue("@Dari", GetFirstDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Sampai", GetLastDayOfMonth(Date.Today.Date))
            Try
                ' Reader is a shared field, not a local. It is closed straight after the existence
                ' check, so it is not left open when control passes to the forms below.
                Reader = .ExecuteReader
                ' HasRows is copied into Ada before Close because a closed SqlDataReader can no
                ' longer answer it. Only existence matters here, so no row is read.
                Dim Ada As Boolean = Reader.HasRows
                Reader.Close()
                If Ada Then
                    ' The warning names today's month with the "MMM yy" format: abbreviated month
                    ' name and two-digit year.
                    MsgBox("Transaksi Bunga dan Administrasi Rekening Koran Bulan " & Format(Date.Today.Date, "MMM yy") & " Sudah Ada.", vbExclamation)
                    With KRK_Transaksi_List
                        ' Status_Transaksi is set before Show and before the refresh click, so the
                        ' value is already in place when the list's handlers run.
                        .Status_Transaksi = "Bunga"
                        ' Outside Basic mode the list is attached as an MDI child. In Basic mode
                        ' it opens as a separate top-level window.
                        If Mode <> "Basic" Then .MdiParent = Me
                        .Show()
                        .Focus()
                        ' Refresh is clicked after Show, so the list's refresh handler runs on a
                        ' form that is already displayed.
                        .btnRefresh.PerformClick()
                    End With
                Else
                    ' Example: if the last day returned is the 31st and today is the 28th, the
                    ' test holds and DateDiff gives 3. The prompt then asks the user to confirm no
                    ' further transactions will arrive in those 3 days. On the last day itself,
                    ' the else branch opens KRK_Bunga without asking.
                    If Date.Today.Date < GetLastDayOfMonth(Date.Today.Date) Then
                        Msg = MsgBox("Hari ini Bukan Hari Terakhir Bulan Ini. Pastikan " & _
                                DateDiff(DateInterval.Day, Date.Today.Date, GetLastDayOfMonth(Date.Today.Date)) & _
                                " Hari Setelah Hari Ini Tidak Ada Transaksi" & _
                                " Rekening Koran Lagi. Lanjutkan Transaksi?", vbYesNo + vbQuestion)
                        ' Any answer other than Yes leaves the handler without opening any form.
                        If Msg = vbYes Then
                            With KRK_Bunga
                                If Mode <> "Basic" Then .MdiParent = Me
                                ' btnSimpan is enabled before Show in this branch and in the else
                                ' branch, so KRK_Bunga always opens with saving available.
                                .btnSimpan.Enabled = True
                                .Show()
                                .Focus()
                            End With
                        End If
                    Else
                        With KRK_Bunga
                            If Mode <> "Basic" Then .MdiParent = Me
                            .btnSimpan.Enabled = True
                            .Show()
                            .Focus()
                        End With
                    End If
                End If

            Catch ex As Exception
                ' A failure in the query or while opening the forms is reported with this
                ' handler's name, taken through reflection, and the handler ends there.
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, vbCritical)
            End Try

        End With
    End Sub

    ''' <summary>
    ''' KRK_Pemindahan_Saldo is attached to this window without a Mode check, so it is a child
    ''' window even in Basic mode.
    ''' </summary>
    Private Sub PindahkanSaldoBulanLaluToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKRKPindah.Click
        With KRK_Pemindahan_Saldo
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Shows KRK_Transaksi_List in its "Bunga" status, reloads it, then triggers its print button.
    ''' </summary>
    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        With KRK_Transaksi_List
            .Status_Transaksi = "Bunga"
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            ' PerformClick runs the button's click handler synchronously, so the refresh handler
            ' has finished before the print handler starts.
            .btnRefresh.PerformClick()
            .btnPrint.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Report entries share one sequence. ReportType is set first because Reports_General is shown
    ''' immediately afterwards, and the key must already be set when it opens.
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        ReportType = "KRK Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click
        ' The answer is stored in the shared Msg. Only Yes shows the list and clicks its print-all
        ' menu, and no Focus call follows.
        Msg = MsgBox("Laporan Transaksi Dapat Dicetak Pada Transaksi Rekening Koran. Apakah Anda akan membukanya sekarang?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            With KRK_Transaksi_List
                If Mode <> "Basic" Then .MdiParent = Me
                .Show()
                .mnuPrintAll.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' KRK_Transaksi_Per_Nasabah follows the Mode-dependent attach rule used by the report screens.
    ''' </summary>
    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        With KRK_Transaksi_Per_Nasabah
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click
        With KRK_Transaksi_Per_User
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' PB_Peringatan is always attached as a child, regardless of Mode.
    ''' </summary>
    Private Sub SuratPeringatanToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPeringatanToolStripMenuItem1.Click
        With PB_Peringatan
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' KRK_Rekening_Koran is attached to this window only outside Basic mode.
    ''' </summary>
    Private Sub CetakRekeningKoranToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakRekeningKoranToolStripMenuItem.Click
        With KRK_Rekening_Koran
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The handler name mentions a limit, but it is wired to mnuKRKPerpanjang and opens
    ''' KRK_Perpanjang_List as a child whatever the Mode.
    ''' </summary>
    Private Sub mnuKRKTambahLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKRKPerpanjang.Click
        With KRK_Perpanjang_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub NasabahJatuhTempoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NasabahJatuhTempoToolStripMenuItem.Click
        ' Same report sequence with the "KRK Nasabah JT" key.
        ReportType = "KRK Nasabah JT"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub NasabahOverLimitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NasabahOverLimitToolStripMenuItem.Click
        ' Same report sequence with the "KRK Nasabah Over Limit" key.
        ReportType = "KRK Nasabah Over Limit"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub NasabahJatuhTempoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NasabahJatuhTempoToolStripMenuItem1.Click
        ' Same report sequence with a CALDATRO key, reusing Reports_General.
        ReportType = "CALDATRO Nasabah JT"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Cross_Cek is always opened as a child window.
    ''' </summary>
    Private Sub CrossCheckTransaksiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCrossCek.Click
        With Cross_Cek
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Five handlers open the same Periodic_Daftar_Nasabah form and differ only in Status_Form:
    ''' "PB", "KRK", "TBS", "CALDATRO" and "TBJ". Status_Form is set before Show, so whichever entry
    ''' was clicked last determines the value the form sees.
    ''' </summary>
    Private Sub DaftarNasabahPeriodicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarNasabahPeriodicToolStripMenuItem.Click
        With Periodic_Daftar_Nasabah
            .Status_Form = "PB"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Same as the entry above, with Status_Form "KRK".
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        With Periodic_Daftar_Nasabah
            .Status_Form = "KRK"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Same as above, with Status_Form "TBS".
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        With Periodic_Daftar_Nasabah
            .Status_Form = "TBS"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Same as above, with Status_Form "CALDATRO".
    ''' </summary>
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        With Periodic_Daftar_Nasabah
            .Status_Form = "CALDATRO"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Same as above, with Status_Form "TBJ".
    ''' </summary>
    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click
        With Periodic_Daftar_Nasabah
            .Status_Form = "TBJ"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' UbahPassword opens as a child window with no Mode check.
    ''' </summary>
    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        With UbahPassword
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The TBJ, CALDATRO and PB renewal entries below each open their form as a child
    ''' unconditionally.
    ''' </summary>
    Private Sub ToolStripMenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBJPerpanjang.Click
        With TBJ_Perpanjang
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCALDATROPerpanjang.Click
        With CALDATRO_Perpanjang
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPBPerpanjang.Click
        With PB_Perpanjang
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Same report sequence with the "PB Tunggakan By Klasifikasi" key.
    ''' </summary>
    Private Sub GroupByKlasifikasiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByKlasifikasiToolStripMenuItem.Click
        ReportType = "PB Tunggakan By Klasifikasi"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Access gate: when the shared Editing flag is False, the user gets an insufficient-rights
    ''' message and TBS_Penutupan is not opened. No other handler here checks Editing.
    ''' </summary>
    Private Sub PenutupanTabunganDenganKriteriaTertentuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBS_Tutup.Click
        If Editing = False Then
            MsgBox("Hak Akses Tidak Cukup", vbCritical)
            Exit Sub
        End If

        With TBS_Penutupan
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Follows the same sequence as ToolStripMenuItem30 but for TBS_Transaksi_List. It sets
    ''' Status_Transaksi to "Penutupan", then refreshes, then prints, in that order.
    ''' </summary>
    Private Sub PenutupanTabunganToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PenutupanTabunganToolStripMenuItem.Click
        With TBS_Transaksi_List
            .Status_Transaksi = "Penutupan"
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
            .btnPrint.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' PB_Alokasi and PB_Sektor below are both opened as children unconditionally.
    ''' </summary>
    Private Sub AlokasiKreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlokasi.Click
        With PB_Alokasi
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SektorKreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSektor.Click
        With PB_Sektor
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Source is set to "Master Data Wilayah" before Show, so Wilayah has the value when it is
    ''' displayed.
    ''' </summary>
    Private Sub WilayahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWilayah.Click
        With Wilayah
            .Source = "Master Data Wilayah"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Same report sequence with the "PB Tunggakan By Wilayah" key.
    ''' </summary>
    Private Sub GroupByWilayahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupByWilayahToolStripMenuItem.Click
        ReportType = "PB Tunggakan By Wilayah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Four entries set per-wilayah or list keys for KRK, TBS, CALDATRO and TBJ before showing
    ''' Reports_General.
    ''' </summary>
    Private Sub ToolStripMenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem36.Click
        ReportType = "KRK Daftar Nasabah Wilayah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarNasabahPerWilayahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarNasabahPerWilayahToolStripMenuItem.Click
        ReportType = "TBS Daftar Nasabah Wilayah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem37.Click
        ReportType = "CALDATRO Daftar Nasabah Wilayah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub ToolStripMenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem38.Click
        ReportType = "TBJ Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuLPB_Nasabah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_Nasabah.Click
    End Sub

    ''' <summary>
    ''' Same report sequence with the "PB Daftar Nasabah Wilayah" key.
    ''' </summary>
    Private Sub DaftarNasabahPerWilayahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarNasabahPerWilayahToolStripMenuItem1.Click
        ReportType = "PB Daftar Nasabah Wilayah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The sektor and alokasi entries, in both detail and rekap forms, differ only in the
    ''' ReportType key they set.
    ''' </summary>
    Private Sub DetailToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailToolStripMenuItem1.Click
        ReportType = "PB Daftar Nasabah Sektor"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DetailToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailToolStripMenuItem2.Click
        ReportType = "PB Daftar Nasabah Alokasi"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub RekapToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RekapToolStripMenuItem1.Click
        ReportType = "PB Daftar Nasabah Sektor Rekap"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub RekapToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RekapToolStripMenuItem2.Click
        ReportType = "PB Daftar Nasabah Alokasi Rekap"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' SandiDalsatro opens as a child window unconditionally.
    ''' </summary>
    Private Sub SetupLaporanKegiatanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetupLK.Click
        With SandiDalsatro
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Presets Report_Accounting to the span from the first of January of the current year up to
    ''' today, with rdoNH selected, before showing it. Tahun and Bulan are shared values taken from
    ''' today's date.
    ''' </summary>
    Private Sub InternalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InternalToolStripMenuItem.Click
        With Report_Accounting
            If Mode <> "Basic" Then .MdiParent = Me
            Tahun = CInt(Format(Date.Today, "yyyy"))
            Bulan = CInt(Format(Date.Today, "MM"))
            ' The string "1/1/" joined with Tahun is converted to a Date implicitly. Because day
            ' and month are both 1, it gives the first of January whether the culture reads dates
            ' day-first or month-first.
            .dtDari.Value = "1/1/" & Tahun & ""
            .dtSampai.Value = Date.Today
            .rdoNH.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Reuses the Report_Accounting form from the Internal entry but selects rdoNP instead. It sets
    ''' only dtDari, through its Text property, to today, so dtSampai keeps whatever value it
    ''' already held.
    ''' </summary>
    Private Sub ResmiDinasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResmiDinasToolStripMenuItem.Click
        With Report_Accounting
            If Mode <> "Basic" Then .MdiParent = Me
            .dtDari.Text = Date.Today.Date
            .rdoNP.Checked = True
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The toolbar refresh asks a new ServerDate object for the server date and time. Any exception
    ''' is shown in a message box instead of propagating out of the click event.
    ''' </summary>
    Private Sub btnRefresh_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.ButtonClick
        Try
            Dim SD As New ServerDate
            SD.GetServerDateTime()

        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' TBS_Pemindahan_Saldo is always attached as a child, like its KRK counterpart.
    ''' </summary>
    Private Sub mnuTBS_Pindah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTBS_Pindah.Click
        With TBS_Pemindahan_Saldo
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Proses_Jurnal and the setup forms below open as children unconditionally.
    ''' </summary>
    Private Sub ProsesJurnalHarianToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProsesJurnalHarianToolStripMenuItem.Click
        With Proses_Jurnal
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SetupKlasifikasiKreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetupKlasifikasi.Click
        With Klasifikasi
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TabelPerhitunganTabunganBerjangkaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCALDATROTabel.Click
        With CALDATRO_Tabel
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub KreditLunasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KreditLunasToolStripMenuItem.Click
        With PB_Lunas
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Proses_Komparatif opens as a child window regardless of Mode.
    ''' </summary>
    Private Sub ProsesLaporanKomparatifToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProsesLaporanKomparatifToolStripMenuItem.Click
        With Proses_Komparatif
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' SMS_Blast opens as a child window regardless of Mode.
    ''' </summary>
    Private Sub SMSBlastToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SMSBlastToolStripMenuItem.Click
        With SMS_Blast
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' After a Yes, PB_Angsuran_List is shown, refreshed and then asked to print per wilayah.
    ''' Because PerformClick runs handlers synchronously, the print handler runs after the refresh
    ''' handler.
    ''' </summary>
    Private Sub PerWilayahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerWilayahToolStripMenuItem.Click
        Msg = MsgBox("Laporan Penerimaan Angsuran Dapat Dicetak Pada Daftar Transaksi Penerimaan Angsuran. Apakah Anda akan membukanya sekarang?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            With PB_Angsuran_List
                If Mode <> "Basic" Then .MdiParent = Me
                .Show()
                .btnRefresh.PerformClick()
                .mnuPrintWilayah.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' PB_Realisasi follows the Mode-dependent attach rule.
    ''' </summary>
    Private Sub mnuLPB_Realisasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLPB_Realisasi.Click
        With PB_Realisasi
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Uses the same prompt as ToolStripMenuItem26 but clicks mnuPrintWilayah on
    ''' KRK_Transaksi_List. Unlike the angsuran entry, it clicks no refresh first.
    ''' </summary>
    Private Sub ToolStripMenuItem32_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem32.Click
        Msg = MsgBox("Laporan Transaksi Dapat Dicetak Pada Transaksi Rekening Koran. Apakah Anda akan membukanya sekarang?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            With KRK_Transaksi_List
                If Mode <> "Basic" Then .MdiParent = Me
                .Show()
                .mnuPrintWilayah.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' On Yes, shows TBS_Transaksi_List and clicks btnPrint directly, with no refresh and no Focus.
    ''' </summary>
    Private Sub PerWilayahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerWilayahToolStripMenuItem1.Click
        Msg = MsgBox("Laporan Transaksi Tabungan Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            With TBS_Transaksi_List
                If Mode <> "Basic" Then .MdiParent = Me
                .Show()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the previous entry, applied to CALDATRO_Transaksi_List.
    ''' </summary>
    Private Sub PerWilayahToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerWilayahToolStripMenuItem2.Click
        Msg = MsgBox("Laporan Transaksi Tabungan Berjangka Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            With CALDATRO_Transaksi_List
                If Mode <> "Basic" Then .MdiParent = Me
                .Show()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Source is set after the Mode check but before Show, so the per-collector form has "Transaksi
    ''' Tabungan Kolektif" when it is displayed.
    ''' </summary>
    Private Sub KolektifPerKolektorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KolektifPerKolektorToolStripMenuItem.Click
        With TBS_Transaksi_Per_Kolektor
            If Mode <> "Basic" Then .MdiParent = Me
            .Source = "Transaksi Tabungan Kolektif"
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The three BS master and transaction entries always attach their forms as children.
    ''' </summary>
    Private Sub MasterDataSampahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterDataSampahToolStripMenuItem.Click
        With BS_Sampah
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub MasterDataTabunganSampahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasterDataTabunganSampahToolStripMenuItem.Click
        With BS_Nasabah_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BankSampahmnuTransaksi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankSampahmnuTransaksi.Click
        With BS_Transaksi_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The BS list report uses the Mode-dependent Reports_General sequence with the "BS Daftar
    ''' Nasabah" key.
    ''' </summary>
    Private Sub DaftarNasabahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaftarNasabahToolStripMenuItem.Click
        ReportType = "BS Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

End Class
