' Supports an installment-payment form for the account in txtNo_Rek, with an optional "Auto Debet"
' charge to the account in txtTBS_Rek. CLEAR_Text resets the form; CEK_Max_Angsuran sets
' Jumlah_Angsuran from the months since the last payment; Cek_Angsuran checks the entered
' installment number against PIUTANG_B_Header and Nomor_Angsuran before calling
' HITUNG_Bunga_Denda. Cek_Saldo calls CEK_TBS, which fills Saldo_Lalu, and also fills Jumlah;
' UPDATE_TBS_Transaksi later reads both values. GET_NUM_TBS must run before INS_NUM_TBS, which
' must run before UPDATE_TBS_Transaksi, because TBS_NoTrx carries the reserved number between
' them.
Imports System.Data.SqlClient

Partial Public Class PB_Angsuran_Backup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blanks every entry field and reloads the header grid through SELECT_Piutang_B_Head and
    ''' DG_Piutang_B_Head. Interest and penalty stay editable only when EditBunga is True.
    ''' </summary>
    Public Sub CLEAR_Text()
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

        If EditBunga = False Then
            txtBunga.Enabled = False
            txtDenda.Enabled = False
        Else
            txtBunga.Enabled = True
            txtDenda.Enabled = True
        End If

        ' These fields are re-enabled because Cek_Angsuran disables txtNo_Angsuran once it accepts
        ' a number.
        txtJumlah.Enabled = True
        txtNo_Angsuran.Enabled = True
        txtNo_Rek.Enabled = True
        btnCari.Enabled = True

        lblBunga.Text = "Bunga"
        lblDenda.Text = "Denda"
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the fields; the grid columns are not in field order. Column
    ''' 9 holds Jurnal_ID. Amounts in columns 5 to 8 are shown with grouping and no decimals, so
    ''' 1500000 becomes "1,500,000" under a comma-grouping culture. The method throws when there is
    ''' no current row or when a cell is DBNull.
    ''' </summary>
    Public Sub DG_To_Text()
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
    ''' A row with the same or a later No_Angsuran means that installment is already recorded. For
    ''' "Anuitas" the method only warns and stops. For other types it can continue with
    ''' Status_Bunga_Denda False.
    ''' </summary>
    Public Sub Cek_Angsuran()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Select * From PIUTANG_B_Header WHERE No_Rek=@No_Rek AND No_Angsuran>=@No_Angsuran"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .Parameters.AddWithValue("@No_Angsuran", txtNo_Angsuran.Text)
        End With
        Try
            Reader = CMD.ExecuteReader
            If Reader.Read Then
                If txtJenis.Text = "Anuitas" Then
                    MsgBox("No Angsuran " & txtNo_Angsuran.Text & " sudah ada. Lanjutkan pembayaran tanpa bunga dan denda.?", vbCritical)
                    CONN.Close()
                    ' Closes here because Exit Sub skips the Close at the end of the method.
                    Exit Sub
                Else
                    Msg = MsgBox("No Angsuran " & txtNo_Angsuran.Text & " sudah ada. Lanjutkan pembayaran tanpa bunga dan denda.?", vbQuestion + vbYesNo)
                    If Msg = vbYes Then
                        Status_Bunga_Denda = False
                        HITUNG_Bunga_Denda()
                        txtJumlah.Select()
                    Else
                        txtNo_Angsuran.Enabled = False
                        txtNo_Angsuran.SelectAll()
                    End If
                End If

            Else
                ' Nomor_Angsuran is the expected next installment. An exact match recalculates
                ' interest and penalty, then locks the number field.
                If txtNo_Angsuran.Text = Nomor_Angsuran Then
                    Status_Bunga_Denda = True
                    HITUNG_Bunga_Denda()
                    txtNo_Angsuran.Enabled = False
                    txtJumlah.Select()
                    If txtJenis.Text = "Anuitas" Then
                        ' Anuitas payments default to the full minimum, which is principal plus
                        ' interest plus penalty.
                        txtJumlah.Text = txtMinimum2.Text
                        txtJumlah.SelectAll()
                    End If
                ElseIf txtNo_Angsuran.Text > Nomor_Angsuran Then
                    MsgBox("Angsuran Ke " & Nomor_Angsuran & " belum dibayar")
                    txtNo_Angsuran.Select()
                ElseIf txtNo_Angsuran.Text < Nomor_Angsuran Then
                    Msg = MsgBox("Pembayaran Nasabah ini seharusnya sudah sampai pada Angsuran Ke- " & Nomor_Angsuran & ". " _
                    & "Lanjutkan pembayaran hanya sampai Angsuran Ke-" & txtNo_Angsuran.Text & " ?", vbYesNo + vbQuestion)
                    If Msg = vbYes Then
                        ' Counts the installments the payment covers, for example entered 5 minus
                        ' LastAngsuran 2 gives 3.
                        Jumlah_Angsuran = txtNo_Angsuran.Text - LastAngsuran
                        Status_Bunga_Denda = True
                        HITUNG_Bunga_Denda()
                        txtNo_Angsuran.Enabled = False
                        txtJumlah.Select()
                        If txtJenis.Text = "Anuitas" Then
                            txtJumlah.Text = txtMinimum2.Text
                            txtJumlah.SelectAll()
                        End If
                    Else
                        ' Declining puts the expected number back so the user can re-enter.
                        txtNo_Angsuran.Text = Nomor_Angsuran
                        txtNo_Angsuran.Select()
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Takes the latest Tgl_Angsuran for the account, or Realisasi when none exists, and counts
    ''' month boundaries up to today with DateDiff. A last payment on the final day of a month
    ''' therefore counts 1 on the next day. Jumlah_Angsuran is never below 1.
    ''' </summary>
    Public Sub CEK_Max_Angsuran()
        Dim Last_Angsuran As Date
        Dim No_Angsuran As Integer
        Dim CMD As New SqlCommand("SELECT MAX([Tgl_Angsuran]) AS MaxID FROM PIUTANG_B_Header " _
        & "WHERE No_Rek=@No_Rek", CONN.Open)
        CMD.Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
        ' This local LastAngsuran is separate from the LastAngsuran that Cek_Angsuran reads, and
        ' it leaves that value unchanged.
        Dim LastAngsuran = CMD.ExecuteScalar()
        If LastAngsuran Is DBNull.Value Then
            No_Angsuran = DateDiff(DateInterval.Month, Realisasi, Date.Today.Date)
            Last_Angsuran = Realisasi
        Else
            Last_Angsuran = LastAngsuran
            No_Angsuran = DateDiff(DateInterval.Month, Last_Angsuran, Date.Today.Date)
        End If
        dtLastPay.Text = Last_Angsuran
        If No_Angsuran <= 0 Then
            Jumlah_Angsuran = 1
        Else
            Jumlah_Angsuran = No_Angsuran
        End If

        ' Only gaps of more than one month trigger the merge notice, and never for "Harian".
        If No_Angsuran > 1 Then
            If txtJenis.Text <> "Harian" Then
                MsgBox("Transaksi ini akan digabung menjadi transaksi selama " & Jumlah_Angsuran & " bulan.", vbInformation)
            End If
        End If
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Re-parses the typed interest and penalty, then rebuilds both minimums. For example, 50,000
    ''' interest, 10,000 penalty and 400,000 principal give txtMinimum 60,000 and txtMinimum2
    ''' 460,000. An empty field makes CDbl throw, and nothing here catches it.
    ''' </summary>
    Public Sub HITUNG_MANUAL()
        Dim BA As Double = CDbl(txtBunga.Text)
        Dim DE As Double = CDbl(txtDenda.Text)
        Dim AD As Double = BA + DE
        txtBunga.Text = Format(CDec(BA), "###,##0")
        txtDenda.Text = Format(CDec(DE), "###,##0")
        txtMinimum.Text = Format(CDec(AD), "###,##0")
        txtMinimum2.Text = Format(CDec(AD + CDbl(txtPokok.Text)), "###,##0")
        If txtJenis.Text = "Anuitas" Then
            txtJumlah.Text = txtMinimum2.Text
        End If
    End Sub

    ''' <summary>
    ''' Sets Saldo_Lalu to the Saldo of the first matching row. It sets zero when no row matches or
    ''' the query fails, so any positive amount then fails the balance check.
    ''' </summary>
    Public Sub CEK_TBS()
        Dim CMD_TBS As New SqlCommand
        With CMD_TBS
            .Connection = CONN.Open
            .CommandText = "SELECT * From TBS_Nasabah_Q WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtTBS_Rek.Text)
        End With
        Try
            Reader = CMD_TBS.ExecuteReader
            If Reader.Read Then
                Saldo_Lalu = Reader.Item("Saldo")
            Else
                Saldo_Lalu = 0
            End If
        Catch ex As Exception
            Saldo_Lalu = 0
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Acts only for "Auto Debet". It falls back to "Cash" when there is no TBS account, no amount,
    ''' or a balance below the amount. For example, Jumlah 500,000 against Saldo_Lalu 450,000
    ''' reverts, while an equal balance passes.
    ''' </summary>
    Public Sub Cek_Saldo()
        If cboCaraBayar.Text = "Auto Debet" Then
            If txtTBS_Rek.Text <> "" Then
                If txtJumlah.Text = "" Then
                    MsgBox("Masukan Jumlah Pembayaran Terlebih Dahulu", vbExclamation)
                    cboCaraBayar.Text = "Cash"
                    txtJumlah.Select()
                Else
                    Jumlah = txtJumlah.Text

                    CEK_TBS()

                    If Saldo_Lalu < Jumlah Then
                        MsgBox("Saldo Tabungan Tidak Mencukupi Untuk Auto Debet. Saldo Tabungan " & Format(CDec(Saldo_Lalu), "###,##0") & "", vbCritical)
                        cboCaraBayar.Text = "Cash"

                    End If
                End If
            Else
                MsgBox("Nasabah ini tidak terdaftar untuk transaksi Auto Debet", vbCritical)
                cboCaraBayar.Text = "Cash"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the next number as KodeCabang, IDKomputer, the date as yyMMdd and a five-digit
    ''' counter, by incrementing today's highest number with that prefix.
    ''' </summary>
    Public Sub GET_NUM_TBS()
        Dim temp As String
        Dim Nol As String
        Dim Auto As Integer
        Dim MyCount As Integer
        Dim CMD As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE " _
        & "No_Trx LIKE @Prefix", CONN.Open)
        CMD.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer _
        & Format(Today, "yyMMdd") & "%")
        Dim MyTempData = CMD.ExecuteScalar()
        If MyTempData Is DBNull.Value Then
            Auto = 1
            temp = 1
        Else
            ' Drops the first eight characters to read the counter. This works only when
            ' KodeCabang and IDKomputer together are two characters ahead of the six-digit date.
            Auto = MyTempData.Remove(0, 8)
            Auto = Auto + 1
            temp = Auto.ToString
        End If

        ' Pads the counter to five digits, so 42 becomes "00042". With six or more digits Nol
        ' stays Nothing and adds nothing to the string.
        MyCount = temp.Length
        If MyCount = 1 Then
            Nol = "0000"
        ElseIf MyCount = 2 Then
            Nol = "000"
        ElseIf MyCount = 3 Then
            Nol = "00"
        ElseIf MyCount = 4 Then
            Nol = "0"
        ElseIf MyCount = 5 Then
            Nol = ""
        End If
        temp = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Nol & Auto.ToString
        TBS_NoTrx = temp
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Inserts a row holding only TBS_NoTrx; UPDATE_TBS_Transaksi then fills in the rest of that
    ''' row.
    ''' </summary>
    Public Sub INS_NUM_TBS()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Fills the reserved row with a debit of Jumlah and a running Saldo of Saldo_Lalu minus
    ''' Jumlah, for example 750,000 minus 500,000 gives 250,000. Both values must already be set by
    ''' Cek_Saldo and CEK_TBS.
    ''' </summary>
    Public Sub UPDATE_TBS_Transaksi()
        Dim CMD As New SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", txtTBS_Rek.Text)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 2003)
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu - Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Auto Debet Kredit Rek. " & txtNo_Rek2.Text & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto_Debet")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx," _
            & "Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Writes the remaining balance from txtSisa into Saldo_Kredit in both TBS_Jaminan and
    ''' TBJ_Jaminan, reusing one parameter set. If the first update fails, the second does not run.
    ''' </summary>
    Public Sub Update_TBS_Jaminan()
        Try
            Dim CMD As New SqlCommand
            With CMD
                .Connection = CONN.Open
                .Parameters.AddWithValue("@Saldo_Kredit", Convert.ToDecimal(txtSisa.Text))
                .Parameters.AddWithValue("@No_Rek_Kredit", txtNo_Rek.Text)
                .CommandText = "Update TBS_Jaminan SET Saldo_Kredit=@Saldo_Kredit WHERE" & " No_Rek_Kredit=@No_Rek_Kredit"
                .ExecuteNonQuery()
                .CommandText = "Update TBJ_Jaminan SET Saldo_Kredit=@Saldo_Kredit WHERE" & " No_Rek_Kredit=@No_Rek_Kredit"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the literal "Auto" without any database lookup.
    ''' </summary>
    Public Sub GET_NUM_JURNAL()
        txtJurnal_ID.Text = "Auto"
    End Sub

End Class
