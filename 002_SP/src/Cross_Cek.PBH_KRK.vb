' Rebuilds the accounting journal for records that the CEK_PBH and CEK_KRK views flag as
' unbalanced, within the dtDari–dtSampai date range. PBH rewrites instalment-payment journals and,
' for payments debited from a savings account, rewrites the savings transaction and recomputes
' that account's running balances. KRK rewrites the journals for account openings. Each source row
' gets its own SQL transaction that deletes the Jurnal_Head and Jurnal_Detail rows keyed by the
' payment number, then inserts fresh ones. btnRejurnalKRK_Click decides from RR3, RB3 and RG3
' whether to run KRK and then KRK_Trx, and finally clicks btnCheck again; both routines share the
' progress bar PB, the cursor and btnClose.
Imports System.Data.SqlClient

Partial Public Class Cross_Cek
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' btnRejurnalKRK_Click reads these three boxes as decimal differences, so their text must be
    ''' parseable by Convert.ToDecimal or that handler throws.
    ''' </summary>
    Friend WithEvents RR3 As System.Windows.Forms.TextBox
    Friend WithEvents RB3 As System.Windows.Forms.TextBox
    Friend WithEvents RG3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Processes each unbalanced payment row in two phases. First it rebuilds the row's journal
    ''' inside a transaction. Then it recomputes running balances for the row's savings account
    ''' outside any transaction. A failure in the first phase rolls back only the current row and
    ''' ends the run. Rows committed earlier stay committed.
    ''' </summary>
    Public Sub PBH()
        Dim TRX As SqlTransaction = Nothing
        Try
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim dRow As DataRow
            Dim intMax As Integer
            Dim objXcmd As SqlCommand = New SqlCommand
            Dim objXDataAdapter As SqlDataAdapter

            ' CONN.Open supplies the connection. It is closed right after Fill because the DataSet
            ' holds a disconnected copy of the rows.
            objXcmd.Connection = CONN.Open
            objXcmd.CommandType = CommandType.Text
            objXcmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            objXcmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' Selects a row when any two of Kredit, Debet and Jumlah differ, leaves out Jurnal_ID
            ' 'Auto', and keeps dates inclusive at both ends. Ordering by No_Rek keeps rows of one
            ' account together.
            objXcmd.CommandText = "Select * From CEK_PBH Where (Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah) AND Jurnal_ID<>'Auto' AND Tgl_Bayar Between @Dari AND @Sampai Order By No_Rek"

            objXDataAdapter = New SqlDataAdapter(objXcmd)
            ds.Clear()
            objXDataAdapter.Fill(ds, "MDT_PBH")
            CONN.Close()
            dt = ds.Tables("MDT_PBH")
            ' When no rows match, nothing is written and only the Finally block runs.
            If dt.Rows.Count > 0 Then
                intMax = dt.Rows.Count
                ' Maximum equals the row count and the value rises once per row, so the bar ends
                ' exactly full and never exceeds Maximum.
                PB.Maximum = intMax
                PB.Value = 0
                Dim No_Trx As String
                Dim Nama, Saldo As String
                Dim Tgl_Bayar, Jatuh_Tempo, Tgl_Update As DateTime
                Dim No_Bayar As Long
                Dim BiayaAdm, Angsuran_Pokok, Angsuran_Bunga, Denda As Double
                Me.Cursor = Cursors.WaitCursor
                ' DoEvents below lets UI events run mid-loop, so btnClose is disabled to keep the
                ' form from closing during a run. Finally re-enables it.
                btnClose.Enabled = False

                For Each dRow In dt.Rows
                    Application.DoEvents()
                    PB.Value += 1
                    ' Columns are read by position, so CEK_PBH's column order must match: 0 loan
                    ' number (text only), 3 journal key, 6 debited amount, 7 principal, 8
                    ' interest, 9 penalty, 10 savings transaction number or empty, 11 account. A
                    ' DBNull here fails the implicit conversion and ends the run through the outer
                    ' Catch.
                    No_Trx = dRow.Item(0)
                    Nama = dRow.Item(1)
                    Tgl_Bayar = dRow.Item(2)
                    No_Bayar = dRow.Item(3)
                    BiayaAdm = dRow.Item(6)
                    Angsuran_Pokok = dRow.Item(7)
                    Angsuran_Bunga = dRow.Item(8)
                    Denda = dRow.Item(9)
                    ' Despite the name, column 10 is used as a TBS_Transaksi No_Trx, not as a
                    ' balance.
                    Saldo = dRow.Item(10)
                    Dim No_Rek As String = dRow.Item(11)

                    'Hapus Jurnal
                    Dim Xcmd As New SqlCommand
                    ' These statements share one transaction per row. If one fails, this row's
                    ' journal and savings row are rolled back as they were, and the outer Catch
                    ' ends the whole run. Because the old entries are deleted before
                    ' the new ones are inserted, a second run replaces them rather than
                    ' duplicating them.
                    With Xcmd
                        .Connection = CONN.Open
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        .Parameters.Clear()
                        ' The journal is keyed by the payment number from column 3, not by the
                        ' loan number in No_Trx.
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Bayar)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", BiayaAdm)
                        ' The VALUES list is positional, so it depends on Jurnal_Head's column
                        ' order. The head's nominal is the same column 6 amount that Idx 1 debits.
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()

                        ' An empty column 10 puts the Idx 1 debit on the Kas account. Any other
                        ' value debits voluntary savings and rewrites that savings transaction.
                        ' Idx 2 to 4 are added in both cases.
                        If dRow.Item(10) = "" Then

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Bayar)
                            .Parameters.AddWithValue("@Tanggal", Tgl_Bayar)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            ' Idx 1 debits the column 6 amount. Idx 2 to 4 below credit principal,
                            ' interest and penalty, so the entry balances only when column 6
                            ' equals their sum.
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(BiayaAdm))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Angsuran Pinjaman No." & No_Trx & " AN. " & Nama & "")
                            .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                        Else

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Bayar)
                            .Parameters.AddWithValue("@Tanggal", Tgl_Bayar)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Simpanan_Sukarela)
                            .Parameters.AddWithValue("@NamaAkun", "Tabungan Sukarela")
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(BiayaAdm))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Angsuran Pinjaman No." & No_Trx & " AN. " & Nama & "")
                            .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()

                            ' The savings row is deleted and reinserted under the same number, so
                            ' repeated runs replace it instead of adding copies.
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", Saldo)
                            .CommandText = "DELETE FROM TBS_Transaksi WHERE No_Trx=@No_Trx"
                            .ExecuteNonQuery()

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", Saldo)
                            .Parameters.AddWithValue("@No_Rek", No_Rek)
                            .Parameters.AddWithValue("@Tgl_Trx", Tgl_Bayar)
                            .Parameters.AddWithValue("@Debet", BiayaAdm)
                            .Parameters.AddWithValue("@Keterangan", "Auto Debet Kredit Rek " & No_Trx)
                            .Parameters.AddWithValue("@User_ID", User_ID & "")
                            ' Saldo is written as '0' for now; the recalculation pass after the
                            ' commit overwrites it with the real running balance. User_ID & ""
                            ' turns Nothing into an empty string.
                            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES " & _
                                           "(@No_Trx," & _
                                           "@No_Rek," & _
                                           "@Tgl_Trx," & _
                                           "'2003'," & _
                                           "@Debet," & _
                                           "'0'," & _
                                           "'0'," & _
                                           "@Keterangan," & _
                                           "'Auto_Debet'," & _
                                           "@User_ID," & _
                                           "NULL)"
                            .ExecuteNonQuery()

                        End If

                        ' This credit and the next two run for both branches. Their Idx values 2,
                        ' 3 and 4 follow the single Idx 1 debit.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Bayar)
                        .Parameters.AddWithValue("@Idx", 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Piutang_Bulanan)
                        .Parameters.AddWithValue("@NamaAkun", "Piutang Bulanan")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Convert.ToDecimal(Angsuran_Pokok)))
                        .Parameters.AddWithValue("@Keterangan", "Angsuran Pinjaman No." & No_Trx & " AN." & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                        "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                        "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Bayar)
                        .Parameters.AddWithValue("@Idx", 3)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Bunga)
                        .Parameters.AddWithValue("@NamaAkun", "Pendapatan Bunga")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Convert.ToDecimal(Angsuran_Bunga)))
                        .Parameters.AddWithValue("@Keterangan", "Bunga Pinjaman No." & No_Trx & " AN. " & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Bayar)
                        .Parameters.AddWithValue("@Idx", 4)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Denda)
                        .Parameters.AddWithValue("@NamaAkun", "Pendapatan Denda")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Convert.ToDecimal(Denda)))
                        .Parameters.AddWithValue("@Keterangan", "Denda Pinjaman No." & No_Trx & " AN. " & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        ' TRX is cleared after the commit so the outer Catch never tries to roll
                        ' back a transaction that has already committed.
                        TRX.Commit() : TRX = Nothing
                    End With

                    Dim ds2 As New DataSet
                    Dim dt2 As New DataTable
                    Dim dRow2 As DataRow
                    Dim nmTrx As String
                    Dim Debet, Kredit, SaldoX, SaldoTerakhir As Double

                    'GET SALDO AWAL
                    Dim cmd1 As New SqlCommand
                    ' This pass runs for every row, whichever branch was taken. It works on the
                    ' account's full TBS_Transaksi history, not only the rebuilt row. It runs
                    ' after the commit, so if it fails the journal changes stay.
                    With cmd1
                        .Connection = CONN.Open
                        .Parameters.AddWithValue("@No_Rek", No_Rek)
                        .CommandText = "SELECT Saldo_Awal FROM TBS_Nasabah WHERE No_Rek=@No_Rek"
                        Try
                            ' Reader is a shared member, not a local.
                            Reader = cmd1.ExecuteReader
                            If Reader.Read Then
                                ' The account's opening balance is the starting point. A missing
                                ' account, or any error while reading it, starts the recalculation
                                ' from 0.
                                SaldoX = Reader.GetValue(0)
                            Else
                                SaldoX = 0
                            End If
                        Catch ex As Exception
                            SaldoX = 0
                        End Try
                    End With

                    Dim objcmd2 As SqlCommand = New SqlCommand
                    Dim objDataAdapter2 As SqlDataAdapter
                    objcmd2.Connection = CONN.Open
                    objcmd2.CommandType = CommandType.Text
                    objcmd2.Parameters.AddWithValue("@No_Rek", No_Rek)
                    ' Sorting by date and then by transaction number fixes the order in which
                    ' balances accumulate; same-day rows follow No_Trx order.
                    objcmd2.CommandText = "Select * From TBS_Transaksi Where No_Rek=@No_Rek Order By Tgl_Trx,No_Trx"

                    objDataAdapter2 = New SqlDataAdapter(objcmd2)
                    ds2.Clear()
                    objDataAdapter2.Fill(ds2, "MDT_Recalculate")
                    CONN.Close()
                    dt2 = ds2.Tables("MDT_Recalculate")
                    If dt2.Rows.Count > 0 Then
                        For Each dRow2 In dt2.Rows
                            Application.DoEvents()
                            nmTrx = dRow2.Item(0)
                            Debet = dRow2.Item(4)
                            Kredit = dRow2.Item(5)
                            ' A debit lowers the balance and a credit raises it. Example: opening
                            ' 1,000,000, then Debet 200,000 gives 800,000, then Kredit 50,000
                            ' gives 850,000.
                            SaldoTerakhir = SaldoX - Debet + Kredit

                            SaldoX = SaldoTerakhir

                            Dim sqlcmd2 As New SqlCommand
                            With sqlcmd2
                                .Connection = CONN.Open

                                .Parameters.AddWithValue("@Saldo", SaldoTerakhir)
                                .Parameters.AddWithValue("@No_Trx", nmTrx)
                                .CommandText = "UPDATE TBS_Transaksi SET Saldo=@Saldo WHERE No_Trx=@No_Trx"
                                Try
                                    ' Each update commits on its own. On failure the message is
                                    ' shown and Exit Sub skips the remaining transactions and
                                    ' input rows, while Finally still restores the cursor and
                                    ' btnClose.
                                    .ExecuteNonQuery()
                                Catch ex As Exception
                                    MsgBox("ERROR ON UPDATING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                                    Exit Sub
                                End Try

                            End With
                        Next
                    End If


                Next

                Me.Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            ' Only the row in progress can be rolled back, since TRX is cleared after each commit.
            ' Earlier rows keep their rebuilt journals.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            MsgBox("ERROR PBH " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            btnClose.Enabled = True
        End Try

    End Sub


    Private Sub btnRejurnalKRK_Click(sender As Object, e As EventArgs) Handles btnRejurnalKRK.Click
        ' VB's And does not short-circuit, so all three boxes are parsed in every branch test.
        ' Example: RR3=0 and RB3=150 fails the first test and passes the second, so the user is
        ' sent to another screen. Any nonzero RR3 reaches the Else branch.
        If Convert.ToDecimal(RR3.Text) = 0 And Convert.ToDecimal(RB3.Text) = 0 And Convert.ToDecimal(RG3.Text) = 0 Then
            MsgBox("Saldo dan Saldo Neraca Sudah Balance. Penjurnalan Ulang Tidak Diperlukan.", MsgBoxStyle.Information)
        ElseIf Convert.ToDecimal(RR3.Text) = 0 And (Convert.ToDecimal(RB3.Text) <> 0 Or Convert.ToDecimal(RG3.Text) <> 0) Then
            MsgBox("Silahakan Lakukan Penjurnalan Ulang Di Transaksi-->Kredit Rekening Koran-->Proses Bunga RC, Bunga Giro dan Administrasi.", MsgBoxStyle.Information)
        Else
            ' Msg is a member shared beyond this handler. Answering No leaves everything
            ' unchanged.
            Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
            If Msg = vbNo Then
                Exit Sub
            End If
            ' Two steps, one after each routine completes.
            PB2.Value = 0
            PB2.Maximum = 2

            TabControl1.Enabled = False : btnCheck.Enabled = False
            ' KRK catches its own errors and returns normally, so KRK_Trx still runs even if KRK
            ' stopped partway.
            KRK()
            PB2.Value += 1
            KRK_Trx()
            PB2.Value += 1
            TabControl1.Enabled = True : btnCheck.Enabled = True
            ' Runs the check again so the difference boxes show the state after rejournalling.
            btnCheck.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the five-line opening journal for each unbalanced CEK_KRK row. Each row runs in its
    ''' own transaction. An error rolls back the current row, reports the failure and stops the
    ''' loop, keeping the rows already committed. Unlike PBH, it touches no savings data and
    ''' recomputes no balances.
    ''' </summary>
    Public Sub KRK()
        Dim TRX As SqlTransaction = Nothing
        Try
            Dim ds As New DataSet
            Dim dt As New DataTable
            Dim dRow As DataRow
            Dim intMax As Integer
            Dim objXcmd As SqlCommand = New SqlCommand
            Dim objXDataAdapter As SqlDataAdapter

            objXcmd.Connection = CONN.Open
            objXcmd.CommandType = CommandType.Text
            objXcmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            objXcmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' Unlike PBH there is no Jurnal_ID filter, and the date range applies to Tgl_Buka.
            objXcmd.CommandText = "Select * From CEK_KRK Where (Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah) AND Tgl_Buka Between @Dari AND @Sampai Order By No_Rek"

            objXDataAdapter = New SqlDataAdapter(objXcmd)
            ds.Clear()
            objXDataAdapter.Fill(ds, "MDT_KRK")
            CONN.Close()
            dt = ds.Tables("MDT_KRK")
            If dt.Rows.Count > 0 Then
                intMax = dt.Rows.Count
                PB.Maximum = intMax
                PB.Value = 0
                Dim No_Trx As String
                Dim Nama As String
                Dim Tgl_Buka, Jatuh_Tempo, Tgl_Update As DateTime
                Dim No_Bayar As Long
                Dim Jumlah, Kredit, Materai, Notaris, ASR As Double
                Me.Cursor = Cursors.WaitCursor
                btnClose.Enabled = False

                For Each dRow In dt.Rows
                    Application.DoEvents()
                    ' Positional columns: 0 account number (text only), 3 journal key, 6 amount
                    ' debited to Kas, 7 administration fee, 8 stamp duty, 9 notary, 10 insurance.
                    ' Columns 4 and 5 are skipped.
                    No_Trx = dRow.Item(0)
                    Nama = dRow.Item(1)
                    Tgl_Buka = dRow.Item(2)
                    No_Bayar = dRow.Item(3)
                    Jumlah = dRow.Item(6)
                    Kredit = dRow.Item(7)
                    Materai = dRow.Item(8)
                    Notaris = dRow.Item(9)
                    ASR = dRow.Item(10)

                    'Hapus Jurnal
                    Dim Xcmd As New SqlCommand
                    With Xcmd
                        .Connection = CONN.Open
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=@No_Trx"
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=@No_Trx"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Buka)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", Jumlah)
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Buka)
                        .Parameters.AddWithValue("@Idx", 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        ' Idx 1 debits the column 6 amount. Idx 2 to 5 credit columns 7 to 10, so
                        ' the entry balances only when column 6 equals their sum.
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Administrasi Pembukaan Rekening Koran No." & No_Trx & " AN." & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                        "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                        "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Buka)
                        .Parameters.AddWithValue("@Idx", 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                        .Parameters.AddWithValue("@NamaAkun", "Pendapatan Administrasi/Provisi")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Kredit)
                        .Parameters.AddWithValue("@Keterangan", "Provisi/Adm Pembukaan Rekening Koran No." & No_Trx & " AN. " & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Buka)
                        .Parameters.AddWithValue("@Idx", 3)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Materai)
                        .Parameters.AddWithValue("@NamaAkun", "Materai")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Materai)
                        .Parameters.AddWithValue("@Keterangan", "Materai Pembukaan Rekening Koran No." & No_Trx & " AN. " & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Buka)
                        .Parameters.AddWithValue("@Idx", 4)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Notaris)
                        .Parameters.AddWithValue("@NamaAkun", "Titipan Notaris")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Notaris))
                        .Parameters.AddWithValue("@Keterangan", "Notaris Pembukaan Rekening Koran No." & No_Trx & " AN. " & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Bayar)
                        .Parameters.AddWithValue("@Tanggal", Tgl_Buka)
                        .Parameters.AddWithValue("@Idx", 5)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Asuransi)
                        .Parameters.AddWithValue("@NamaAkun", "Titipan Asuransi")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(ASR))
                        .Parameters.AddWithValue("@Keterangan", "Asuransi Pembukaan Rekening Koran No." & No_Trx & " AN. " & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " &
                            "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " &
                            "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        ' Clearing TRX after the commit keeps the Catch from rolling back a row
                        ' that has already committed.
                        TRX.Commit() : TRX = Nothing
                    End With
                    ' The bar advances only after a successful commit, so a failed row is not
                    ' counted.
                    PB.Value += 1

                Next

                Me.Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            MsgBox("ERROR KRK " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = Cursors.Default
            btnClose.Enabled = True
        End Try
    End Sub

End Class
