''' <summary>
''' Serves as a tools menu: the resize handler lays out ten square buttons as a centred grid of two
''' rows of five, and each button opens another form. Unless Mode is "Basic", that form is attached
''' to MDI_Parent before it is shown. Shared values outside this class (Jurnal_Type, Mode,
''' Status_Aktivasi and the Server form's Status) are written or read just before the target form
''' appears. Back hides this form and shows Menu_Utama; the minimize link closes this form and
''' minimizes Menu_Utama.
''' </summary>
Public Class Menu_Tools
    ''' <summary>
    ''' Refilled on every resize and used only by the layout code; Control_Size is both the width
    ''' and the height of one grid cell.
    ''' </summary>
    Dim Main_Width, Main_Height, Control_Size As Integer

    Private Sub Menu_Tools_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the background colour comes from the saved settings; the button layout is left to
        ' the resize handler.
        Me.BackColor = My.Settings.FormColour
    End Sub
    ''' <summary>
    ''' Every button is assumed to be as wide as btnPencarian. The "/" operator gives a Double,
    ''' which is rounded when it is converted to the Integer coordinates of Point. The middle button
    ''' sits on the form's centre, so the grid stays centred as the form is resized.
    ''' </summary>
    Private Sub Main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Main_Width = Me.Size.Width
        Main_Height = Me.Size.Height
        Control_Size = btnPencarian.Size.Width

        ' The first column gets an extra 20-pixel gap, and the top row sits 20 pixels higher than
        ' a tight grid would. For example, with a width of 800, a height of 600 and Control_Size
        ' 100: x = 400-50-200-20 = 130 and y = 300-50-100-20 = 130. The other columns fall at x =
        ' 250, 350, 450 and 550.
        btnPencarian.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size * 2 - 20, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnAccountList.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnSaldoAwal.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnAutoJurnal.Location = New Point(Main_Width / 2 + Control_Size / 2, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)
        btnTutupBuku.Location = New Point(Main_Width / 2 + Control_Size / 2 + Control_Size, Main_Height / 2 - Control_Size / 2 - Control_Size - 20)

        ' In the second row the top edge is centred vertically; with the same numbers, y = 300-50
        ' = 250.
        btnBatalTutupBuku.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size * 2 - 20, Main_Height / 2 - Control_Size / 2)
        btnSetting.Location = New Point(Main_Width / 2 - Control_Size / 2 - Control_Size, Main_Height / 2 - Control_Size / 2)
        btnServerSetting.Location = New Point(Main_Width / 2 - Control_Size / 2, Main_Height / 2 - Control_Size / 2)
        btnDatabaseMaintenance.Location = New Point(Main_Width / 2 + Control_Size / 2, Main_Height / 2 - Control_Size / 2)
        btnAktivasi.Location = New Point(Main_Width / 2 + Control_Size / 2 + Control_Size, Main_Height / 2 - Control_Size / 2)

    End Sub
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The form is hidden rather than closed, so it keeps its state for the next time it is
        ' shown.
        Me.Hide()
        Menu_Utama.Show()
    End Sub
    Private Sub btnPencarian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPencarian.Click
        ' Jurnal_Type is set before the form is shown, so Jurnal_Umum can read it while loading.
        ' The same value then becomes the window caption.
        Jurnal_Type = "Pencarian Transaksi"
        With Jurnal_Umum
            ' In "Basic" mode the form opens in its own window; any other mode makes it a child of
            ' MDI_Parent.
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
            .Text = Jurnal_Type
        End With
    End Sub
    Private Sub btnAccountList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccountList.Click
        ' This handler and the five that follow differ only in which form they open.
        With Account
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnSaldoAwal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaldoAwal.Click
        With Saldo_Awal
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnAutoJurnal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoJurnal.Click
        With Conected_Account
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnTutupBuku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutupBuku.Click
        With Tutup_Buku
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnBatalTutupBuku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatalTutupBuku.Click
        With Tutup_Buku_Batal
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click
        With My.Forms.Settings
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnServerSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServerSetting.Click
        With Server
            ' Status is set before Show so that the Server form opens in its "Setting" role.
            .Status = "Setting"
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnDatabaseMaintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatabaseMaintenance.Click
        With DB_Maintenance
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnAktivasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktivasi.Click
        ' Any status other than "Uji Coba" or "Aktif" does nothing.
        If Status_Aktivasi = "Uji Coba" Then
            Aktivasi.Show()
        ElseIf Status_Aktivasi = "Aktif" Then
            MsgBox("Program Sudah Aktif. Terimakasih Telah Melakukan Aktifasi", MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub lblMinimize_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblMinimize.LinkClicked
        ' Unlike Back, this closes the menu form and minimizes Menu_Utama without showing it.
        Me.Close()
        Menu_Utama.WindowState = FormWindowState.Minimized
    End Sub
End Class
