' Opens the report and setup windows of the MDI_Parent main menu, each handler either showing a
' form or exporting one report to Excel. The handlers share one pattern: take the form's default
' instance, set `MdiParent = Me` where needed, then call `Show` and `Focus`. Where a handler
' checks `Mode`, the form becomes an MDI child only when `Mode` is not "Basic"; otherwise it opens
' as a separate top-level window. Report entries store a value in the shared `ReportType` (or in a
' form property) before `Show`, so one form can serve many menu items. Some entries first ask the
' user, then press buttons on a list form through `PerformClick`.
Imports System.Data.SqlClient
Imports System.IO
Imports SP.KoneksiSQL
Imports SP.Module_Report

Partial Public Class MDI_Parent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks before opening the savings transaction list, because this report is printed from that
    ''' form. On Yes it shows the list and clicks its print button; on No nothing is opened.
    ''' </summary>
    Private Sub TransaksiToolStripMenuItem1_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransaksiToolStripMenuItem1.Click
        Msg = MsgBox("Laporan Transaksi Tabungan Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            With BS_Transaksi_List
                ' In "Basic" mode the form is left without an MDI parent and opens as its own
                ' window; any other `Mode` value makes it a child of this form.
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                ' `PerformClick` runs the print button's Click handler right after `Show`, as if
                ' the user had pressed it.
                .btnPrint.PerformClick()
            End With
        Else
            Exit Sub
        End If
    End Sub
    Private Sub TransaksiPerNasabahToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransaksiPerNasabahToolStripMenuItem.Click
        With BS_Transaksi_Per_Nasabah
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    ''' <summary>
    ''' This form and the ones below that skip the `Mode` check always open as MDI children,
    ''' whatever the mode.
    ''' </summary>
    Private Sub mnuTBJPerubahan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTBJPerubahan.Click
        With TBJ_Perubahan_Bunga
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub KlasifikasiKreditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KlasifikasiKreditToolStripMenuItem.Click
        With Periodic_Daftar_Nasabah
            ' `Status_Form` is set before `Show`, so the form already holds "Klasifikasi" when it
            ' opens.
            .Status_Form = "Klasifikasi"
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub DaftarInternetBankingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaftarInternetBankingToolStripMenuItem.Click
        With Internet_Banking
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub RekapTransaksiKolektifToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RekapTransaksiKolektifToolStripMenuItem.Click
        With TBS_Transaksi_Per_Kolektor
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            ' `Source` is set before `Show`, so the form already holds this label when it opens.
            .Source = "Rekap Tabungan Kolektif"
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub mnuJenisTBS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuJenisTBS.Click
        With TBS_Jenis
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub mnuSetupSandiNeraca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetupSandiNeraca.Click
        With Sandi_Neraca
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub mnuSetupSandiRL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSetupSandiRL.Click
        With Sandi_RL
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub mnuKelompok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKelompok.Click
        With PB_Kelompok
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub ToolStripMenuItem34_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click
        ' `ReportType` is the only thing that sets this entry apart from the other Reports_General
        ' entries; it is written before `Show`. Because one default instance is reused, the value
        ' left behind is always the one from the last menu item clicked.
        ReportType = "PB Daftar Nasabah Kelompok Rekap"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub ToolStripMenuItem35_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem35.Click
        ' Same as the entry above, but with the non-recap report name.
        ReportType = "PB Daftar Nasabah Kelompok"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub AutoDebetToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoDebetToolStripMenuItem.Click
        With CALDATRO_AutoDebet
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub InstallTelegramBOTToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InstallTelegramBOTToolStripMenuItem.Click
        Try
            ' Runs the installer from a Telegram subfolder of the application's startup folder.
            ' The empty Catch swallows any failure, such as a missing setup.exe, so the user sees
            ' nothing.
            Process.Start(Application.StartupPath & "\Telegram\setup.exe", "")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PPOBToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PPOBToolStripMenuItem.Click
        With MoPul
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub TabunganBaruToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabunganBaruToolStripMenuItem.Click
        With TBS_Baru
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub mnuKolektor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuKolektor.Click
        With Kolektors
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub PenarikanTabunganWajibToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PenarikanTabunganWajibToolStripMenuItem.Click
        ' Same prompt-then-open flow as the savings transaction entry, here for the mandatory
        ' savings header list.
        Msg = MsgBox("Laporan Pembayaran Tabungan Wajib Dapat Dicetak Pada Daftar Transaksi Tabungan Wajib. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            With TB_Header_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                ' Refresh is clicked before print, so the print click runs after the refresh
                ' handler has finished on the same form.
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        Else
            Exit Sub
        End If
    End Sub
    Private Sub DaftarSaldoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaftarSaldoToolStripMenuItem.Click
        ' This entry and the sort entries below differ only in the `ReportType` string they pass.
        ' "PB" and "TBS" pick the product, and the "By Saldo" suffix picks the balance-sorted
        ' version.
        ReportType = "PB Tabungan Wajib"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub SortByNoRekeningToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByNoRekeningToolStripMenuItem.Click
        ' Sort by account number: this is the plain "PB Daftar Nasabah" value, with no suffix.
        ReportType = "PB Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub SortBySaldoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortBySaldoToolStripMenuItem.Click
        ReportType = "PB Daftar Nasabah By Saldo"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub SortByNoRekeningToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortByNoRekeningToolStripMenuItem1.Click
        ' Same as the two entries above, for the TBS product.
        ReportType = "TBS Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub SortBySaldoToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SortBySaldoToolStripMenuItem1.Click
        ReportType = "TBS Daftar Nasabah By Saldo"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub NasabahUlangTahunToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NasabahUlangTahunToolStripMenuItem.Click
        With Nasabah_List_Ultah
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub RekapPerKolektorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RekapPerKolektorToolStripMenuItem.Click
        ' Collector recap: after refreshing the installment receipt list, it triggers that form's
        ' recap-per-collector menu item instead of a print button.
        Msg = MsgBox("Laporan Penerimaan Angsuran Dapat Dicetak Pada Daftar Transaksi Penerimaan Angsuran. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            With PB_Angsuran_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnRefresh.PerformClick()
                .mnuRekapKolektor.PerformClick()
            End With
        Else
            Exit Sub
        End If
    End Sub
    Private Sub DetailPerKolektorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailPerKolektorToolStripMenuItem.Click
        ' Uses the same prompt and refresh as the recap entry. The only difference is the menu
        ' item triggered afterwards, which gives the per-collector detail.
        Msg = MsgBox("Laporan Penerimaan Angsuran Dapat Dicetak Pada Daftar Transaksi Penerimaan Angsuran. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            With PB_Angsuran_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnRefresh.PerformClick()
                .mnuDetailKolektor.PerformClick()
            End With
        Else
            Exit Sub
        End If
    End Sub
    Private Sub ToolStripMenuItem39_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem39.Click
        ' Arrears by collector, through the shared Reports_General form.
        ReportType = "PB Tunggakan By Kolektor"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub CrystalReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CrystalReportToolStripMenuItem.Click
        ' Crystal Report version of the billing and payment report; ExcelToolStripMenuItem below
        ' exports the same subject to a file instead.
        ReportType = "PB Tagihan dan Pembayaran"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub ExcelToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExcelToolStripMenuItem.Click
        Dim fbd As New FolderBrowserDialog
        ' If the user cancels the folder dialog, the handler does nothing: no query runs and no
        ' file is written.
        Dim result As DialogResult = fbd.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            Dim filepath As String = fbd.SelectedPath

            ' The wait cursor is set before the query and reset after the Try block. It therefore
            ' returns to default both after success and after an error message.
            Cursor = Cursors.WaitCursor
            Try
                ' `DTCreate` fills `Tb1` with the result of the SQL text read from the file.
                Dim Tb1 As New DataTable
                ' SQLFile is concatenated directly with the file name, so it must already end with a
                ' path separator. This query runs inside the Try block, so a missing or failing SQL
                ' file is caught by the handler below.
                DTCreate(File.ReadAllText(SQLFile & "Piutang_B_Tunggakan_Bayar.sql"), Tb1)

                Dim DS As New DataSet
                ' The table is wrapped in a new DataSet because `WriteXLSFile` takes a DataSet.
                ' "Tagihan" is passed with it as a third argument.
                DS.Tables.Add(Tb1)
                ' The file name is fixed, joined to the chosen folder with a forward slash, which
                ' Windows paths accept. Exporting twice to the same folder targets the same file.
                WriteXLSFile(filepath & "/Laporan Tagihan Dan Pembayaran.xls", DS, "Tagihan")
            Catch ex As Exception
                ' Any error from reading the SQL file, running the query or writing the workbook
                ' ends up here and is shown as a critical message box.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
            Cursor = Cursors.Default
        End If
    End Sub
    Private Sub DaftarAktivaTetapToolStripMenuItem_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles DaftarAktivaTetapToolStripMenuItem.Click
        ' Fixed asset list, always opened as an MDI child.
        With Aktiva_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub LogAktifitasMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogAktifitasMenuItem.Click
        ' Activity log list, always opened as an MDI child.
        With Log_List
            .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub
End Class
