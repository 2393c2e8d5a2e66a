' Computes and saves installment payments on the PB_Angsuran form. Cek_Angsuran and
' CEK_Max_Angsuran decide how many installments a payment covers. HITUNG_Bunga_Denda or
' Hitung_Bunga_Harian then write Bunga, Denda, Pokok and the minimum amounts into the text boxes,
' and HITUNG_Pokok, reached through Jumlah_Entered, splits the entered amount and locks the
' inputs. Simpan writes the result: a TBS_Transaksi debit when cboCaraBayar is not "Cash", the
' PIUTANG_B_Header row, the PIUTANG_B_Kurang shortfall rows and the TBS_Jaminan/TBJ_Jaminan
' balances. The steps pass values through text boxes and through shared variables declared outside
' these methods (Jumlah_Angsuran, Bunga, Denda, Sisa, Tunggakan, TBS_NoTrx, Jumlah), so each step
' reads what an earlier one wrote. A shortfall saved by one payment is read back by the next
' calculation for the same No_Rek and added to its Bunga.
Imports System.Data.SqlClient
Partial Public Class PB_Angsuran
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Error flag for one Simpan run. Simpan resets it to False, UPDATE_Piutang_B_Head and
    ''' INSERT_Piutang_B_Kurang set it on a failed statement, and Simpan checks it to stop before
    ''' the later writes.
    ''' </summary>
    Private Simpan_Gagal As Boolean
    ''' <summary>
    ''' Reads any unpaid shortfall for the account, then sets Bunga and Denda for Jumlah_Angsuran
    ''' installments when Status is "New", or takes them from the text boxes otherwise. It then
    ''' derives Pokok and the minimum totals. Every computed charge is rounded up to a multiple of
    ''' My.Settings.Pembulatan.
    ''' </summary>
    Sub HITUNG_Bunga_Denda()
        'CEK Tunggakan Bunga
        Dim cmdCek_Tunggakan As New SqlCommand
        With cmdCek_Tunggakan
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            ' Only rows with Lunas=0 are read, and only the first returned row's Jumlah is used.
            ' Simpan marks all of an account's rows Lunas=1 before inserting at most one new row,
            ' so after a save there is at most one such row per No_Rek.
            .CommandText = "SELECT * FROM Piutang_B_Kurang WHERE No_Rek=@No_Rek AND Lunas=0"
        End With
        Try
            Reader = cmdCek_Tunggakan.ExecuteReader
            If Reader.Read Then
                TunggakanLalu = Reader.Item("Jumlah")
                MsgBox("Terdapat Tunggakan Bunga Pada Pembayaran Sebelumnya Sejumlah " & Format(CDec(TunggakanLalu), "###,##0") & " Yang Akan Dimasukkan Ke Dalam Bunga Bulan Ini", MsgBoxStyle.Exclamation)
            Else
                TunggakanLalu = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Leaves the method before any amount is computed, so the text boxes keep their
            ' previous values when the lookup fails.
            Exit Sub
        End Try

        Sisa = CDbl(txtSisa.Text)
        Angsuran = CDbl(txtAngsuran.Text)

        ' Only a new payment is computed. For any other Status, Bunga and Denda come back from the
        ' text boxes as they were last shown or edited.
        If Status = "New" Then
            'CEK Keterlambatan Angsuran
            If Status_Bunga_Denda = True Then
                If txtJenis.Text = "Menetap" Then
                    ' "Menetap" charges on the original Pinjaman and every other type on the
                    ' remaining Sisa. Example: Suku_Bunga 2, Sisa 1,234,567, Jumlah_Angsuran 1,
                    ' Pembulatan 100 gives 24,691.34, then /100 = 246.91, ceiling 247, and ×100 =
                    ' 24,700.
                    Bunga = Math.Ceiling(Suku_Bunga / 100 * Pinjaman * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Count_Bunga = "Bunga " & Jumlah_Angsuran & " Bulan"
                Else
                    Bunga = Math.Ceiling(Suku_Bunga / 100 * Sisa * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Count_Bunga = "Bunga " & Jumlah_Angsuran & " Bulan"
                End If
                lblBunga.Text = Count_Bunga
                ' The My.Settings.PB_Perhitungan_Denda value picks the base (Angsuran, Bunga,
                ' Pinjaman or Sisa). Keterlambatan and Jumlah_Angsuran pick the multiplier: a late
                ' payment over several installments is charged for every installment, a late
                ' single installment once, an on-time multi-installment payment for all but one,
                ' and an on-time single installment not at all. Any other setting value leaves
                ' Denda as it was.
                If Keterlambatan > 0 And Jumlah_Angsuran > 1 Then
                    If My.Settings.PB_Perhitungan_Denda = "Angsuran" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Angsuran * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Bunga" Then
                        ' The "Bunga" base uses the Bunga just computed above for the whole
                        ' period, so this Denda grows with both the rate and the installment
                        ' count.
                        Denda = Math.Ceiling(Persen_Denda / 100 * Bunga * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Pinjaman" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Pinjaman * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Sisa" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Sisa * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    End If
                    Count_Denda = "Denda " & Jumlah_Angsuran & " Bulan"
                ElseIf Keterlambatan > 0 And Jumlah_Angsuran <= 1 Then
                    If My.Settings.PB_Perhitungan_Denda = "Angsuran" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Bunga" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Bunga / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Pinjaman" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Pinjaman / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Sisa" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Sisa / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    End If
                    Count_Denda = "Denda 1 Kali"
                ElseIf Keterlambatan <= 0 And Jumlah_Angsuran > 1 Then
                    If My.Settings.PB_Perhitungan_Denda = "Angsuran" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Angsuran * (Jumlah_Angsuran - 1) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Bunga" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Bunga * (Jumlah_Angsuran - 1) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Pinjaman" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Pinjaman * (Jumlah_Angsuran - 1) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Sisa" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Sisa * (Jumlah_Angsuran - 1) / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    End If
                    Count_Denda = "Denda " & Jumlah_Angsuran - 1 & " Bulan"
                ElseIf Keterlambatan <= 0 And Jumlah_Angsuran <= 1 Then
                    Denda = 0
                    Count_Denda = "Denda"
                End If
                lblDenda.Text = Count_Denda
            Else
                Bunga = 0
                Denda = 0
                lblBunga.Text = "Bunga"
                lblDenda.Text = "Denda"
            End If

        Else
            Bunga = txtBunga.Text
            Denda = txtDenda.Text
        End If

        ' Minimum is what must be paid before any Pokok: the charges plus any earlier shortfall.
        Minimum = Bunga + Denda + TunggakanLalu

        ' For annuity loans the principal share is recomputed instead of using Angsuran × count.
        If txtJenis.Text = "Anuitas" Then
            'Hitung Ulang Angsuran Anuitas
            Dim Sisa_Anuitas As Double = 0
            Dim Angsuran_Anuitas As Double = Anuitas
            Dim Pinjaman_Anuitas As Double = CDec(txtPinjaman.Text)
            Dim Bunga_Anuitas As Double = CDec(txtSuku_Bunga.Text) / 100
            ' Sums the principal part of each annuity payment from Max_Angsuran to the entered
            ' installment number: (Anuitas − Pinjaman×rate)×(1+rate)^(i−1). Example: Pinjaman
            ' 1,000,000, rate 0.02, Anuitas 100,000, i = 1 to 2 gives 80,000 + 81,600 = 161,600.
            ' If Max_Angsuran is above the entered number the loop does not run and the sum stays
            ' 0.
            For i As Decimal = Max_Angsuran To CDec(txtNo_Angsuran.Text)
                Sisa_Anuitas = Sisa_Anuitas + (Angsuran_Anuitas - Pinjaman_Anuitas * Bunga_Anuitas) * (1 + Bunga_Anuitas) ^ (i - 1)
            Next

            ' The summed principal is rounded down to Pembulatan and capped at the remaining Sisa.
            ' When it exceeds Sisa, the whole Sisa is taken as Pokok.
            If Sisa_Anuitas <= Sisa Then
                txtPokok.Text = Format(Math.Floor(Sisa_Anuitas / My.Settings.Pembulatan) * My.Settings.Pembulatan, "###,##0")
                ' For a single installment whose rounded Pokok plus Bunga does not equal Anuitas,
                ' Pokok becomes Anuitas − Bunga − Denda. Example: Anuitas 100,000, Bunga 20,000,
                ' Denda 0 gives Pokok 80,000.
                If CDec(txtPokok.Text) + Bunga <> Anuitas And Jumlah_Angsuran = 1 Then
                    txtPokok.Text = Format(Anuitas - Bunga - Denda, "###,##0")
                End If
            Else
                txtPokok.Text = Format(Sisa, "###,##0")
            End If
            ' For annuity loans txtAngsuran is overwritten with the principal just computed.
            txtAngsuran.Text = txtPokok.Text
        Else
            ' Non-annuity Pokok is Angsuran × count, capped at Sisa. Example: 200,000 × 3 =
            ' 600,000 against Sisa 500,000 gives 500,000.
            If Angsuran * Jumlah_Angsuran <= Sisa Then
                txtPokok.Text = Format(Angsuran * Jumlah_Angsuran, "###,##0")
            Else
                txtPokok.Text = Format(Sisa, "###,##0")
            End If
        End If

        ' txtBunga carries the earlier shortfall folded in, while txtBunga_Denda shows only this
        ' period's charges.
        txtBunga.Text = Format(Bunga + TunggakanLalu, "###,##0")
        txtDenda.Text = Format(Denda, "###,##0")
        txtBunga_Denda.Text = Format(Bunga + Denda, "###,##0")
        txtMinimum.Text = Format(Minimum, "###,##0")
        ' txtMinimum2 is the full expected payment (charges, shortfall and Pokok). Cek_Angsuran
        ' and HITUNG_MANUAL copy it into txtJumlah for annuity loans.
        txtMinimum2.Text = Format(Minimum + txtPokok.Text, "###,##0")
    End Sub

    ''' <summary>
    ''' Day-based variant for the "Harian" types. It counts days from dtLastPay (set by
    ''' CEK_Max_Angsuran) to dtTanggal and charges a monthly rate prorated over 30 days. Pokok is
    ''' shown prorated over the days remaining to the due date in txtJT.
    ''' </summary>
    Sub Hitung_Bunga_Harian()
        'CEK Tunggakan Bunga
        Dim cmdCek_Tunggakan As New SqlCommand
        With cmdCek_Tunggakan
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "SELECT * FROM Piutang_B_Kurang WHERE No_Rek=@No_Rek AND Lunas=0"
        End With
        Try
            Reader = cmdCek_Tunggakan.ExecuteReader
            If Reader.Read Then
                TunggakanLalu = Reader.Item("Jumlah")
                MsgBox("Terdapat Tunggakan Bunga Pada Pembayaran Sebelumnya Sejumlah " & Format(CDec(TunggakanLalu), "###,##0") & " Yang Akan Dimasukkan Ke Dalam Bunga Bulan Ini", MsgBoxStyle.Exclamation)
            Else
                TunggakanLalu = 0
            End If
        Catch ex As Exception
            ' Unlike HITUNG_Bunga_Denda, an error here does not stop the method. The computation
            ' continues with whatever TunggakanLalu already held.
            MsgBox(ex.Message)
        End Try

        Dim tgl_JT As Date = txtJT.Text
        ' The installment number comes from GET_NO_Angsuran through Max_Angsuran, and lateness is
        ' always 0 for day-based loans.
        GET_NO_Angsuran()
        txtNo_Angsuran.Text = Max_Angsuran
        txtTgl_Angsuran.Text = dtTanggal.Text
        txtTgl_Angsuran2.Text = dtTanggal.Text
        txtKeterlambatan.Text = 0
        Sisa = CDbl(txtSisa.Text)
        Dim jml_hari_berjalan As Integer = DateDiff(DateInterval.Day, dtLastPay.Value, dtTanggal.Value)
        Dim jml_hari_sd_jt As Integer = DateDiff(DateInterval.Day, dtLastPay.Value, tgl_JT)
        ' Example: Sisa 3,000,000, 30 days to the due date and 10 days elapsed gives 1,000,000 of
        ' principal to show.
        Dim angsuran_pokok As Double = Sisa / jml_hari_sd_jt * jml_hari_berjalan

        If txtJenis.Text = "Harian" Then
            If My.Settings.PB_Perhitungan_Denda = "Harian Calvarix" Then
                ' Under one specific PB_Perhitungan_Denda setting value, a payment of 35 days or
                ' fewer uses Suku_Bunga alone, and a longer gap adds Persen_Denda to the rate.
                ' Example: 3% on 3,000,000 over 10 days gives 3/100×3,000,000/30×10 = 30,000.
                If jml_hari_berjalan <= 35 Then
                    Bunga = Math.Ceiling(Suku_Bunga / 100 * Sisa / 30 * jml_hari_berjalan / My.Settings.Pembulatan) * My.Settings.Pembulatan
                Else
                    MsgBox("Pembayaran Melebihi 35 Hari. Bunga Otomatis Menjadi " & Suku_Bunga + Persen_Denda & "%.", MsgBoxStyle.Information)
                    Bunga = Math.Ceiling((Suku_Bunga + Persen_Denda) / 100 * Sisa / 30 * jml_hari_berjalan / My.Settings.Pembulatan) * My.Settings.Pembulatan
                End If
            Else
                Bunga = Math.Ceiling(Suku_Bunga / 100 * Sisa / 30 * jml_hari_berjalan / My.Settings.Pembulatan) * My.Settings.Pembulatan
            End If
        ElseIf txtJenis.Text = "Harian Menetap" Then
            ' "Harian Menetap" prorates on the original Pinjaman instead of Sisa. A txtJenis
            ' matching neither branch leaves Bunga as it was.
            Bunga = Math.Ceiling(Suku_Bunga / 100 * Pinjaman / 30 * jml_hari_berjalan / My.Settings.Pembulatan) * My.Settings.Pembulatan
        End If

        Count_Bunga = "Bunga " & jml_hari_berjalan & " Hari"
        Count_Denda = "Denda"
        lblBunga.Text = Count_Bunga
        txtBunga.Text = Format(Bunga + TunggakanLalu, "###,##0")
        ' Day-based loans carry no Denda, so the minimum is just Bunga plus the earlier shortfall.
        txtDenda.Text = 0
        txtMinimum.Text = Format(Bunga + TunggakanLalu, "###,##0")
        txtMinimum2.Text = Format(Bunga + TunggakanLalu + angsuran_pokok, "###,##0")
        txtJumlah.Select()
    End Sub

    ''' <summary>
    ''' Splits the entered txtJumlah into Bunga, Denda and Pokok, using the values the calculation
    ''' methods left in the text boxes. It records any shortfall in Tunggakan for Simpan, then locks
    ''' the entry controls so the figures cannot change before saving.
    ''' </summary>
    Sub HITUNG_Pokok()
        If txtJumlah.Text = "" Then txtJumlah.Text = 0
        Jumlah = CDbl(txtJumlah.Text)
        Bunga = CDbl(txtBunga.Text)
        Denda = CDbl(txtDenda.Text)
        Minimum = CDbl(txtMinimum.Text)

        'Hitung Tunggakan
        Tunggakan = 0
        If Jumlah < Minimum Then
            Msg = MsgBox("Jumlah pembayaran lebih kecil dari Bunga+Denda yang harus dibayar. Lanjutkan Pembayaran?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            ' Answering No only puts the minimum back into txtJumlah. Nothing is locked or
            ' enabled, so the user must enter the amount again.
            If Msg = vbNo Then
                txtJumlah.Text = Minimum
            Else
                If Status = "New" Then
                    Pokok = 0
                    Sisa2 = Sisa - Pokok
                    ' A short payment pays no Pokok, and the unpaid part is taken from Bunga
                    ' first, then from Denda. Example: Bunga 50,000, Denda 10,000, Jumlah 45,000
                    ' gives Tunggakan 15,000 and Bunga 35,000. With Jumlah 5,000 the Tunggakan is
                    ' 55,000, Bunga 0 and Denda 5,000.
                    Tunggakan = Minimum - Jumlah
                    MsgBox("Kekurangan Sebesar " & Format(CDec(Tunggakan), "###,##0") & " Akan Dimasukkan ke Tagihan Bulan Berikutnya", MsgBoxStyle.Exclamation)
                    txtSisa2.Text = Format(Sisa2, "###,##0")
                    If Tunggakan <= Bunga Then
                        Bunga = Bunga - Tunggakan
                        txtBunga.Text = Format(Bunga, "###,##0")
                    Else
                        txtBunga.Text = 0
                        txtDenda.Text = Format(Denda - (Tunggakan - Bunga), "###,##0")
                    End If
                End If

                txtPokok.Text = Format(Pokok, "###,##0")
                txtJumlah.Text = Format(CDec(txtJumlah.Text), "###,##0")
                If Status = "New" Then
                    btnSimpan.Enabled = True
                    btnPrint.Enabled = True
                End If

                If My.Settings.Auto_Print = True Then
                    btnPrint.Focus()
                Else
                    btnSimpan.Focus()
                End If
                ' The account, installment number, date and amount are locked together, so the
                ' saved figures match the calculation. CLEAR_Text re-enables them.
                txtJumlah.Enabled = False
                txtNo_Angsuran.Enabled = False
                txtNo_Rek.Enabled = False
                btnCari.Enabled = False
                dtTanggal.Enabled = False
            End If
        Else
            If Status = "New" Then
                ' Everything above the charges goes to Pokok, and Sisa2 is the balance left after
                ' this payment.
                Pokok = Jumlah - Bunga - Denda
                Sisa2 = Sisa - Pokok
                If Sisa2 < 0 Then
                    MsgBox("Pembayaran Melebihi Tagihan Pokok. Jumlah Bayar Akan disesuaikan.", MsgBoxStyle.Information)
                    ' An overpayment is trimmed by the excess and the split is recomputed.
                    ' Example: Sisa 100,000, Bunga 5,000, Jumlah 120,000 gives Sisa2 −15,000, so
                    ' Jumlah becomes 105,000 and the second pass gives Pokok 100,000 and Sisa2 0.
                    ' Pokok and Sisa2 are shared variables, so this call's later writes use the
                    ' values the recursive call set.
                    txtJumlah.Text = txtJumlah.Text + Sisa2
                    HITUNG_Pokok()
                End If

                txtSisa2.Text = Format(Sisa2, "###,##0")
            End If
            txtPokok.Text = Format(Pokok, "###,##0")
            txtJumlah.Text = Format(CDec(txtJumlah.Text), "###,##0")
            If Status = "New" Then
                btnSimpan.Enabled = True
                btnPrint.Enabled = True
            End If
            If My.Settings.Auto_Print = True Then
                btnPrint.Focus()
            Else
                btnSimpan.Focus()
            End If
            txtJumlah.Enabled = False
            txtNo_Angsuran.Enabled = False
            txtNo_Rek.Enabled = False
            btnCari.Enabled = False
            dtTanggal.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Overwrites an existing PIUTANG_B_Header row keyed by txtNo_Trx with the figures on the form.
    ''' The row must already exist, because an UPDATE that matches no row changes nothing and raises
    ''' no error.
    ''' </summary>
    Sub UPDATE_Piutang_B_Head()
        'Update PB_Head
        Dim cmdUP_Piutang_B_Head As New SqlCommand
        With cmdUP_Piutang_B_Head
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Angsuran", txtNo_Angsuran.Text)
            .Parameters.AddWithValue("@Tgl_Bayar", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Tgl_Angsuran", txtTgl_Angsuran.Text)
            .Parameters.AddWithValue("@Pokok", CDec(txtPokok.Text))
            .Parameters.AddWithValue("@Bunga", CDec(txtBunga.Text))
            .Parameters.AddWithValue("@Denda", CDec(txtDenda.Text))
            .Parameters.AddWithValue("@Jumlah", CDec(txtJumlah.Text))
            .Parameters.AddWithValue("@Jurnal_ID", txtJurnal_ID.Text)
            If txtKeterangan.Text <> "" Then
                .Parameters.AddWithValue("@Keterangan", txtKeterangan.Text)
            Else
                ' An empty txtKeterangan falls back to the same "N X Angsuran" text that
                ' Jumlah_Entered writes.
                .Parameters.AddWithValue("@Keterangan", Jumlah_Angsuran & " X Angsuran")
            End If
            .Parameters.AddWithValue("@User_ID", User_ID & "")
            ' TBS_NoTrx links this payment to the TBS_Transaksi row that Simpan creates first for
            ' non-cash payments.
            .Parameters.AddWithValue("@TBS_ID", TBS_NoTrx & "")
            .Parameters.AddWithValue("@Kas_ID", "" & cboAkun.SelectedValue & "")
            .CommandText = "UPDATE PIUTANG_B_Header SET No_Trx=@No_Trx,No_Rek=@No_Rek,No_Angsuran=@No_Angsuran,Tgl_Bayar=@Tgl_Bayar,Tgl_Angsuran=@Tgl_Angsuran,Pokok=@Pokok,Bunga=@Bunga,Denda=@Denda,Jumlah=@Jumlah,Jurnal_ID=@Jurnal_ID, Keterangan=@Keterangan, User_ID=@User_ID, TBS_ID=@TBS_ID, Kas_ID=@Kas_ID WHERE No_Trx=@No_Trx"
        End With
        Try
            cmdUP_Piutang_B_Head.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR Update PB_Head " & ex.Message, MsgBoxStyle.Critical)
            Simpan_Gagal = True
        End Try
    End Sub

    ''' <summary>
    ''' Stores this payment's shortfall (Tunggakan) as an unpaid row (Lunas=0). HITUNG_Bunga_Denda
    ''' and Hitung_Bunga_Harian pick it up on the account's next payment.
    ''' </summary>
    Sub INSERT_Piutang_B_Kurang()
        Dim cmdIns_Piutang_B_Kurang As New SqlCommand
        With cmdIns_Piutang_B_Kurang
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Angsuran", txtNo_Angsuran.Text)
            .Parameters.AddWithValue("@Tgl_Bayar", dtTanggal.Value.Date)
            .Parameters.AddWithValue("@Jumlah", CDec(Tunggakan))
            .Parameters.AddWithValue("@Lunas", 0)
            .CommandText = "INSERT INTO PIUTANG_B_Kurang VALUES (@No_Trx,@No_Rek,@No_Angsuran,@Tgl_Bayar,@Jumlah,@Lunas)"
        End With
        Try
            cmdIns_Piutang_B_Kurang.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
            MsgBox("ERROR Insert PB_Kurang " & ex.Message, MsgBoxStyle.Critical)
            Simpan_Gagal = True
        End Try
    End Sub

    ''' <summary>
    ''' Marks every outstanding shortfall of the account as paid, because the current payment
    ''' already included it through TunggakanLalu. Errors are caught without a message and without
    ''' setting Simpan_Gagal.
    ''' </summary>
    Sub UPDATE_Piutang_B_Kurang()
        Dim cmdUpd_Piutang_B_Kurang As New SqlCommand
        With cmdUpd_Piutang_B_Kurang
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .CommandText = "UPDATE PIUTANG_B_Kurang SET Lunas=1 WHERE No_Rek=@No_Rek"
        End With
        Try
            cmdUpd_Piutang_B_Kurang.ExecuteNonQuery()
            CONN.Close()
        Catch ex As Exception
            CONN.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the PIUTANG_B_Header row for the current txtNo_Trx and shows any database error in a
    ''' message box.
    ''' </summary>
    Sub DELETE_Piutang_B_Head()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "DELETE From PIUTANG_B_Header WHERE No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            Try
                .ExecuteNonQuery()
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' The order matters. The TBS number must exist before UPDATE_Piutang_B_Head stores it as
    ''' TBS_ID. Old shortfalls must be marked paid before the new one is inserted, otherwise the new
    ''' row would be marked paid at once.
    ''' </summary>
    Sub Simpan()
        If Not cboCaraBayar.Text = "Cash" Then
            ' For non-cash payments a TBS_Transaksi number is generated, reserved with an insert,
            ' then filled with the debit. These three calls do not report failure through
            ' Simpan_Gagal.
            GET_NUM_TBS()
            INS_NUM_TBS()
            UPDATE_TBS_Transaksi()
        End If

        Simpan_Gagal = False
        UPDATE_Piutang_B_Head()
        If Simpan_Gagal Then Exit Sub
        UPDATE_Piutang_B_Kurang()
        If Tunggakan > 0 Then INSERT_Piutang_B_Kurang()
        ' Reached only when the header update succeeded. It stops only if the shortfall insert
        ' failed.
        If Simpan_Gagal Then Exit Sub
        Update_TBS_Jaminan()
        MsgBox("Data Tersimpan", MsgBoxStyle.Information)
        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
        ' Resetting the payment method to "Cash" means the next payment starts without the TBS
        ' steps.
        cboCaraBayar.Text = "Cash"
    End Sub

    ''' <summary>
    ''' Empties every payment and account field and sets dtTanggal to today. It calls
    ''' SELECT_Piutang_B_Head and DG_Piutang_B_Head, then unlocks the controls that HITUNG_Pokok
    ''' locked.
    ''' </summary>
    Sub CLEAR_Text()
        txtNo_Trx.Text = ""
        txtJurnal_ID.Text = ""
        dtTanggal.Text = ""
        dtTanggal.Value = Date.Today.Date
        txtNo_Rek.Text = ""
        txtNo_Angsuran.Text = ""
        txtTgl_Angsuran.Text = ""
        txtTgl_Angsuran2.Text = ""
        txtKeterlambatan.Text = ""
        txtJumlah.Text = ""
        txtMinimum.Text = ""
        txtMinimum2.Text = ""
        txtPokok.Text = ""
        txtBunga.Text = ""
        txtDenda.Text = ""
        txtSisa2.Text = ""
        txtNo_Rek2.Text = ""
        txtNama.Text = ""
        txtAlamat.Text = ""
        txtSuku_Bunga.Text = ""
        txtJenis.Text = ""
        txtRealisasi.Text = ""
        txtJW.Text = ""
        txtJT.Text = ""
        txtPinjaman.Text = ""
        txtAngsuran.Text = ""
        txtSisa.Text = ""
        txtKeterangan.Text = ""

        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()

        ' EditBunga decides whether Bunga and Denda can be typed over by hand. HITUNG_MANUAL
        ' recomputes the minimums from such edits.
        If EditBunga = False Then
            txtBunga.Enabled = False
            txtDenda.Enabled = False
        Else
            txtBunga.Enabled = True
            txtDenda.Enabled = True
        End If

        txtJumlah.Enabled = True
        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Enabled = True
        btnCari.Enabled = True
        lblBunga.Text = "Bunga"
        lblDenda.Text = "Denda"
    End Sub

    ''' <summary>
    ''' Copies the selected grid row into the form and depends on the grid's column order: 0 No_Trx,
    ''' 1 No_Rek, 2 No_Angsuran, 3 date, 4 Tgl_Angsuran, 5–8 Pokok, Bunga, Denda, Jumlah, and 9
    ''' Jurnal_ID.
    ''' </summary>
    Sub DG_To_Text()
        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value
        txtJurnal_ID.Text = DG.Item(9, DG.CurrentRow.Index).Value
        txtNo_Rek.Text = DG.Item(1, DG.CurrentRow.Index).Value
        txtNo_Angsuran.Text = DG.Item(2, DG.CurrentRow.Index).Value
        dtTanggal.Text = DG.Item(3, DG.CurrentRow.Index).Value
        txtTgl_Angsuran.Text = DG.Item(4, DG.CurrentRow.Index).Value
        txtPokok.Text = Format(CDec(DG.Item(5, DG.CurrentRow.Index).Value), "###,##0")
        txtBunga.Text = Format(CDec(DG.Item(6, DG.CurrentRow.Index).Value), "###,##0")
        txtDenda.Text = Format(CDec(DG.Item(7, DG.CurrentRow.Index).Value), "###,##0")
        txtJumlah.Text = Format(CDec(DG.Item(8, DG.CurrentRow.Index).Value), "###,##0")
    End Sub

    ''' <summary>
    ''' Checks the entered installment number against recorded payments and the expected next number
    ''' (Nomor_Angsuran), then starts the matching calculation.
    ''' </summary>
    Sub Cek_Angsuran()

        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From PIUTANG_B_Header WHERE No_Rek=@No_Rek AND No_Angsuran>=@No_Angsuran"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Angsuran", txtNo_Angsuran.Text)
        End With

        Try
            Reader = CMD.ExecuteReader
            ' A row at or beyond this number means the installment is already recorded. For
            ' annuity loans only a message is shown. Other types may continue with
            ' Status_Bunga_Denda False, so HITUNG_Bunga_Denda charges no Bunga or Denda.
            If Reader.Read Then
                If txtJenis.Text = "Anuitas" Then
                    MsgBox("No Angsuran " & txtNo_Angsuran.Text & " sudah ada. Lanjutkan pembayaran tanpa bunga dan denda.?", MsgBoxStyle.Critical)
                    Reader.Close()
                    CONN.Close()
                    Exit Sub
                Else
                    Msg = MsgBox("No Angsuran " & txtNo_Angsuran.Text & " sudah ada. Lanjutkan pembayaran tanpa bunga dan denda.?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                    If Msg = MsgBoxResult.Yes Then
                        Status_Bunga_Denda = False
                        HITUNG_Bunga_Denda()
                        txtJumlah.Select()
                    Else
                        txtNo_Angsuran.Enabled = True
                        txtNo_Angsuran.SelectAll()
                    End If
                End If

            Else
                If txtNo_Angsuran.Text = Nomor_Angsuran Then
                    Status_Bunga_Denda = True
                    HITUNG_Bunga_Denda()
                    txtJumlah.Select()
                    If txtJenis.Text = "Anuitas" Then
                        txtJumlah.Text = txtMinimum2.Text
                        txtJumlah.SelectAll()
                    End If

                ElseIf txtNo_Angsuran.Text > Nomor_Angsuran Then
                    MsgBox("Angsuran Ke " & Nomor_Angsuran & " belum dibayar")
                    txtNo_Angsuran.Select()
                ElseIf txtNo_Angsuran.Text < Nomor_Angsuran Then

                    Msg = MsgBox("Pembayaran Nasabah ini seharusnya sudah sampai pada Angsuran Ke- " & Nomor_Angsuran & ". Lanjutkan pembayaran hanya sampai Angsuran Ke-" & txtNo_Angsuran.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
                    If Msg = MsgBoxResult.Yes Then
                        ' Paying fewer installments than are due covers only up to the entered
                        ' number. Example: LastAngsuran 3 and an entered 5 gives Jumlah_Angsuran
                        ' 2.
                        Jumlah_Angsuran = txtNo_Angsuran.Text - LastAngsuran
                        Status_Bunga_Denda = True
                        HITUNG_Bunga_Denda()
                        txtJumlah.Select()
                        If txtJenis.Text = "Anuitas" Then
                            txtJumlah.Text = txtMinimum2.Text
                            txtJumlah.SelectAll()
                        End If
                    Else
                        txtNo_Angsuran.Text = Nomor_Angsuran
                        txtNo_Angsuran.Select()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Finds the most recent Tgl_Angsuran of the account, or Realisasi when there is none. From it,
    ''' Jumlah_Angsuran is the number of months up to today, at least 1. The date goes into
    ''' dtLastPay for the day-based calculation.
    ''' </summary>
    Sub CEK_Max_Angsuran()
        Dim Bulan As Integer
        Dim CMD4 As New SqlCommand("SELECT MAX([Tgl_Angsuran]) AS MaxID FROM PIUTANG_B_Header WHERE No_Rek=@No_Rek", CONN.Open)
        CMD4.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        Dim _Last As Object = CMD4.ExecuteScalar()
        Dim Last As Date
        If _Last Is DBNull.Value Then
            ' DateDiff by month counts month boundaries crossed, not full months. Example: 31
            ' January to 1 February is 1.
            Bulan = DateDiff(DateInterval.Month, Realisasi, Date.Today.Date)
            Last = Realisasi
        Else
            Last = _Last
            Bulan = DateDiff(DateInterval.Month, Last, Date.Today.Date)
        End If

        dtLastPay.Text = Last

        'Cek Untuk Menentukan Jumlah_Angsuran
        If Bulan <= 0 Then
            Jumlah_Angsuran = 1
        Else
            Jumlah_Angsuran = Bulan
        End If

        ' The merge notice is skipped for "Harian" loans, which are charged by days instead.
        If Bulan > 1 Then
            If txtJenis.Text <> "Harian" Then
                MsgBox("Transaksi ini akan digabung menjadi transaksi selama " & Jumlah_Angsuran & " bulan.", MsgBoxStyle.Information)
            End If
        End If

        CONN.Close()
    End Sub

    ''' <summary>
    ''' Recomputes the minimums from hand-edited Bunga and Denda. txtBunga already includes any
    ''' earlier shortfall, so it is not added again.
    ''' </summary>
    Sub HITUNG_MANUAL()
        Dim Bayar_Bunga, Bayar_Denda, Minimum As Double

        Bayar_Bunga = txtBunga.Text
        Bayar_Denda = txtDenda.Text

        Minimum = Bayar_Bunga + Bayar_Denda

        txtBunga.Text = Format(CDec(Bayar_Bunga), "###,##0")
        txtDenda.Text = Format(CDec(Bayar_Denda), "###,##0")

        txtMinimum.Text = Format(CDec(Minimum), "###,##0")
        txtMinimum2.Text = Format(CDec(Minimum + txtPokok.Text), "###,##0")

        ' An annuity payment is prefilled with the new full amount.
        If txtJenis.Text = "Anuitas" Then txtJumlah.Text = txtMinimum2.Text

    End Sub

    ''' <summary>
    ''' Runs once the amount is entered. It warns when an annuity payment differs from the expected
    ''' total and, if the user goes on, sets Ubah_Anuitas. It then splits the amount, checks the
    ''' savings balance for non-cash payments and passes the whole amount to Terbilang.
    ''' </summary>
    Private Sub Jumlah_Entered()

        If txtJenis.Text = "Anuitas" Then
            If Convert.ToDecimal(txtJumlah.Text) <> Convert.ToDecimal(txtMinimum2.Text) Then
                Msg = MsgBox("Pembayaran Angsuran Kredit Anuitas yang Tidak Sesuai dengan Angsuran yang Telah Ditetapkan Akan Merusak Seluruh Perhitungan Anuitas. Lanjutkan?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
                If Msg = vbNo Then
                    ' Answering No leaves everything unlocked and unsplit, so the amount can be
                    ' corrected.
                    Exit Sub
                Else
                    Ubah_Anuitas = True
                End If
            End If
        End If

        txtKeterangan.Text = Jumlah_Angsuran & " X Angsuran"
        If Status = "New" Then
            HITUNG_Pokok()
        End If

        If cboCaraBayar.Text <> "Cash" Then Cek_Saldo()
        If txtJumlah.Text = "" Then Exit Sub

        ' CLng rounds the amount to a whole number before it goes to Terbilang.
        Bilangan = Terbilang(CLng(Convert.ToDecimal(Convert.ToDecimal(txtJumlah.Text)))) & " Rupiah"

        txtBunga.Enabled = False
        txtDenda.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the current Saldo of the account in txtTBS_Rek into Saldo_Lalu. A missing account or a
    ''' failed query both give 0.
    ''' </summary>
    Sub CEK_TBS()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "SELECT * From TBS_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtTBS_Rek.Text)
        End With

        Try
            Reader = CMD.ExecuteReader
            If Reader.Read Then
                Saldo_Lalu = Reader("Saldo")
            Else
                Saldo_Lalu = 0
            End If
        Catch ex As Exception
            Saldo_Lalu = 0
            MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        If Reader IsNot Nothing Then Reader.Close()
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Only "Auto Debet" is checked. The method falls back to "Cash" when no savings account is
    ''' linked, no amount is entered, or the balance is below the amount. Example: Saldo 50,000
    ''' against Jumlah 60,000 falls back.
    ''' </summary>
    Public Sub Cek_Saldo()
        If cboCaraBayar.Text = "Auto Debet" Then
            If txtTBS_Rek.Text <> "" Then
                If txtJumlah.Text = "" Then
                    MsgBox("Masukan Jumlah Pembayaran Terlebih Dahulu", vbExclamation)
                    cboCaraBayar.Text = "Cash"
                    txtJumlah.Select()
                Else
                    ' Jumlah set here is the value UPDATE_TBS_Transaksi debits and subtracts from
                    ' Saldo_Lalu.
                    Jumlah = txtJumlah.Text
                    CEK_TBS()
                    If Saldo_Lalu < Jumlah Then
                        MsgBox("Saldo Tabungan Tidak Mencukupi Untuk Auto Debet. Saldo Tabungan " & Format(CDec(Saldo_Lalu), "###,##0") & "", MsgBoxStyle.Critical)
                        cboCaraBayar.Text = "Cash"
                    End If
                End If
            Else
                MsgBox("Nasabah ini tidak terdaftar untuk transaksi Auto Debet", MsgBoxStyle.Critical)
                cboCaraBayar.Text = "Cash"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the next TBS_Transaksi number: KodeCabang, IDKomputer and today's yyMMdd, then a
    ''' serial padded to 5 digits. The serial is the highest matching number's text after its first
    ''' 8 characters, plus 1, or 1 when there is none. Example: a serial of 41 gives 42 and "00042".
    ''' </summary>
    Sub GET_NUM_TBS()
        Dim Hitung As String
        Dim Num As String
        Dim Serial As Integer
        Dim CMD As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        CMD.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim MaxID As Object = CMD.ExecuteScalar()
        'INSERT DATA
        If MaxID Is DBNull.Value Then
            Serial = 1
            Num = 1
        Else
            Serial = MaxID.Remove(0, 8)
            Serial = Serial + 1
            Num = Serial.ToString
        End If
        Dim Panjang As Integer = Num.Length
        If Panjang = 1 Then
            Hitung = "0000"
        ElseIf Panjang = 2 Then
            Hitung = "000"
        ElseIf Panjang = 3 Then
            Hitung = "00"
        ElseIf Panjang = 4 Then
            Hitung = "0"
        ElseIf Panjang = 5 Then
            Hitung = ""
        End If
        Num = (My.Settings.KodeCabang & "" & My.Settings.IDKomputer & "" & Format(Date.Today, "yyMMdd")) & Hitung & Serial.ToString
        TBS_NoTrx = Num
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Reserves the generated number by inserting a row that holds only No_Trx.
    ''' UPDATE_TBS_Transaksi fills in the rest.
    ''' </summary>
    Sub INS_NUM_TBS()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .ExecuteNonQuery()
        End With
    End Sub

    Sub UPDATE_TBS_Transaksi()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", txtTBS_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 2003)
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            ' The new balance is the Saldo_Lalu read by CEK_TBS minus Jumlah, so Cek_Saldo must
            ' have run in the same session first.
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu - Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Auto Debet Kredit Rek. " & txtNo_Rek2.Text & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto_Debet")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx,Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Writes txtSisa as Saldo_Kredit into both TBS_Jaminan and TBJ_Jaminan for rows linked to this
    ''' credit account. The one command is reused, so the same parameters apply to both statements.
    ''' </summary>
    Sub Update_TBS_Jaminan()
        Try
            Dim CMD As New SqlCommand
            With CMD
                'TBS_Jaminan
                .Connection = CONN.Open
                .CommandText = "Update TBS_Jaminan SET Saldo_Kredit=@Saldo_Kredit WHERE No_Rek_Kredit=@No_Rek_Kredit"
                .Parameters.AddWithValue("@Saldo_Kredit", Convert.ToDecimal(txtSisa.Text))
                .Parameters.AddWithValue("@No_Rek_Kredit", txtNo_Rek.Text)
                .ExecuteNonQuery()

                'TBJ_Jaminan
                .CommandText = "Update TBJ_Jaminan SET Saldo_Kredit=@Saldo_Kredit WHERE No_Rek_Kredit=@No_Rek_Kredit"
                .ExecuteNonQuery()

            End With

        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Sets txtJurnal_ID to the literal "Auto". UPDATE_Piutang_B_Head stores whatever txtJurnal_ID
    ''' holds as Jurnal_ID.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub

End Class
