''' <summary>
''' A menu form for transaction screens that lays out four buttons in a centred grid whenever the
''' form is resized, each button dropping down its own context menu below it. Most menu items show a
''' list form, making it a child of MDI_Parent unless the shared Mode is "Basic", and some also set
''' a status field or click one of its buttons. The savings-interest item looks up this month's
''' interest transaction and, depending on whether it exists, opens either the transaction list or
''' the automatic interest form. The month-end share item asks for confirmation, sets the shared
''' Tahun and Bulan, and then runs four Menu_Utama procedures in a fixed order.
''' </summary>
Public Class Menu_Transaksi
    ''' <summary>
    ''' These are recalculated on every resize. Control_Size comes from the width of one button and
    ''' is used for both the horizontal and the vertical offsets.
    ''' </summary>
    Dim Main_Width, Main_Height, Control_Size As Integer

    Private Sub Menu_MasterData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        btnBack.BackColor = My.Settings.FormColour
        ' When the Data_Awal setting is "Locked", the menu item for adjusting old data is hidden
        ' for as long as this form instance exists.
        If My.Settings.Data_Awal = "Locked" Then
            mnuPenyesuaianDataLama.Visible = False
        End If
    End Sub

    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        Control_Size = btnTransaksiKredit.Size.Width
        ' "/" yields a Double, and each coordinate is converted to Integer for Point. For example,
        ' with an 800x600 form and 100-wide buttons, this button lands at (400-50-100-20,
        ' 300-50-100-20) = (230, 130), Tabungan at x = 470, and Deposito at y = 250.
        btnTransaksiKredit.Location = New Point((Main_Width / 2) - (Control_Size / 2) - Control_Size - 20, (Main_Height / 2) - (Control_Size / 2) - Control_Size - 20)
        btnTransaksiTabungan.Location = New Point((Main_Width / 2) + (Control_Size / 2) + 20, (Main_Height / 2) - (Control_Size / 2) - Control_Size - 20)
        btnTransaksiDeposito.Location = New Point((Main_Width / 2) - (Control_Size / 2) - Control_Size - 20, (Main_Height / 2) - (Control_Size / 2))
        btnSimpananAnggota.Location = New Point((Main_Width / 2) + (Control_Size / 2) + 20, (Main_Height / 2) - (Control_Size / 2))
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' The form is hidden rather than closed, so its instance and state stay alive for the next
        ' Show.
        Me.Hide()
        Menu_Utama.Show()
    End Sub

    Private Sub btnNasabah_Click(sender As Object, e As EventArgs) Handles btnTransaksiKredit.Click
        ' The point is relative to the button, so the menu opens just below the button's
        ' bottom-left corner.
        Context_Kredit.Show(btnTransaksiKredit, New Point(0, btnTransaksiKredit.Height))
    End Sub

    Private Sub btnKredit_Click(sender As Object, e As EventArgs)
        With PB_Nasabah_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpanan_Click(sender As Object, e As EventArgs) Handles btnTransaksiTabungan.Click
        Context_Tabungan.Show(btnTransaksiTabungan, New Point(0, btnTransaksiTabungan.Height))
    End Sub

    Private Sub MnuTabungan_Click(sender As Object, e As EventArgs) Handles mnuTransaksiTabungan.Click
        With TBS_Transaksi_List
            ' In Basic mode the list opens as its own window. Otherwise it becomes a child of
            ' MDI_Parent.
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            ' Clicking the refresh button programmatically makes the list reload each time it is
            ' opened from here.
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' This handles the savings-interest menu item. The description it searches for is built from
    ''' today's abbreviated month and two-digit year, so its text follows the current culture.
    ''' </summary>
    Private Sub mnuDeposito_Click(sender As Object, e As EventArgs) Handles mnuBungaTabungan.Click

        Dim TbsCmd As New SqlClient.SqlCommand
        With TbsCmd
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Transaksi WHERE Keterangan=@Keterangan"
            .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan Bulan " & Format(Date.Today.Date, "MMM yy"))
            Try
                ' Only HasRows is needed, so the shared Reader is closed at once, before any form
                ' is opened.
                Reader = .ExecuteReader
                Dim Ada As Boolean = Reader.HasRows
                Reader.Close()
                If Ada Then
                    MsgBox("Transaksi Bunga Tabungan Bulan " & Format(Date.Today.Date, "MMM yy") & " Sudah Ada.", MsgBoxStyle.Exclamation)
                    With TBS_Transaksi_List
                        ' The status is set before Show, so the list is already marked "Bunga"
                        ' when it is shown and refreshed.
                        .Status_Transaksi = "Bunga"
                        If Not Mode = "Basic" Then .MdiParent = MDI_Parent
                        .Show()
                        .Focus()
                        .btnRefresh.PerformClick()
                    End With
                Else
                    With TBS_Bunga_Auto
                        If Not Mode = "Basic" Then .MdiParent = MDI_Parent
                        ' The automatic interest form opens ready for a new entry, with save
                        ' enabled and cancel disabled.
                        .btnSimpan.Enabled = True
                        .btnCancel.Enabled = False
                        .Show()
                        .Focus()
                    End With
                End If
            Catch ex As Exception
                ' Any failure in the query or in opening a form ends up here. Only the message is
                ' shown.
                MsgBox(ex.Message, MsgBoxStyle.Critical)

            End Try

        End With

    End Sub

    Private Sub btnLaporan_Click(sender As Object, e As EventArgs) Handles btnTransaksiDeposito.Click
        Context_Deposito.Show(btnTransaksiDeposito, New Point(0, btnTransaksiDeposito.Height))
    End Sub

    Private Sub btnLaporanAkuntansi_Click(sender As Object, e As EventArgs)
        With Users
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTools_Click(sender As Object, e As EventArgs) Handles btnSimpananAnggota.Click
        Context_Anggota.Show(btnSimpananAnggota, New Point(0, btnSimpananAnggota.Height))
    End Sub

    Private Sub mnuAngsuran_Click(sender As Object, e As EventArgs) Handles mnuAngsuran.Click
        With PB_Angsuran_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuTabunganWajib_Click(sender As Object, e As EventArgs) Handles mnuTabunganWajib.Click
        With TB_Header_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenyesuaianDataNasabahLamaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuPenyesuaianDataLama.Click
        With PB_Penyesuaian_List
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuPenarikanDeposito_Click(sender As Object, e As EventArgs) Handles mnuPenarikanDeposito.Click
        With TBJ_Transaksi_List
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub mnuBungaDeposito_Click(sender As Object, e As EventArgs) Handles mnuBungaDeposito.Click
        With TBJ_Nasabah_List
            .Status_Transaksi = "From Menu"
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            ' The list is opened with the "From Menu" status, and its interest-withdrawal button
            ' is then clicked straight away.
            .btnTarikBunga.PerformClick()
        End With
    End Sub

    Private Sub mnuDaftarBungaDeposito_Click(sender As Object, e As EventArgs) Handles mnuDaftarBungaDeposito.Click
        With TBJ_Auto_Bunga_List
            If Not Mode = "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub lblMinimize_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        ' This form is closed, not hidden, and the main menu window is minimized afterwards.
        Me.Close()
        Menu_Utama.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles mnuBulanSaham.Click
        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        ' A value of 6 is the Yes result of a YesNo message box, so any other answer leaves the
        ' data untouched.
        If Msg = 6 Then
            With Menu_Utama
                ' Tahun and Bulan are shared values read by the procedures below, for example "07"
                ' for the seventh month.
                Tahun = Format(DateTime.Today, "yyyy")
                Bulan = Format(DateTime.Today, "MM")
                .DELETE_Saham_Bulanan()
                .PROSES_Bulan_Saham()
                .DELETE_Jasa_Tahunan()
                .COPY_Jasa_Tahunan()
            End With
        End If

    End Sub
End Class
