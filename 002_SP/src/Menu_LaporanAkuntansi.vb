''' <summary>
''' A navigation form for the accounting reports. It keeps three large buttons centred whenever the
''' window is resized, and each button opens the journal, ledger or financial report form inside
''' MDI_Parent unless Mode is "Basic". The menu handlers open other list and report forms. Several
''' of them set the shared ReportType before showing Reports_General or Reports_WithDate, and some
''' ask for confirmation, then press the opened form's own Refresh and Print buttons. Going back
''' hides this form and shows Menu_Utama, while the minimize link closes this form and minimizes
''' Menu_Utama.
''' </summary>
Public Class Menu_LaporanAkuntansi
    ''' <summary>
    ''' These hold the form's outer size and btnJUM's width. They are rewritten on each resize and
    ''' read only by the layout there.
    ''' </summary>
    Dim Main_Width, Main_Height, Control_Size As Integer
    Private Sub Menu_MasterData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' The back button takes the same saved colour as the form, so it blends into the
            ' background.
            .BackColor = My.Settings.FormColour
            .btnBack.BackColor = My.Settings.FormColour
        End With
    End Sub

    Private Sub Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Me.Size is the outer size including borders, so the row is centred on the whole window,
        ' not on the client area.
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        ' btnJUM's width serves as the size of all three buttons and also as their height offset,
        ' so the row is centred vertically as if the buttons were square.
        Control_Size = btnJUM.Size.Width
        ' The buttons sit in one row with 20 pixels between them. For an 800 by 600 form with
        ' 100-pixel buttons, btnBukuBesar lands at (350, 250), btnJUM at 350 - 100 - 20 = 230 and
        ' btnLaporanKeuangan at 400 + 20 = 420. The / operator yields Double values, which are
        ' rounded to Integer when each Point is built, with halves going to the nearest even
        ' number.
        btnJUM.Location = New Point(((Main_Width / 2) - (Control_Size / 2)) - Control_Size - 20, (Main_Height / 2) - (Control_Size / 2))
        btnBukuBesar.Location = New Point((Main_Width / 2) - (Control_Size / 2), (Main_Height / 2) - (Control_Size / 2))
        btnLaporanKeuangan.Location = New Point(((Main_Width / 2) + (Control_Size / 2)) + 20, (Main_Height / 2) - (Control_Size / 2))
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Hiding rather than closing keeps this form's instance and its state for later use.
        Me.Hide()
        Menu_Utama.Show()
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the designer controls that Load and Resize refer to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the journal form. Jurnal_Type is set before Show, so the value is in place when that
    ''' form loads, and it then becomes the window caption.
    ''' </summary>
    Private Sub btnKredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJUM.Click
        Jurnal_Type = "Jurnal Umum"
        With Jurnal_Umum
            ' In "Basic" mode the child opens as its own window; in any other mode it is hosted
            ' inside MDI_Parent. The next two handlers repeat the same rule.
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
            .Text = Jurnal_Type
        End With
    End Sub

    Private Sub btnTabungan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBukuBesar.Click
        With Buku_Besar
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnDeposito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaporanKeuangan.Click
        With Report_Accounting
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' The handlers from here on carry no Handles clause, so they run only if attached with
    ''' AddHandler. Unlike the three buttons, they make this form, not MDI_Parent, the MdiParent.
    ''' </summary>
    Private Sub DaftarNasabahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ReportType is assigned before Show, so Reports_General opens with this value. The same
        ' form is reused below with other ReportType values.
        ReportType = "PB Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub RealisasiKreditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With PB_Realisasi
            ' Status_Form is assigned before the form is shown, so the value is set when it loads.
            .Status_Form = "Realisasi"
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarNominatifToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "PB Daftar Nominatif"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SemuaNasabahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing opens unless the user answers Yes; Msg keeps the answer.
        Msg = MsgBox("Laporan Penerimaan Angsuran Dapat Dicetak Pada Daftar Transaksi Penerimaan Angsuran. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With PB_Angsuran_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                ' The form is shown first, then Refresh is pressed before Print, so printing
                ' follows whatever the list's refresh does.
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub PerNasabahToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With PB_Angsuran_Per_Nasabah
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub JatuhTempoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "PB Jatuh Tempo"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub TunggakanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "PB Tunggakan"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenarikanTabunganWajibToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Msg = MsgBox("Laporan Pembayaran Tabungan Wajib Dapat Dicetak Pada Daftar Transaksi Tabungan Wajib. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With TB_Header_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub BebanBungaBulananToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Msg = MsgBox("Laporan Beban Bunga Bulanan Dapat Dicetak Pada Transaksi Bunga Bulanan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            With TBS_Transaksi_List
                ' Status_Transaksi is set to "Bunga" before the form is shown and refreshed, so
                ' both steps run with that status.
                .Status_Transaksi = "Bunga"
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub DaftarNasabahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "TBS Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub SemuaNasabahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Msg = MsgBox("Laporan Transaksi Tabungan Dapat Dicetak Pada Transaksi Tabungan. Apakah Anda akan membukanya sekarang?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            ' Here Status_Transaksi is not assigned and Refresh is not pressed, so Print runs with
            ' whatever status and data the list last had.
            With TBS_Transaksi_List
                If Mode <> "Basic" Then
                    .MdiParent = Me
                End If
                .Show()
                .btnPrint.PerformClick()
            End With
        End If
    End Sub

    Private Sub PerNasabahToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TBS_Transaksi_Per_Nasabah
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub DaftarNasabahToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "TBJ Daftar Nasabah"
        With Reports_General
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub BebanBungaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TBJ_Auto_Bunga_List
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
            ' Print is pressed straight after Show, with no Refresh first.
            .btnPrint.PerformClick()
        End With
    End Sub

    Private Sub JatuhTempoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReportType = "TBJ JT"
        ' This report uses Reports_WithDate rather than Reports_General.
        With Reports_WithDate
            If Mode <> "Basic" Then
                .MdiParent = Me
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub lblMinimize_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        ' Unlike btnBack, this closes the form instead of hiding it, then minimizes Menu_Utama.
        Me.Close()
        Menu_Utama.WindowState = FormWindowState.Minimized
    End Sub
End Class
