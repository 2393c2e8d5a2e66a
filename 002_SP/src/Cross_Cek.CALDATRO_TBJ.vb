' Rebuilds the accounting journal for term-savings and deposit records whose recorded debit,
' credit and amount disagree, within the date range set in dtDari and dtSampai. Each routine reads
' the flagged rows of a check view into an in-memory DataTable and closes the connection. It then
' walks the rows, giving each one its own transaction that deletes the old Jurnal_Detail and
' Jurnal_Head rows for that No_Trx and inserts a new head plus two detail legs. The routines share
' CONN, the PB progress bar, btnClose and the account codes on MDI_Parent. Changing either date
' disables every re-journal button, so a new check has to run before any of them can act again.
Imports System.Data.SqlClient
Partial Public Class Cross_Cek
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The TBJ button handler parses both boxes as decimals to choose between doing nothing,
    ''' pointing the user to another menu, or running TBJ and TBJ_Trx.
    ''' </summary>
    Friend WithEvents DD3 As System.Windows.Forms.TextBox
    Friend WithEvents DB3 As System.Windows.Forms.TextBox

#Region "Reset CALDATRO"
    ''' <summary>
    ''' Rebuilds the journal of each unbalanced term-savings transaction in CEK_CALDATRO within the
    ''' chosen dates. Each gets one Jurnal_Head plus two Jurnal_Detail legs, Kas at Idx 1 and CALDATRO at
    ''' Idx 2.
    ''' </summary>
    Sub CALDATRO_Re()
        Dim NoRek As String
        Dim Nama As String
        Dim Tgl As DateTime
        Dim NoTrx As Long
        Dim Jumlah As Double
        Dim BP As Double
        Dim Pot As Double
        Dim SQLCmd As SqlCommand
        Dim DtRow As DataRow
        Dim DtAdapt As SqlDataAdapter
        Dim DS As New DataSet
        Dim Dtb As New DataTable
        ' Holds the number of rows fetched and becomes the progress bar maximum.
        Dim jmlCALDATRO As Integer
        ' Declared outside the Try so the Catch can reach the transaction of the row being
        ' processed. It is set back to Nothing after each commit, so the Catch only rolls back a
        ' transaction that is still open.
        Dim TRX As SqlTransaction = Nothing

        Try
            SQLCmd = New SqlCommand()
            With SQLCmd
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' A row is picked when its debit, credit and amount are not all equal. For
                ' example, Jumlah 100000 with Debet 100000 and Kredit 0 is selected, but 100000 in
                ' all three is not. Rows whose Jurnal_ID is '00' or 'Auto' are never re-journaled
                ' here.
                .CommandText = "Select * From " & _
                               "CEK_CALDATRO Where " & _
                               "(Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah)" & _
                               " AND (Jurnal_ID <> '00') " & _
                               " AND (Jurnal_ID <> 'Auto') AND Tgl_Trx Between @Dari AND @Sampai Order By No_Rek"
                ' The Date property drops the time of day from both pickers, so the range runs
                ' from midnight of the first date to midnight of the last.
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            End With
            DtAdapt = New SqlDataAdapter(SQLCmd)
            DS.Clear()
            ' The whole result is loaded before the loop starts. Journal writes made during the
            ' loop therefore do not change which rows are processed.
            DtAdapt.Fill(DS, "MDT_CALDATRO")
            CONN.Close()
            Dtb = DS.Tables("MDT_CALDATRO")
            ' With no matching rows the method does nothing at all. There is no message, and the
            ' cursor and btnClose are left as they were.
            If Dtb.Rows.Count > 0 Then
                jmlCALDATRO = Dtb.Rows.Count
                ' PB advances once for each committed row, so a full run of 40 rows ends at 40 of
                ' 40. After a failure, it stops at the number of rows already committed.
                PB.Maximum = jmlCALDATRO
                PB.Value = 0
                ' The wait cursor and the disabled close button are restored both after the loop
                ' and in the Catch, so every path out of the Try resets them.
                Me.Cursor = Cursors.WaitCursor
                btnClose.Enabled = False
                For Each DtRow In Dtb.Rows
                    ' Lets the progress bar repaint between rows. It also lets other queued UI
                    ' events run while the loop is in progress.
                    Application.DoEvents()
                    ' Columns are read by position from Select *, so the values depend on the
                    ' column order of CEK_CALDATRO. Indexes 4 and 5 are skipped. A DBNull in any
                    ' column read here fails the conversion and ends the run through the Catch.
                    NoRek = DtRow.Item(0)
                    Nama = DtRow.Item(1)
                    Tgl = DtRow.Item(2)
                    NoTrx = DtRow.Item(3)
                    Jumlah = DtRow.Item(6)
                    Pot = DtRow.Item(7)
                    BP = DtRow.Item(8)
                    ' One command object carries every statement for the row and is bound to that
                    ' row's transaction. Rows committed earlier stay committed if a later row
                    ' fails.
                    With New SqlCommand()
                        .Connection = CONN.Open
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        ' Details are deleted before the head, both by No_Trx, so any journal
                        ' already written for this transaction is replaced rather than added to.
                        ' NoTrx is a Long, so the concatenated value can only be digits. The
                        ' statements share one transaction. If a later one fails, it is rolled
                        ' back, and the Catch ends the whole run, leaving the remaining rows
                        ' untouched.
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=" & NoTrx & ""
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=" & NoTrx & ""
                        .ExecuteNonQuery()
                        ' The same command keeps its parameters between statements, so they are
                        ' cleared before each new set is added. The two deletes use no parameters.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", Jumlah)
                        ' The insert lists no columns, so the values must match Jurnal_Head's
                        ' column order, and the fifth column is always set to 0. The head's
                        ' Nominal is Jumlah, while the detail legs carry Pot or BP.
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()
                        ' A positive Pot is booked as money leaving: Kas is credited and CALDATRO
                        ' debited by Pot. Otherwise BP is booked as money coming in: Kas is
                        ' debited and CALDATRO credited. For example, Pot 50000 gives Kas credit 50000
                        ' and CALDATRO debit 50000, while Pot 0 with BP 100000 gives Kas debit 100000
                        ' and CALDATRO credit 100000. Both legs always carry the same amount, so the
                        ' pair balances.
                        If Pot > 0 Then
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", NoTrx)
                            .Parameters.AddWithValue("@Tanggal", Tgl)
                            .Parameters.AddWithValue("@Idx", 1)
                            ' Account codes come from MDI_Parent. The Kas leg is always Idx 1 and
                            ' the CALDATRO leg Idx 2, whichever way the money moves.
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", 0)
                            ' CDec turns the Double read from the row into a Decimal before it is
                            ' passed as the amount.
                            .Parameters.AddWithValue("@Kredit", CDec(Pot))
                            .Parameters.AddWithValue("@Keterangan", "Tabungan Berjangka No." & NoRek & " AN." & Nama & "")
                            .CommandText = "Insert Into Jurnal_Detail " & _
                                           "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                           "VALUES " & _
                                           "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                           "@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", NoTrx)
                            .Parameters.AddWithValue("@Tanggal", Tgl)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.CALDATRO)
                            .Parameters.AddWithValue("@NamaAkun", "Tabungan Berjangka Berjangka")
                            .Parameters.AddWithValue("@Debet", CDec(Pot))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Tabungan Berjangka No." & NoRek & " AN." & Nama & "")
                            .CommandText = "Insert Into Jurnal_Detail " & _
                                      "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                      "VALUES " & _
                                      "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                      "@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                        Else
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", NoTrx)
                            .Parameters.AddWithValue("@Tanggal", Tgl)
                            .Parameters.AddWithValue("@Idx", 1)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                            .Parameters.AddWithValue("@NamaAkun", "Kas")
                            .Parameters.AddWithValue("@Debet", CDec(BP))
                            .Parameters.AddWithValue("@Kredit", 0)
                            .Parameters.AddWithValue("@Keterangan", "Tabungan Berjangka No." & NoRek & " AN." & Nama & "")
                            .CommandText = "Insert Into Jurnal_Detail " & _
                                           "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                           "VALUES " & _
                                           "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                           "@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@No_Trx", NoTrx)
                            .Parameters.AddWithValue("@Tanggal", Tgl)
                            .Parameters.AddWithValue("@Idx", 2)
                            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.CALDATRO)
                            .Parameters.AddWithValue("@NamaAkun", "Tabungan Berjangka Berjangka")
                            .Parameters.AddWithValue("@Debet", 0)
                            .Parameters.AddWithValue("@Kredit", CDec(BP))
                            .Parameters.AddWithValue("@Keterangan", "Tabungan Berjangka No." & NoRek & " AN." & Nama & "")
                            .CommandText = "Insert Into Jurnal_Detail " & _
                                           "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                           "VALUES " & _
                                           "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                           "@Debet, @Kredit, @Keterangan)"
                            .ExecuteNonQuery()
                        End If
                        ' Commit happens only after the head and both legs are inserted, so a row
                        ' ends with either the full new journal or its old journal intact.
                        TRX.Commit() : TRX = Nothing
                    End With
                    ' Advanced only after a successful commit.
                    PB.Value += 1
                Next
                Me.Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            ' After a commit or rollback a SqlTransaction's Connection is Nothing. This check,
            ' together with TRX being reset after each commit, keeps the Catch from rolling back a
            ' finished transaction.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            Me.Cursor = Cursors.Default
            btnClose.Enabled = True
            ' The prefix names the routine that failed, since the three re-journal routines show
            ' otherwise similar error messages.
            MsgBox("ERROR CALDATRO " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

#Region "Reset Deposito"
    ''' <summary>
    ''' DD3 zero with DB3 nonzero sends the user to the deposit interest menu instead. For example,
    ''' DD3 "0" and DB3 "1500" show that message and exit. Any nonzero DD3 goes on to the
    ''' confirmation. The non-short-circuit And parses both boxes in every test.
    ''' </summary>
    Private Sub btnReJurnalTBJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReJurnalTBJ.Click
        ' Convert.ToDecimal throws on empty or non-numeric text, and this handler has no Try. A
        ' zero difference in both DD3 and DB3 means nothing needs re-journaling.
        If Convert.ToDecimal(DD3.Text) = 0 And Convert.ToDecimal(DB3.Text) = 0 Then
            MsgBox("Saldo dan Saldo Neraca Sudah Balance. Penjurnalan Ulang Tidak Diperlukan.", MsgBoxStyle.Information)
            Exit Sub
        ElseIf Convert.ToDecimal(DD3.Text) = 0 And Convert.ToDecimal(DB3.Text) <> 0 Then
            MsgBox("Silahakan Lakukan Penjurnalan Ulang Di Transaksi-->Deposito-->Bunga Deposito.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' Msg is not declared in this method. Answering No leaves all data unchanged.
        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo)
        If Msg = vbNo Then
            Exit Sub
        End If
        ' PB2 counts the two routines, one step each, while PB is reset by each routine to count
        ' its own rows.
        PB2.Value = 0
        PB2.Maximum = 2
        ' The tabs and the check button stay disabled while both routines run. TBJ and TBJ_Trx
        ' catch their own errors, so both steps and the re-enabling below still run after a
        ' failure.
        TabControl1.Enabled = False : btnCheck.Enabled = False
        ' TBJ runs before TBJ_Trx. Both delete and rewrite journals by No_Trx, so a No_Trx that
        ' appears in both views ends up with the journal written by TBJ_Trx.
        TBJ()
        PB2.Value += 1
        TBJ_Trx()
        PB2.Value += 1
        TabControl1.Enabled = True : btnCheck.Enabled = True
        ' Re-runs the check button's handler after both routines finish, whether or not either one
        ' reported an error.
        btnCheck.PerformClick()
    End Sub


    ''' <summary>
    ''' Rebuilds journals for deposit placements in CEK_TBJ, selected by Tgl_Simpan: Kas is debited
    ''' and Deposito credited by Jumlah. Unlike CALDATRO_Re, rows with Jurnal_ID 'Auto' are included.
    ''' </summary>
    Sub TBJ()
        Dim NoRek As String
        Dim Nama As String
        Dim Tgl As DateTime
        Dim NoTrx As Long
        Dim Jumlah As Double
        Dim SQLCmd As SqlCommand
        Dim DtRow As DataRow
        Dim DtAdapt As SqlDataAdapter
        Dim DS As New DataSet
        Dim Dtb As New DataTable
        Dim jmlCALDATRO As Integer
        Dim TRX As SqlTransaction = Nothing

        Try
            SQLCmd = New SqlCommand()
            With SQLCmd
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' Filters by Tgl_Simpan rather than Tgl_Trx and applies the same debit, credit and
                ' amount test. Only Jurnal_ID '00' is excluded here.
                .CommandText = "Select * From " & _
                               "CEK_TBJ Where " & _
                               "(Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah)" & _
                               " AND (Jurnal_ID <> '00') AND Tgl_Simpan Between @Dari AND @Sampai Order By No_Rek"
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            End With
            DtAdapt = New SqlDataAdapter(SQLCmd)
            DS.Clear()
            DtAdapt.Fill(DS, "MDT_TBJ")
            CONN.Close()
            Dtb = DS.Tables("MDT_TBJ")
            If Dtb.Rows.Count > 0 Then
                jmlCALDATRO = Dtb.Rows.Count
                PB.Maximum = jmlCALDATRO
                PB.Value = 0
                Me.Cursor = Cursors.WaitCursor
                btnClose.Enabled = False
                For Each DtRow In Dtb.Rows
                    Application.DoEvents()
                    NoRek = DtRow.Item(0)
                    Nama = DtRow.Item(1)
                    Tgl = DtRow.Item(2)
                    NoTrx = DtRow.Item(3)
                    ' Only Jumlah is read, so both legs and the head carry the same amount.
                    Jumlah = DtRow.Item(6)
                    With New SqlCommand()
                        .Connection = CONN.Open
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        ' Uses the same delete-then-insert pattern inside one transaction as
                        ' CALDATRO_Re, so repeated runs replace this No_Trx's journal instead of
                        ' duplicating it.
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=" & NoTrx & ""
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=" & NoTrx & ""
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", Jumlah)
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Idx", 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        ' A placement of Jumlah 5000000 gives Kas debit 5000000 at Idx 1, Deposito
                        ' credit 5000000 at Idx 2 and head Nominal 5000000, so the pair balances.
                        .Parameters.AddWithValue("@Debet", CDec(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Deposito No." & NoRek & " AN." & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " & _
                                      "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                      "VALUES " & _
                                      "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                      "@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Idx", 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Deposito)
                        .Parameters.AddWithValue("@NamaAkun", "Deposito Berjangka")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", CDec(Jumlah))
                        .Parameters.AddWithValue("@Keterangan", "Deposito No." & NoRek & " AN." & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " & _
                                       "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                       "VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                       "@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        TRX.Commit() : TRX = Nothing
                    End With
                    PB.Value += 1
                Next
                Me.Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            ' Rolls back only the transaction of the row that failed. Rows committed before it
            ' keep their rebuilt journals.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            Me.Cursor = Cursors.Default
            btnClose.Enabled = True
            MsgBox("ERROR TBJ " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds journals for rows in CEK_TBJ_Trx selected by Tgl_Trx. It works like TBJ with the
    ''' sides reversed: Kas is credited and Deposito debited by Jumlah. Only Jurnal_ID '00' is
    ''' excluded.
    ''' </summary>
    Sub TBJ_Trx()
        Dim NoRek As String
        Dim Nama As String
        Dim Tgl As DateTime
        Dim NoTrx As Long
        Dim Jumlah As Double
        Dim SQLCmd As SqlCommand
        Dim DtRow As DataRow
        Dim DtAdapt As SqlDataAdapter
        Dim DS As New DataSet
        Dim Dtb As New DataTable
        Dim jmlCALDATRO As Integer
        Dim TRX As SqlTransaction = Nothing

        Try
            SQLCmd = New SqlCommand()
            With SQLCmd
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' Uses the same imbalance test as the other two routines, so a row whose debit,
                ' credit and Jumlah already match is left alone.
                .CommandText = "Select * From " & _
                               "CEK_TBJ_Trx Where " & _
                               "(Kredit<>Debet Or Debet<>Jumlah Or Kredit<>Jumlah)" & _
                               " AND (Jurnal_ID <> '00') AND Tgl_Trx Between @Dari AND @Sampai Order By No_Rek"
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            End With
            DtAdapt = New SqlDataAdapter(SQLCmd)
            DS.Clear()
            DtAdapt.Fill(DS, "MDT_TBJ_Trx")
            CONN.Close()
            Dtb = DS.Tables("MDT_TBJ_Trx")
            If Dtb.Rows.Count > 0 Then
                jmlCALDATRO = Dtb.Rows.Count
                PB.Maximum = jmlCALDATRO
                PB.Value = 0
                Me.Cursor = Cursors.WaitCursor
                btnClose.Enabled = False
                For Each DtRow In Dtb.Rows
                    Application.DoEvents()
                    NoRek = DtRow.Item(0)
                    Nama = DtRow.Item(1)
                    Tgl = DtRow.Item(2)
                    NoTrx = DtRow.Item(3)
                    ' Columns are again read by position, here from CEK_TBJ_Trx. Its first four
                    ' columns and column 6 must hold the account number, name, date, transaction
                    ' number and amount in that order.
                    Jumlah = DtRow.Item(6)
                    With New SqlCommand()
                        .Connection = CONN.Open
                        TRX = .Connection.BeginTransaction()
                        .Transaction = TRX
                        .CommandText = "Delete From Jurnal_Detail Where No_Trx=" & NoTrx & ""
                        .ExecuteNonQuery()
                        .CommandText = "Delete From Jurnal_Head Where No_Trx=" & NoTrx & ""
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Jenis_Trx", "Auto")
                        .Parameters.AddWithValue("@Nominal", Jumlah)
                        .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Idx", 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Kas)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        ' A withdrawal of Jumlah 2000000 gives Kas credit 2000000 at Idx 1 and
                        ' Deposito debit 2000000 at Idx 2, the mirror of the placement entry in
                        ' TBJ.
                        .Parameters.AddWithValue("@Kredit", CDec(Jumlah))
                        .Parameters.AddWithValue("@Keterangan", "Penarikan Deposito No." & NoRek & " AN." & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " & _
                                         "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                         "VALUES " & _
                                         "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                         "@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        .Parameters.AddWithValue("@Tanggal", Tgl)
                        .Parameters.AddWithValue("@Idx", 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Deposito)
                        ' The account name differs from TBJ's, but the account code is the same
                        ' MDI_Parent.Deposito, so both routines post to one account.
                        .Parameters.AddWithValue("@NamaAkun", "Penarikan Deposito Berjangka")
                        .Parameters.AddWithValue("@Debet", CDec(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penarikan Deposito No." & NoRek & " AN." & Nama & "")
                        .CommandText = "Insert Into Jurnal_Detail " & _
                                       "(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)" & _
                                       "VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun," & _
                                       "@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        TRX.Commit() : TRX = Nothing
                    End With
                    PB.Value += 1
                Next
                Me.Cursor = Cursors.Default
                btnClose.Enabled = True
            End If
        Catch ex As Exception
            ' Like the other routines, it shows its own prefix and restores the cursor and close
            ' button. PB stays at the number of rows committed before the failure.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            Me.Cursor = Cursors.Default
            btnClose.Enabled = True
            MsgBox("ERROR TBJ_Trx " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' A new start date makes the previous check results stale, so the progress bar is cleared and
    ''' all five re-journal buttons are disabled.
    ''' </summary>
    Private Sub dtDari_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDari.ValueChanged
        PB.Value = 0
        btnRejurnalKredit.Enabled = False
        btnRejurnalKRK.Enabled = False
        btnRejurnalTBS.Enabled = False
        btnRejurnalCALDATRO.Enabled = False
        btnReJurnalTBJ.Enabled = False
    End Sub
    ''' <summary>
    ''' Mirrors the start-date handler. Both date changes must reset the same set of buttons, so a
    ''' button added to one handler belongs in the other as well.
    ''' </summary>
    Private Sub dtSampai_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtSampai.ValueChanged
        PB.Value = 0
        btnRejurnalKredit.Enabled = False
        btnRejurnalKRK.Enabled = False
        btnRejurnalTBS.Enabled = False
        btnRejurnalCALDATRO.Enabled = False
        btnReJurnalTBJ.Enabled = False
    End Sub
End Class
