' Runs the monthly savings-interest batch from precomputed rows in TBS_Bunga_Bulanan: Refresh
' loads them into DG with totals, and Simpan posts interest credits, tax debits and
' administration-fee debits into TBS_Transaksi. Each batch loop copies one row into the class
' fields (strNoRek, Saldo_Lalu, Jumlah, Splited, Pajak), calls GET_NUM_TBS to set TBS_NoTrx, then
' calls an insert method that reads those fields, so that order must hold. RECALCULATE rebuilds
' running balances per account, and PROSES_BungaBertingkat assigns tiered rates. The journal
' methods write Jurnal_Head and Jurnal_Detail rows, and GET_PARAMETER fills Crystal Reports
' parameters.
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient

Public Class TBS_Bunga_Auto
    ''' <summary>
    ''' Bulan holds the current year and month as yyyyMM, set on Load; CEK_Posted looks it up as a
    ''' Jurnal_Head No_Trx and GET_PARAMETER passes it as No_Trx and Jurnal_ID. TBS_NoTrx is written
    ''' by GET_NUM_TBS and read by every TBS_Transaksi and TBS_Splited insert.
    ''' </summary>
    Dim Bulan, TBS_NoTrx, strNoRek, strNama As String
    ''' <summary>
    ''' Jumlah is the current row's amount (interest, or the monthly fee in the administration run)
    ''' and Pajak its tax; the PROSES_ loops overwrite both for each row.
    ''' </summary>
    Dim Jumlah, Pajak As Double
    ''' <summary>
    ''' JID is the journal number built by GET_NUM_JURNAL and read by the Jurnal_Head and
    ''' Jurnal_Detail inserts.
    ''' </summary>
    Dim JID As String
    ''' <summary>
    ''' Saldo_Lalu is the balance the posted rows start from; Splited is the part of Jumlah written
    ''' to TBS_Splited instead of the account. RECALCULATE declares a local Saldo that hides the
    ''' Saldo field.
    ''' </summary>
    Dim Saldo_Lalu, Saldo, Splited As Double
    ''' <summary>
    ''' Jenis and Saldo_Min are the lookup keys for GET_BungaBertingkat; Suku_Bunga receives the
    ''' matching rate before Update_TBS_Nasabah writes it.
    ''' </summary>
    Dim Jenis As String
    Dim Saldo_Min, Suku_Bunga As Double

    ''' <summary>
    ''' Loads every TBS_Bunga_Bulanan row into table MDT_TBS_Bunga of dsTBS_Bunga, which DG is bound
    ''' to. The DataSet is cleared first so that a reload replaces rows rather than appending them,
    ''' and dtTBS_Bunga is pointed at the same table.
    ''' </summary>
    Public Sub SELECT_TBS_Bunga()
        Try
            cmdTBS_Bunga = New SqlCommand
            cmdTBS_Bunga.Connection = CONN.Open
            cmdTBS_Bunga.CommandType = CommandType.Text
            cmdTBS_Bunga.CommandText = "Select * From TBS_Bunga_Bulanan"
            daTBS_Bunga = New SqlDataAdapter(cmdTBS_Bunga)
            dsTBS_Bunga.Clear()
            daTBS_Bunga.Fill(dsTBS_Bunga, "MDT_TBS_Bunga")
            CONN.Close()
            dtTBS_Bunga = dsTBS_Bunga.Tables("MDT_TBS_Bunga")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binding through DefaultViewManager with DataMember MDT_TBS_Bunga means that any later Clear
    ''' and Fill of that table, as the PROSES_ methods do, changes what DG shows.
    ''' </summary>
    Public Sub DG_TBS_Bunga()
        With DG
            .DataSource = dsTBS_Bunga.DefaultViewManager
            .DataMember = "MDT_TBS_Bunga"
        End With
    End Sub

    ''' <summary>
    ''' Must run after DG_TBS_Bunga, because it looks up the columns by index and by name on the
    ''' bound grid. ###,##0 shows whole numbers with group separators, rounding 1234567.8 to
    ''' 1,234,568, while the rate column's ###,##0.#0 keeps two decimals, so 5.5 shows as 5.50.
    ''' </summary>
    Public Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 60
            .Columns(1).Width = 150
            With .Columns("Saldo")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Saldo_Min")
                .HeaderText = "Saldo Minimum"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Saldo_Min_Bunga")
                .HeaderText = "Saldo Minimum Bunga"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Suku_Bunga")
                .HeaderText = "Suku Bunga"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0.#0"
            End With

            With .Columns("Bunga")
                .HeaderText = "Bunga"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Pajak")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Splited")
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns("Jenis")
                .Width = 100
            End With

        End With
    End Sub
    ''' <summary>
    ''' Sums Bunga and Splited over the rows with Bunga&gt;0 into the two total boxes. ISNULL(...,0)
    ''' makes an empty table yield 0 instead of NULL, so CDec does not fail. The aggregate returns
    ''' exactly one row, so the While body runs once. txtBebanBunga later feeds the LOG amount and
    ''' both memorial-report amounts.
    ''' </summary>
    Public Sub SUM_DG()
        Dim cmd As New SqlClient.SqlCommand

        With cmd
            .Connection = CONN.Open
            .CommandText = "Select ISNULL(SUM([Bunga]),0),ISNULL(SUM([Splited]),0) From TBS_Bunga_Bulanan WHERE Bunga>0"
        End With
        Try
            Reader = cmd.ExecuteReader
            While Reader.Read
                txtBebanBunga.Text = Format(CDec((Reader.GetValue(0))), "###,##0")
                txtTotalSplited.Text = Format(CDec((Reader.GetValue(1))), "###,##0")
            End While
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Posted flag of the Jurnal_Head row whose No_Trx equals Bulan into Posted. If no
    ''' row matches, Posted keeps whatever value it already had.
    ''' </summary>
    Public Sub CEK_Posted()
        cmdJurnal_Head = New SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", Bulan)
        End With
        Try
            Reader = cmdJurnal_Head.ExecuteReader
            While Reader.Read
                Posted = Reader.GetBoolean(0)
            End While
            CONN.Close()
        Catch ex As Exception

            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the running Saldo of every TBS_Transaksi row, account by account. The balance
    ''' starts at the account's Saldo_Awal, and each transaction applies Saldo - Debet + Kredit. For
    ''' example, Saldo_Awal 50,000 followed by a row with Debet 10,000 gives 40,000, and a following
    ''' Kredit 5,000 gives 45,000; each result is written back to its own row.
    ''' </summary>
    Public Sub RECALCULATE()

        Dim cmdSaldo As SqlCommand
        Dim daSaldo As SqlDataAdapter
        Dim dsSaldo As New DataSet
        Dim dtSaldo As New DataTable
        Dim cmdTrx As SqlCommand
        Dim daTrx As SqlDataAdapter
        Dim dsTrx As New DataSet
        Dim dtTrx As New DataTable
        Dim SaldoNoRek As String
        ' This local hides the class field of the same name, so the recalculation leaves the field
        ' untouched.
        Dim Saldo As Double
        Try

            cmdSaldo = New SqlCommand
            cmdSaldo.Connection = CONN.Open
            cmdSaldo.CommandType = CommandType.Text
            cmdSaldo.CommandText = "Select * From TBS_Nasabah Order By No_Rek"
            daSaldo = New SqlDataAdapter(cmdSaldo)
            dsSaldo.Clear()
            daSaldo.Fill(dsSaldo, "MDT_TBSNasabah")
            CONN.Close()
            dtSaldo = dsSaldo.Tables("MDT_TBSNasabah")


            ' PB counts accounts, while PB2 counts the transactions within the current account.
            If dtSaldo.Rows.Count > 0 Then
                Dim Count As Integer = dtSaldo.Rows.Count
                PB.Maximum = Count
                PB.Value = 0
                Me.Cursor = Cursors.WaitCursor
                For Each dr0 As DataRow In dtSaldo.Rows

                    ' DoEvents lets the form and the progress bars repaint during the long loop.
                    Application.DoEvents()
                    SaldoNoRek = CType((dr0(0)), String)
                    Dim cmd0 As New SqlClient.SqlCommand
                    With cmd0
                        .Connection = CONN.Open
                        .CommandText = "SELECT Saldo_Awal FROM TBS_Nasabah WHERE No_Rek=@No_Rek"
                        .Parameters.AddWithValue("@No_Rek", SaldoNoRek)
                    End With
                    ' If Saldo_Awal cannot be read or the account row is missing, the account is
                    ' recalculated from 0 instead of the run stopping.
                    Try
                        Reader = cmd0.ExecuteReader
                        If Reader.Read Then
                            Saldo = CDbl(Reader.GetValue(0))
                        Else
                            Saldo = 0
                        End If
                    Catch ex As Exception
                        Saldo = 0
                    End Try


                    cmdTrx = New SqlCommand
                    cmdTrx.Connection = CONN.Open
                    cmdTrx.CommandType = CommandType.Text
                    ' Ordering by Tgl_Trx and then No_Trx fixes the sequence in which the balance
                    ' accumulates; changing it changes every stored Saldo.
                    cmdTrx.CommandText = "Select * From TBS_Transaksi Where No_Rek=@No_Rek Order By Tgl_Trx,No_Trx"
                    cmdTrx.Parameters.AddWithValue("@No_Rek", SaldoNoRek)
                    daTrx = New SqlDataAdapter(cmdTrx)
                    ' dsTrx is reused for every account, so it is cleared before each Fill.
                    dsTrx.Clear()
                    daTrx.Fill(dsTrx, "MDT_Recalculate")
                    CONN.Close()
                    dtTrx = dsTrx.Tables("MDT_Recalculate")
                    If dtTrx.Rows.Count > 0 Then
                        Dim Count2 As Integer = dtTrx.Rows.Count
                        PB2.Maximum = Count2
                        PB2.Value = 0
                        Me.Cursor = Cursors.WaitCursor
                        For Each dr As DataRow In dtTrx.Rows

                            Application.DoEvents()
                            Dim NoTrx = CType((dr(0)), String)
                            ' Debet and Kredit are read by position (columns 4 and 5), so the
                            ' TBS_Transaksi column order must keep them there.
                            Dim Debet = CDbl(dr(4))
                            Dim Kredit = CDbl(dr(5))
                            Dim Saldo_Baru = Saldo - Debet + Kredit

                            Saldo = Saldo_Baru
                            Dim cmdUpdate As New SqlClient.SqlCommand
                            With cmdUpdate
                                .Connection = CONN.Open
                                .CommandText = "UPDATE TBS_Transaksi SET Saldo=@Saldo WHERE No_Trx=@No_Trx"
                                .Parameters.AddWithValue("@Saldo", Saldo_Baru)
                                .Parameters.AddWithValue("@No_Trx", CStr(NoTrx))

                                Try
                                    .ExecuteNonQuery()

                                Catch ex As Exception
                                    MsgBox("ERROR ON UPDATING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                                    ' A failed update leaves the sub at once, so the remaining
                                    ' transactions and accounts are not recalculated.
                                    Exit Sub
                                End Try
                            End With

                            PB2.Value += 1

                        Next
                    Else
                        ' An account with no transactions only produces this message, and the
                        ' account progress bar still advances.
                        MsgBox("No Data", MsgBoxStyle.Exclamation)
                    End If

                    PB.Value += 1

                Next
                Me.Cursor = Cursors.Default
            Else
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            End If


        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Posts interest for each TBS_Bunga_Bulanan row with Bunga&gt;0. For every row it loads the
    ''' fields, gets a fresh TBS_NoTrx, writes the interest transaction and, when Splited is
    ''' non-zero, a TBS_Splited row under the same number. This method has no handler, so a failure
    ''' while loading or numbering reaches the caller. Insert failures are reported inside the
    ''' insert methods, and the loop carries on.
    ''' </summary>
    Public Sub PROSES_Bunga()
        cmdTBS_Bunga = New SqlCommand
        cmdTBS_Bunga.Connection = CONN.Open
        cmdTBS_Bunga.CommandType = CommandType.Text
        cmdTBS_Bunga.CommandText = "Select * From TBS_Bunga_Bulanan Where Bunga>0 Order By No_Rek"
        daTBS_Bunga = New SqlDataAdapter(cmdTBS_Bunga)
        ' Refilling dsTBS_Bunga with only the Bunga>0 rows also narrows what DG shows; the Refresh
        ' click after the loop reloads the full list and the totals.
        dsTBS_Bunga.Clear()
        daTBS_Bunga.Fill(dsTBS_Bunga, "MDT_TBS_Bunga")
        CONN.Close()
        dtTBS_Bunga = dsTBS_Bunga.Tables("MDT_TBS_Bunga")

        If dtTBS_Bunga.Rows.Count > 0 Then
            Dim Count As Integer = dtTBS_Bunga.Rows.Count
            PB.Maximum = Count
            PB.Value = 0
            lblRemaining.Text = Count & " Record Remaining"
            Me.Cursor = Cursors.WaitCursor
            ' Close, Refresh and Bunga Bertingkat are disabled because DoEvents lets clicks through
            ' during the loop.
            btnTutup.Enabled = False
            btnRefresh.Enabled = False
            btnBungaBertingkat.Enabled = False
            For Each dr As DataRow In dtTBS_Bunga.Rows

                Application.DoEvents()
                ' Fields are read by position: column 0 gives the account number, 1 the name, 2
                ' the previous balance, 6 the amount and 8 the split part.
                strNoRek = CType((dr(0)), String)
                strNama = CType((dr(1)), String)
                Saldo_Lalu = CDbl(dr(2))
                Jumlah = CDbl(dr(6))
                Splited = CDbl(dr(8))
                ' GET_NUM_TBS must come before the inserts because they take TBS_NoTrx from it.
                ' Each call queries MAX(No_Trx), so the previous row's insert must already be
                ' stored for the counter to advance.
                GET_NUM_TBS()
                INSERT_TBS_Transaksi()

                INSERT_TBS_Splited()
                PB.Value += 1
                lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                ' The remaining count is Count minus PB.Value; for example, 40 rows done out of
                ' 250 shows 210 Record Remaining Of 250 Record.
                lblRemaining.Text = (Count - PB.Value) & " Record Remaining" & " " & "Of" & " " & Format(CDec(Count), "###,##0") & " Record"
            Next
            ' Refresh is re-enabled before PerformClick because PerformClick raises Click only on
            ' an enabled button.
            btnRefresh.Enabled = True
            btnBungaBertingkat.Enabled = True
            btnRefresh.PerformClick()
            Me.Cursor = Cursors.Default
            btnTutup.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Posts the tax debit for each TBS_Bunga_Bulanan row with Pajak&gt;0, using the same per-row
    ''' sequence as PROSES_Bunga. Unlike PROSES_Bunga, it catches failures, reports them, and
    ''' restores the buttons and the cursor.
    ''' </summary>
    Public Sub PROSES_Pajak()


        Try
            cmdTBS_Bunga = New SqlCommand
            cmdTBS_Bunga.Connection = CONN.Open
            cmdTBS_Bunga.CommandType = CommandType.Text
            cmdTBS_Bunga.CommandText = "Select * From TBS_Bunga_Bulanan Where Pajak>0 Order By No_Rek"
            daTBS_Bunga = New SqlDataAdapter(cmdTBS_Bunga)
            dsTBS_Bunga.Clear()
            daTBS_Bunga.Fill(dsTBS_Bunga, "MDT_TBS_Bunga")
            CONN.Close()
            dtTBS_Bunga = dsTBS_Bunga.Tables("MDT_TBS_Bunga")

            If dtTBS_Bunga.Rows.Count > 0 Then
                Dim Count As Integer = dtTBS_Bunga.Rows.Count
                PB.Maximum = Count
                PB.Value = 0
                lblRemaining.Text = Count & " Record Remaining"
                Me.Cursor = Cursors.WaitCursor
                btnTutup.Enabled = False
                btnRefresh.Enabled = False
                btnBungaBertingkat.Enabled = False
                For Each dr As DataRow In dtTBS_Bunga.Rows

                    Application.DoEvents()
                    strNoRek = CType((dr(0)), String)
                    strNama = CType((dr(1)), String)
                    ' INSERT_TBS_Pajak computes the new Saldo from this column-2 value alone.
                    Saldo_Lalu = CDbl(dr(2))
                    Jumlah = CDbl(dr(6))
                    Pajak = CDbl(dr(7))
                    GET_NUM_TBS()
                    INSERT_TBS_Pajak()

                    PB.Value += 1
                    lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                    lblRemaining.Text = (Count - PB.Value) & " Record Remaining" & " " & "Of" & " " & Format(CDec(Count), "###,##0") & " Record"
                Next
                btnRefresh.Enabled = True
                btnBungaBertingkat.Enabled = True
                btnRefresh.PerformClick()
                Me.Cursor = Cursors.Default
                btnTutup.Enabled = True

            End If
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
            Me.Cursor = Cursors.Default
            btnTutup.Enabled = True
            btnRefresh.Enabled = True
            btnBungaBertingkat.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Charges the monthly administration fee to accounts in TBS_Nasabah_Adm with Pembukaan=0 and
    ''' Adm=1 whose Saldo is at least Potongan_Bulanan. Each row goes through GET_NUM_TBS and then
    ''' INSERT_TBS_Administrasi. After processing rows, it confirms, opens the transaction list set
    ''' to Bunga and closes this form. When no row qualifies, nothing is shown and the form stays
    ''' open.
    ''' </summary>
    Public Sub PROSES_Administrasi()

        cmdTBS_Administrasi = New SqlCommand
        cmdTBS_Administrasi.Connection = CONN.Open
        cmdTBS_Administrasi.CommandType = CommandType.Text
        cmdTBS_Administrasi.CommandText = "Select * From TBS_Nasabah_Adm WHERE Pembukaan=0 AND Adm=1 And Saldo>=TBS_Nasabah_Adm.Potongan_Bulanan Order By No_Rek"
        daTBS_Administrasi = New SqlDataAdapter(cmdTBS_Administrasi)
        dsTBS_Administrasi.Clear()
        daTBS_Administrasi.Fill(dsTBS_Administrasi, "MDT_TBS_Administrasi")
        CONN.Close()
        dtTBS_Administrasi = dsTBS_Administrasi.Tables("MDT_TBS_Administrasi")

        If dtTBS_Administrasi.Rows.Count > 0 Then
            Dim Count As Integer = dtTBS_Administrasi.Rows.Count
            ' This run reports on PB2, leaving PB where the tax run ended, and it locks only
            ' btnTutup.
            PB2.Maximum = Count
            PB2.Value = 0
            lblRemaining.Text = Count & " Record Remaining"
            Me.Cursor = Cursors.WaitCursor
            btnTutup.Enabled = False
            For Each dr As DataRow In dtTBS_Administrasi.Rows

                Application.DoEvents()
                strNoRek = CType((dr(0)), String)
                ' Column positions differ from TBS_Bunga_Bulanan: the name is column 2, the
                ' balance is column 7, and the fee is read by the column name Potongan_Bulanan.
                strNama = CType((dr(2)), String)
                Saldo_Lalu = CDbl(dr(7))
                Jumlah = CDbl(dr("Potongan_Bulanan"))

                GET_NUM_TBS()
                INSERT_TBS_Administrasi()

                PB2.Value += 1
                lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                lblRemaining.Text = (Count - PB2.Value) & " Record Remaining" & " " & "Of" & " " & Format(CDec(Count), "###,##0") & " Record"
            Next
            Me.Cursor = Cursors.Default
            btnTutup.Enabled = True
            ' The month in this message comes from today's date, formatted MMM yy like the
            ' Keterangan texts written by the inserts.
            MsgBox("Penambahan Administrasi Bulan " & Format(Date.Today.Date, "MMM yy") & " Sukses.", vbOKOnly + vbInformation)
            With TBS_Transaksi_List
                .Status_Transaksi = "Bunga"
                If Not Mode = "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
                .btnRefresh.PerformClick()
            End With
            Me.Close()
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Gives each account with Bunga&gt;0 the tiered rate matching its Jenis and Saldo_Min by
    ''' calling GET_BungaBertingkat for each row. This writes TBS_Nasabah.Suku_Bunga and posts no
    ''' transactions. btnSimpan's enabled state is captured first and restored both on success and
    ''' in the handler, so running tiers never changes whether saving is available.
    ''' </summary>
    Public Sub PROSES_BungaBertingkat()
        'Bunga Bertingkat
        Dim SimpanOn As Boolean = btnSimpan.Enabled
        Try
            cmdTBS_Bunga = New SqlCommand
            cmdTBS_Bunga.Connection = CONN.Open
            cmdTBS_Bunga.CommandType = CommandType.Text
            cmdTBS_Bunga.CommandText = "Select * From TBS_Bunga_Bulanan Where Bunga>0 Order By No_Rek"
            daTBS_Bunga = New SqlDataAdapter(cmdTBS_Bunga)
            dsTBS_Bunga.Clear()
            daTBS_Bunga.Fill(dsTBS_Bunga, "MDT_TBS_Bunga")
            CONN.Close()
            dtTBS_Bunga = dsTBS_Bunga.Tables("MDT_TBS_Bunga")

            If dtTBS_Bunga.Rows.Count > 0 Then
                Dim Count As Integer = dtTBS_Bunga.Rows.Count
                PB.Maximum = Count
                PB.Value = 0
                lblRemaining.Text = Count & " Record Remaining"
                Me.Cursor = Cursors.WaitCursor
                btnTutup.Enabled = False
                btnRefresh.Enabled = False
                btnBungaBertingkat.Enabled = False
                btnSimpan.Enabled = False
                For Each dr As DataRow In dtTBS_Bunga.Rows

                    Application.DoEvents()
                    strNoRek = CType((dr(0)), String)
                    strNama = CType((dr(1)), String)
                    Jumlah = CDbl(dr(6))
                    ' Jenis and Saldo_Min are read by name. A NULL in either makes CStr or CDbl
                    ' throw, which ends the whole run in the handler below.
                    Jenis = CStr(dr("Jenis"))
                    Saldo_Min = CDbl(dr("Saldo_Min"))


                    PB.Value += 1
                    GET_BungaBertingkat()
                    lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                    lblRemaining.Text = (Count - PB.Value) & " Record Remaining" & " " & "Of" & " " & Format(CDec(Count), "###,##0") & " Record"
                Next
                btnRefresh.Enabled = True
                btnBungaBertingkat.Enabled = True
                btnSimpan.Enabled = SimpanOn
                btnRefresh.PerformClick()
                Me.Cursor = Cursors.Default
                btnTutup.Enabled = True
                ' LOG sits inside the Rows.Count check, so a run with no rows is not logged.
                LOG("Insert", "Tabungan Bunga Bertingkat", "Multi", 0, "Memproses bunga bertingkat tabungan")
            End If
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
            Me.Cursor = Cursors.Default
            btnTutup.Enabled = True
            btnRefresh.Enabled = True
            btnBungaBertingkat.Enabled = True
            btnSimpan.Enabled = SimpanOn
        End Try
    End Sub

    ''' <summary>
    ''' Picks the tier for Jenis with the largest Saldo_Min threshold that is not above the
    ''' account's Saldo_Min. For example, with tiers at 0, 1,000,000 and 5,000,000 and an account
    ''' value of 2,500,000, the 1,000,000 tier wins. When no tier qualifies, nothing is written, and
    ''' Suku_Bunga keeps the value from an earlier row.
    ''' </summary>
    Public Sub GET_BungaBertingkat()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            Try
                .Connection = CONN.Open
                .CommandText = "SELECT TOP 1 * FROM TBS_BungaBertingkat WHERE Jenis= @Jenis AND Saldo_Min<=@Saldo_Min Order By Saldo_Min Desc"
                .Parameters.AddWithValue("@Jenis", Jenis)
                .Parameters.AddWithValue("@Saldo_Min", Saldo_Min)
                Reader = .ExecuteReader
                If Reader.Read Then
                    Suku_Bunga = CDbl(Reader.Item("Suku_Bunga"))
                    ' The rate is stored in the class field first because Update_TBS_Nasabah reads
                    ' it, and strNoRek, from the fields rather than from parameters.
                    Update_TBS_Nasabah()
                End If
                Reader.Close()
            Catch ex As Exception
                MsgBox("ERROR CEK BungaBertingkat " & ex.Message, MsgBoxStyle.Critical)

            End Try
        End With
    End Sub

    ''' <summary>
    ''' Writes Suku_Bunga to the TBS_Nasabah row for strNoRek. An account number with no row updates
    ''' nothing and raises no error.
    ''' </summary>
    Public Sub Update_TBS_Nasabah()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "UPDATE TBS_Nasabah SET Suku_Bunga=@Suku_Bunga WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@Suku_Bunga", Suku_Bunga)
            .Parameters.AddWithValue("@No_Rek", CStr(strNoRek))
        End With
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR Update TBS_Nasabah" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the next TBS_Transaksi number as KodeCabang, IDKomputer, today's yyMMdd and a
    ''' counter, taking MAX(No_Trx) among the numbers that start with that prefix. With no match the
    ''' counter is 1. Otherwise everything after the first eight characters of the maximum becomes
    ''' the previous counter and is incremented.
    ''' </summary>
    Public Sub GET_NUM_TBS()
        Dim nomor As Integer
        Dim NomorTrx As String
        Dim Angka As String
        Dim num As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")

        Dim result As Object = cmd.ExecuteScalar
        ' MAX over no matching rows returns DBNull from ExecuteScalar, which marks the first
        ' number of the day for this prefix.
        If result Is DBNull.Value Then ' blm ada data

            nomor = CInt(1)
            NomorTrx = CStr(1)
            num = NomorTrx.Length
        Else
            ' Remove(0, 8) drops the first eight characters, and the rest is converted implicitly
            ' to Integer, which throws if it is not numeric.
            nomor = result.Remove(0, 8)
            nomor = CInt(nomor) + 1
            NomorTrx = nomor.ToString
            num = NomorTrx.Length
        End If


        ' Angka left-pads the counter to five digits, so 7 becomes 00007 and 123 becomes 00123. At
        ' six digits or more no branch matches, Angka stays Nothing and adds nothing, so the
        ' number simply grows longer.
        If num = 1 Then
            Angka = "0000"

        ElseIf num = 2 Then
            Angka = "000"

        ElseIf num = 3 Then
            Angka = "00"

        ElseIf num = 4 Then
            Angka = "0"
        ElseIf num = 5 Then
            Angka = ""

        End If

        ' The prefix is rebuilt from today's date here, so each number carries the day on which it
        ' was generated.
        NomorTrx = CStr((My.Settings.KodeCabang & "") & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & Angka & nomor.ToString)
        TBS_NoTrx = NomorTrx
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Writes the interest credit for strNoRek under TBS_NoTrx with Kode_Trx 4001 and Jurnal_ID
    ''' Auto, and only the unsplit part reaches the account. For example, Saldo_Lalu 100,000, Jumlah
    ''' 500 and Splited 200 give a row with Kredit 300 and Saldo 100,300. Errors are shown and
    ''' swallowed, so the caller's loop moves on.
    ''' </summary>
    Public Sub INSERT_TBS_Transaksi()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 4001)
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah - Splited)
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu + Jumlah - Splited)
            .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan Bulan " & Format(Date.Today.Date, "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)

            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"

        End With
        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("ERROR INSERT TBS_Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Records the split part of the interest under the same No_Trx as the interest transaction,
    ''' which ties the two rows together, and a zero Splited writes nothing. The VALUES list is
    ''' positional, so it depends on TBS_Splited having these five columns in this order.
    ''' </summary>
    Public Sub INSERT_TBS_Splited()
        If Splited = 0 Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Jumlah", Splited)
            .Parameters.AddWithValue("@User_ID", User_ID)
            .CommandText = "INSERT INTO TBS_Splited VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Jumlah,@User_ID)"
        End With
        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox("ERROR INSERT TBS_Splited " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the tax as a debit with Kode_Trx 4003, with Saldo equal to Saldo_Lalu minus Pajak;
    ''' for example, 100,000 less 60 gives 99,940.
    ''' </summary>
    Public Sub INSERT_TBS_Pajak()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 4003)
            .Parameters.AddWithValue("@Debet", Pajak)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu - Pajak)
            .Parameters.AddWithValue("@Keterangan", "Pajak Bunga Bulan " & Format(Date.Today.Date, "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"
        End With
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR INSERT TBS_Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Writes the monthly fee as a debit with Kode_Trx 4002, with Saldo equal to Saldo_Lalu minus
    ''' Jumlah; for example, 25,000 less 2,500 gives 22,500. Errors are reported with this method's
    ''' name.
    ''' </summary>
    Public Sub INSERT_TBS_Administrasi()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 4002)
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu - Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Administrasi Bulan " & Format(Date.Today.Date, "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"
        End With
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Builds JID as today's yyMMdd followed by a counter that starts at 1001 each day. The maximum
    ''' matching Jurnal_Head No_Trx has its first six characters removed and the rest incremented,
    ''' so a maximum of yyMMdd1003 gives yyMMdd1004.
    ''' </summary>
    Public Sub GET_NUM_JURNAL()
        Dim nomor As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE No_Trx  LIKE @Tanggal", CONN.Open)
        ' The pattern has % on both sides, so it matches any number containing the six date digits
        ' anywhere, not only those that start with them.
        cmd.Parameters.AddWithValue("@Tanggal", "%" & Format(Date.Today.Date, "yyMMdd") & "%")

        Dim result As Object = cmd.ExecuteScalar
        If result Is DBNull.Value Then ' blm ada data

            nomor = 1001

        Else

            JID = CStr(result)
            nomor = CInt(JID.Remove(0, 6))
            nomor = nomor + 1
        End If


        JID = Format(Date.Today.Date, "yyMMdd") & nomor.ToString

        CONN.Close()

    End Sub

    ''' <summary>
    ''' Creates the journal header under JID with Jenis_Trx Auto, Nominal Jumlah and Posted 0, so
    ''' GET_NUM_JURNAL must run first. Only DataException is caught, so a SqlException from the
    ''' insert goes to the caller.
    ''' </summary>
    Public Sub INSERT_HEAD_JURNAL()
        cmdJurnal_Head = New SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            '(No_Trx,Tanggal,Jenis_Trx,Nominal,Posted)
            .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
            .Parameters.AddWithValue("@Nominal", Jumlah)

            Try
                .ExecuteNonQuery()
            Catch ex As DataException
                MessageBox.Show(ex.Message)
            End Try
        End With
    End Sub
    Public Sub INS_JURNAL_DETAIL_Bunga_Tabungan_Debet()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Idx", 1)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.By_Bunga_SS)
            .Parameters.AddWithValue("@NamaAkun", "Biaya Bunga Simpanan Sukarela")
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan No." & strNoRek & "")
            .CommandText = "Insert Into Jurnal_Detail VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan,0)"

            Try
                .ExecuteNonQuery()
            Catch ex As DataException
                MessageBox.Show(ex.Message)
            End Try

            CONN.Close()
        End With
    End Sub


    Public Sub INS_JURNAL_DETAIL_TBS_Kredit()
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Idx", 2)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Simpanan_Sukarela)
            .Parameters.AddWithValue("@NamaAkun", "Tabungan Sukarela")
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan No." & strNoRek & "")
            .CommandText = "Insert Into Jurnal_Detail VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan,0)"

            Try
                .ExecuteNonQuery()
            Catch ex As DataException
                MessageBox.Show(ex.Message)
            End Try

            CONN.Close()
        End With

    End Sub

    ''' <summary>
    ''' Writes the same header as INSERT_HEAD_JURNAL, except that Nominal is the TBS_Administrasi
    ''' setting rather than Jumlah.
    ''' </summary>
    Public Sub INSERT_HEAD_JURNAL_ADM()
        cmdJurnal_Head = New SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            '(No_Trx,Tanggal,Jenis_Trx,Nominal,Posted)
            .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
            .Parameters.AddWithValue("@Nominal", My.Settings.TBS_Administrasi)

            Try
                .ExecuteNonQuery()
            Catch ex As DataException
                MessageBox.Show(ex.Message)
            End Try
        End With
    End Sub
    Public Sub INS_JURNAL_DETAIL_TBS_Debet()
        '(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Kabag,Posted);
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Idx", 1)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Simpanan_Sukarela)
            .Parameters.AddWithValue("@NamaAkun", "Tabungan Sukarela")
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Keterangan", "Administrasi Tabungan No." & strNoRek & "")
            .CommandText = "Insert Into Jurnal_Detail VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan,0)"

            Try
                .ExecuteNonQuery()

            Catch ex As DataException
                MessageBox.Show(ex.Message)

            End Try
            CONN.Close()
        End With
    End Sub


    Public Sub INS_JURNAL_DETAIL_Administrasi_Kredit()
        '(No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan,Kabag,Posted);
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Idx", 2)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
            .Parameters.AddWithValue("@NamaAkun", "Pendapatan Administrasi")
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Administrasi Tabungan No." & strNoRek & "")
            .CommandText = "Insert Into Jurnal_Detail VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan,0)"

            Try
                .ExecuteNonQuery()

            Catch ex As DataException
                MessageBox.Show(ex.Message)

            End Try
            CONN.Close()
        End With
    End Sub
    ''' <summary>
    ''' Fills the named parameters of cryRpt, each in the same steps: find the field definition,
    ''' take its CurrentValues, add one discrete value and apply them back. cryRpt must already hold
    ''' the report, which CetakBuktiMemorial ensures by loading it before calling this.
    ''' </summary>
    Public Sub GET_PARAMETER()

        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        ' GET_System refreshes Dalsatro, Alamat and Telpon before they are used below.
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue

        crParameterDiscreteValue.Value = Dalsatro
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


        'TELPON
        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        'NO_TRX
        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' No_Trx, and Jurnal_ID further down, both receive Bulan, the yyyyMM value set on Load.
        crParameterDiscreteValue.Value = Bulan
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)


        'TGL_TRX
        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Date.Today.Date
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Akun_Debet")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = MDI_Parent.By_Bunga_SS
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Debet")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' Debet and Kredit both receive the formatted interest total from txtBebanBunga, so the
        ' memorial shows a balanced entry; SUM_DG must have run for the box to hold a figure.
        crParameterDiscreteValue.Value = txtBebanBunga.Text
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Akun_Kredit")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = MDI_Parent.Simpanan_Sukarela
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Kredit")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtBebanBunga.Text
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        'Create value
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bulan
        'Add Value to CrystalReport
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub
    ''' <summary>
    ''' Reads the company name, address and phone from System into Dalsatro, Alamat and Telpon; when
    ''' there are several rows, the last one read wins. A failure while reading sets all three to -,
    ''' while a failure in ExecuteReader itself is outside the Try and reaches the caller.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlCommand

        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            While Reader.Read

                Dalsatro = CType((Reader.GetValue(0)), String)
                Alamat = CType((Reader.GetValue(1)), String)
                Telpon = CType((Reader.GetValue(2)), String)
            End While
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Bulan is set before the refresh so that CEK_Posted and the report parameters see this month,
    ''' and the simulated Refresh click does the initial load.
    ''' </summary>
    Private Sub TBS_Bunga_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Bulan = Format(Date.Today.Date, "yyyyMM")
        Me.Cursor = Cursors.WaitCursor
        btnRefresh.PerformClick()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Rebuilds the snapshot table TBS_Nasabah_Q_T from TBS_Nasabah_Q, then reloads, binds, formats
    ''' and totals the grid. The drop must come first because SELECT INTO fails when the target
    ''' table exists. The drop's error is ignored, so a missing table is not reported.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        lblDate.Text = Format(Date.Today.Date, "MMMM yy")
        Dim Ctbs1 As New SqlCommand

        Try
            With Ctbs1
                .Connection = CONN.Open
                .CommandText = "DROP Table [dbo].[TBS_Nasabah_Q_T]"
                .ExecuteNonQuery()
            End With

        Catch ex As Exception

        End Try


        Try
            With Ctbs1
                .Connection = CONN.Open
                .CommandText = "SELECT * INTO TBS_Nasabah_Q_T FROM TBS_Nasabah_Q"
                .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try

        ' FORMAT_DG needs the columns created by binding, so these calls cannot be reordered.
        SELECT_TBS_Bunga()
        DG_TBS_Bunga()
        FORMAT_DG()
        SUM_DG()
    End Sub

    ''' <summary>
    ''' Runs interest, tax and administration posting in that order, and only when the Pusat setting
    ''' is on. Exit and logout on the MDI parent are disabled for the duration of the batch.
    ''' btnSimpan is not re-enabled here.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If My.Settings.Pusat = False Then
            MsgBox("Transaksi Bunga Tabungan Hanya Dapat Dilakukan Di Server Pusat.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        btnSimpan.Enabled = False
        MDI_Parent.ExitToolStripMenuItem.Enabled = False
        MDI_Parent.btnLogout.Enabled = False
        PROSES_Bunga()
        PROSES_Pajak()
        ' Administration runs only when the TBS_Administrasi setting is above zero; otherwise the
        ' user is told where to set it.
        If My.Settings.TBS_Administrasi > 0 Then
            PROSES_Administrasi()
        Else
            MsgBox("Transaksi Administrasi Tabungan Tidak Diproses. Besar Administrasi Tabungan Belum Ditentukan. Mohon Tentukan besar Adminstrasi Tabungan di Menu Tools-->Setting-->Tabungan", MsgBoxStyle.Exclamation)
        End If

        ' The logged amount is CDbl of the formatted total shown in txtBebanBunga.
        LOG("Insert", "Bunga Tabungan", "Multi", CDbl(txtBebanBunga.Text), "Melakukan pemrosesan bunga tabungan")
        MDI_Parent.ExitToolStripMenuItem.Enabled = True
        MDI_Parent.btnLogout.Enabled = True
    End Sub

    ''' <summary>
    ''' A left click opens ContextMenu at the click point, given relative to btnProcess.
    ''' </summary>
    Private Sub btnProcess_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnProcess.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ContextMenu.Show(btnProcess, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' ReportType is set before Reports_General is shown, and that form joins the MDI parent unless
    ''' Mode is Basic.
    ''' </summary>
    Private Sub CetakLaporanBebanBungaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakLaporanBebanBungaToolStripMenuItem.Click
        ReportType = "TBS Bunga Bulanan"
        With Reports_General
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If

            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Prints one copy of the memorial voucher. The previous report is closed, rptTBS_BM.rpt is
    ''' loaded from the Report folder under the startup path, then parameters and the database login
    ''' are applied before printing.
    ''' </summary>
    Private Sub CetakBuktiMemorialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CetakBuktiMemorialToolStripMenuItem.Click
        GET_System()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptTBS_BM.rpt")
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)

    End Sub

    ''' <summary>
    ''' After a Yes, CEK_Posted decides the outcome. If this month's Jurnal_Head row is not posted,
    ''' the grid is unbound and the total shown as 0; if it is posted, nothing changes. This handler
    ''' modifies no database rows.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Msg = MsgBox("Transaksi ini akan membatalkan bunga bulan ini ke semua nasabah tabungan. Apakah akan dilanjutkan?", vbQuestion + vbYesNo)
        If Msg = vbYes Then
            CEK_Posted()
            If Posted = False Then
                With DG
                    .DataSource = Nothing

                End With

                txtBebanBunga.Text = 0
                MsgBox("Pembatalan transaksi sukses.", MsgBoxStyle.Information)
            Else
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
                Exit Sub
            End If
        Else
            Exit Sub
        End If

    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the transaction list with Status_Transaksi set to Bunga and refreshes it through its
    ''' own Refresh button.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        With TBS_Transaksi_List
            .Status_Transaksi = "Bunga"
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
            .btnRefresh.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' No other method of this class calls RECALCULATE, so recalculation runs only from this
    ''' button.
    ''' </summary>
    Private Sub btnKalkulasi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalkulasi.Click
        RECALCULATE()
    End Sub

    Private Sub btnBungaBertingkat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBungaBertingkat.Click
        PROSES_BungaBertingkat()
    End Sub
End Class
