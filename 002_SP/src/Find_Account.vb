' A lookup dialog that lists ledger accounts in a grid and sends the chosen account code back to
' whichever form opened it, picked by the shared StatusAkun value. On load it builds strSQLAkun
' from StatusAkun and the caller's debit/credit choice, then runs SELECT_Akun, DG_AKUN and
' FORMAT_DG in that order: query into dsAkun, bind the grid, then shape its columns. Typing in the
' search box rebuilds strSQLAkun and repeats the query and binding. A double-click or Enter on the
' grid runs DG_CLICK, which writes column 3 of the current row into the caller and closes this
' form.
Imports System.Data.SqlClient

Public Class Find_Account

    ''' <summary>
    ''' Runs strSQLAkun into the shared dsAkun under the table name "MDT_Akun", which DG_AKUN's
    ''' DataMember and dtAkun both look up by that exact name. On any exception the message is
    ''' shown, the connection is closed and the sub returns, so the grid may show an empty or stale
    ''' table.
    ''' </summary>
    Sub SELECT_Akun()

        Try
            ' Open the connection.
            cmdAkun = New SqlCommand
            cmdAkun.Connection = CONN.Open()
            cmdAkun.CommandType = CommandType.Text
            cmdAkun.CommandText = strSQLAkun
            daAkun = New SqlDataAdapter(cmdAkun)
            ' Clearing first keeps repeated searches from appending their rows to the rows of
            ' earlier queries.
            dsAkun.Clear()
            daAkun.Fill(dsAkun, "MDT_Akun")
            CONN.Close()
            dtAkun = dsAkun.Tables("MDT_Akun")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds through the DataSet's view manager plus DataMember, so the grid follows whatever rows
    ''' SELECT_Akun last loaded into "MDT_Akun".
    ''' </summary>
    Sub DG_AKUN()
        With DGAkun
            .DataSource = dsAkun.DefaultViewManager
            .DataMember = "MDT_Akun"
        End With
    End Sub
    ''' <summary>
    ''' Leaves only columns 3, 4, 12 and 14 visible, addressed by position, so the query's result
    ''' must have at least 15 columns in this order. Column 3, shown as "No.Per", is the value
    ''' DG_CLICK copies back to the calling form.
    ''' </summary>
    Sub FORMAT_DG()
        With DGAkun
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).HeaderText = "No.Per"
            .Columns(3).Width = 60
            .Columns(4).HeaderText = "Nama Perkiraan"
            .Columns(4).Width = 200
            .Columns(5).Visible = False
            .Columns(6).Visible = False
            .Columns(7).Visible = False
            .Columns(8).Visible = False
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(13).Visible = False
            .Columns(12).HeaderText = "Sandi"
            .Columns(12).Width = 50
            .Columns(14).HeaderText = "Category"
            .Columns(14).Width = 100
        End With
    End Sub

    ''' <summary>
    ''' Does nothing on an empty grid. Otherwise each branch copies the current row's column 3 into
    ''' the form named by StatusAkun and then closes this dialog; a StatusAkun that matches no
    ''' branch leaves the dialog open.
    ''' </summary>
    Sub DG_CLICK()
        If DGAkun.Rows.Count > 0 Then
            If StatusAkun = "BKK" Then
                With Transaksi_Kas_Keluar
                    ' The caller's CEK_Akun runs after its text box is filled, so it sees the new
                    ' account code.
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "BKM" Then
                With Transaksi_Kas_Masuk
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "MUT" Then
                With Transaksi_Mutasi
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "JUM" Then
                With Transaksi_Jurnal
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            If StatusAkun = "Auto" Then
                With Transaksi_Auto
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                End With
                Me.Close()
            End If
            'Laporan
            If StatusAkun = "Buku Besar" Then
                With Buku_Besar
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                    ' Report forms are refreshed at once by clicking their refresh button in code,
                    ' after CEK_Akun.
                    .btnRefresh.PerformClick()

                End With
                Me.Close()
            End If
            If StatusAkun = "Buku Besar Rekap" Then
                With Buku_Besar_Rekap
                    .txtNokun.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    .CEK_Akun()
                    .btnRefresh.PerformClick()

                End With
                Me.Close()
            End If
            If StatusAkun = "Aktiva Jenis" Then
                With Aktiva_Jenis
                    ' For this caller the target text box is chosen by the caller's Account_ID,
                    ' and CEK_Akun is not called; if Account_ID matches none of the three values
                    ' the dialog still closes with nothing filled.
                    If .Account_ID = "HargaPerolehan" Then .txtAkunHargaPerolehan.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Penyusutan" Then .txtAkunPenyusutan.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Biaya" Then .txtAkunBiaya.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value

                End With
                Me.Close()
            End If
            'Setting

            If StatusAkun = "Conected Account" Then
                With Conected_Account
                    ' Each line tests the caller's Account_ID against one key and fills only the
                    ' text box paired with it, so at most one field changes per pick; an unmatched
                    ' key closes the dialog without filling anything.
                    If .Account_ID = "Kas" Then .txtKas_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Persediaan" Then .txtPiutang_Bulanan_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Piutang" Then .txtPiutang_Musiman_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Hutang" Then .txtPendapatan_YMH_Diterima_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Penjualan" Then .txtPendapatan_Bunga_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "HPP" Then .txtPendapatan_Denda_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "ByDisc" Then .txtPendapatan_Adm_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "PndDisc" Then .txtTab_Wajib_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "ByRetur" Then .txtSimpanan_S.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "PndHPP" Then .txtByBunga_SS.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "ByHPP" Then .txtDeposito.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "PndStok" Then .txtBy_Bunga_Deposito.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "ByStok" Then .txtByStok_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Laba Ditahan" Then .txtLabaDitahan_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "SP" Then .txtSP.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "SW" Then .txtSW.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "SS" Then .txtSS.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "CALDATRO" Then .txtCALDATRO.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Bunga_CALDATRO" Then .txtBunga_CALDATRO.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "PRK" Then .txtPRK.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Bunga_PRK" Then .txtBunga_PRK.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Denda_PRK" Then .txtDenda_PRK.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Bunga_Giro" Then .txtBunga_Giro.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Materai" Then .txtMaterai_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Notaris" Then .txtNotaris_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Asuransi" Then .txtAsuransi_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "BS" Then .txtBS.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "BS_Debet" Then .txtBS_Debet.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "Pajak_Bunga" Then .txtPajak_Bunga.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value

                    If .Account_ID = "TBS_Splited" Then .txtTBS_Splited.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "TBJ_Splited" Then .txtTBJ_Splited.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "PPOB" Then .txtPPOB.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "PPPOB" Then .txtPPPOB.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                    If .Account_ID = "BPDBali" Then .txtBPDBali.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                End With
                Me.Close()
            End If

            If StatusAkun = "Users_Web" Then
                With Users_Web
                    ' Only the "Kas" key is handled for this caller.
                    If .Account_ID = "Kas" Then .txtKas_ID.Text = DGAkun.Item(3, DGAkun.CurrentRow.Index).Value
                End With
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the saved form colour and theme image, then picks the account query for the calling
    ''' form before loading and formatting the grid.
    ''' </summary>
    Private Sub Find_Account_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        'IMPORTANT
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        ' An unrecognised theme name leaves the background image as set in the designer.
        If My.Settings.Theme = "Silver" Then
            Me.BackgroundImage = My.Resources.Silver
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Light Blue" Then
            Me.BackgroundImage = My.Resources.Light_Blue
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Green Doted" Then
            Me.BackgroundImage = My.Resources.Green_Doted
            Me.BackgroundImageLayout = ImageLayout.Tile
        ElseIf My.Settings.Theme = "Pink" Then
            Me.BackgroundImage = My.Resources.Pink
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Yellow" Then
            Me.BackgroundImage = My.Resources.Yellow
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "Violet" Then
            Me.BackgroundImage = My.Resources.Violet
            Me.BackgroundImageLayout = ImageLayout.Stretch
        ElseIf My.Settings.Theme = "None" Then
            Me.BackgroundImage = Nothing
        End If
        txtCari.Select()
        ' Cash-out: crediting lists only accounts with CF=1, while debiting lists accounts with
        ' CF=0 and MT=0.
        If StatusAkun = "BKK" Then
            With Transaksi_Kas_Keluar
                ' If cmbPosisi holds neither "Kredit" nor "Debet", strSQLAkun is not set here and
                ' keeps whatever query it held before.
                If .cmbPosisi.Text = "Kredit" Then
                    strSQLAkun = "Select * From Akun_Daftar_Q Where CF=1 Order By KodeAkun"
                ElseIf .cmbPosisi.Text = "Debet" Then
                    strSQLAkun = "Select * From Akun_Daftar_Q Where CF=0 And MT=0 Order By KodeAkun"
                End If
            End With
        ElseIf StatusAkun = "BKM" Then
            With Transaksi_Kas_Masuk
                ' Cash-in mirrors cash-out: the debit side lists CF=1 accounts and the credit side
                ' lists CF=0 and MT=0.
                If .cmbPosisi.Text = "Debet" Then
                    strSQLAkun = "Select * From Akun_Daftar_Q Where CF=1 Order By KodeAkun"
                ElseIf .cmbPosisi.Text = "Kredit" Then
                    strSQLAkun = "Select * From Akun_Daftar_Q Where CF=0 And MT=0 Order By KodeAkun"
                End If
            End With
        ElseIf StatusAkun = "MUT" Then
            With Transaksi_Kas_Masuk
                ' Transfers list only accounts with MT=1, whatever the position.
                strSQLAkun = "Select * From Akun_Daftar_Q Where MT=1 Order By KodeAkun"
            End With
        Else
            ' Every other caller sees the full account list.
            strSQLAkun = "Select * From Akun_Daftar_Q Order By KodeAkun"
        End If
        ' The order matters: the grid can only be bound after the table exists, and column
        ' formatting needs the bound columns.
        SELECT_Akun()
        DG_AKUN()
        FORMAT_DG()
    End Sub

    Private Sub DGAkun_DoubleClick(sender As Object, e As System.EventArgs) Handles DGAkun.DoubleClick
        DG_CLICK()
    End Sub

    Private Sub DGAkun_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGAkun.KeyDown
        ' Enter picks the current row, the same as a double-click.
        If e.KeyCode = Keys.Enter Then DG_CLICK()
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtCari_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtCari.KeyDown
        ' Enter or Down moves focus from the search box into the grid, so the user can choose a
        ' row with the arrow keys and Enter.
        If e.KeyCode = Keys.Enter Then DGAkun.Focus()
        If e.KeyCode = Keys.Down Then DGAkun.Focus()
    End Sub

    ''' <summary>
    ''' Each keystroke requeries the database. The new query filters only on NamaAkun, so it takes
    ''' the place of any CF or MT condition chosen at load. FORMAT_DG is not called again here.
    ''' </summary>
    Private Sub txtCari_TextChanged(sender As Object, e As System.EventArgs) Handles txtCari.TextChanged
        ' Doubling single quotes keeps the typed text inside the SQL literal, e.g. typing Bank's
        ' yields Like '%Bank''s%'.
        strSQLAkun = "Select * From Akun_Daftar_Q Where NamaAkun Like '%" & txtCari.Text.Replace("'", "''") _
            & "%' Order By KodeAkun"
        SELECT_Akun()
        DG_AKUN()
    End Sub

End Class
