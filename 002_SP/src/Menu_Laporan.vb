''' <summary>
''' Report menu that lays out four category buttons (Kredit, Tabungan, Deposito, Anggota) around the
''' form's centre and opens a context menu under whichever one is clicked. Each menu item then opens
''' a report or list form. Many items share one report form, Reports_General or Reports_WithDate,
''' and tell it apart only by the global ReportType, which is assigned before the form is shown. In
''' any Mode other than "Basic", each opened form becomes an MDI child of MDI_Parent. Some items
''' first ask a Yes/No question, then open a list form and press its Refresh and Print buttons in
''' code.
''' </summary>
Public Class Menu_Laporan
    ''' <summary>
    ''' Cache of the last measured form size and button width. All four buttons are positioned using
    ''' btnKredit's width, for both the horizontal and the vertical step.
    ''' </summary>
    Dim Main_Width As Integer, Main_Height As Integer, Control_Size As Integer

    Private Sub Menu_MasterData_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The form background and the back button both take their colour from the user setting, so
        ' the button blends into the form.
        Me.BackColor = My.Settings.FormColour
        btnBack.BackColor = My.Settings.FormColour
    End Sub

    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        ' Worked example: for an 800x600 form with Control_Size 100, btnKredit goes to (230,130),
        ' btnTabungan to (470,130), btnDeposito to (230,250) and btnAnggota to (470,250). That
        ' makes a 2x2 grid with a 140 pixel horizontal gap and a 20 pixel vertical gap. The /
        ' operator yields Double, and each sum is converted to Integer when it is passed to Point.
        Control_Size = btnKredit.Size.Width
        btnKredit.Location = New Point((Main_Width / 2) - (Control_Size / 2) - Control_Size - 20, (Main_Height / 2) - (Control_Size / 2) - Control_Size - 20)
        btnTabungan.Location = New Point((Main_Width / 2) + (Control_Size / 2) + 20, (Main_Height / 2) - (Control_Size / 2) - Control_Size - 20)
        btnDeposito.Location = New Point((Main_Width / 2) - (Control_Size / 2) - Control_Size - 20, (Main_Height / 2) - (Control_Size / 2))
        btnAnggota.Location = New Point((Main_Width / 2) + (Control_Size / 2) + 20, (Main_Height / 2) - (Control_Size / 2))
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Hide rather than Close, so this form instance and its state remain available when the
        ' main menu shows it again.
        Me.Hide()
        Menu_Utama.Show()
    End Sub

    Private Sub btnKredit_Click(sender As Object, e As EventArgs) Handles btnKredit.Click
        ' The point is relative to the button, so the menu opens just below the button's
        ' bottom-left corner.
        Context_Kredit.Show(btnKredit, New Point(0, btnKredit.Height))
    End Sub

    Private Sub btnTabungan_Click(sender As Object, e As EventArgs) Handles btnTabungan.Click
        Context_Tabungan.Show(btnTabungan, New Point(0, btnTabungan.Height))
    End Sub

    Private Sub btnDeposito_Click(sender As Object, e As EventArgs) Handles btnDeposito.Click
        Context_Deposito.Show(btnDeposito, New Point(0, btnDeposito.Height))
    End Sub

    Private Sub DaftarNasabahToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaftarNasabahToolStripMenuItem.Click
        ' Reports_General serves many menu items. Assigning this string is the only thing that
        ' separates this item from the other Reports_General items below.
        ReportType = "PB Daftar Nasabah"
        With Reports_General
            ' In "Basic" mode the report opens as a top-level window. Otherwise it is parented
            ' inside MDI_Parent before being shown.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub RealisasiKreditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RealisasiKreditToolStripMenuItem.Click
        With PB_Realisasi
            ' PB_Realisasi is told which mode to run in before Show, so the value is already set
            ' when the form loads.
            .Status_Form = "Realisasi"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarNominatifToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaftarNominatifToolStripMenuItem.Click
        ReportType = "PB Daftar Nominatif"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SemuaNasabahToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SemuaNasabahToolStripMenuItem.Click
        ' Answering No leaves everything closed. Only Yes opens the instalment list.
        Msg = MsgBox("Laporan Penerimaan Angsuran Dapat Dicetak Pada Daftar Transaksi Penerimaan Angsuran. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            With PB_Angsuran_List
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                ' The buttons are clicked after Show, so the form's Load has already run. Refresh
                ' comes before Print, so printing works on the list as just reloaded.
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub PerNasabahToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerNasabahToolStripMenuItem.Click
        With PB_Angsuran_Per_Nasabah
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub JatuhTempoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JatuhTempoToolStripMenuItem.Click
        ReportType = "PB Jatuh Tempo"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TunggakanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TunggakanToolStripMenuItem.Click
        ReportType = "PB Tunggakan"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenarikanTabunganWajibToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PenarikanTabunganWajibToolStripMenuItem1.Click
        ' Same prompt-then-print pattern as the instalment list, applied to the mandatory-savings
        ' transaction list.
        Msg = MsgBox("Laporan Pembayaran Tabungan Wajib Dapat Dicetak Pada Daftar Transaksi Tabungan Wajib. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            With TB_Header_List
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub BebanBungaBulananToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BebanBungaBulananToolStripMenuItem.Click
        Msg = MsgBox("Laporan Beban Bunga Bulanan Dapat Dicetak Pada Transaksi Bunga Bulanan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            With TBS_Transaksi_List
                ' Status_Transaksi is set before Show. The Tabungan "Semua Nasabah" item below
                ' opens this same form without setting it, so that path leaves the value as it
                ' already stands.
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub DaftarNasabahToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DaftarNasabahToolStripMenuItem1.Click
        ReportType = "TBS Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SemuaNasabahToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SemuaNasabahToolStripMenuItem1.Click
        ' Prompts, then opens the savings transaction list and triggers Print directly, without
        ' the Refresh click used by the other prompt handlers.
        Msg = MsgBox("Laporan Transaksi Tabungan Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            With TBS_Transaksi_List
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub PerNasabahToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PerNasabahToolStripMenuItem1.Click
        With TBS_Transaksi_Per_Nasabah
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarNasabahToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DaftarNasabahToolStripMenuItem2.Click
        ReportType = "TBJ Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BebanBungaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BebanBungaToolStripMenuItem.Click
        ' Unlike the prompt handlers, this item opens the interest list and starts printing at
        ' once, with no confirmation.
        With TBJ_Auto_Bunga_List
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .btnPrint.PerformClick()
        End With
    End Sub

    Private Sub JatuhTempoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles JatuhTempoToolStripMenuItem1.Click
        ' Deposit due-date report goes through Reports_WithDate, the report form that has a date
        ' range, rather than Reports_General.
        ReportType = "TBJ JT"
        With Reports_WithDate
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub lblMinimize_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        ' Close, not Hide. With a default form instance this disposes the menu, so the next
        ' reference to Menu_Laporan builds a fresh one. The main menu is then minimised.
        Me.Close()
        Menu_Utama.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub KlasifikasiKreditSumariesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KlasifikasiKreditSumariesToolStripMenuItem.Click
        ReportType = "PB Kaslifikasi Sumaries"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub KlasifikasiKreditDetailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KlasifikasiKreditDetailToolStripMenuItem.Click
        ReportType = "PB Kaslifikasi Detail"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerUserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerUserToolStripMenuItem.Click
        ' Per-user instalment report. It opens with the standard MDI handling and no ReportType,
        ' since it is a dedicated form.
        With PB_Angsuran_Per_User
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PerUserToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PerUserToolStripMenuItem1.Click
        With TBS_Transaksi_Per_User
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarAnggotaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaftarAnggotaToolStripMenuItem.Click
        ReportType = "Daftar Anggota"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SimpananAnggotaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimpananAnggotaToolStripMenuItem.Click
        ReportType = "Simpanan Anggota"
        ' Member savings report: the range is preset and Preview is pressed in code, so the report
        ' appears without further input.
        With Reports_WithDate
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            ' The range runs from the first day of the current month to today; for example, on the
            ' 15th it covers the 1st to the 15th. It is set before Show, so the Preview click
            ' reads these values.
            .dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
            .dtSampai.Value = Date.Today.Date
            .Show()
            .Focus()
            .btnPreview.PerformClick()
        End With
    End Sub

    Private Sub btnAnggota_Click(sender As Object, e As EventArgs) Handles btnAnggota.Click
        Context_Anggota.Show(btnAnggota, New Point(0, btnAnggota.Height))
    End Sub

    Private Sub PerKolektorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PerKolektorToolStripMenuItem.Click
        With TBS_Transaksi_Per_Kolektor
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarNasabahPerKolektorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DaftarNasabahPerKolektorToolStripMenuItem.Click
        ' The user is told to pick a collector first. Find_Kolektor receives Status "Daftar
        ' Nasabah" before Show, so it knows which action the selection is for.
        MsgBox("Silahkan Pilih Kolektor", MsgBoxStyle.Information)
        With Find_Kolektor
            .Status = "Daftar Nasabah"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
