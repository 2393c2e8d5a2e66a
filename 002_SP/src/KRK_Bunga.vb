''' <summary>
''' A Windows form that posts month-end interest and fee rows to KRK_Transaksi for every active
''' account in KRK_Nasabah_Q, and can print a memorial voucher report. btnSimpan_Click starts
''' PROSES_Nasabah, which loads the accounts and, for each one, sets the shared fields strNoRek,
''' Saldo_Lalu and the two daily rates before calling PROSES_Bunga. PROSES_Bunga adds up
''' balance-times-days products into Jumlah (positive balances) and Jumlah_Giro (negative balances)
''' and rounds them. It then inserts up to three rows (codes 4001, 5001, 4002), and each insert
''' needs GET_NUM_KRK to fill KRK_NoTrx just before it. All of these methods share state through
''' class fields rather than arguments, so the order of calls matters.
''' </summary>
Public Class KRK_Bunga

    ''' <summary>
    ''' Six-digit year-month string of the current month (yyyyMM), set on load; GET_PARAMETER passes
    ''' it to the report as both No_Trx and Jurnal_ID.
    ''' </summary>
    Dim Bulan As String

    ''' <summary>
    ''' Transaction number made by GET_NUM_KRK and read by the next INSERT_* call, so it must be
    ''' regenerated before every insert.
    ''' </summary>
    Dim KRK_NoTrx As String
    Dim strNoRek As String
    Dim strNama As String
    Dim Suku_Bunga As Decimal
    Dim Bunga_Giro As Decimal
    Dim Tgl_Trx As Date
    ''' <summary>
    ''' Number of days in the current month, worked out once when the form is created: day 1 to day
    ''' 30 gives a DateDiff of 29, plus 1 makes 30. Both daily rates are divided by it.
    ''' </summary>
    Dim Total_Hari As Integer = DateDiff(DateInterval.Day, GetFirstDayOfMonth(GetLastDayOfMonth(Date.Today.Date)), GetLastDayOfMonth(Date.Today.Date)) + 1
    Dim Jumlah_Hari As Integer
    ''' <summary>
    ''' Running positive-balance interest for the current account; reset in PROSES_Bunga only when
    ''' the account has rows, then rounded up.
    ''' </summary>
    Dim Jumlah As Double
    ''' <summary>
    ''' Running interest for negative balances; it stays zero or negative and is rounded down, away
    ''' from zero.
    ''' </summary>
    Dim Jumlah_Giro As Double
    Dim JID As String
    Dim Saldo_Bunga As Double
    ''' <summary>
    ''' Balance from column 14 of the account row; every posted Saldo is built on top of it.
    ''' </summary>
    Dim Saldo_Lalu As Double
    ''' <summary>
    ''' Balance after each posted row, carried forward so that the next insert's Saldo includes the
    ''' rows inserted before it.
    ''' </summary>
    Dim Saldo_After_Bunga As Double
    Dim Saldo As Double

    ''' <summary>
    ''' Runs the whole month-end batch: it loads active accounts ordered by No_Rek and calls
    ''' PROSES_Bunga once per account. Because PROSES_Bunga rethrows, a failure on one account jumps
    ''' to the Catch below and stops the loop; rows already inserted for earlier accounts stay in
    ''' the table.
    ''' </summary>
    Sub PROSES_Nasabah()
        Try
            cmdKRK_Nasabah = New SqlClient.SqlCommand
            cmdKRK_Nasabah.Connection = CONN.Open
            cmdKRK_Nasabah.CommandType = CommandType.Text
            cmdKRK_Nasabah.CommandText = "Select * From KRK_Nasabah_Q WHERE Aktif=1 Order By No_Rek"
            daKRK_Nasabah = New SqlClient.SqlDataAdapter(cmdKRK_Nasabah)
            dsKRK_Nasabah.Clear()
            daKRK_Nasabah.Fill(dsKRK_Nasabah, "MDT_KRK_Nasabah")
            CONN.Close()
            dtKRK_Nasabah = dsKRK_Nasabah.Tables("MDT_KRK_Nasabah")

            If dtKRK_Nasabah.Rows.Count > 0 Then
                Dim Max_Record As Integer = dtKRK_Nasabah.Rows.Count
                PB.Maximum = Max_Record
                PB.Value = 0

                lblRemaining.Text = Max_Record & " Record Remaining"

                Me.Cursor = Cursors.WaitCursor

                ' Close and logout stay disabled while the loop runs, because DoEvents keeps the
                ' UI responsive and would otherwise let the form or session be closed mid-batch.
                btnTutup.Enabled = False
                MDI_Parent.ExitToolStripMenuItem.Enabled = False
                MDI_Parent.btnLogout.Enabled = False

                For Each row As DataRow In dtKRK_Nasabah.Rows

                    Application.DoEvents()
                    ' Column positions are fixed: 0 is the account number, 14 the previous
                    ' balance, 3 and 4 the two percentage rates.
                    strNoRek = row.Item(0)
                    Saldo_Lalu = row.Item(14)
                    ' A percentage is turned into a daily fraction: 12 over a 30-day month gives
                    ' 12 / 30 / 100 = 0.004 per day.
                    Suku_Bunga = (row.Item(3) / Total_Hari) / 100
                    Bunga_Giro = (row.Item(4) / Total_Hari) / 100
                    PROSES_Bunga()
                    PB.Value += 1
                    ' Jumlah here is the already rounded interest of the account just processed.
                    lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                    lblRemaining.Text = Max_Record - PB.Value & " Record Remaining"
                Next

                Me.Cursor = Cursors.Default

                MDI_Parent.ExitToolStripMenuItem.Enabled = True
                MDI_Parent.btnLogout.Enabled = True
                btnTutup.Enabled = True

                ' The logged nominal is the text of txtBebanBunga, not a total built by this loop.
                LOG("Insert", "Bunga RC/Giro", "Multi", Val(txtBebanBunga.Text), "Nominal merupakan nilai gabungan")

                MsgBox("Transaksi Bunga RC,Bunga Giro dan Administrasi Rekening Koran Bulan " & Format(Date.Today.Date, "MMM yy") & " Sukses.", MsgBoxStyle.Information)

                ' Opens the transaction list filtered to interest entries and refreshes it so the
                ' new rows show, then closes this form.
                With KRK_Transaksi_List
                    .Status_Transaksi = "Bunga"
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show()
                    .Focus()
                    .btnRefresh.PerformClick()
                End With
                Me.Close()

            Else
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            ' Puts back the cursor and the controls disabled above; btnSimpan is not re-enabled
            ' here.
            MsgBox("ERROR On Process_Nasabah" & vbNewLine & Err.Description)
            CONN.Close()
            Me.Cursor = Cursors.Default
            MDI_Parent.ExitToolStripMenuItem.Enabled = True
            MDI_Parent.btnLogout.Enabled = True
            btnTutup.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Works out and posts the current account's interest. It takes the latest 4001/5001 date this
    ''' month, or day 1 if there is none, as the start. It then reads this month's transactions from
    ''' that date, newest first, so each row's balance covers the days up to the next later row, or
    ''' up to month end. After a run has posted rows dated month end, a second run starts at month
    ''' end, counts zero days and inserts no new interest.
    ''' </summary>
    Sub PROSES_Bunga()
        Dim Tgl_Transaksi_Terakhir As Date

        Try
            Dim cmdTrx As New SqlClient.SqlCommand
            With cmdTrx
                .Connection = CONN.Open
                .CommandText = "SELECT MAX(Tgl_Trx) AS Max_Trx FROM KRK_Transaksi WHERE No_Rek=@No_Rek AND (Kode_Trx='4001' OR Kode_Trx='5001') AND Tgl_Trx Between @Tgl_Awal AND @Tgl_Akhir"
                .Parameters.AddWithValue("@No_Rek", strNoRek)
                .Parameters.AddWithValue("@Tgl_Awal", GetFirstDayOfMonth(Date.Today.Date))
                .Parameters.AddWithValue("@Tgl_Akhir", GetLastDayOfMonth(Date.Today.Date))
            End With
            Reader = cmdTrx.ExecuteReader
            If Reader.Read Then
                If Not IsDBNull(Reader("Max_Trx")) Then
                    Tgl_Transaksi_Terakhir = CDate(Reader("Max_Trx"))
                Else
                    ' A NULL MAX means no interest row exists yet this month, so the whole month
                    ' is scanned.
                    Tgl_Transaksi_Terakhir = GetFirstDayOfMonth(Date.Today.Date)
                End If
            Else
                Tgl_Transaksi_Terakhir = GetFirstDayOfMonth(Date.Today.Date)
            End If
        Catch ex As Exception
            MsgBox("ERROR CEK Transaksi Bunga " & ex.Message, MsgBoxStyle.Critical)
        End Try

        Try
            cmdKRK_Bunga = New SqlClient.SqlCommand
            cmdKRK_Bunga.Connection = CONN.Open
            cmdKRK_Bunga.CommandType = CommandType.Text
            ' Newest-first order is required: the loop below walks backwards in time and uses each
            ' row's date as the end of the next older row's span.
            cmdKRK_Bunga.CommandText = "Select * From KRK_Transaksi Where No_Rek=@No_Rek AND Tgl_Trx Between @Tgl_Awal AND @Tgl_Akhir Order By Tgl_Trx DESC, Jam DESC"
            cmdKRK_Bunga.Parameters.AddWithValue("@No_Rek", strNoRek)
            cmdKRK_Bunga.Parameters.AddWithValue("@Tgl_Awal", Tgl_Transaksi_Terakhir)
            cmdKRK_Bunga.Parameters.AddWithValue("@Tgl_Akhir", GetLastDayOfMonth(Date.Today.Date))
            daKRK_Bunga = New SqlClient.SqlDataAdapter(cmdKRK_Bunga)
            dsKRK_Bunga.Clear()
            daKRK_Bunga.Fill(dsKRK_Bunga, "MDT_KRK_Bunga")
            CONN.Close()
            dtKRK_Bunga = dsKRK_Bunga.Tables("MDT_KRK_Bunga")

            If dtKRK_Bunga.Rows.Count > 0 Then

                Dim Max_Record As Integer = dtKRK_Bunga.Rows.Count
                PB2.Maximum = Max_Record
                PB2.Value = 0
                Me.Cursor = Cursors.WaitCursor
                ' The right edge of the current span; it starts at month end and moves back to
                ' each row's date.
                Dim Tgl_Akhir_Bulan = GetLastDayOfMonth(Date.Today.Date)
                Jumlah = 0
                Jumlah_Giro = 0

                For Each row As DataRow In dtKRK_Bunga.Rows

                    Application.DoEvents()

                    Tgl_Trx = CDate(row.Item(2))

                    ' Same-day rows: the newest one gets all the days up to the edge, and older
                    ' rows on that date get 0. Days before the oldest row returned are not
                    ' counted.
                    Jumlah_Hari = DateDiff(DateInterval.Day, Tgl_Trx, Tgl_Akhir_Bulan)

                    Saldo_Bunga = CDbl(row.Item(6))

                    ' Example at 0.004 per day: a balance of 1,000,000 dated day 20 of a 30-day
                    ' month gives 1,000,000 × 0.004 × 10 = 40,000. An older balance of 500,000
                    ' dated day 5 then adds 500,000 × 0.004 × 15 = 30,000, for a total of 70,000.
                    If Saldo_Bunga >= 0 Then
                        Jumlah_Giro += (0)
                        Jumlah += (Saldo_Bunga * (Suku_Bunga) * Jumlah_Hari)
                    Else
                        Jumlah += (0)
                        Jumlah_Giro += (Saldo_Bunga * Bunga_Giro * Jumlah_Hari)
                    End If

                    Tgl_Akhir_Bulan = Tgl_Trx

                    PB2.Value += 1

                Next

                'Pembulatan Bunga RC dan Giro
                Jumlah = CDbl(Math.Ceiling(Jumlah / My.Settings.Pembulatan) * My.Settings.Pembulatan)
                ' With a rounding step of 100, Ceiling turns 70,050 into 701 × 100 = 70,100. Floor
                ' turns -1,250 into -13 × 100 = -1,300, so both amounts move away from zero.
                Jumlah_Giro = CDbl(Math.Floor(Jumlah_Giro / My.Settings.Pembulatan) * My.Settings.Pembulatan)

                'Bunga RC
                Saldo_After_Bunga = Saldo_Lalu
                ' A rounded amount of zero posts no row and leaves Saldo_After_Bunga at
                ' Saldo_Lalu.
                If Jumlah > 0 Then
                    GET_NUM_KRK()
                    INSERT_KRK_Transaksi()
                    'Lanjutkan Saldo Administrasi
                    Saldo_After_Bunga = Saldo_Lalu + Jumlah
                End If

                'Bunga Giro
                If Jumlah_Giro < 0 Then
                    ' The Giro insert reads Saldo_After_Bunga before it is updated on the next
                    ' line, so that update must stay after the insert.
                    GET_NUM_KRK()
                    INSERT_KRK_Transaksi_Giro()
                    'Lanjutkan Saldo Administrasi
                    Saldo_After_Bunga = Saldo_After_Bunga + Jumlah_Giro
                End If

                'Administrasi RC
                If My.Settings.KRK_Adm > 0 AndAlso Not ADM_Sudah_Ada() Then
                    ' ADM_Sudah_Ada keeps a rerun in the same month from charging the fee twice;
                    ' its Saldo builds on the balance after both interest rows.
                    GET_NUM_KRK()
                    INSERT_KRK_Transaksi_Adm()
                End If
            End If
        Catch ex As Exception
            MsgBox("ERROR On Process_Bunga" & vbNewLine & Err.Description)
            CONN.Close()
            ' Rethrown so that PROSES_Nasabah's handler aborts the batch instead of moving on to
            ' the next account.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Makes the next transaction number: branch code, computer ID and the yyMMdd date, followed by
    ''' a four-digit counter that restarts each day for that prefix.
    ''' </summary>
    Sub GET_NUM_KRK()

        Dim JmlChr As Integer
        Dim str_nol As String
        Dim total As Integer
        Dim str_tmp As String

        Dim cmd As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM KRK_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        ' The trailing % makes LIKE match every number already issued today under this branch and
        ' computer.
        cmd.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim tmp As Object = cmd.ExecuteScalar
        ' MAX over no matching rows returns NULL, which arrives as DBNull, so the first number of
        ' the day ends in 0001.
        If tmp Is DBNull.Value Then
            total = 1
            str_tmp = 1
        Else
            ' Everything after the first eight characters is read as the counter: a maximum ending
            ' in 0041 gives 41, then 42.
            total = tmp.Remove(0, 8)
            total = total + 1
            str_tmp = total.ToString
        End If
        JmlChr = str_tmp.Length

        ' Left-pads the counter to four digits, so 42 (two characters) gets "00" and becomes 0042.
        If JmlChr = 1 Then
            str_nol = "000"
        ElseIf JmlChr = 2 Then
            str_nol = "00"
        ElseIf JmlChr = 3 Then
            str_nol = "0"
        ElseIf JmlChr = 4 Then
            str_nol = ""
        End If

        str_tmp = (My.Settings.KodeCabang & My.Settings.IDKomputer) & Format(Today, "yyMMdd") & str_nol & total.ToString
        KRK_NoTrx = str_tmp
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Inserts the positive-balance interest as a debit with code 4001, dated month end; the column
    ''' order in VALUES must match the table's column order.
    ''' </summary>
    Sub INSERT_KRK_Transaksi()

        Dim cmd As New SqlClient.SqlCommand

        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", KRK_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", GetLastDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Kode_Trx", 4001)
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            ' Resulting balance is the previous balance plus the interest, the same value
            ' PROSES_Bunga then stores in Saldo_After_Bunga.
            .Parameters.AddWithValue("@Saldo", Saldo_Lalu + Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Bunga RC Bulan " & Format(GetLastDayOfMonth(Date.Today.Date), "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO KRK_Transaksi VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Jam,@Kas_ID)"
        End With

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR Insert Bunga " & ex.Message, MsgBoxStyle.Critical)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the negative-balance interest with code 5001 as a credit, dated month end.
    ''' </summary>
    Sub INSERT_KRK_Transaksi_Giro()

        Dim cmd As New SqlClient.SqlCommand

        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", KRK_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", GetLastDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Kode_Trx", 5001)
            .Parameters.AddWithValue("@Debet", 0)
            ' Jumlah_Giro is negative here, so negating it stores a positive credit: -1,300
            ' becomes 1,300.
            .Parameters.AddWithValue("@Kredit", -Jumlah_Giro)
            ' Adding the negative amount lowers the balance, e.g. 70,100 + (-1,300) = 68,800.
            .Parameters.AddWithValue("@Saldo", Saldo_After_Bunga + Jumlah_Giro)
            .Parameters.AddWithValue("@Keterangan", "Bunga Giro Bulan " & Format(GetLastDayOfMonth(Date.Today.Date), "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO KRK_Transaksi VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Jam,@Kas_ID)"
        End With

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR Insert Bunga Giro" & ex.Message, MsgBoxStyle.Critical)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Inserts the fee from My.Settings.KRK_Adm as a debit with code 4002, on top of the balance
    ''' after any interest rows.
    ''' </summary>
    Sub INSERT_KRK_Transaksi_Adm()

        Dim cmd As New SqlClient.SqlCommand

        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", KRK_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", GetLastDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Kode_Trx", 4002)
            .Parameters.AddWithValue("@Debet", My.Settings.KRK_Adm)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", Saldo_After_Bunga + My.Settings.KRK_Adm)
            .Parameters.AddWithValue("@Keterangan", "Administrasi Bulan " & Format(GetLastDayOfMonth(Date.Today.Date), "MMM yy") & "")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO KRK_Transaksi VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Jam,@Kas_ID)"
        End With

        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR Insert Administrasi " & ex.Message, MsgBoxStyle.Critical)
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' True when the account already has a 4002 row this month; PROSES_Bunga uses it so the fee is
    ''' posted at most once per month.
    ''' </summary>
    Private Function ADM_Sudah_Ada() As Boolean
        Dim cmd As New SqlClient.SqlCommand("SELECT COUNT(*) FROM KRK_Transaksi WHERE No_Rek=@No_Rek AND Kode_Trx='4002' AND Tgl_Trx Between @Tgl_Awal AND @Tgl_Akhir", CONN.Open)
        cmd.Parameters.AddWithValue("@No_Rek", strNoRek)
        cmd.Parameters.AddWithValue("@Tgl_Awal", GetFirstDayOfMonth(Date.Today.Date))
        cmd.Parameters.AddWithValue("@Tgl_Akhir", GetLastDayOfMonth(Date.Today.Date))
        Dim n As Integer = CInt(cmd.ExecuteScalar)
        CONN.Close()
        Return n > 0
    End Function

    ''' <summary>
    ''' Fills the memorial report's parameters. Each block looks up a parameter by name, appends one
    ''' discrete value to its current values and applies them. It needs cryRpt already loaded, and
    ''' it calls GET_System first so the company fields hold data.
    ''' </summary>
    Sub GET_PARAMETER()

        'Parameter Perusahaan
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        GET_System()

        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("No_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The yyyyMM string from Bulan is sent as No_Trx.
        crParameterDiscreteValue.Value = Bulan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = GetLastDayOfMonth(Date.Today.Date)
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Akun_Debet")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = MDI_Parent.By_Bunga_SS
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Debet")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The same txtBebanBunga text is used for Debet here and for Kredit below, so both sides
        ' of the voucher show one amount.
        crParameterDiscreteValue.Value = txtBebanBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Akun_Kredit")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = MDI_Parent.Simpanan_Sukarela
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Kredit")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = txtBebanBunga.Text
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Jurnal_ID")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Bulan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub

    ''' <summary>
    ''' Loads company name, address and phone from the System table; with more than one row, the
    ''' last row read wins.
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            While Reader.Read = True
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            End While
        Catch ex As Exception
            ' If a read fails, the report fields fall back to "-" rather than being left empty.
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    Private Sub KRK_Bunga_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        BackColor = My.Settings.FormColour
        ' Bulan must be set here, before the voucher is printed, since GET_PARAMETER reads it.
        Bulan = Format(GetLastDayOfMonth(Date.Today.Date), "yyyyMM")
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click
        lblDate.Text = Format(GetLastDayOfMonth(Date.Today.Date), "MMMM yy")
    End Sub

    Private Sub btnSimpan_Click(sender As System.Object, e As System.EventArgs) Handles btnSimpan.Click

        ' The batch runs only when the Pusat setting is true.
        If Not My.Settings.Pusat Then
            MsgBox("Transaksi Bunga Tabungan Hanya Dapat Dilakukan Di Server Pusat.", MsgBoxStyle.Critical)
        Else
            ' Disabled before processing so a second click cannot start the batch twice; nothing
            ' shown here turns it back on.
            btnSimpan.Enabled = False
            PROSES_Nasabah()
        End If

    End Sub

    Private Sub CetakLaporanBebanBungaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CetakLaporanBebanBungaToolStripMenuItem.Click
        ReportType = "KRK Bunga Bulanan"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Prints the memorial voucher: it closes any earlier report, loads rptKRK_BM.rpt from the
    ''' Report folder under the startup path, sets its parameters and database login, binds it to
    ''' the viewer and prints one copy.
    ''' </summary>
    Private Sub CetakBuktiMemorialToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CetakBuktiMemorialToolStripMenuItem.Click
        GET_System()
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\rptKRK_BM.rpt")
        GET_PARAMETER()
        CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub btnTutup_Click(sender As System.Object, e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
