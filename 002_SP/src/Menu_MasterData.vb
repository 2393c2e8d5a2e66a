''' <summary>
''' Serves as a menu form whose six grid buttons open other forms through their default instances,
''' calling Show then Focus. Savings choices go through a context menu, and the btnPerusahaan entry
''' is refused while Status_Aktivasi equals "Uji Coba". The back and minimize links return control
''' to Menu_Utama.
''' </summary>
Public Class Menu_MasterData
    ''' <summary>
    ''' Control_Size is read from btnNasabah's width and used as both the width and the height of
    ''' every grid cell.
    ''' </summary>
    Dim Main_Width, Main_Height, Control_Size As Integer

    Private Sub Menu_MasterData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form and btnBack share the saved FormColour, so the back button blends into the
        ' background.
        Me.BackColor = My.Settings.FormColour
        Me.btnBack.BackColor = My.Settings.FormColour
    End Sub

    ''' <summary>
    ''' Lays out a 3-by-2 grid with 20-pixel gaps, centred horizontally, with the second row centred
    ''' vertically; for example, an 800x600 form with 100-pixel buttons gives columns at x 230, 350,
    ''' 470 and rows at y 130, 250.
    ''' </summary>
    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        Control_Size = Me.btnNasabah.Size.Width
        Me.btnNasabah.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        Me.btnKredit.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        Me.btnSimpanan.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        Me.btnAnggota.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size - 20, Main_Height / 2 - Control_Size / 2)
        Me.btnUser.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 - Control_Size / 2)
        Me.btnPerusahaan.Location = New Point(Main_Width / 2 + Control_Size / 2 + 20, Main_Height / 2 - Control_Size / 2)
    End Sub

#Region "Event Button"

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Hides rather than closes, so this instance stays alive while Menu_Utama comes back.
        Me.Hide()
        Menu_Utama.Show()
    End Sub

    Private Sub btnNasabah_Click(sender As Object, e As EventArgs) Handles btnNasabah.Click
        With Nasabah_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnKredit_Click(sender As Object, e As EventArgs) Handles btnKredit.Click
        With PB_Nasabah_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnSimpanan_Click(sender As Object, e As EventArgs) Handles btnSimpanan.Click
        ' Opens the menu just below the button's bottom-left corner; its items choose the savings
        ' or deposit list.
        Me.Context_Simpanan.Show(Me.btnSimpanan, New Point(0, Me.btnSimpanan.Height))
    End Sub

    Private Sub MnuTabungan_Click(sender As Object, e As EventArgs) Handles MnuTabungan.Click
        With TBS_Nasabah_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuDeposito_Click(sender As Object, e As EventArgs) Handles mnuDeposito.Click
        With TBJ_Nasabah_List
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnLaporanAkuntansi_Click(sender As Object, e As EventArgs) Handles btnUser.Click
        With Users
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTools_Click(sender As Object, e As EventArgs) Handles btnPerusahaan.Click
        ' Only the btnPerusahaan entry checks trial status.
        If Status_Aktivasi = "Uji Coba" Then
            MsgBox("Menu Ini Tidak Bisa Diakses Pada Masa Uji Coba. Mohon Lakukan Aktivasi Untuk Mengakses Menu Ini", MsgBoxStyle.Critical)
        Else
            With Vendors
                .Show()
                .Focus()
            End With
        End If
    End Sub

#End Region

    Private Sub lblMinimize_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        ' Closes this form, unlike btnBack, then minimizes Menu_Utama instead of showing it.
        Me.Close()
        Menu_Utama.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub KolektorTabunganToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KolektorTabunganToolStripMenuItem.Click
        With Kolektors
            ' Outside "Basic" mode the collector list opens as a child inside MDI_Parent.
            If Mode <> "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
End Class
