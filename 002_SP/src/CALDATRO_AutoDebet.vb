' Posts scheduled auto-debits from regular savings (TBS) into term-deposit (CALDATRO) accounts and
' can reverse them. Refresh_Data fills two grids from CALDATRO_AutoDebet with the same name and
' premium-date filter: a pending list where Sukses is NULL and a processed list where it is not.
' PROSES_Transaksi walks the pending table one row at a time, storing its account numbers, amount
' and premium date in class fields that the balance, numbering, insert and update helpers then
' read. Because those fields belong only to the current row, the helpers have to run in the order
' PROSES_Transaksi calls them. CANCEL_TRX deletes both posted transactions and resets the schedule
' row so that it returns to the pending list.
Imports System.Data.SqlClient
''' <summary>
''' Lists scheduled auto-debits from regular savings (TBS) into term deposits (CALDATRO). It posts them
''' to both accounts, flags those with too little balance, and cancels processed ones.
''' </summary>
Public Class CALDATRO_AutoDebet
    ''' <summary>
    ''' SQL for the pending list, assigned by Refresh_Data before SELECT_CALDATRO_AutoDebet reads
    ''' it.
    ''' </summary>
    Private strSQLTBB_AutoDebet As String
    Private cmdCALDATRO_AutoDebet As SqlCommand
    Private daCALDATRO_AutoDebet As SqlDataAdapter
    Private drCALDATRO_AutoDebet As SqlDataReader
    Private dsCALDATRO_AutoDebet As New DataSet
    ''' <summary>
    ''' Pending rows that PROSES_Transaksi iterates; it is reassigned on every pending fill.
    ''' </summary>
    Private dtCALDATRO_AutoDebet As New DataTable
    Private dvCALDATRO_AutoDebet As DataView
    ''' <summary>
    ''' SQL for the processed list, assigned by Refresh_Data before SELECT_CALDATRO_AutoDebet_Sukses
    ''' reads it.
    ''' </summary>
    Private strSQLTBB_AutoDebet_Sukses As String
    Private cmdCALDATRO_AutoDebet_Sukses As SqlCommand
    Private daCALDATRO_AutoDebet_Sukses As SqlDataAdapter
    Private drCALDATRO_AutoDebet_Sukses As SqlDataReader
    Private dsCALDATRO_AutoDebet_Sukses As New DataSet
    Private dtCALDATRO_AutoDebet_Sukses As New DataTable
    Private dvCALDATRO_AutoDebet_Sukses As DataView

    ''' <summary>
    ''' The working state from here on is overwritten for each row in PROSES_Transaksi and read by
    ''' the helper methods, so it holds only the row being posted.
    ''' </summary>
    Private TBS_NoTrx As String
    Private CALDATRO_NoTrx As String
    Private strCALDATRO_Rek As String
    Private strTBS_Rek As String
    Private TBSSaldo_Lalu As Double
    Private CALDATROSaldo_Lalu As Double
    Private Jumlah As Double
    Private TglPremi As Date

    Sub SELECT_CALDATRO_AutoDebet()
        Try
            cmdCALDATRO_AutoDebet = New SqlCommand
            cmdCALDATRO_AutoDebet.Connection = CONN.Open
            cmdCALDATRO_AutoDebet.CommandType = CommandType.Text
            cmdCALDATRO_AutoDebet.CommandText = strSQLTBB_AutoDebet
            ' The search text is wrapped in % so that LIKE matches it anywhere in Nama.
            cmdCALDATRO_AutoDebet.Parameters.AddWithValue("@Nama", "%" & txtCariNama.Text & "%")
            ' Only the date part is passed, so both bounds fall at midnight of the chosen days.
            cmdCALDATRO_AutoDebet.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            cmdCALDATRO_AutoDebet.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

            daCALDATRO_AutoDebet = New SqlDataAdapter(cmdCALDATRO_AutoDebet)
            ' Clearing first stops a refresh from appending to the rows of the previous fill.
            dsCALDATRO_AutoDebet.Clear()
            daCALDATRO_AutoDebet.Fill(dsCALDATRO_AutoDebet, "MDT_CALDATRO_AutoDebet")
            dtCALDATRO_AutoDebet = dsCALDATRO_AutoDebet.Tables("MDT_CALDATRO_AutoDebet")

            With DG
                .DataSource = dsCALDATRO_AutoDebet.DefaultViewManager
                .DataMember = "MDT_CALDATRO_AutoDebet"

                ' Columns are addressed by name, so the query must return each of them; a missing
                ' one throws and is reported by the Catch below.
                .Columns("No_Rek").Width = 100
                .Columns("TBS_Rek").Width = 100
                .Columns("Nama").Width = 200
                .Columns("Jenis").Width = 50
                With .Columns("Premi")
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' Groups thousands with no decimals, so 1500000 shows as 1,500,000 under a
                    ' comma-grouping culture.
                    .DefaultCellStyle.Format = "###,##0"
                End With
                .Columns("Tgl_Premi").Width = 70
                .Columns("Tgl_Trx").Width = 70
                .Columns("No_Trx_CALDATRO").Width = 100
                .Columns("No_Trx_TBS").Width = 100
                .Columns("Sukses").Width = 70
            End With
            ' Only UPDATE_CALDATRO_AutoDebetFAiled writes Keterangan, so pending rows marked for
            ' too little balance are painted red.
            For i As Integer = 0 To (DG.RowCount - 1)
                If DG.Rows(i).Cells("Keterangan").Value IsNot DBNull.Value Then
                    DG.Rows(i).DefaultCellStyle.BackColor = Color.Red
                End If
            Next
        Catch ex As Exception
            ' The message is prefixed with the name of the failing method.
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & Space(1) & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the processed grid the same way as the pending one but colours no rows; CANCEL_TRX
    ''' reads this grid by ordinal.
    ''' </summary>
    Sub SELECT_CALDATRO_AutoDebet_Sukses()
        Try
            cmdCALDATRO_AutoDebet_Sukses = New SqlCommand
            cmdCALDATRO_AutoDebet_Sukses.Connection = CONN.Open
            cmdCALDATRO_AutoDebet_Sukses.CommandType = CommandType.Text
            cmdCALDATRO_AutoDebet_Sukses.CommandText = strSQLTBB_AutoDebet_Sukses
            cmdCALDATRO_AutoDebet_Sukses.Parameters.AddWithValue("@Nama", "%" & txtCariNama.Text & "%")
            cmdCALDATRO_AutoDebet_Sukses.Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            cmdCALDATRO_AutoDebet_Sukses.Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)

            daCALDATRO_AutoDebet_Sukses = New SqlDataAdapter(cmdCALDATRO_AutoDebet_Sukses)
            dsCALDATRO_AutoDebet_Sukses.Clear()
            daCALDATRO_AutoDebet_Sukses.Fill(dsCALDATRO_AutoDebet_Sukses, "MDT_CALDATRO_AutoDebet_Sukses")
            dtCALDATRO_AutoDebet_Sukses = dsCALDATRO_AutoDebet_Sukses.Tables("MDT_CALDATRO_AutoDebet_Sukses")

            With DGSukses
                .DataSource = dsCALDATRO_AutoDebet_Sukses.DefaultViewManager
                .DataMember = "MDT_CALDATRO_AutoDebet_Sukses"

                .Columns("No_Rek").Width = 100
                .Columns("TBS_Rek").Width = 100
                .Columns("Nama").Width = 200
                .Columns("Jenis").Width = 50
                With .Columns("Premi")
                    .Width = 80
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .DefaultCellStyle.Format = "###,##0"
                End With
                .Columns("Tgl_Premi").Width = 70
                .Columns("Tgl_Trx").Width = 70
                .Columns("No_Trx_CALDATRO").Width = 100
                .Columns("No_Trx_TBS").Width = 100
                .Columns("Sukses").Width = 70
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodInfo.GetCurrentMethod.Name & Space(1) & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Both lists use the same filters, and Sukses decides which of the two lists a row falls into.
    ''' </summary>
    Sub Refresh_Data()
        strSQLTBB_AutoDebet = "Select * From CALDATRO_AutoDebet WHERE Nama Like @Nama" & _
            " AND Tgl_Premi Between @Dari AND @Sampai" & _
            " AND Sukses IS NULL Order By Tgl_Trx ASC, Tgl_Premi ASC"
        ' The query text must be set before the call, because the SELECT method only reads the
        ' field.
        SELECT_CALDATRO_AutoDebet()

        strSQLTBB_AutoDebet_Sukses = "Select * From CALDATRO_AutoDebet WHERE Nama Like @Nama" & _
            " AND Tgl_Premi Between @Dari AND @Sampai" & _
            " AND Sukses IS NOT NULL Order By Tgl_Trx ASC, Tgl_Premi ASC"
        SELECT_CALDATRO_AutoDebet_Sukses()
    End Sub
    ''' <summary>
    ''' Builds the next CALDATRO number from branch code, computer ID and today's yyMMdd, followed
    ''' by a padded running number taken from the current maximum.
    ''' </summary>
    Sub GET_NUM_CALDATRO()
        Dim code As String
        Dim k As String
        Dim charLen As Integer
        Dim intNumber As Integer
        Dim CmdNUM As SqlCommand : CmdNUM = New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM CALDATRO_Transaksi" & _
        " WHERE No_Trx LIKE @Kode", CONN.Open)
        ' Today's date is in the prefix, so the running number starts again at 1 each day.
        CmdNUM.Parameters.AddWithValue("@Kode", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim MyMaxID As Object = CmdNUM.ExecuteScalar
        ' If no number exists yet for today's prefix, MAX returns DBNull and the sequence starts
        ' at 1.
        If MyMaxID Is DBNull.Value Then
            intNumber = 1
            k = 1
        Else
            ' The late-bound Remove drops the first eight characters, and the rest is converted to
            ' Integer and incremented.
            intNumber = MyMaxID.Remove(0, 8)
            intNumber = intNumber + 1
            k = intNumber.ToString
        End If
        charLen = k.Length
        ' CALDATRO sequences are zero-padded to four digits, so 7 becomes "0007".
        If charLen = 1 Then
            code = "000"
        ElseIf charLen = 2 Then
            code = "00"
        ElseIf charLen = 3 Then
            code = "0"
        ElseIf charLen = 4 Then
            code = ""
        End If
        ' For example, running number 12 has two digits, gets "00", and ends the number with
        ' "0012".
        k = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & code & intNumber.ToString
        CALDATRO_NoTrx = k
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Uses the same scheme as GET_NUM_CALDATRO but pads to five digits: 1 becomes "00001" and 42
    ''' becomes "00042".
    ''' </summary>
    Sub GET_NUM_TBS()
        Dim code As String
        Dim k As String
        Dim charLen As Integer
        Dim intNumber As Integer
        Dim CmdNUM As SqlCommand : CmdNUM = New SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi" & _
        " WHERE No_Trx LIKE @Kode", CONN.Open)
        CmdNUM.Parameters.AddWithValue("@Kode", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim MyMaxID As Object = CmdNUM.ExecuteScalar
        If MyMaxID Is DBNull.Value Then
            intNumber = 1
            k = 1
        Else
            intNumber = MyMaxID.Remove(0, 8)
            intNumber = intNumber + 1
            k = intNumber.ToString
        End If
        charLen = k.Length
        If charLen = 1 Then
            code = "0000" : ElseIf charLen = 2 Then
            code = "000" : ElseIf charLen = 3 Then
            code = "00" : ElseIf charLen = 4 Then
            code = "0" : ElseIf charLen = 5 Then
            code = ""
        End If
        k = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & code & intNumber.ToString
        TBS_NoTrx = k
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Reserves the TBS number with a row that holds only No_Trx, which UPDATE_TBS_Transaksi later
    ''' fills in by matching No_Trx. This row also makes the next GET_NUM_TBS see the number as
    ''' taken.
    ''' </summary>
    Sub INS_NUM_TBS()
        Dim cmdNum As New SqlCommand
        With cmdNum
            .Connection = CONN.Open
            .CommandText = "Insert Into TBS_Transaksi (No_Trx) VALUES(@No_Trx)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .ExecuteNonQuery()
        End With
    End Sub
    Sub GET_CALDATRO_Saldo_Lalu()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From CALDATRO_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", strCALDATRO_Rek)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read = True Then
                    ' Column 14 of CALDATRO_Nasabah_Q is taken as the balance. A missing account
                    ' gives 0, and a read error stops processing in PROSES_Transaksi.
                    CALDATROSaldo_Lalu = Reader.GetValue(14)
                Else : CALDATROSaldo_Lalu = 0
                End If
            Catch ex As Exception
                ' Closes the connection, then rethrows so that the Try in PROSES_Transaksi ends
                ' the run.
                CONN.Close() : Throw
            End Try
        End With
        CONN.Close()
    End Sub
    Sub GET_TBS_Saldo_Lalu()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "Select * From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", strTBS_Rek)
            Try
                Reader = cmd.ExecuteReader
                If Reader.Read = True Then
                    ' Column 7 of TBS_Nasabah_Q is taken as the balance. A missing account gives 0,
                    ' and a read error stops processing in PROSES_Transaksi.
                    TBSSaldo_Lalu = Reader.GetValue(7)
                Else : TBSSaldo_Lalu = 0
                End If
            Catch ex As Exception
                CONN.Close() : Throw
            End Try
        End With
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Credits the premium to the CALDATRO account under Kode_Trx 1001. The VALUES list has no
    ''' column names, so it relies on CALDATRO_Transaksi having exactly these eleven columns in this
    ''' order.
    ''' </summary>
    Sub INSERT_CALDATRO_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", CALDATRO_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strCALDATRO_Rek)
            .Parameters.AddWithValue("@Tgl_Trx", DateTime.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", "1001")
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah)
            ' The new CALDATRO balance is the previous balance plus the premium credited.
            .Parameters.AddWithValue("@Saldo", CALDATROSaldo_Lalu + Jumlah)
            .Parameters.AddWithValue("@Keterangan", "AutoDebet")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", MDI_Parent.Simpanan_Sukarela)
            .CommandText = "Insert Into CALDATRO_Transaksi VALUES " & _
            "(@No_Trx, @No_Rek, @Tgl_Trx,@Kode_Trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Turns the reserved TBS row into a debit of the premium under Kode_Trx 2003. For example, a
    ''' 800,000 balance less a 100,000 premium gives Saldo 700,000, and the description names the
    ''' CALDATRO account.
    ''' </summary>
    Sub UPDATE_TBS_Transaksi()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strTBS_Rek)
            .Parameters.AddWithValue("@Tgl_Trx", DateTime.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 2003)
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", TBSSaldo_Lalu - Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Auto Debet Tabungan Berjangka Rek. Nomor " & strCALDATRO_Rek)
            .Parameters.AddWithValue("@Jurnal_ID", "Auto_CALDATRO")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "UPDATE TBS_Transaksi SET No_Trx=@No_Trx,No_Rek=@No_Rek,Tgl_Trx=@Tgl_Trx," & _
        "Kode_Trx=@Kode_trx,Debet=@Debet,Kredit=@Kredit,Saldo=@Saldo,Keterangan=@Keterangan,Jurnal_ID=@Jurnal_ID,User_ID=@User_ID,Kas_ID=@Kas_ID WHERE No_Trx=@No_Trx"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Marks the schedule row, found by account and premium date, as done. It stores both
    ''' transaction numbers, which CANCEL_TRX later reads back from the processed grid.
    ''' </summary>
    Sub UPDATE_CALDATRO_AutoDebet()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx_CALDATRO", CALDATRO_NoTrx)
            .Parameters.AddWithValue("@No_Trx_TBS", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strCALDATRO_Rek)
            .Parameters.AddWithValue("@Tgl_Trx", DateTime.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 2003)
            .Parameters.AddWithValue("@Sukses", 1)
            .Parameters.AddWithValue("@Tgl_Premi", TglPremi)
            .CommandText = "UPDATE CALDATRO_AutoDebet SET Tgl_Trx=@Tgl_Trx,No_Trx_CALDATRO=@No_Trx_CALDATRO,No_Trx_TBS=@No_Trx_TBS,Sukses=@Sukses" & _
        " WHERE No_Rek=@No_Rek AND Tgl_Premi=@Tgl_Premi"
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Only Keterangan is set and Sukses stays NULL, so the row stays pending, shows red, and is
    ''' tried again on the next run.
    ''' </summary>
    Sub UPDATE_CALDATRO_AutoDebetFAiled()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Rek", strCALDATRO_Rek)
            .Parameters.AddWithValue("@Tgl_Premi", TglPremi)
            .CommandText = "UPDATE CALDATRO_AutoDebet SET Keterangan='Saldo Tidak Cukup'" & _
        " WHERE No_Rek=@No_Rek AND Tgl_Premi=@Tgl_Premi"
            .ExecuteNonQuery()
        End With
    End Sub
    Sub PROSES_Transaksi()
        PB.Value = 0
        ' With no pending rows it only warns and posts nothing.
        If dtCALDATRO_AutoDebet.Rows.Count <= 0 Then
            MsgBox("No Data", MsgBoxStyle.Exclamation)
        Else
            Dim rsRow As DataRow
            PB.Maximum = dtCALDATRO_AutoDebet.Rows.Count
            ' The controls are disabled because DoEvents in the loop would otherwise let a click
            ' start a second run or change the filter mid-loop.
            btnProses.Enabled = False : btnRefresh.Enabled = False : txtCariNama.Enabled = False
            Try
            For Each rsRow In dtCALDATRO_AutoDebet.Rows
                ' Lets the form repaint and the progress bar advance while rows are posted.
                Application.DoEvents()
                strCALDATRO_Rek = rsRow(0)
                strTBS_Rek = rsRow(1)
                Jumlah = rsRow(4)
                ' Ordinals 0, 1, 4 and 5 are read as No_Rek, TBS_Rek, Premi and Tgl_Premi. They
                ' depend on the column order of CALDATRO_AutoDebet returned by Select *.
                TglPremi = rsRow(5)
                GET_TBS_Saldo_Lalu()
                ' Equal amounts pass, so a 100,000 balance covers a 100,000 premium and leaves 0.
                If TBSSaldo_Lalu >= Jumlah Then
                    ' This has to be read before INSERT_CALDATRO_Transaksi, which stores previous
                    ' balance plus premium. For example, 500,000 + 100,000 gives 600,000.
                    GET_CALDATRO_Saldo_Lalu()
                    ' Numbers are taken just before use. Each one is inserted before the next row
                    ' asks for MAX, so consecutive rows get distinct numbers.
                    GET_NUM_CALDATRO()
                    GET_NUM_TBS()
                    INS_NUM_TBS()
                    INSERT_CALDATRO_Transaksi()
                    UPDATE_TBS_Transaksi()
                    UPDATE_CALDATRO_AutoDebet()
                Else
                    UPDATE_CALDATRO_AutoDebetFAiled()
                End If
                ' Advances once per row, whether that row was posted or marked as failed.
                PB.Value += 1
            Next
            Catch ex As Exception
                ' An error, such as a balance that cannot be read, stops the run at that row. The
                ' grids are still reloaded below, so rows already posted are not offered again.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            Finally
                btnProses.Enabled = True : btnRefresh.Enabled = True : txtCariNama.Enabled = True
            End Try
            ' One log entry covers the whole run and is written even if the loop stopped on an
            ' error.
            LOG("Insert", "Auto Debet TBJ", "Multi", 0, "")
            ' Reloads both grids. This comes after Finally re-enables the button, since
            ' PerformClick does nothing on a disabled button.
            btnRefresh.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Reverses the selected processed row after confirmation by deleting its TBS and CALDATRO
    ''' transactions and clearing the schedule row's result fields.
    ''' </summary>
    Sub CANCEL_TRX()
        Try
            ' With an empty processed grid there is nothing to cancel.
            If DGSukses.RowCount <= 0 Then Exit Sub
            Msg = MsgBox("Batalkan Transaksi?", MsgBoxStyle.YesNo)
            If Msg = vbNo Then Exit Sub
            ' Grid ordinals 8, 7, 0 and 5 are read as No_Trx_TBS, No_Trx_CALDATRO, No_Rek and Tgl_Premi
            ' of the current row.
            Dim strTBS_NoTRX As String = DGSukses.Item(8, DGSukses.CurrentRow.Index).Value
            Dim strCALDATRO_NOTrx As String = DGSukses.Item(7, DGSukses.CurrentRow.Index).Value
            Dim strNo_Rek As String = DGSukses.Item(0, DGSukses.CurrentRow.Index).Value
            ' This local hides the field of the same name, so the cancel does not touch the
            ' posting state.
            Dim TglPremi As Date = DGSukses.Item(5, DGSukses.CurrentRow.Index).Value
            Dim cmd As New SqlCommand
            With cmd
                .Connection = CONN.Open
                .Parameters.AddWithValue("@TBS_NoTrx", strTBS_NoTRX)
                .Parameters.AddWithValue("@CALDATRO_NoTrx", strCALDATRO_NOTrx)
                .Parameters.AddWithValue("@No_Rek", strNo_Rek)
                .Parameters.AddWithValue("@Tgl_Premi", TglPremi)
                ' One command carries all four parameters, and each statement uses only the ones
                ' it needs.
                .CommandText = "DELETE FROM TBS_Transaksi WHERE No_Trx=@TBS_NoTrx"
                .ExecuteNonQuery()
                .CommandText = "DELETE FROM CALDATRO_Transaksi WHERE No_Trx=@CALDATRO_NoTrx"
                .ExecuteNonQuery()
                ' Keterangan is cleared as well, so the row returns to the pending list without
                ' the red mark.
                .CommandText = "UPDATE CALDATRO_AutoDebet SET Tgl_Trx= NULL, No_Trx_CALDATRO = NULL,No_Trx_TBS = NULL, Sukses = NULL, Keterangan = NULL WHERE No_Rek=@No_Rek AND Tgl_Premi=@Tgl_Premi"
                .ExecuteNonQuery()
            End With
            ' The logged amount is the Premi of the row being cancelled.
            LOG("Delete", "Auto Debet TBJ", "TBS:" & strTBS_NoTRX & " CALDATRO:" & strCALDATRO_NOTrx & "", DGSukses.Item("Premi", DGSukses.CurrentRow.Index).Value, "")
            Refresh_Data()
        Catch ex As Exception
            ' Any error ends the cancel with no message and no grid refresh.
            Exit Sub
        End Try
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Refresh_Data()
    End Sub

    Private Sub CALDATRO_AutoDebet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the date range from today's date before the first load, so both grids open filtered
        ' by it.
        dtDari.Text = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Text = GetLastDayOfMonth(Date.Today.Date)
        Refresh_Data()
    End Sub

    ''' <summary>
    ''' Every keystroke queries both lists again.
    ''' </summary>
    Private Sub txtCariNama_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCariNama.TextChanged
        Refresh_Data()
    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        ' The question appears only when neither bound is today; for example, Dari on the 1st and
        ' Sampai today runs without asking.
        If dtDari.Value.Date <> Date.Today.Date And dtSampai.Value.Date <> Date.Today.Date Then
            Msg = MsgBox("Yakin memproses data selain data hari ini?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If Msg = vbYes Then PROSES_Transaksi()
        Else
            PROSES_Transaksi()
        End If
    End Sub

    Private Sub BatalkanTransaksiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BatalkanTransaksiToolStripMenuItem.Click
        CANCEL_TRX()
    End Sub

    Private Sub DGSukses_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGSukses.KeyDown
        ' Pressing Delete on the processed grid runs the same confirmed cancel as the menu item.
        If e.KeyCode = Keys.Delete Then
            CANCEL_TRX()
        End If
    End Sub
End Class
