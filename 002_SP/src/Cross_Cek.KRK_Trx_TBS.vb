' Rebuilds the journal rows in Jurnal_Head and Jurnal_Detail for transactions that check views
' flag as unbalanced between dtDari and dtSampai. btnRejurnalTBS_Click checks TT3 and TB3, asks
' for confirmation, and then runs Proses_Duplikat, Update_NUM_Jurnal and TBS in that order.
' Proses_Duplikat resets shared Jurnal_ID values to '0', and Update_NUM_Jurnal then gives each of
' those rows a fresh number. GET_NUM_JURNAL writes that number to the field TBS_JID, and
' INS_NUM_Jurnal and Update_NUM_Jurnal read it from there. KRK_Trx and TBS rebuild each flagged
' row in its own transaction, so rows already committed stay committed when a later row fails.
Imports System.Data.SqlClient
Partial Public Class Cross_Cek
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TT3 and TB3 gate btnRejurnalTBS_Click, and BT3 and BB3 gate btnRejurnalCALDATRO_Click. Their
    ''' Text must be something Convert.ToDecimal can parse, or the click handler throws before it
    ''' asks anything.
    ''' </summary>
    Friend WithEvents TT3 As System.Windows.Forms.TextBox
    Friend WithEvents TB3 As System.Windows.Forms.TextBox
    Friend WithEvents BT3 As System.Windows.Forms.TextBox
    Friend WithEvents BB3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds the journal number that GET_NUM_JURNAL built most recently. INS_NUM_Jurnal and
    ''' Update_NUM_Jurnal read it, so GET_NUM_JURNAL has to run before each of them, or they reuse
    ''' the previous number.
    ''' </summary>
    Dim TBS_JID As String
    ''' <summary>
    ''' Rebuilds the journal for each unbalanced row of CEK_KRK_Trx. For each row it deletes the old
    ''' head and details, inserts a new 'Auto' head, and adds a two-line Kas/KRK entry chosen from
    ''' the principal or the interest amount.
    ''' </summary>
    Sub KRK_Trx()
        Dim nomor_rekening As String
        Dim nama As String
        Dim tgl_trx As Date
        Dim No_Trx As Long
        Dim Saldo_awal As Double
        Dim Angsuran_Pokok As Double
        Dim Angsuran_Bunga As Double
        Dim Ds As New DataSet
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim TRX As SqlTransaction = Nothing
        Try
            Dim DA As SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = CONN.Open
            CMD.CommandType = CommandType.Text
            ' Only the date part of the pickers is passed, so both end days of the range are
            ' included in the BETWEEN test.
            CMD.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            CMD.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' A row is selected when any of Kredit, Debet and Jumlah disagree. Rows whose
            ' Jurnal_ID is already 'Auto' are left out.
            CMD.CommandText = "Select * From CEK_KRK_Trx Where (Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah) AND Jurnal_ID<>'Auto' AND Tgl_Trx Between @Dari AND @Sampai Order By No_Rek"
            DA = New SqlDataAdapter(CMD)
            Ds.Clear()
            DA.Fill(Ds, "MDT_KRK_Trx")
            ' The read connection is closed before the loop, because each row below opens the
            ' connection again for its own transaction.
            CONN.Close()
            Dt = Ds.Tables("MDT_KRK_Trx")
            ' With no flagged rows nothing is written, and the cursor and btnClose stay as they
            ' are.
            If Dt.Rows.Count > 0 Then
                Dim Junum = Dt.Rows.Count
                PB.Maximum = Junum
                PB.Value = 0
                Cursor = Cursors.WaitCursor
                btnClose.Enabled = False
                For Each Dr In Dt.Rows
                    Application.DoEvents()
                    ' Columns are read by position, so the view must keep this order: account
                    ' number, name, date and No_Trx at 0 to 3, then the opening balance, principal
                    ' and interest at 6 to 8.
                    nomor_rekening = Dr(0)
                    nama = Dr(1)
                    tgl_trx = Dr(2)
                    No_Trx = Dr(3)
                    Saldo_awal = Dr(6)
                    Angsuran_Pokok = Dr(7)
                    Angsuran_Bunga = Dr(8)

                    Dim Cmd2 As New SqlCommand
                    With Cmd2
                        .Connection = CONN.Open
                        ' One transaction per row means a failure undoes only the current row's
                        ' delete and inserts. Earlier rows are not affected.
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        ' Details are deleted before the head, so no detail rows are left
                        ' referring to a removed head. Deleting first also keeps a rerun from
                        ' adding duplicate lines.
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=" & No_Trx & ""
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=" & No_Trx & ""
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Trx)
                        .Parameters.AddWithValue("@Tanggal", tgl_trx)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", Saldo_awal)
                        ' The head uses the row's own No_Trx and date, takes Saldo_awal as the
                        ' nominal, and sets the last column to 0.
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()
                        ' Principal takes precedence over interest. Example: Pokok 500000 and
                        ' Bunga 20000 gives Kas credit 500000 and KRK debit 500000, and the
                        ' interest is ignored. If both are 0, only the head is written.
                        If Angsuran_Pokok > 0 Then

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Angsuran_Pokok))
                            .Parameters.AddWithValue("@Keterangan", "Rekening Koran No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.KRK)
                            .Parameters.AddWithValue("@NamaAkun", "Pinjaman Rekening Koran")
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Angsuran_Pokok))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Rekening Koran No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()

                        ElseIf Angsuran_Bunga > 0 Then

                            ' Reached only when the principal is not positive. The sides are
                            ' reversed compared with the principal case: Kas is debited and KRK is
                            ' credited by the interest amount.
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Angsuran_Bunga))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Rekening Koran No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.KRK)
                            .Parameters.AddWithValue("@NamaAkun", "Pinjaman Rekening Koran")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Angsuran_Bunga))
                            .Parameters.AddWithValue("@Keterangan", "Rekening Koran No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()

                        End If
                        ' TRX is cleared right after Commit, so the Catch block never tries to
                        ' roll back a transaction that has already finished.
                        TRX.Commit() : TRX = Nothing
                    End With
                    ' Incremented only after a row commits, so PB.Value equals the number of rows
                    ' rebuilt so far.
                    PB.Value += 1
                Next
                ' These are reached when the loop finishes. The Catch block also resets
                ' the cursor and the Close button.
                Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            ' A transaction that has finished reports Connection as Nothing, so this check limits
            ' Rollback to a transaction that is still open.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            Cursor = Cursors.Default
            btnClose.Enabled = True
            ' The message does not say which row failed. Rows before it are already committed and
            ' the rows after it were never processed.
            MsgBox("ERROR KRK_Trx " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the savings re-journal steps in a fixed order and then triggers the check again, so the
    ''' figures are recomputed from the new journal.
    ''' </summary>
    Private Sub btnRejurnalTBS_Click(sender As System.Object, e As System.EventArgs) Handles btnRejurnalTBS.Click
        ' When both values are zero, nothing is needed. When TT3 is zero but TB3 is not, the user
        ' is sent to another menu. A re-journal runs only when TT3 is nonzero and the user
        ' confirms.
        If Convert.ToDecimal(TT3.Text) = 0 And Convert.ToDecimal(TB3.Text) = 0 Then
            MsgBox("Saldo dan Saldo Neraca Sudah Balance. Penjurnalan Ulang Tidak Diperlukan.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Convert.ToDecimal(TT3.Text) = 0 And Convert.ToDecimal(TB3.Text) <> 0 Then
            MsgBox("Silahakan Lakukan Penjurnalan Ulang Di Transaksi-->Tabungan-->Proses Bunga dan Administrasi Tabungan.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If Msg = vbNo Then
            Exit Sub
        End If
        ' PB2 has three steps, one for each of the three procedures below.
        PB2.Value = 0
        PB2.Maximum = 3
        ' The tabs and btnCheck are disabled so the user cannot start a check while the journal is
        ' being rewritten.
        TabControl1.Enabled = False : btnCheck.Enabled = False
        ' The order matters. Proses_Duplikat marks rows with '0', Update_NUM_Jurnal picks up
        ' exactly those rows, and TBS then rebuilds the details for whatever is still unbalanced.
        Proses_Duplikat()
        PB2.Value += 1
        Update_NUM_Jurnal()
        PB2.Value += 1
        TBS()
        PB2.Value += 1
        TabControl1.Enabled = True : btnCheck.Enabled = True
        ' Raises btnCheck's Click so its handler runs again on the updated data.
        btnCheck.PerformClick()
    End Sub

    ''' <summary>
    ''' Clears the journal link on savings transactions whose Jurnal_ID appears in
    ''' CEK_TBS_Duplicate. This leaves them with '0' so that Update_NUM_Jurnal assigns new numbers.
    ''' </summary>
    Sub Proses_Duplikat()
        Dim Tsw As String
        Dim acmT As New SqlCommand
        With acmT
            .Connection = CONN.Open
            ' This delete runs outside the Try, so if it fails the exception goes to
            ' btnRejurnalTBS_Click instead of this method's message box.
            .CommandText = "DELETE FROM TBS_Transaksi WHERE No_Rek IS NULL"
            .ExecuteNonQuery()
        End With
        Dim ds2 As New DataSet
        Dim dt2 As New DataTable
        Try
            Dim cmdT As New SqlCommand
            Dim dat2 As SqlDataAdapter
            cmdT.Connection = CONN.Open
            cmdT.CommandType = CommandType.Text
            cmdT.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            cmdT.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' IDs '00', 'Auto_Debet', 'Auto' and '0' are excluded, so rows already reset to '0'
            ' are not processed a second time.
            cmdT.CommandText = "Select * From CEK_TBS_Duplicate WHERE (Jurnal_ID <> '00') AND (Jurnal_ID <> 'Auto_Debet') AND (Jurnal_ID <> 'Auto')  AND (Jurnal_ID <> N'0') AND Tgl_Trx Between @Dari AND @Sampai"
            dat2 = New SqlDataAdapter(cmdT)
            ds2.Clear()
            dat2.Fill(ds2, "MDT_TBS_Duplicate")
            CONN.Close()
            dt2 = ds2.Tables("MDT_TBS_Duplicate")
            If dt2.Rows.Count > 0 Then
                Dim dr2 As DataRow
                btnClose.Enabled = False
                For Each dr2 In dt2.Rows
                    Application.DoEvents()
                    ' The first column of the duplicate view is used as the Jurnal_ID to reset.
                    Tsw = dr2(0)
                    Dim cmd As New SqlCommand
                    With cmd
                        .Connection = CONN.Open
                        ' The update is not limited by date, so every TBS_Transaksi row sharing
                        ' that Jurnal_ID is reset, including rows outside the chosen range. If an
                        ' ID is listed twice, the second update changes nothing.
                        .CommandText = "UPDATE TBS_Transaksi SET Jurnal_ID='0' WHERE Jurnal_ID=@Jurnal_ID"
                        .Parameters.AddWithValue("@Jurnal_ID", Tsw)
                        .ExecuteNonQuery()
                    End With
                Next
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            btnClose.Enabled = True
            MsgBox("ERROR READ Duplicate " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the next journal number from today's yyMMdd prefix followed by a running counter.
    ''' Example: if the largest matching No_Trx is the prefix followed by 1007, dropping six
    ''' characters leaves 1007, and the new number is the prefix followed by 1008.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        Dim cmd As New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE No_Trx  LIKE '%" & Format(Date.Today.Date, "yyMMdd") & "%'", CONN.Open)
        Dim temp As Object = cmd.ExecuteScalar
        Dim tmpstr As String
        Dim tmpint As Integer
        ' When no journal today matches, MAX returns DBNull and the counter starts at 1001.
        If temp Is DBNull.Value Then
            tmpint = 1001
        Else
            tmpstr = CStr(temp)
            ' The counter assumes the first six characters of No_Trx are the yyMMdd prefix.
            ' Whatever follows them is parsed as a number.
            tmpint = CLng(tmpstr.Remove(0, 6))
            tmpint = tmpint + 1
        End If
        tmpstr = Format(Date.Today.Date, "yyMMdd") + tmpint.ToString
        TBS_JID = tmpstr
    End Sub

    ''' <summary>
    ''' Inserts an 'Auto' head for TBS_JID dated today with nominal 0. Once it is inserted, the next
    ''' GET_NUM_JURNAL call sees this number as the maximum and moves past it.
    ''' </summary>
    Sub INS_NUM_Jurnal()
        Dim cmdH As New SqlCommand
        With cmdH
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", TBS_JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
            .Parameters.AddWithValue("@Nominal", 0)
            .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' Gives each savings transaction in the date range whose Jurnal_ID is '0' its own new journal
    ''' number and head. Rows are processed in ascending No_Trx order, so lower transaction numbers
    ''' get lower journal numbers.
    ''' </summary>
    Sub Update_NUM_Jurnal()
        Dim No_Trx As String
        Dim Ddf As New DataSet
        Dim Dtf As New DataTable
        Try
            Dim Cmd As New SqlCommand
            Dim Daf As SqlDataAdapter
            Cmd.Connection = CONN.Open
            Cmd.CommandType = CommandType.Text
            Cmd.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            Cmd.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' Only rows reset to '0' are selected, either by Proses_Duplikat or earlier. Rows
            ' outside dtDari to dtSampai keep '0'.
            Cmd.CommandText = "Select * From TBS_Transaksi WHERE Jurnal_ID='0' AND Tgl_Trx Between @Dari AND @Sampai Order By No_Trx ASC"
            Daf = New SqlDataAdapter(Cmd)
            Ddf.Clear()
            Daf.Fill(Ddf, "MDT_TBS_JID")
            CONN.Close()
            Dtf = Ddf.Tables("MDT_TBS_JID")
            If Dtf.Rows.Count > 0 Then
                Dim Drf As DataRow
                For Each Drf In Dtf.Rows
                    Application.DoEvents()
                    ' GET has to come before INS. INS writes the number GET just built, and that
                    ' insert is what makes the following GET move on to the next counter.
                    GET_NUM_JURNAL()
                    INS_NUM_Jurnal()
                    ' Column 0 of TBS_Transaksi is taken to be No_Trx, which is the key used in
                    ' the update below.
                    No_Trx = Drf(0)
                    Dim acm As New SqlCommand
                    With acm
                        .Connection = CONN.Open
                        ' Each update is a separate statement without a transaction. If it fails,
                        ' the head inserted just before it stays in Jurnal_Head.
                        .CommandText = "UPDATE TBS_Transaksi SET Jurnal_ID=@Jurnal_ID WHERE No_Trx=@No_Trx"
                        .Parameters.AddWithValue("@Jurnal_ID", TBS_JID)
                        .Parameters.AddWithValue("@No_Trx", No_Trx)
                        .ExecuteNonQuery()
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR UPDATE JID " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the journal for each unbalanced savings row in CEK_TBS. It uses the same delete,
    ''' head and two-line pattern as KRK_Trx, but the lines go to Kas and Simpanan_Sukarela.
    ''' </summary>
    Sub TBS()
        Dim nomor_rekening As String
        Dim nama As String
        Dim tgl_trx As Date
        Dim No_Trx As Long
        Dim Saldo_awal As Double
        Dim Debet As Double
        Dim Kredit As Double
        Dim Ds As New DataSet
        Dim Dt As New DataTable
        Dim Dr As DataRow
        Dim TRX As SqlTransaction = Nothing
        Try
            Dim DA As SqlDataAdapter
            Dim CMD As New SqlCommand
            CMD.Connection = CONN.Open
            CMD.CommandType = CommandType.Text
            CMD.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            CMD.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            ' Like the KRK query, but rows with Jurnal_ID '00' are excluded as well as 'Auto'.
            CMD.CommandText = "Select * From CEK_TBS Where (Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah) AND (Jurnal_ID <> '00') AND (Jurnal_ID <> 'Auto') AND Tgl_Trx Between @Dari AND @Sampai Order By No_Rek"
            DA = New SqlDataAdapter(CMD)
            Ds.Clear()
            DA.Fill(Ds, "MDT_TBS")
            CONN.Close()
            Dt = Ds.Tables("MDT_TBS")
            If Dt.Rows.Count > 0 Then
                Dim Junum = Dt.Rows.Count
                PB.Maximum = Junum
                PB.Value = 0
                Cursor = Cursors.WaitCursor
                btnClose.Enabled = False
                For Each Dr In Dt.Rows
                    Application.DoEvents()
                    nomor_rekening = Dr(0)
                    nama = Dr(1)
                    tgl_trx = Dr(2)
                    No_Trx = Dr(3)
                    Saldo_awal = Dr(6)
                    Debet = Dr(7)
                    Kredit = Dr(8)

                    Dim Cmd2 As New SqlCommand
                    With Cmd2
                        .Connection = CONN.Open
                        ' Each row gets its own transaction, which is committed before the next
                        ' row starts.
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=" & No_Trx & ""
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=" & No_Trx & ""
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", No_Trx)
                        .Parameters.AddWithValue("@Tanggal", tgl_trx)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", Saldo_awal)
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()
                        'SIMPAN KASTABUNGAN
                        If Debet > 0 Then

                            ' Used when Debet is positive. Kas is credited and the savings account
                            ' is debited by Debet. Example: Debet 100000 gives Kas credit 100000
                            ' and Simpanan debit 100000.
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                            .Parameters.AddWithValue("@Keterangan", "Tabungan No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            'NABUNG
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Simpanan_Sukarela)
                            .Parameters.AddWithValue("@NamaAkun", "Tabungan Sukarela")
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Debet))
                            .Parameters.AddWithValue("@Kredit", 0)

                            .Parameters.AddWithValue("@Keterangan", "Tabungan No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                        Else
                            'ANGSURAN DARI TABUNGAN
                            .Parameters.Clear()
                            ' Used whenever Debet is not positive, including when Kredit is also
                            ' 0. In that case both lines are written with zero amounts.
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Tabungan No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()

                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", No_Trx)
                            .Parameters.AddWithValue("@Tanggal", tgl_trx)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Simpanan_Sukarela)
                            .Parameters.AddWithValue("@NamaAkun", "Tabungan Sukarela")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Kredit))

                            .Parameters.AddWithValue("@Keterangan", "Tabungan No." & nomor_rekening & " AN." & nama & "")
                            .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                        End If
                        ' Clearing TRX after the commit keeps the Catch block from rolling back a
                        ' row that is already saved.
                        TRX.Commit() : TRX = Nothing
                    End With
                    PB.Value += 1
                Next
                Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            ' Only the transaction of the failing row is rolled back. Rows committed before it
            ' keep their rebuilt journals.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            Cursor = Cursors.Default
            btnClose.Enabled = True
            MsgBox("ERROR TBS " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same gate and confirmation pattern as btnRejurnalTBS_Click, but checks BT3 and
    ''' BB3 and runs a single step.
    ''' </summary>
    Private Sub btnRejurnalCALDATRO_Click(sender As System.Object, e As System.EventArgs) Handles btnRejurnalCALDATRO.Click
        If Convert.ToDecimal(BT3.Text) = 0 And Convert.ToDecimal(BB3.Text) = 0 Then
            MsgBox("Saldo dan Saldo Neraca Sudah Balance. Penjurnalan Ulang Tidak Diperlukan.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Convert.ToDecimal(BT3.Text) = 0 And Convert.ToDecimal(BB3.Text) <> 0 Then
            MsgBox("Silahakan Lakukan Penjurnalan Ulang Di Transaksi-->Tabungan Berjangka-->Bunga Tabungan Berjangka.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If Msg = vbNo Then
            Exit Sub
        End If
        PB2.Value = 0
        ' PB2 has one step here because only CALDATRO_Re runs.
        PB2.Maximum = 1
        TabControl1.Enabled = False : btnCheck.Enabled = False
        CALDATRO_Re()
        PB2.Value += 1
        TabControl1.Enabled = True : btnCheck.Enabled = True
        btnCheck.PerformClick()
    End Sub

End Class
