' Handles events on the loan disbursement form. Enter keys move focus along a fixed chain of
' fields. Admin and mandatory savings amounts are turned into percentages of the loan. An account
' number or collector ID triggers a database lookup. Menu items open lookup and letter forms, or
' print the disbursement breakdown through Crystal Reports. Letter menu items pass their choice
' through the shared ReportType before showing Report_Adm. Layout menu items pass a report path
' through Sumber before calling Edit_layout. Printing reuses the shared cryRpt: it is closed,
' loaded, given parameters, logged in and then printed, in that order.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class PB_Nasabah
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The list opens with Status_Form "From PB". It becomes an MDI child only when Mode is not
    ''' "Basic"; in Basic mode it shows as a separate window.
    ''' </summary>
    Private Sub btnCariTBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariTBS.Click
        With TBS_Nasabah_List
            .Status_Form = "From PB"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Each of the four amount fields must hold a number, because CDbl raises an exception on empty
    ''' or non-numeric text and this handler catches nothing.
    ''' </summary>
    Private Sub RincianPenerimaanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RincianPenerimaanToolStripMenuItem.Click
        Pinjaman = CDbl(txtPinjaman.Text)
        Administrasi = CDbl(txtAdmIDR.Text)
        Materai = CDbl(txtMaterai.Text)
        Tabungan_Wajib = CDbl(txtTab_WajibIDR.Text)

        ' Net received is the loan minus three deductions. For example, 10,000,000 - 200,000 -
        ' 6,000 - 500,000 = 9,294,000, which Terbilang turns into words followed by " Rupiah".
        ' CLng rounds any fractional part before conversion.
        Penerimaan = Pinjaman - Administrasi - Materai - Tabungan_Wajib
        Bilangan = Terbilang(CLng(Penerimaan)) + " Rupiah"

        'Panggil Data Koperasi
        GET_System()

        'Panggil Formatting Report
        cryRpt.Close()
        ' Closing first releases whatever report the shared cryRpt held before, so the breakdown
        ' layout is loaded fresh each time.
        cryRpt.Load(Application.StartupPath & "\Report\rptPB_Rincian_Penerimaan.rpt")
        GET_PARAMETER()

        'Login Ke Database
        CrDBLogin()

        'Panggil Report
        CR.ReportSource = cryRpt
        ' Prints one uncollated copy directly, after the parameters and database login have been
        ' applied to the loaded report.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty account number does nothing. Otherwise the account check runs
            ' before the customer check.
            If txtNo_Rek.Text = "" Then Exit Sub
            CEK_Rekening()
            CEK_Nasabah()
        End If
    End Sub

    Private Sub txtAdmIDR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAdmIDR.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAdmIDR.Text = "" Then Exit Sub
            ' Shows the admin fee as a percent of the loan, e.g. 200,000 / 10,000,000 * 100 = 2,
            ' formatted as "2.00". A loan field of zero makes the decimal division throw, and
            ' empty text makes the conversion throw.
            txtAdm.Text = Format((Convert.ToDecimal(txtAdmIDR.Text) / Convert.ToDecimal(txtPinjaman.Text)) * 100, "###,##0.#0")
            txtMaterai.Select()
        End If
    End Sub

    Private Sub txtTab_WajibIDR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTab_WajibIDR.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtTab_WajibIDR.Text = "" Then Exit Sub
            ' Uses the same percent calculation as the admin fee, e.g. 500,000 on a 10,000,000
            ' loan gives "5.00". Focus then moves on to the collateral field.
            txtTab_Wajib.Text = Format((Convert.ToDecimal(txtTab_WajibIDR.Text) / Convert.ToDecimal(txtPinjaman.Text)) * 100, "###,##0.#0")
            txtJaminan.Select()
        End If
    End Sub

    Private Sub txtNotaris_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNotaris.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNotaris.Text = "" Then
                ' An empty entry is treated as zero so the format below always has a number to
                ' work with.
                txtNotaris.Text = 0
            End If
            ' The "###,##0" pattern drops decimals and adds thousands grouping, e.g. 1500000
            ' becomes "1,500,000" under a culture that uses commas.
            txtNotaris.Text = Format(CDec(txtNotaris.Text), "###,##0")
            txtAsuransi.Select()
        End If
    End Sub

    Private Sub txtAsuransi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAsuransi.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtAsuransi.Text = "" Then
                txtAsuransi.Text = 0
            End If
            ' Same zero default and grouping as the notary fee. Focus then goes to the mandatory
            ' savings percentage field.
            txtAsuransi.Text = Format(CDec(txtAsuransi.Text), "###,##0")
            txtTab_Wajib.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter walks the combo boxes in order from sector to allocation to group, and finally to the
    ''' save button.
    ''' </summary>
    Private Sub cboSektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboAlokasi.Select()
        End If
    End Sub

    Private Sub cboAlokasi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboAlokasi.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboKelompok.Select()
        End If
    End Sub

    Private Sub cboKelompok_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboKelompok.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnSimpan.Focus()
        End If
    End Sub

    Private Sub btnCariAdm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariAdm.Click
        ' Unlike the other lookups, this form is always an MDI child whatever the Mode. Source
        ' "Realisasi" is the value it receives.
        With Administrasi_Kredit
            .MdiParent = MDI_Parent
            .Source = "Realisasi"
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratPerjanjianPinjamanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPerjanjianPinjamanToolStripMenuItem.Click
        With Report_Adm
            ' ReportType has no leading dot, so it is assigned outside Report_Adm, as a variable
            ' the report form has to read for itself. The other letter menu items differ only in
            ' the string they put here.
            ReportType = "Perjanjian Kredit"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratPerjanjianPenyerahanJaminanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPerjanjianPenyerahanJaminanToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Perjanjian Jaminan"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnLayout_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLayout.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The layout menu appears only on a left click, at the point where the button was
            ' clicked.
            ContextLayout.Show(btnLayout, e.Location)
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Sumber holds the report file that Edit_layout opens. The three layout items choose
        ' cash-out, cash-in or the disbursement breakdown.
        Sumber = Application.StartupPath & "\Report\rptPB_Kas_Keluar.rpt"
        Edit_layout()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Sumber = Application.StartupPath & "\Report\rptPB_Kas_Masuk.rpt"
        Edit_layout()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Sumber = Application.StartupPath & "\Report\rptPB_Rincian_Penerimaan.rpt"
        Edit_layout()
    End Sub

    Private Sub SuratPengakuanHutangToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPengakuanHutangToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Pengakuan Hutang"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratKuasaMenjualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratKuasaMenjualToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Kuasa Menjual"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratPersetujuanDanKuasaMenjualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratPersetujuanDanKuasaMenjualToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Surat Persetujuan dan Kuasa Menjual"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratJaminanKuasaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratJaminanKuasaToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Surat Jaminan / Kuasa"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SyaratSyaratFEOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyaratSyaratFEOToolStripMenuItem.Click
        With Report_Adm
            ReportType = "FEO"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BuktiPenyerahanBarangJaminanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuktiPenyerahanBarangJaminanToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Bukti Serah Terima Jaminan"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SuratLainLainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuratLainLainToolStripMenuItem.Click
        With Report_Adm
            ReportType = "Lain-Lain"
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub cboJenis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboJenis.SelectedIndexChanged
        ' Only the "Harian Menetap" and "Harian" types label the term in days. Every other type,
        ' including an empty selection, labels it in months.
        If cboJenis.Text = "Harian Menetap" Or cboJenis.Text = "Harian" Then
            lblJW.Text = "Hari"
        Else
            lblJW.Text = "Bulan"
        End If
    End Sub

    Private Sub btnCariKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCariKolektor.Click
        ' The collector search opens with Status "PB Nasabah" and follows the same Mode rule as
        ' the customer list. Its search box is focused so the user can type at once.
        With Find_Kolektor
            .Status = "PB Nasabah"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .txtCari.Select()
        End With
    End Sub

    Sub CEK_Kolektor()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.Clear()
            ' The collector ID is passed as a parameter rather than joined into the SQL text.
            .Parameters.AddWithValue("@Kolektor", txtKolektor.Text)
            .CommandText = "Select * From TBS_Kolektor Where ID_Kolektor=@Kolektor"
        End With
        Try
            Reader = CMD.ExecuteReader
            ' Only the first matching row is used. Its Nama fills the name field; with no match
            ' the name field keeps its old text.
            If Reader.Read Then
                txtNamaKolektor.Text = Reader!Nama
            Else
                MsgBox("Kolektor Tidak Ditemukan", MsgBoxStyle.Critical)
            End If
        Catch ex As Exception
            ' Any database or conversion error is shown as a message instead of being raised to
            ' the caller.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub txtKolektor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKolektor.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' There is no empty-text check here, so an empty ID is still queried and normally ends
            ' in the not-found message.
            CEK_Kolektor()
        End If
    End Sub
End Class
