' A menu form whose four buttons each open the one List_Transaksi form for a transaction type
' code: BKM, BKK, MUT or JUM. Each of these handlers sets the global List_Type, attaches the list
' to MDI_Parent unless Mode is "Basic", shows it, sets its caption and clicks its refresh button.
' The resize handler places the four buttons in two rows and two columns around the centre of the
' form. The other handlers have no Handles clause and open other list or entry forms when they are
' called. The savings-interest handler first queries TBS_Transaksi to choose between a list form
' and an entry form.
Imports System.Data.SqlClient
Public Class Menu_TransaksiAkuntansi
    Dim Main_Width As Integer
    Dim Main_Height As Integer
    Dim Control_Size As Integer

    Private Sub Menu_MasterData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        btnBack.BackColor = My.Settings.FormColour
    End Sub
    Private Sub Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        ' btnBKM's width is used for both horizontal and vertical offsets, so the layout expects
        ' square buttons that all share this width.
        Control_Size = btnBKM.Size.Width

        ' For a 800x600 form with 100-wide buttons, btnBKM lands at (230,130) and btnBKK at
        ' (470,130), leaving a 140 gap between the columns. The second row starts at y=250, so
        ' that row is centred on the form's vertical middle.
        btnBKM.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnBKK.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnMUT.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 - Control_Size / 2)
        btnJUM.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 - Control_Size / 2)
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Hiding keeps this menu's instance and its state for the next time it is shown from
        ' Menu_Utama.
        Me.Hide()
        Menu_Utama.Show()
    End Sub

    Private Sub btnNasabah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBKM.Click
        ' List_Type is set before the list is shown, so the caption built below shows the new
        ' code.
        List_Type = "BKM"
        With List_Transaksi
            ' The list becomes a child of MDI_Parent only outside "Basic" mode.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            ' One List_Transaksi instance serves all four codes, so its refresh is run on each
            ' open after the type and caption change.
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub btnKredit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With PB_Nasabah_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpanan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBKK.Click
        List_Type = "BKK"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub MnuTabungan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TBS_Transaksi_List
            ' Here this menu form, not MDI_Parent, becomes the MDI parent.
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub mnuDeposito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Checker As New SqlCommand
        With Checker
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM TBS_Transaksi WHERE Keterangan=@Keterangan"
            ' The description is matched exactly against today's month formatted as "MMM yy". Any
            ' existing row carrying that text blocks a second interest entry for the month.
            .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan Bulan " & Format(Date.Today.Date, "MMM yy"))
            Try
                Reader = .ExecuteReader
                ' HasRows is read before the shared Reader is closed, and the reader is closed
                ' before any other form is opened.
                Dim Ada As Boolean = Reader.HasRows
                Reader.Close()
                If Ada Then
                    MsgBox("Transaksi Bunga Tabungan Bulan " & Format(Date.Today.Date, "MMM yy") & " Sudah Ada.", MsgBoxStyle.Exclamation)

                    With TBS_Transaksi_List
                        ' Status_Transaksi is set before Show so the list opens in interest mode.
                        .Status_Transaksi = "Bunga"
                        If Mode <> "Basic" Then .MdiParent = Me
                        .Show()
                        .Focus()
                        .btnRefresh.PerformClick()
                    End With
                Else
                    With TBS_Bunga_Auto
                        If Mode <> "Basic" Then .MdiParent = Me
                        ' For a new interest entry, Save is enabled and Cancel is disabled.
                        .btnSimpan.Enabled = True
                        .btnCancel.Enabled = False
                        .Show()
                        .Focus()
                    End With
                End If
            Catch ex As Exception
                ' A failure in the query or in opening either form is only reported; no form is
                ' shown from the failing step onwards.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    Private Sub btnLaporan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMUT.Click
        List_Type = "MUT"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub btnLaporanAkuntansi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Users
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJUM.Click
        List_Type = "JUM"
        With List_Transaksi
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
            .Text = "Transaksi " & List_Type & ""
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub mnuAngsuran_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With PB_Angsuran_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuTabunganWajib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TB_Header_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PenyesuaianDataNasabahLamaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With PB_Penyesuaian_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuPenarikanDeposito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TBJ_Transaksi_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    Private Sub mnuBungaDeposito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TBJ_Nasabah_List
            ' The "From Menu" status is set before the deposit list is shown and before its
            ' interest button is clicked.
            .Status_Transaksi = "From Menu"
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
            .btnTarikBunga.PerformClick()
        End With
    End Sub

    Private Sub mnuDaftarBungaDeposito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With TBJ_Auto_Bunga_List
            If Mode <> "Basic" Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub lblMinimize_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        ' Closing this menu, unlike Back, ends it rather than hiding it, and then the main menu is
        ' minimised.
        Me.Close()
        Menu_Utama.WindowState = FormWindowState.Minimized
    End Sub
End Class
