' Computes and records a loan installment payment on this form. HITUNG_Bunga_Denda, or
' Hitung_Bunga_Harian for daily loans, works out interest, penalty, carried-over arrears and
' principal and writes them into the textboxes. HITUNG_Pokok then reads those textboxes back and
' splits the amount paid, and Simpan writes the result to the database. The steps share form-level
' values such as Bunga, Denda, Sisa, Pokok and Tunggakan, so they must run in that order for the
' same account. Unpaid shortfalls are kept in PIUTANG_B_Kurang: a later calculation adds the first
' open row to interest, and saving closes the old rows before opening a new one.
Imports System.Data.SqlClient

Partial Public Class PB_Angsuran_Backup
    Inherits Form

    ''' <summary>
    ''' Set by the save steps when a database write fails. Simpan clears it before writing and
    ''' checks it after the steps that can set it, stopping the save part-way.
    ''' </summary>
    Private Simpan_Gagal As Boolean

    ''' <summary>
    ''' Fills the payment fields for scheduled loans. Every amount is rounded up to a multiple of
    ''' My.Settings.Pembulatan through Ceiling(x / P) * P, so with P = 1000 an interest of 24,691.34
    ''' becomes 25,000.
    ''' </summary>
    Sub HITUNG_Bunga_Denda()
        'CEK Tunggakan Bunga
        Dim cmdCek_Tunggakan As New SqlCommand
        With cmdCek_Tunggakan
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            ' Only the first unpaid shortfall row the reader returns becomes TunggakanLalu; any
            ' further open rows for the account are ignored.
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
            ' A failed lookup abandons the whole calculation and leaves the fields as they were.
            Exit Sub
        End Try

        Sisa = CDbl(txtSisa.Text)
        Angsuran = CDbl(txtAngsuran.Text)

        ' Only a new payment is computed here; for an existing one, interest and penalty are read
        ' back from the textboxes below.
        If Status = "New" Then
            'CEK Keterlambatan Angsuran
            If Status_Bunga_Denda = True Then
                If txtJenis.Text = "Menetap" Then
                    ' The Menetap type charges interest on the original loan and other types on
                    ' the remaining balance, each for every installment paid at once. For example,
                    ' 2% of 1,000,000 over 2 installments is 40,000.
                    Bunga = Math.Ceiling(Suku_Bunga / 100 * Pinjaman * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Count_Bunga = "Bunga " & Jumlah_Angsuran & " Bulan"
                Else
                    Bunga = Math.Ceiling(Suku_Bunga / 100 * Sisa * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    Count_Bunga = "Bunga " & Jumlah_Angsuran & " Bulan"
                End If
                lblBunga.Text = Count_Bunga
                ' There are four penalty cases. Late with several installments charges each one,
                ' late with one charges once, on time with several charges all but the current
                ' one, and on time with one charges nothing. The base comes from
                ' PB_Perhitungan_Denda; an unrecognised value leaves Denda as it was before.
                If Keterlambatan > 0 And Jumlah_Angsuran > 1 Then
                    If My.Settings.PB_Perhitungan_Denda = "Angsuran" Then
                        Denda = Math.Ceiling(Persen_Denda / 100 * Angsuran * Jumlah_Angsuran / My.Settings.Pembulatan) * My.Settings.Pembulatan
                    ElseIf My.Settings.PB_Perhitungan_Denda = "Bunga" Then
                        ' This base is the interest computed above, which already covers
                        ' Jumlah_Angsuran installments.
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
                        ' For example, 3 installments paid on time with a 5% penalty on an
                        ' Angsuran of 100,000 give 2 × 5,000 = 10,000.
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
            ' The values are converted implicitly from the formatted text, and the label captions
            ' are left unchanged.
            Bunga = txtBunga.Text
            Denda = txtDenda.Text
        End If

        ' This is the least amount that must be paid. HITUNG_Pokok compares the payment against it
        ' by way of txtMinimum.
        Minimum = Bunga + Denda + TunggakanLalu

        If txtJenis.Text = "Anuitas" Then
            'Hitung Ulang Angsuran Anuitas
            Dim Sisa_Anuitas As Double = 0
            Dim Angsuran_Anuitas As Double = Anuitas
            Dim Pinjaman_Anuitas As Double = CDec(txtPinjaman.Text)
            Dim Bunga_Anuitas As Double = CDec(txtSuku_Bunga.Text) / 100
            ' Sums the principal part of each annuity payment from Max_Angsuran up to the
            ' installment being paid: (payment − loan × rate) × (1 + rate)^(i − 1). With a payment
            ' of 100,000, a loan of 1,000,000 and a rate of 2%, installment 1 gives 80,000 and
            ' installment 2 gives 81,600. If Max_Angsuran exceeds the installment number, the loop
            ' doesn't run and the sum stays 0.
            For i As Decimal = Max_Angsuran To CDec(txtNo_Angsuran.Text)
                Sisa_Anuitas = Sisa_Anuitas + (Angsuran_Anuitas - Pinjaman_Anuitas * Bunga_Anuitas) * (1 + Bunga_Anuitas) ^ (i - 1)
            Next

            ' Principal that fits in the balance is rounded down to Pembulatan; otherwise the
            ' whole remaining balance is taken, so principal never exceeds the balance.
            If Sisa_Anuitas <= Sisa Then
                txtPokok.Text = Format(Math.Floor(Sisa_Anuitas / My.Settings.Pembulatan) * My.Settings.Pembulatan, "###,##0")
                ' For a single installment whose rounded principal plus interest differs from the
                ' annuity amount, principal becomes the annuity amount less interest and penalty.
                If CDec(txtPokok.Text) + Bunga <> Anuitas And Jumlah_Angsuran = 1 Then
                    txtPokok.Text = Format(Anuitas - Bunga - Denda, "###,##0")
                End If
            Else
                txtPokok.Text = Format(Sisa, "###,##0")
            End If
            ' For annuity loans, the installment field is overwritten with the principal just
            ' computed.
            txtAngsuran.Text = txtPokok.Text
        Else
            ' Other loans take the fixed installment times the count, capped at the balance. For
            ' example, 3 × 200,000 against a balance of 450,000 gives 450,000.
            If Angsuran * Jumlah_Angsuran <= Sisa Then
                txtPokok.Text = Format(Angsuran * Jumlah_Angsuran, "###,##0")
            Else
                txtPokok.Text = Format(Sisa, "###,##0")
            End If
        End If

        ' Shown interest includes the carried-over arrears, but txtBunga_Denda leaves them out.
        ' HITUNG_Pokok reads txtBunga back, so the arrears count as interest from then on.
        txtBunga.Text = Format(Bunga + TunggakanLalu, "###,##0")
        txtDenda.Text = Format(Denda, "###,##0")
        txtBunga_Denda.Text = Format(Bunga + Denda, "###,##0")
        txtMinimum.Text = Format(Minimum, "###,##0")
        ' The principal text just written is converted implicitly and added, giving the full
        ' amount due.
        txtMinimum2.Text = Format(Minimum + txtPokok.Text, "###,##0")
    End Sub

    ''' <summary>
    ''' Charges the monthly rate divided by 30 for each day since the last payment, with no penalty.
    ''' For example, 3% on 3,000,000 for 10 days is 0.03 × 3,000,000 / 30 × 10 = 30,000, which is
    ''' then rounded up to Pembulatan.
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
            ' Unlike HITUNG_Bunga_Denda, a failed lookup doesn't stop the calculation, and
            ' TunggakanLalu keeps its earlier value.
            MsgBox(ex.Message)
        End Try

        Dim tgl_JT As Date = txtJT.Text
        ' After this call, the installment number is taken from Max_Angsuran.
        GET_NO_Angsuran()
        txtNo_Angsuran.Text = Max_Angsuran
        txtTgl_Angsuran.Text = dtTanggal.Text
        txtTgl_Angsuran2.Text = dtTanggal.Text
        txtKeterlambatan.Text = 0
        Sisa = CDbl(txtSisa.Text)
        Dim jml_hari_berjalan As Integer = DateDiff(DateInterval.Day, dtLastPay.Value, dtTanggal.Value)
        Dim jml_hari_sd_jt As Integer = DateDiff(DateInterval.Day, dtLastPay.Value, tgl_JT)
        ' Principal is prorated by elapsed time: the balance divided by the days from the last
        ' payment to the due date, times the days elapsed. For example, 3,000,000 over 30 days
        ' with 10 elapsed gives 1,000,000. It only feeds txtMinimum2 and isn't rounded.
        Dim angsuran_pokok As Double = Sisa / jml_hari_sd_jt * jml_hari_berjalan

        If txtJenis.Text = "Harian" Then
            If My.Settings.PB_Perhitungan_Denda = "Harian Calvarix" Then
                ' Under Harian Calvarix, a payment more than 35 days after the last one adds
                ' Persen_Denda to the rate for the whole period instead of charging a separate
                ' penalty.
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
            ' Harian Menetap charges on the original loan. Any other Jenis leaves Bunga at its
            ' previous value.
            Bunga = Math.Ceiling(Suku_Bunga / 100 * Pinjaman / 30 * jml_hari_berjalan / My.Settings.Pembulatan) * My.Settings.Pembulatan
        End If

        Count_Bunga = "Bunga " & jml_hari_berjalan & " Hari"
        Count_Denda = "Denda"
        lblBunga.Text = Count_Bunga
        txtBunga.Text = Format(Bunga + TunggakanLalu, "###,##0")
        txtDenda.Text = 0
        ' The minimum here is interest plus arrears only. The Minimum field isn't set, so
        ' HITUNG_Pokok relies on this text.
        txtMinimum.Text = Format(Bunga + TunggakanLalu, "###,##0")
        txtMinimum2.Text = Format(Bunga + TunggakanLalu + angsuran_pokok, "###,##0")
        txtJumlah.Select()
    End Sub

    ''' <summary>
    ''' Splits the amount in txtJumlah using the interest, penalty and minimum written into the
    ''' textboxes, then locks the inputs so the figures stay fixed until saving.
    ''' </summary>
    Sub HITUNG_Pokok()
        If txtJumlah.Text = "" Then txtJumlah.Text = 0
        Jumlah = CDbl(txtJumlah.Text)
        Bunga = CDbl(txtBunga.Text)
        Denda = CDbl(txtDenda.Text)
        Minimum = CDbl(txtMinimum.Text)

        'Hitung Tunggakan
        Tunggakan = 0
        ' Tunggakan is reset just above, so an earlier shortfall isn't saved again. An
        ' underpayment is either reset to the minimum or accepted with no principal, and the
        ' difference becomes arrears.
        If Jumlah < Minimum Then
            Msg = MsgBox("Jumlah pembayaran lebih kecil dari Bunga+Denda yang harus dibayar. Lanjutkan Pembayaran?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbNo Then
                ' Only the amount changes; the inputs stay editable, so the split has to run
                ' again.
                txtJumlah.Text = Minimum
            Else
                If Status = "New" Then
                    Pokok = 0
                    Sisa2 = Sisa - Pokok
                    Tunggakan = Minimum - Jumlah
                    MsgBox("Kekurangan Sebesar " & Format(CDec(Tunggakan), "###,##0") & " Akan Dimasukkan ke Tagihan Bulan Berikutnya", MsgBoxStyle.Exclamation)
                    txtSisa2.Text = Format(Sisa2, "###,##0")
                    ' The shortfall comes off interest first and then off the penalty. With
                    ' interest 30,000, penalty 10,000 and 5,000 paid, the shortfall of 35,000
                    ' exceeds the interest, so interest shows 0 and the penalty becomes 10,000 −
                    ' 5,000 = 5,000.
                    If Tunggakan <= Bunga Then
                        Bunga = Bunga - Tunggakan
                        txtBunga.Text = Format(Bunga, "###,##0")
                    Else
                        txtBunga.Text = 0
                        txtDenda.Text = Format(Denda - (Tunggakan - Bunga), "###,##0")
                    End If
                End If

                ' For a payment that isn't new, Pokok isn't set in this method and keeps its
                ' earlier value.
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
        Else
            If Status = "New" Then
                Pokok = Jumlah - Bunga - Denda
                Sisa2 = Sisa - Pokok
                ' On overpayment, the amount is cut by the excess and the split runs again. With a
                ' balance of 500,000, interest 20,000 and 600,000 paid, principal 580,000 leaves
                ' −80,000, so the amount becomes 520,000 and the second pass gives principal
                ' 500,000 and balance 0. Afterwards this call carries on with the shared values
                ' that pass left behind.
                If Sisa2 < 0 Then
                    MsgBox("Pembayaran Melebihi Tagihan Pokok. Jumlah Bayar Akan disesuaikan.", MsgBoxStyle.Information)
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
    ''' Overwrites the header row with this No_Trx using the figures on the form. The statement is
    ''' built on cmdPiutang_B_Head, and a failure sets Simpan_Gagal so Simpan stops.
    ''' </summary>
    Sub UPDATE_Piutang_B_Head()
        'Update PB_Head
        Dim cmdUP_Piutang_B_Head As New SqlCommand
        With cmdPiutang_B_Head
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
                ' With no note entered, the note records the number of installments paid, for
                ' example 3 X Angsuran.
                .Parameters.AddWithValue("@Keterangan", Jumlah_Angsuran & " X Angsuran")
            End If
            .Parameters.AddWithValue("@User_ID", User_ID & "")
            .Parameters.AddWithValue("@TBS_ID", TBS_NoTrx & "")
            .Parameters.AddWithValue("@Kas_ID", "" & cboAkun.SelectedValue & "")
            .CommandText = "UPDATE PIUTANG_B_Header SET No_Trx=@No_Trx,No_Rek=@No_Rek,No_Angsuran=@No_Angsuran,Tgl_Bayar=@Tgl_Bayar,Tgl_Angsuran=@Tgl_Angsuran,Pokok=@Pokok,Bunga=@Bunga,Denda=@Denda,Jumlah=@Jumlah,Jurnal_ID=@Jurnal_ID, Keterangan=@Keterangan, User_ID=@User_ID, TBS_ID=@TBS_ID, Kas_ID=@Kas_ID WHERE No_Trx=@No_Trx"
        End With
        Try
            cmdPiutang_B_Head.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR Update PB_Head " & ex.Message, MsgBoxStyle.Critical)
            Simpan_Gagal = True
        End Try
    End Sub

    ''' <summary>
    ''' Opens an unpaid row for an underpayment's arrears, which a later interest calculation picks
    ''' up as TunggakanLalu. The values are given without column names, so they must follow the
    ''' table's column order.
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
    ''' Marks every shortfall row of the account as paid. Errors are swallowed and don't set
    ''' Simpan_Gagal, so the save continues either way.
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
    ''' Removes the header row for the current transaction number; errors are shown, and the
    ''' connection is closed either way.
    ''' </summary>
    Sub DELETE_Piutang_B_Head()
        Dim SQL As New SqlCommand
        With SQL
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", txtNo_Trx.Text)
            .CommandText = "DELETE From PIUTANG_B_Header WHERE No_Trx=@No_Trx"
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
    ''' The TBS steps run only when the payment method isn't Cash. Old shortfall rows are closed
    ''' before the new one is inserted, because the close updates every row of the account and would
    ''' also mark the new row paid.
    ''' </summary>
    Sub Simpan()
        If cboCaraBayar.Text <> "Cash" Then
            GET_NUM_TBS()
            INS_NUM_TBS()
            UPDATE_TBS_Transaksi()
        End If
        Simpan_Gagal = False
        UPDATE_Piutang_B_Head()
        ' Only the header update and the shortfall insert can halt the save, and steps that
        ' already ran are not undone here.
        If Simpan_Gagal Then Exit Sub
        UPDATE_Piutang_B_Kurang()
        If Tunggakan > 0 Then
            INSERT_Piutang_B_Kurang()
            If Simpan_Gagal Then Exit Sub
        End If
        Update_TBS_Jaminan()
        MsgBox("Data Tersimpan", MsgBoxStyle.Information)
        ' The header list is reloaded and Save and Print are disabled until a new split enables
        ' them again.
        SELECT_Piutang_B_Head()
        DG_Piutang_B_Head()
        btnSimpan.Enabled = False
        btnPrint.Enabled = False
        cboCaraBayar.Text = "Cash"
    End Sub

End Class
