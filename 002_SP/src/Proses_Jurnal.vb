''' <summary>
''' Builds a daily automatic journal. For each day in the picked range it deletes that day's earlier
''' automatic journal, runs a fixed sequence of writers, then writes one Jurnal_Head row. Each
''' writer sums one kind of transaction for the day and inserts debit and credit rows into
''' Jurnal_Detail. The writers share form-level state: JID is the day's journal number, CurrD the
''' day being processed, Idx the running line number each writer continues from, and Total the
''' amount some writers add to for the header. Most writers come in pairs, one posting a product or
''' income account from a day total and one posting cash accounts per Kas_ID from a grouped query
''' with a matching filter. The cancel button deletes journals for a range using the same number
''' scheme.
''' </summary>
Public Class Proses_Jurnal
    ''' <summary>
    ''' The day's journal number: the yyMMdd digits of a date followed by 1000, converted to Long on
    ''' assignment. It keys both the detail rows and the header, so DELETE_Jurnal and INS_Head both
    ''' depend on it already matching CurrD when they run.
    ''' </summary>
    Dim JID As Long
    ''' <summary>
    ''' Running line number shared by every writer. Each writer numbers its rows from Idx + 1 and
    ''' then advances Idx by the rows it wrote. It is only ever increased, so numbering continues
    ''' across writers, across days and across later runs while this form instance lives.
    ''' </summary>
    Dim Idx As Integer = 0
    ''' <summary>
    ''' Amount written as the day's Jurnal_Head Nominal. It is reset to 0 at the start of each day.
    ''' Only Proses_PB_Trx, Proses_PB_Realisasi, Proses_KRK_Trx, Proses_TBS_Trx, Proses_BS_Trx,
    ''' Proses_CALDATRO_Trx, Proses_CALDATRO_Penalti and Proses_TBJ_Bunga add to it; the other
    ''' writers post rows without changing it.
    ''' </summary>
    Dim Total As Double = 0
    Dim startP, endP, CurrD As Date
    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles only the start picker: changing it recomputes JID from the new start date. The end
    ''' picker has no handler here, and a run recomputes JID for each day anyway.
    ''' </summary>
    Private Sub dtTanggal_ValueChanged(sender As Object, e As System.EventArgs) Handles dtDari.ValueChanged
        GET_NUM()
    End Sub

    Private Sub Proses_Jurnal_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so a run with the defaults covers exactly one day, and
        ' GET_NUM gives JID that day's number before anything else uses it.
        dtDari.Value = Date.Today.Date
        dtSampai.Value = Date.Today.Date
        GET_NUM()
    End Sub

    Sub GET_NUM()
        ' The yyMMdd digits followed by "1000" make a ten-digit number whose last four digits are
        ' always 1000. Within one century, a later day gives a larger number. The string becomes a
        ' Long through implicit conversion on assignment.
        JID = Format(dtDari.Value, "yyMMdd") & "1000"
    End Sub

    ''' <summary>
    ''' Runs the journal for every day from the start picker to the end picker. Per day it sets JID,
    ''' resets Total, deletes any journal already stored under that number, calls the writers in a
    ''' fixed order while stepping the progress bar, writes the header, logs, and moves CurrD on one
    ''' day. Each writer reads CurrD, JID and Idx when called, so these must be set before the first
    ''' writer of the day. Reordering the writers changes the Idx numbers their rows receive.
    ''' </summary>
    Private Sub btnProses_Click(sender As Object, e As System.EventArgs) Handles btnProses.Click

        ' The steps call Application.DoEvents, which lets clicks through while the run is in
        ' progress. Disabling the buttons and pickers stops a second run, a cancel, a close (which
        ' would let the menu open a second window), or a change of range, in the middle of a run.
        btnProses.Enabled = False : btnBatal.Enabled = False : btnClose.Enabled = False
        dtDari.Enabled = False
        ' Appending " 23:59:59" to the end day and assigning the result back to a Date puts endP
        ' at the last second of that day, so the <= test below still admits the end day. CurrD
        ' starts at the start day's midnight.
        startP = dtDari.Value.Date : endP = dtSampai.Value.Date & " 23:59:59" : CurrD = startP
        PB.Value = 0



        ' The bar counts one step per increment inside the loop: 36 per day, or 38 when the two
        ' Bank Sampah writers also run. DateDiff in days plus 1 gives the number of days. Start
        ' and end on the same day give 0 + 1 = 1 day, so a maximum of 36. A three-day range
        ' without Bank Sampah gives 2 + 1 = 3 days and a maximum of 108.
        If My.Settings.Bank_Sampah = True Then
            PB.Maximum = 38 * (DateDiff(DateInterval.Day, CurrD, endP) + 1)

        Else

            PB.Maximum = 36 * (DateDiff(DateInterval.Day, CurrD, endP) + 1)
        End If

        btnProses.Enabled = False
        dtDari.Enabled = False : dtSampai.Enabled = False
        ' CurrD stays at midnight and endP is at 23:59:59 of the end day, so each day from start
        ' to end is processed exactly once.
        While CurrD <= endP

            ' Recomputed for each day so every day has its own journal number. It must come before
            ' DELETE_Jurnal, which deletes by JID, and before the writers, which stamp it on every
            ' row.
            JID = Format(CurrD, "yyMMdd") & "1000"
            ' Total is cleared before any writer adds to it. The day's existing detail and header
            ' rows are then deleted, so running a day again replaces its journal instead of adding
            ' a second set of rows under the same number.
            Total = 0 : DELETE_Jurnal()
            PB.Value += 1
            Proses_PB_Trx()
            PB.Value += 1
            Proses_PB_TBS()
            PB.Value += 1
            Proses_PB_Kas()
            PB.Value += 1
            Proses_PB_Realisasi()
            PB.Value += 1
            Proses_PBKas_Realisasi()
            PB.Value += 1
            Proses_PBKas_Potongan()
            ' Two increments with no writer between them. Both are part of the 36 steps per day,
            ' as are the similar pairs further down. Any increment added or removed in this loop
            ' needs the same change in the multipliers used for PB.Maximum; otherwise the value
            ' can pass Maximum, which a ProgressBar rejects with an exception.
            PB.Value += 1
            PB.Value += 1
            Proses_KRK_Trx()
            PB.Value += 1
            Proses_KRK_Kas()
            PB.Value += 1
            Proses_KRK_Bunga()
            PB.Value += 1
            Proses_KRK_Adm()
            PB.Value += 1
            Proses_KRK_Adm_Perpanjang()
            PB.Value += 1
            Proses_KRK_Giro()
            PB.Value += 1
            Proses_KRK_Realisasi()
            PB.Value += 1
            Proses_KRK_Kas_Potongan()
            PB.Value += 1
            PB.Value += 1
            Proses_TBS_Trx()
            PB.Value += 1
            Proses_TBS_Kas()
            PB.Value += 1
            Proses_TBS_Bunga()
            PB.Value += 1
            Proses_TBS_Splited()
            PB.Value += 1
            Proses_TBS_Adm()
            PB.Value += 1
            Proses_TBS_Penutupan()
            PB.Value += 1
            Proses_TBS_Pajak()
            PB.Value += 1
            PB.Value += 1
            Proses_CALDATRO_Trx()
            PB.Value += 1
            Proses_CALDATRO_Kas()
            PB.Value += 1
            Proses_CALDATRO_Penalti()
            PB.Value += 1
            Proses_CALDATRO_Bunga()
            PB.Value += 1
            Proses_TBJ_Bunga()
            PB.Value += 1
            Proses_TBJ_IN()
            PB.Value += 1
            Proses_TBJ_OUT()
            ' Proses_TBJ_OUT, Proses_PPOB_Cash and Proses_PPOB run with no increment between them.
            ' The 36-step count already reflects this grouping.
            Proses_PPOB_Cash()
            Proses_PPOB()
            PB.Value += 1
            Proses_Aktiva_Pembelian_Kas()
            PB.Value += 1
            Proses_Aktiva_Pembelian_Aktiva()
            PB.Value += 1
            Proses_Aktiva_Penyusutan_Biaya()
            PB.Value += 1
            Proses_Aktiva_Penyusutan_Akumulasi()
            PB.Value += 1

            ' The two Bank Sampah writers and their two steps run only when the setting is on,
            ' matching the 38-step multiplier chosen before the loop.
            If My.Settings.Bank_Sampah = True Then

                Proses_BS_Trx()
                PB.Value += 1
                Proses_BS_Kas()
                PB.Value += 1

            End If


            ' The header is written after every writer has run, so Total is complete for the day.
            ' It is written even when no writer inserted a row, giving a header with Nominal 0.
            INS_Head()
            CurrD = CurrD.AddDays(1)
            ' One log entry is written per processed day, after that day's header.
            LOG("Edit/Insert", "Accounting", "", 0, "Proses Jurnal Harian")
        End While

        ' Controls come back only after the whole range has been processed.
        btnProses.Enabled = True : btnBatal.Enabled = True : btnClose.Enabled = True
        dtSampai.Enabled = True : dtDari.Enabled = True
    End Sub


    ''' <summary>
    ''' Credits the day's monthly-receivable repayments. It sums Pokok, Bunga and Denda from
    ''' PIUTANG_B_Header rows still marked Jurnal_ID 'Auto' and paid on CurrD. It writes three
    ''' credit rows to the Piutang_Bulanan, Pendapatan_Bunga and Pendapatan_Denda accounts. The
    ''' matching debits come from Proses_PB_TBS and Proses_PB_Kas. Total gains the summed Jumlah
    ''' before the zero check, so it grows even when nothing is written.
    ''' </summary>
    Sub Proses_PB_Trx()
        Dim Pokok, Bunga, Denda As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                ' ISNULL around each SUM turns a day with no matching rows into zeros. An
                ' aggregate without GROUP BY returns exactly one row, so the read loop below runs
                ' once.
                .CommandText = "SELECT ISNULL(SUM(Pokok),0) AS Pokok,ISNULL(SUM(Bunga),0) AS Bunga,ISNULL(SUM(Denda),0) AS Denda,ISNULL(SUM(Jumlah),0) AS Jumlah " & _
                                "FROM PIUTANG_B_Header WHERE Jurnal_ID='Auto' AND Tgl_Bayar=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            ' Reader is shared by the single-row writers and reassigned by each one.
            Reader = CMD.ExecuteReader
            While Reader.Read
                Pokok = Reader.Item("Pokok") : Bunga = Reader.Item("Bunga") : Denda = Reader.Item("Denda")
                Total += Reader.Item("Jumlah")
            End While

            ' Exits only when all three sums are zero. If any is non-zero, all three rows are
            ' written, including rows with a zero amount, and Idx advances by 3.
            If Pokok = 0 And Bunga = 0 And Denda = 0 Then Exit Sub

            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                ' One command serves all three inserts. The parameters are added once, and only
                ' @Idx, @KodeAkun and @Jumlah change between executions. The rows get numbers Idx
                ' + 1 to Idx + 3 before Idx itself is advanced.
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                ' If(x, "") substitutes an empty account code when the configured account on
                ' MDI_Parent is Nothing, so the insert still gets a value for the parameter.
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.Piutang_Bulanan, ""))
                .Parameters.AddWithValue("@Jumlah", Pokok)
                ' The positional VALUES list follows Jurnal_Detail's column order: number, date,
                ' line, account code, account name, debit, credit, description, then a ninth
                ' column given a literal 0. Here debit is 0 and the amount goes to credit.
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Piutang Bulanan',0,@Jumlah,'Angsuran Piutang Bulanan',0)"
                .ExecuteNonQuery()

                .Parameters("@Idx").Value = Idx + 2
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Pendapatan_Bunga, "")
                .Parameters("@Jumlah").Value = Bunga
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Bunga Piutang Bulanan',0,@Jumlah,'Bunga Piutang Bulanan',0)"
                .ExecuteNonQuery()

                .Parameters("@Idx").Value = Idx + 3
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Pendapatan_Denda, "")
                .Parameters("@Jumlah").Value = Denda
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Denda Piutang Bulanan',0,@Jumlah,'Denda Piutang Bulanan',0)"
                .ExecuteNonQuery()
                Idx = Idx + 3
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Kredit " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits the Simpanan_Sukarela account with repayments on CurrD that carry a TBS_ID.
    ''' TBS_ID&lt;&gt;'' is false for both empty and NULL values, the opposite of the filter in
    ''' Proses_PB_Kas, so no repayment row is debited by both writers. It does not add to Total.
    ''' </summary>
    Sub Proses_PB_TBS()
        Dim Jumlah As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Jumlah),0) AS Jumlah FROM PIUTANG_B_Header WHERE TBS_ID<>'' AND Jurnal_ID='Auto' AND Tgl_Bayar=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Jumlah = Reader.Item("Jumlah")
            End While
            ' Nothing is written on a zero sum. Otherwise exactly one row is written and Idx
            ' advances by 1.
            If Jumlah = 0 Then Exit Sub
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.Simpanan_Sukarela, ""))
                .Parameters.AddWithValue("@Jumlah", Jumlah)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan',@Jumlah,0,'Auto Debet Kredit',0)"
                .ExecuteNonQuery()
                Idx = Idx + 1
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Kredit " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits each cash account with the repayments it received on CurrD. Rows with an empty or
    ''' NULL TBS_ID and a Kas_ID are grouped by Kas_ID, and each group becomes one Kas debit row
    ''' with its own Idx. The groups are filled into a DataTable and the connection closed first,
    ''' then each row is inserted with a newly opened connection.
    ''' </summary>
    Sub Proses_PB_Kas()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            ' SUM(Jumlah) has no ISNULL here. If every Jumlah in a group is NULL, the column holds
            ' DBNull and its assignment to a Double throws. The Catch reports it and the remaining
            ' groups are not written.
            cmd.CommandText = "SELECT Kas_ID,SUM(Jumlah) FROM PIUTANG_B_Header WHERE (TBS_ID='' OR TBS_ID IS NULL) AND Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Tgl_Bayar=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_PBKas")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_PBKas")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    ' Item(0) is Kas_ID and Item(1) the unnamed sum. Kas_ID cannot be DBNull
                    ' because the query filters Kas_ID IS NOT NULL.
                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        ' Convert.ToDecimal makes AddWithValue send the amount as a decimal
                        ' parameter rather than the float a Double would produce.
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Angsuran Piutang Bulanan")
                        ' This insert names its eight columns, so the ninth column, which the
                        ' positional inserts set to 0, is left to whatever the table supplies when
                        ' it is omitted.
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR PBKas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Posts loan disbursements realised on CurrD from PIUTANG_B_Nasabah rows with Data_Lama=0. It
    ''' debits Piutang_Bulanan with Pinjaman and credits each deduction account. The cash side comes
    ''' from Proses_PBKas_Realisasi and Proses_PBKas_Potongan under the same filter. Example:
    ''' Pinjaman 5,000 with Adm 50, Materai 10, Notaris 0, Asuransi 20 and Tab_Wajib 20 gives
    ''' Potongan 100. The rows here are debit 5,000 and credits 50, 10, 0, 20, 20; cash gets credit
    ''' 5,000 and debit 100; Total grows by 5,100.
    ''' </summary>
    Sub Proses_PB_Realisasi()
        Dim Pinjaman, Adm, Materai, Notaris, Asuransi, Potongan As Double
        Potongan = 0
        Dim TWajib As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Pinjaman),0) AS Pinjaman,ISNULL(SUM(Adm),0) AS Adm,ISNULL(SUM(Materai),0) AS Materai,ISNULL(SUM(Tab_Wajib),0) AS TWajib,ISNULL(SUM(Notaris),0) AS Notaris,ISNULL(SUM(Asuransi),0) AS Asuransi " & _
                                "FROM PIUTANG_B_Nasabah WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Data_Lama=0 AND Realisasi=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Pinjaman = Reader.Item("Pinjaman") : Adm = Reader.Item("Adm") : Materai = Reader.Item("Materai") : Notaris = Reader.Item("Notaris") : Asuransi = Reader.Item("Asuransi") : TWajib = Reader.Item("TWajib")
                ' Potongan is the sum of the five deduction columns. Together with Pinjaman it
                ' decides whether anything is written, and it is added to Total with the loan
                ' amount.
                Potongan = Adm + Materai + Notaris + Asuransi + TWajib
                Total += Pinjaman
                Total += Potongan
            End While

            ' Exits only when both the loan amount and the deductions are zero. Otherwise all six
            ' rows are written, zero amounts included, and Idx advances by 6.
            If Pinjaman = 0 And Potongan = 0 Then Exit Sub

            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                ' The first row is a debit; the five that follow move the amount to the credit
                ' column and change account, name and description while reusing the same
                ' parameters.
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.Piutang_Bulanan, ""))
                .Parameters.AddWithValue("@Jumlah", Pinjaman)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Piutang Bulanan',@Jumlah,0,'Realisasi Piutang Bulanan',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 2
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Pendapatan_Adm, "")
                .Parameters("@Jumlah").Value = Adm
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Administrasi',0,@Jumlah,'Provisi/Adm Piutang Bulanan',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 3
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Materai, "")
                .Parameters("@Jumlah").Value = Materai
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Materai',0,@Jumlah,'Materai Piutang Bulanan',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 4
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Notaris, "")
                .Parameters("@Jumlah").Value = Notaris
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Titipan Notaris',0,@Jumlah,'Notaris Piutang Bulanan',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 5
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Asuransi, "")
                .Parameters("@Jumlah").Value = Asuransi
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Titipan Asuransi',0,@Jumlah,'Asuransi Piutang Bulanan',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 6
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Tab_Wajib, "")
                .Parameters("@Jumlah").Value = TWajib
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan Wajib',0,@Jumlah,'Tab. Wajib Piutang Bulanan',0)"
                .ExecuteNonQuery()
                Idx = Idx + 6
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Kredit " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits each cash account with the loans paid out from it on CurrD, one row per Kas_ID. Its
    ''' filter is the one Proses_PB_Realisasi uses, so these credits add up to the Pinjaman debited
    ''' there.
    ''' </summary>
    Sub Proses_PBKas_Realisasi()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Pinjaman) FROM PIUTANG_B_Nasabah WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Data_Lama=0 AND Realisasi=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_PBKas_Realisasi")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_PBKas_Realisasi")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    ' As in Proses_PB_Kas, the sum has no ISNULL, so a group whose Pinjaman values
                    ' are all NULL gives DBNull and the Double assignment throws into the Catch.
                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Keterangan", "Realisasi Piutang Bulanan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR PBKas_Realisasi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits each cash account with the deductions taken at disbursement on CurrD. The per-Kas_ID
    ''' sum of the five deduction columns mirrors Potongan in Proses_PB_Realisasi, whose credits it
    ''' balances. Each SUM is wrapped in ISNULL, so a group with only NULL deductions gives 0 and
    ''' still produces a row.
    ''' </summary>
    Sub Proses_PBKas_Potongan()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,(ISNULL(SUM(Adm),0)+ISNULL(SUM(Materai),0)+ISNULL(SUM(Tab_Wajib),0)+ISNULL(SUM(Notaris),0)+ISNULL(SUM(Asuransi),0)) AS Potongan FROM PIUTANG_B_Nasabah WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Data_Lama=0 AND Realisasi=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_PBKas_Potongan")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_PBKas_Potongan")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Potongan Realisasi Piutang Bulanan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR PBKas_Potongan " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the day's movement on the KRK account from KRK_Transaksi. The summed Debet becomes one
    ''' debit row and the summed Kredit one credit row, each written only when positive. IDX2 counts
    ''' the rows actually written, so Idx advances by 0, 1 or 2 with no gap in numbering. Example:
    ''' Debet 0 and Kredit 300 write one credit row at Idx + 1 and advance Idx by 1. Total gains
    ''' Debet + Kredit before the CONVB1 check.
    ''' </summary>
    Sub Proses_KRK_Trx()
        Dim Debet, Kredit As Double
        Dim IDX2 As Integer
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Debet),0) AS Debet,ISNULL(SUM(Kredit),0) AS Kredit,ISNULL(SUM(Debet),0)+ISNULL(SUM(Kredit),0) AS Jumlah FROM KRK_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Debet = Reader.Item("Debet") : Kredit = Reader.Item("Kredit")
                Total += Reader.Item("Jumlah")
            End While
            If CONVB1(Debet, Kredit) = True Then Exit Sub

            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                If Debet > 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CurrD)
                    .Parameters.AddWithValue("@Idx", Idx + 1)
                    .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.KRK, ""))
                    .Parameters.AddWithValue("@Jumlah", Debet)
                    .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Kredit Rekening Koran',@Jumlah,0,'Realisasi Kredit Rekening Koran',0)"
                    .ExecuteNonQuery
                    IDX2 = IDX2 + 1
                Else
                    IDX2 = IDX2 + 0
                End If

                If Kredit > 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CurrD)
                    ' Idx + IDX2 + 1 places the credit row right after the debit row when one was
                    ' written, or at Idx + 1 when it was not.
                    .Parameters.AddWithValue("@Idx", Idx + IDX2 + 1)
                    .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.KRK, ""))
                    .Parameters.AddWithValue("@Jumlah", Kredit)
                    .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Kredit Rekening Koran',0,@Jumlah,'Angsuran Kredit Rekening Koran',0)"
                    .ExecuteNonQuery
                    IDX2 = IDX2 + 1
                Else
                    IDX2 = IDX2 + 0
                End If
                Idx = Idx + IDX2
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Rekening Koran " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one cash row per Kas_ID for KRK transactions with codes 1001, 2001 and 2002 on CurrD,
    ''' with the sides swapped. The summed Kredit becomes the cash debit and the summed Debet the
    ''' cash credit. Example: a cash group with Debet 1,000 and Kredit 400 produces a row with debit
    ''' 400 and credit 1,000.
    ''' </summary>
    Sub Proses_KRK_Kas()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM KRK_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND (Kode_Trx=1001 OR Kode_Trx=2001 OR Kode_Trx=2002) AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_KRKKas")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_KRKKas")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Kredit Rekening Koran")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR KRKKas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Groups codes 4001 and 4004 per Kas_ID but posts every group to the single Bunga_KRK account
    ''' with the sides swapped. Several cash groups therefore yield several rows with the same
    ''' account code, one Idx each.
    ''' </summary>
    Sub Proses_KRK_Bunga()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM KRK_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND (Kode_Trx=4001 OR Kode_Trx=4004) AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_KRKBunga")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_KRKBunga")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Bunga_KRK)
                        .Parameters.AddWithValue("@NamaAkun", "Bunga Kredit Rekening Koran")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Bunga Rekening Koran")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR KRKBunga " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Code 4002 rows, grouped per Kas_ID, are posted to Pendapatan_Adm with the sides swapped, so
    ''' an amount stored as Debet in KRK_Transaksi becomes a credit to that account.
    ''' </summary>
    Sub Proses_KRK_Adm()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM KRK_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=4002 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_KRKAdm")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_KRKAdm")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                        .Parameters.AddWithValue("@NamaAkun", "Administrasi")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Administrasi Rekening Koran")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR KRKAdm " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Code 4003 rows follow the same swapped posting to Pendapatan_Adm as Proses_KRK_Adm. Only the
    ''' description differs, which keeps the two apart in the journal.
    ''' </summary>
    Sub Proses_KRK_Adm_Perpanjang()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM KRK_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=4003 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_KRKPerpanjang")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_KRKPerpanjang")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                        .Parameters.AddWithValue("@NamaAkun", "Administrasi")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Provisi/Adm Perpanjangan Rekening Koran")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR KRKPerpanjang " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Code 5001 is posted to Bunga_Giro with the sides swapped.
    ''' </summary>
    Sub Proses_KRK_Giro()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            ' Rows are grouped by Kas_ID, but the cash account itself is never written; each group
            ' only produces a Bunga_Giro row.
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM KRK_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=5001 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_KRKGiro")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_KRKGiro")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Bunga_Giro)
                        .Parameters.AddWithValue("@NamaAkun", "Bunga Giro")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Bunga Giro")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR KRKGiro " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits the fees deducted when KRK accounts are opened on CurrD (Tgl_Buka, Data_Lama=0),
    ''' summed from KRK_Nasabah. Adm, Materai, Notaris and Asuransi each get a row in their
    ''' configured account. The matching cash debit comes from Proses_KRK_Kas_Potongan with the same
    ''' filter. Unlike Proses_PB_Realisasi, it does not add to Total.
    ''' </summary>
    Sub Proses_KRK_Realisasi()
        Dim Adm, Materai, Notaris, Asuransi, Potongan As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Adm),0) AS Adm,ISNULL(SUM(Materai),0) AS Materai,ISNULL(SUM(Notaris),0) AS Notaris,ISNULL(SUM(Asuransi),0) AS Asuransi " & _
                                "FROM KRK_Nasabah WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Data_Lama=0 AND Tgl_Buka=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Adm = Reader.Item("Adm") : Materai = Reader.Item("Materai") : Notaris = Reader.Item("Notaris") : Asuransi = Reader.Item("Asuransi")
                Potongan = Adm + Materai + Notaris + Asuransi
            End While

            ' Exits only when the four deductions sum to zero. Otherwise all four rows are
            ' written, zero amounts included, and Idx advances by 4.
            If Potongan = 0 Then Exit Sub
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.Pendapatan_Adm, ""))
                .Parameters.AddWithValue("@Jumlah", Adm)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Administrasi',0,@Jumlah,'Provisi/Adm Pembukaan RC',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 2
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Materai, "")
                .Parameters("@Jumlah").Value = Materai
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Materai',0,@Jumlah,'Materai Pembukaan RC',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 3
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Notaris, "")
                .Parameters("@Jumlah").Value = Notaris
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Titipan Notaris',0,@Jumlah,'Notaris Pembukaan RC',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 4
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Asuransi, "")
                .Parameters("@Jumlah").Value = Asuransi
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Titipan Asuransi',0,@Jumlah,'Asuransi Pembukaan RC',0)"
                .ExecuteNonQuery()
                Idx = Idx + 4
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Kredit " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits each cash account with the opening deductions it received. It sums the same four
    ''' columns with ISNULL, so a group of NULLs gives 0. Across groups the amounts add up to
    ''' Potongan in Proses_KRK_Realisasi.
    ''' </summary>
    Sub Proses_KRK_Kas_Potongan()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,(ISNULL(SUM(Adm),0)+ISNULL(SUM(Materai),0)+ISNULL(SUM(Notaris),0)+ISNULL(SUM(Asuransi),0)) AS Potongan FROM KRK_Nasabah WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Data_Lama=0 AND Tgl_Buka=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_KRK_Kas_Potongan")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_KRK_Kas_Potongan")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Provisi/Adm,Materai,Notaris,Asuransi Pembukaan RC")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR KRK_Kas_Potongan " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one row to Simpanan_Sukarela carrying both the summed Debet and the summed Kredit of
    ''' all savings transactions for CurrD, in the orientation stored in TBS_Transaksi. The cash
    ''' rows from Proses_TBS_Kas are mirrored instead. Example: Debet 500 and Kredit 2,000 give one
    ''' row with debit 500 and credit 2,000. Total gains both sums.
    ''' </summary>
    Sub Proses_TBS_Trx()
        Dim Debet, Kredit As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Debet),0) AS Debet,ISNULL(SUM(Kredit),0) AS Kredit,ISNULL(SUM(Debet),0)+ISNULL(SUM(Kredit),0) AS Jumlah FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Debet = Reader.Item("Debet") : Kredit = Reader.Item("Kredit")
                Total += Reader.Item("Jumlah")
            End While
            ' A zero combined sum writes nothing. Otherwise exactly one row carries both sides and
            ' Idx advances by 1.
            If Debet + Kredit = 0 Then Exit Sub
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.Simpanan_Sukarela, ""))
                .Parameters.AddWithValue("@Debet", Debet)
                .Parameters.AddWithValue("@Kredit", Kredit)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan',@Debet,@Kredit,'Tabungan',0)"
                .ExecuteNonQuery()
                Idx = Idx + 1
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Tabungan " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes mirrored cash rows per Kas_ID for savings codes 1001 and 2001. When a
    ''' Simpanan_Sukarela account is configured, it also includes codes 1003 and 2005 whose Kas_ID
    ''' differs from that account. Each group's summed Kredit becomes the cash debit and its summed
    ''' Debet the cash credit.
    ''' </summary>
    Sub Proses_TBS_Kas()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Dim A As String
        Dim B As String

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            ' Convert.ToString and Trim turn an unset account into an empty string. B then stays
            ' empty and the query covers codes 1001 and 2001 only.
            A = Trim(Convert.ToString(MDI_Parent.Simpanan_Sukarela))
            B = ""
            If A <> "" Then
                ' @Sukarela is added only together with the clause that uses it, so the query
                ' never refers to a parameter that was not added. RTRIM(LTRIM()) on Kas_ID lets
                ' the comparison ignore padding, matching the trimmed A.
                B = " OR ((Kode_Trx=1003 OR Kode_Trx=2005) AND RTRIM(LTRIM(Kas_ID))<>@Sukarela)"
                cmd.Parameters.AddWithValue("@Sukarela", A)
            End If
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND (Kode_Trx=1001 OR Kode_Trx=2001" & B & ") AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_TBSKas")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_TBSKas")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Tabungan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSKas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits By_Bunga_SS with the code 4001 Kredit amounts for CurrD, one row per Kas_ID group,
    ''' all to the same account. The credit side is already inside the Kredit sum written by
    ''' Proses_TBS_Trx, which has no code filter and so includes these rows.
    ''' </summary>
    Sub Proses_TBS_Bunga()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Kredit) FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=4001 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_TBSBunga")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_TBSBunga")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.By_Bunga_SS)
                        .Parameters.AddWithValue("@NamaAkun", "Bunga Tabungan")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSBunga " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the day's split amount from TBS_Splited: a debit to By_Bunga_SS and an equal credit to
    ''' the TBS_Splited account, numbered Idx + 1 and Idx + 2. Reading and writing sit in separate
    ''' Try blocks. If the read fails, Jumlah keeps its default 0 and the method exits after the
    ''' error message without writing.
    ''' </summary>
    Sub Proses_TBS_Splited()
        Dim Jumlah As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Jumlah),0) FROM TBS_Splited WHERE Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            ' An aggregate with ISNULL returns one row, so the Else branch only covers a reader
            ' that returns none.
            If Reader.Read Then
                Jumlah = Reader.GetValue(0)
            Else
                Jumlah = 0
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSSplited " & ex.Message, MsgBoxStyle.Critical)
        End Try
        If Jumlah = 0 Then Exit Sub
        Try
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.By_Bunga_SS)
                .Parameters.AddWithValue("@NamaAkun", "Bunga Tabungan")
                .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah))
                .Parameters.AddWithValue("@Kredit", 0)
                .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan")
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                               "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                .ExecuteNonQuery()
            End With

            ' The same command is reused with a fresh parameter set for the credit row. Idx is
            ' advanced by 2 only after both inserts have run.
            With Cmd2
                .Connection = CONN.Open
                .Parameters.Clear()
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 2)
                .Parameters.AddWithValue("@KodeAkun", MDI_Parent.TBS_Splited)
                .Parameters.AddWithValue("@NamaAkun", "Bunga Tabungan Splited")
                .Parameters.AddWithValue("@Debet", 0)
                .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Jumlah))
                .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan Splited")
                .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                               "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                .ExecuteNonQuery()
            End With
            Idx = Idx + 2

        Catch ex As Exception
            MsgBox("ERROR TBSSplited " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits Pendapatan_Adm with code 4002 amounts, summed from Debet, per Kas_ID. Jumlah is
    ''' passed as a Double rather than through Convert.ToDecimal, so this parameter is sent as
    ''' float.
    ''' </summary>
    Sub Proses_TBS_Adm()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet) FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=4002 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear() : sda.Fill(dbDataSet, "MDT_TBSAdm")
            CONN.Close() : dbDataTable = dbDataSet.Tables("MDT_TBSAdm")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()
                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                        .Parameters.AddWithValue("@NamaAkun", "Administrasi")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Jumlah)
                        .Parameters.AddWithValue("@Keterangan", "Administrasi Tabungan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSAdm " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as Proses_TBS_Adm, for code 2002 with the description 'Penutupan Tabungan'. The
    ''' DataSet table name is the same as there, but each call creates its own DataSet, so the two
    ''' do not share data.
    ''' </summary>
    Sub Proses_TBS_Penutupan()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet) FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=2002 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear() : sda.Fill(dbDataSet, "MDT_TBSAdm")
            CONN.Close() : dbDataTable = dbDataSet.Tables("MDT_TBSAdm")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()
                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                        .Parameters.AddWithValue("@NamaAkun", "Administrasi")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Jumlah)
                        .Parameters.AddWithValue("@Keterangan", "Penutupan Tabungan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSAdm " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits Pajak_Bunga with the code 4003 Debet sums, one row per Kas_ID group and one Idx per
    ''' row.
    ''' </summary>
    Sub Proses_TBS_Pajak()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet) FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=4003 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear() : sda.Fill(dbDataSet, "MDT_TBSPajak")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_TBSPajak")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()
                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pajak_Bunga)
                        .Parameters.AddWithValue("@NamaAkun", "Pajak Bunga")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Jumlah)
                        .Parameters.AddWithValue("@Keterangan", "Pajak Bunga")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSPajak " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits PPPOB under the name 'Pendapatan PPOB' and description 'E-Comerce' with code 5001
    ''' Debet sums per Kas_ID. It uses the same fill-then-insert pattern as the other grouped
    ''' writers.
    ''' </summary>
    Sub Proses_TBS_EComerce()
        Dim Kas_ID As String
        Dim Jumlah As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet) FROM TBS_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=5001 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_TBSEComerce")
            CONN.Close() : dbDataTable = dbDataSet.Tables("MDT_TBSEComerce")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()
                    Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.PPPOB)
                        .Parameters.AddWithValue("@NamaAkun", "Pendapatan PPOB")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Jumlah)
                        .Parameters.AddWithValue("@Keterangan", "E-Comerce")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBSEComerce " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes one row to the BS account with both summed sides as recorded, like Proses_TBS_Trx. It
    ''' does not filter on Jurnal_ID, so every BS_Transaksi row for CurrD with a Kas_ID counts, and
    ''' Total gains both sums.
    ''' </summary>
    Sub Proses_BS_Trx()
        Dim Debet, Kredit As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Debet),0) AS Debet,ISNULL(SUM(Kredit),0) AS Kredit,ISNULL(SUM(Debet),0)+ISNULL(SUM(Kredit),0) AS Jumlah FROM BS_Transaksi WHERE Kas_ID IS NOT NULL AND Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Debet = Reader.Item("Debet") : Kredit = Reader.Item("Kredit")
                Total += Reader.Item("Jumlah")
            End While
            If Debet + Kredit = 0 Then Exit Sub
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.BS, ""))
                .Parameters.AddWithValue("@Debet", Debet)
                .Parameters.AddWithValue("@Kredit", Kredit)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan Bank Sampah',@Debet,@Kredit,'Tabungan Bank Sampah',0)"
                .ExecuteNonQuery()
                Idx = Idx + 1
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Tabungan Bank Sampah " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrored cash rows per Kas_ID for Bank Sampah codes 1001 and 2001, also without a Jurnal_ID
    ''' filter. The run calls it only when the Bank_Sampah setting is on.
    ''' </summary>
    Sub Proses_BS_Kas()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM BS_Transaksi WHERE Kas_ID IS NOT NULL AND (Kode_Trx=1001 OR Kode_Trx=2001) AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_BSKas")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_BSKas")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Tabungan")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR BSKas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Same two-row pattern as Proses_KRK_Trx, for the CALDATRO account. Here the early exit tests
    ''' Debet + Kredit = 0 directly. The query has no Kas_ID filter, so rows without a cash account
    ''' also count toward the sums and toward Total.
    ''' </summary>
    Sub Proses_CALDATRO_Trx()
        Dim Debet, Kredit As Double
        Dim IDX2 As Integer
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Debet),0) AS Debet,ISNULL(SUM(Kredit),0) AS Kredit,ISNULL(SUM(Debet),0)+ISNULL(SUM(Kredit),0) AS Jumlah FROM CALDATRO_Transaksi WHERE Jurnal_ID='Auto' AND Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Debet = Reader.Item("Debet") : Kredit = Reader.Item("Kredit")
                Total += Reader.Item("Jumlah")
            End While
            If Debet + Kredit = 0 Then Exit Sub
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                If Debet > 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CurrD)
                    .Parameters.AddWithValue("@Idx", Idx + 1)
                    .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.CALDATRO, ""))
                    .Parameters.AddWithValue("@Jumlah", Debet)
                    .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan Berjangka',@Jumlah,0,'Tabungan Berjangka',0)"
                    .ExecuteNonQuery
                    IDX2 = IDX2 + 1
                Else
                    IDX2 = IDX2 + 0
                End If

                If Kredit > 0 Then
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Trx", JID)
                    .Parameters.AddWithValue("@Tanggal", CurrD)
                    ' As in Proses_KRK_Trx, IDX2 shifts the credit row behind a debit row only
                    ' when a debit row was written.
                    .Parameters.AddWithValue("@Idx", Idx + IDX2 + 1)
                    .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.CALDATRO, ""))
                    .Parameters.AddWithValue("@Jumlah", Kredit)
                    .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan Berjangka',0,@Jumlah,'Tabungan Berjangka',0)"
                    .ExecuteNonQuery
                    IDX2 = IDX2 + 1
                Else
                    IDX2 = IDX2 + 0
                End If
                Idx = Idx + IDX2
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Rekening Koran " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits Pendapatan_Adm with the code 5001 amounts, summed from Debet, for CurrD and adds
    ''' them to Total. Nothing is written on a zero sum; otherwise one row is written and Idx
    ''' advances by 1.
    ''' </summary>
    Sub Proses_CALDATRO_Penalti()
        Dim Debet As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Debet),0) AS Debet FROM CALDATRO_Transaksi WHERE  Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=5001 AND Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Debet = Reader.Item("Debet")
                Total += Reader.Item("Debet")
            End While
            If Debet = 0 Then Exit Sub

            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.Pendapatan_Adm, ""))
                .Parameters.AddWithValue("@Jumlah", Debet)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan Berjangka',0,@Jumlah,'Penalti Tabungan Berjangka',0)"
                .ExecuteNonQuery
            End With
            Idx = Idx + 1
        Catch ex As Exception
            MsgBox("ERROR Proses Rekening Koran " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrored cash rows per Kas_ID for CALDATRO codes 1001 and 2001: summed Kredit as the cash
    ''' debit, summed Debet as the cash credit.
    ''' </summary>
    Sub Proses_CALDATRO_Kas()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM CALDATRO_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND (Kode_Trx=1001 OR Kode_Trx=2001) AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_CALDATROKas")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_CALDATROKas")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Tabungan Berjangka")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR CALDATROKas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Code 4001 amounts are posted to Bunga_CALDATRO with the sides swapped.
    ''' </summary>
    Sub Proses_CALDATRO_Bunga()
        Dim Kas_ID As String
        Dim Debet, Kredit As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            ' Grouping by Kas_ID yields one Bunga_CALDATRO row per cash account group, even though
            ' no cash account is written here.
            cmd.CommandText = "SELECT Kas_ID,SUM(Debet),SUM(Kredit) FROM CALDATRO_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Kode_Trx=4001 AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_CALDATROBunga")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_CALDATROBunga")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Debet = dtrow.Item(1) : Kredit = dtrow.Item(2)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Bunga_CALDATRO)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Kredit))
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Debet))
                        .Parameters.AddWithValue("@Keterangan", "Bunga Tabungan Berjangka")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR CALDATROBunga " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Posts deposit interest from TBJ_Bunga_Auto for CurrD. It debits By_Bunga_deposito with the
    ''' gross interest and credits Simpanan_Sukarela, Pajak_Bunga and TBJ_Splited. The
    ''' Simpanan_Sukarela credit is Bunga - Pajak - Splited, so the three credits sum to the debit.
    ''' Example: Bunga 1,000, Pajak 200 and Splited 100 give credits of 700, 200 and 100. Total
    ''' gains Bunga + Pajak.
    ''' </summary>
    Sub Proses_TBJ_Bunga()
        Dim Bunga, Pajak, Splited As Double
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .CommandText = "SELECT ISNULL(SUM(Jumlah),0) AS Jumlah ,ISNULL(SUM(Pajak),0)  AS Pajak,ISNULL(SUM(Splited),0)  AS Splited FROM TBJ_Bunga_Auto WHERE Jurnal_ID='Auto' AND Tgl_Trx=@Tgl"
                .Parameters.AddWithValue("@Tgl", CurrD)
            End With
            Reader = CMD.ExecuteReader
            While Reader.Read
                Bunga = Reader.Item("Jumlah") : Pajak = Reader.Item("Pajak") : Splited = Reader.Item("Splited")
                Total += Bunga + Pajak
            End While
            ' The exit tests only Bunga. When it is non-zero all four rows are written, including
            ' a zero Pajak or Splited, and Idx advances by 4.
            If Bunga = 0 Then Exit Sub
            Dim Cmd2 As New SqlClient.SqlCommand
            With Cmd2
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .Parameters.AddWithValue("@Tanggal", CurrD)
                .Parameters.AddWithValue("@Idx", Idx + 1)
                .Parameters.AddWithValue("@KodeAkun", If(MDI_Parent.By_Bunga_deposito, ""))
                .Parameters.AddWithValue("@Jumlah", Bunga)
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Bunga Deposito',@Jumlah,0,'Bunga Deposito',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 2
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Simpanan_Sukarela, "")
                .Parameters("@Jumlah").Value = Bunga - Pajak - Splited
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan',0,@Jumlah,'Bunga Deposito',0)"
                .ExecuteNonQuery()
                .Parameters("@Idx").Value = Idx + 3
                .Parameters("@KodeAkun").Value = If(MDI_Parent.Pajak_Bunga, "")
                .Parameters("@Jumlah").Value = Pajak
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Tabungan',0,@Jumlah,'Pajak Bunga Deposito',0)"
                .ExecuteNonQuery()

                .Parameters("@Idx").Value = Idx + 4
                .Parameters("@KodeAkun").Value = If(MDI_Parent.TBJ_Splited, "")
                .Parameters("@Jumlah").Value = Splited
                .CommandText = "INSERT INTO Jurnal_Detail VALUES(@No_Trx,@Tanggal,@Idx,@KodeAkun,'Bunga Splited',0,@Jumlah,'Bunga Splited',0)"
                .ExecuteNonQuery()
                Idx = Idx + 4
            End With
        Catch ex As Exception
            MsgBox("ERROR Proses Bunga Deposito " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' For deposits placed on CurrD (TBJ_Nasabah, Tgl_Simpan, Data_Lama=0), writes two rows per
    ''' Kas_ID group: a cash debit and an equal credit to Deposito, at Idx + 1 and Idx + 2. Idx
    ''' advances by 2 per group.
    ''' </summary>
    Sub Proses_TBJ_IN()
        Dim Kas_ID As String
        Dim Nominal As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Simpanan) FROM TBJ_Nasabah WHERE Kas_ID IS NOT NULL AND Data_Lama=0 AND Jurnal_ID='Auto' AND Tgl_Simpan=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_TBJin")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_TBJin")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    Kas_ID = dtrow.Item(0) : Nominal = dtrow.Item(1)

                    Dim CMD2 As New SqlClient.SqlCommand

                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penerimaan Deposito Baru")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Deposito)
                        .Parameters.AddWithValue("@NamaAkun", "Deposito")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Nominal))
                        .Parameters.AddWithValue("@Keterangan", "Penerimaan Deposito Baru")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 2
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBJin " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' For deposit withdrawals on CurrD, writes three rows per Kas_ID group. Cash is credited with
    ''' Jumlah less Penalti, Pendapatan_Adm with Penalti, and Deposito is debited with the full
    ''' Jumlah, so the entry balances. Example: Jumlah 10,000 and Penalti 500 give a cash credit of
    ''' 9,500, an income credit of 500 and a Deposito debit of 10,000. Idx advances by 3 per group.
    ''' </summary>
    Sub Proses_TBJ_OUT()
        Dim Kas_ID As String
        Dim Pokok, Denda As Double
        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT Kas_ID,SUM(Jumlah),SUM(Penalti) FROM TBJ_Transaksi WHERE Kas_ID IS NOT NULL AND Jurnal_ID='Auto' AND Tgl_Trx=@Tgl Group By Kas_ID"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd) : dbDataSet.Clear() : sda.Fill(dbDataSet, "MDT_TBJout") : CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_TBJout")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()
                    Kas_ID = dtrow.Item(0) : Pokok = dtrow.Item(1) : Denda = dtrow.Item(2)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        ' Pokok - Denda is computed as a Double and passed without
                        ' Convert.ToDecimal, while the Deposito debit converts Pokok to decimal.
                        .Parameters.AddWithValue("@Kredit", Pokok - Denda)
                        .Parameters.AddWithValue("@Keterangan", "Penarikan Deposito")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
                        .Parameters.AddWithValue("@NamaAkun", "Pendapatan Administrasi")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Denda)
                        .Parameters.AddWithValue("@Keterangan", "Penarikan Deposito")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 3)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Deposito)
                        .Parameters.AddWithValue("@NamaAkun", "Deposito")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Pokok))
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penarikan Deposito")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery() : Idx += 3
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR TBJout " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits My.Settings.DefaultKas with the selling price of PPOB sales paid in cash on CurrD,
    ''' from MoPul_Transaksi. Grouping by CaraBayar under the filter CaraBayar='Kas' gives at most
    ''' one row. With no cash sales the table is empty and nothing is written.
    ''' </summary>
    Sub Proses_PPOB_Cash()
        Dim CaraBayar As String
        Dim HPP, Harga, Laba As Double

        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT CaraBayar,ISNULL(SUM(HPP),0),ISNULL(SUM(Harga),0),ISNULL(SUM(Laba),0)" & _
                              " FROM MoPul_Transaksi WHERE CaraBayar='Kas' AND Tgl=@Tgl Group By CaraBayar"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_PPOB")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_PPOB")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()

                    CaraBayar = dtrow.Item(0) : HPP = dtrow.Item(1) : Harga = dtrow.Item(2) : Laba = dtrow.Item(3)
                    ' Exit Sub leaves the whole method, not just the loop. With at most one row,
                    ' this is the same as skipping that row.
                    If Harga = 0 Then Exit Sub
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", My.Settings.DefaultKas)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", Harga)
                        .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penjualan PPOB (Cash)")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 1
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR PPOB " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits the day's PPOB sales across all payment methods: Laba to PPPOB and HPP to PPOB, at
    ''' Idx + 1 and Idx + 2. The aggregate has no GROUP BY, so it returns one row, and ISNULL turns
    ''' an empty day into zeros. Example: HPP 9,000 and Laba 1,000 give credits of 1,000 and 9,000.
    ''' </summary>
    Sub Proses_PPOB()
        Dim HPP, Harga, Laba As Double
        Dim dbDataSet As New DataSet()
        Dim dbDataTable As New DataTable()
        Dim dtrow As DataRow

        Try
            Dim cmd As New SqlClient.SqlCommand

            cmd.Connection = CONN.Open
            cmd.CommandType = CommandType.Text
            cmd.CommandText = "SELECT ISNULL(SUM(HPP),0),ISNULL(SUM(Harga),0),ISNULL(SUM(Laba),0)" & _
                              " FROM MoPul_Transaksi WHERE Tgl=@Tgl"
            cmd.Parameters.AddWithValue("@Tgl", CurrD)

            Dim sda As New SqlClient.SqlDataAdapter(cmd)
            dbDataSet.Clear()
            sda.Fill(dbDataSet, "MDT_PPOB")
            CONN.Close()
            dbDataTable = dbDataSet.Tables("MDT_PPOB")
            If dbDataTable.Rows.Count > 0 Then
                For Each dtrow In dbDataTable.Rows
                    Application.DoEvents()
                    HPP = dtrow.Item(0) : Harga = dtrow.Item(1) : Laba = dtrow.Item(2)
                    ' Only Laba decides the exit, so a day with HPP but zero Laba writes neither
                    ' row.
                    If Laba = 0 Then Exit Sub
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 1)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.PPPOB)
                        .Parameters.AddWithValue("@NamaAkun", "Pendapatan PPOB")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Laba)
                        .Parameters.AddWithValue("@Keterangan", "Penjualan PPOB (Laba)")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()

                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx + 2)
                        .Parameters.AddWithValue("@KodeAkun", MDI_Parent.PPOB)
                        .Parameters.AddWithValue("@NamaAkun", "Persediaan PPOB")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", HPP)
                        .Parameters.AddWithValue("@Keterangan", "Penjualan PPOB (HPP)")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                        Idx = Idx + 2
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR PPOB " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits each cash account with the acquisition cost of fixed assets acquired on CurrD,
    ''' grouped by Kas_ID, from Aktiva_Daftar_Q through DTCreate. Proses_Aktiva_Pembelian_Aktiva
    ''' debits the asset accounts under the same WHERE, so the two totals match.
    ''' </summary>
    Sub Proses_Aktiva_Pembelian_Kas()
        Dim Kas_ID As String
        Dim Jumlah As Double
        Try
            Dim dt As New DataTable
            ' The date is embedded as text in the sortable ToString("s") form, which does not
            ' depend on culture. CurrD is at midnight, so it matches dates stored without a time
            ' part.
            DTCreate("SELECT Kas_ID,ISNULL(SUM(HargaPerolehan),0) FROM Aktiva_Daftar_Q WHERE Kas_ID IS NOT NULL AND AkunHargaPerolehan IS NOT NULL AND TanggalPerolehan='" & CurrD.ToString("s") & "' Group By Kas_ID", dt)
            If dt.Rows.Count > 0 Then
                For Each dtrow As DataRow In dt.Rows
                    Application.DoEvents() : Kas_ID = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        ' Idx is incremented before it is used, so the row takes the new Idx. This
                        ' gives the same numbers as writing Idx + 1 and incrementing afterwards,
                        ' as the other writers do.
                        .Connection = CONN.Open : Idx += 1
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD)
                        .Parameters.AddWithValue("@Idx", Idx)
                        .Parameters.AddWithValue("@KodeAkun", Kas_ID)
                        .Parameters.AddWithValue("@NamaAkun", "Kas")
                        .Parameters.AddWithValue("@Debet", 0)
                        .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Keterangan", "Pembelian Aktiva Tetap")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES " & _
                                       "(@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR AktivaPembelian_Kas " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits each AkunHargaPerolehan account with the cost of assets acquired on CurrD. It uses
    ''' the same WHERE as Proses_Aktiva_Pembelian_Kas but groups by asset account instead of cash
    ''' account.
    ''' </summary>
    Sub Proses_Aktiva_Pembelian_Aktiva()
        Dim Kode_Akun, Nama_Akun As String
        Dim Jumlah As Double
        Try
            Dim dt As New DataTable
            DTCreate("SELECT AkunHargaPerolehan,ISNULL(SUM(HargaPerolehan),0) FROM Aktiva_Daftar_Q WHERE Kas_ID IS NOT NULL AND AkunHargaPerolehan IS NOT NULL AND TanggalPerolehan='" & CurrD.ToString("s") & "' Group By AkunHargaPerolehan", dt)

            If dt.Rows.Count > 0 Then
                For Each dtrow As DataRow In dt.Rows
                    Application.DoEvents() : Kode_Akun = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open : Idx += 1
                        .Parameters.Clear() : .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD) : .Parameters.AddWithValue("@Idx", Idx)
                        .Parameters.AddWithValue("@KodeAkun", Kode_Akun) : .Parameters.AddWithValue("@NamaAkun", "Aktiva Tetap")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah)) : .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Pembelian Aktiva Tetap")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR AktivaPembelian_Aktiva " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Debits each AkunBiaya account with the day's depreciation from Aktiva_Penyusutan_Q.
    ''' Proses_Aktiva_Penyusutan_Akumulasi credits the AkunPenyusutan accounts under the same WHERE,
    ''' so the pair balances.
    ''' </summary>
    Sub Proses_Aktiva_Penyusutan_Biaya()
        Dim Kode_Akun, Nama_Akun As String
        Dim Jumlah As Double
        Try
            Dim dt As New DataTable
            DTCreate("SELECT AkunBiaya,ISNULL(SUM(Penyusutan),0) FROM Aktiva_Penyusutan_Q WHERE AkunPenyusutan IS NOT NULL AND AkunBiaya IS NOT NULL AND Tanggal='" & CurrD.ToString("s") & "' Group By AkunBiaya", dt)

            If dt.Rows.Count > 0 Then
                For Each dtrow As DataRow In dt.Rows
                    Application.DoEvents() : Kode_Akun = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open : Idx += 1
                        .Parameters.Clear() : .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD) : .Parameters.AddWithValue("@Idx", Idx)
                        .Parameters.AddWithValue("@KodeAkun", Kode_Akun) : .Parameters.AddWithValue("@NamaAkun", "Biaya Penyusutan")
                        .Parameters.AddWithValue("@Debet", Convert.ToDecimal(Jumlah)) : .Parameters.AddWithValue("@Kredit", 0)
                        .Parameters.AddWithValue("@Keterangan", "Penyusutan Aktiva Tetap")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR AktivaPenyusutan_Biaya " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Credits each AkunPenyusutan group with the depreciation of the same rows. Both writers
    ''' require both account columns to be non-NULL, so neither side includes a row the other skips.
    ''' </summary>
    Sub Proses_Aktiva_Penyusutan_Akumulasi()
        Dim Kode_Akun, Nama_Akun As String
        Dim Jumlah As Double
        Try
            Dim dt As New DataTable
            DTCreate("SELECT AkunPenyusutan,ISNULL(SUM(Penyusutan),0) FROM Aktiva_Penyusutan_Q WHERE AkunPenyusutan IS NOT NULL AND AkunBiaya IS NOT NULL AND Tanggal='" & CurrD.ToString("s") & "' Group By AkunPenyusutan", dt)

            If dt.Rows.Count > 0 Then
                For Each dtrow As DataRow In dt.Rows
                    Application.DoEvents() : Kode_Akun = dtrow.Item(0) : Jumlah = dtrow.Item(1)
                    Dim CMD2 As New SqlClient.SqlCommand
                    With CMD2
                        .Connection = CONN.Open : Idx += 1
                        .Parameters.Clear() : .Parameters.AddWithValue("@No_Trx", JID)
                        .Parameters.AddWithValue("@Tanggal", CurrD) : .Parameters.AddWithValue("@Idx", Idx)
                        .Parameters.AddWithValue("@KodeAkun", Kode_Akun) : .Parameters.AddWithValue("@NamaAkun", "Akumulasi Penyusutan Aktiva Tetap")
                        .Parameters.AddWithValue("@Debet", 0) : .Parameters.AddWithValue("@Kredit", Convert.ToDecimal(Jumlah))
                        .Parameters.AddWithValue("@Keterangan", "Penyusutan Aktiva Tetap")
                        .CommandText = "Insert Into Jurnal_Detail (No_Trx,Tanggal,Idx,KodeAkun,NamaAkun,Debet,Kredit,Keterangan)VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan)"
                        .ExecuteNonQuery()
                    End With
                Next
            End If
        Catch ex As Exception
            MsgBox("ERROR AktivaPenyusutan_Akumulasi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Removes all detail rows and the header row carrying JID, so JID must already hold the day's
    ''' number. It is used before rebuilding a day and by the cancel button. A failure is reported
    ''' in a message box and the caller carries on.
    ''' </summary>
    Sub DELETE_Jurnal()
        Dim CMD As New SqlClient.SqlCommand
        Try
            With CMD
                .Connection = CONN.Open
                .Parameters.AddWithValue("@No_Trx", JID)
                .CommandText = "DELETE FROM Jurnal_Detail WHERE No_Trx=@No_Trx" : .ExecuteNonQuery()
                .CommandText = "DELETE FROM Jurnal_Head WHERE No_Trx=@No_Trx" : .ExecuteNonQuery()
            End With
        Catch ex As Exception
            MsgBox("ERROR DELETE Jurnal PB" & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the day's header: JID, CurrD, Jenis_Trx 'Auto', Total as Nominal and a literal 0 in
    ''' the fifth column, following Jurnal_Head's column order. It has no Try, so an error here
    ''' propagates to btnProses_Click.
    ''' </summary>
    Sub INS_Head()
        Dim CMD As New SqlClient.SqlCommand
        With CMD
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", CurrD)
            .Parameters.AddWithValue("@Jenis_Trx", "Auto")
            .Parameters.AddWithValue("@Nominal", Total)
            .CommandText = "INSERT INTO Jurnal_Head VALUES(@No_Trx,@Tanggal,@Jenis_Trx,@Nominal,0)"
            .ExecuteNonQuery()
        End With
    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the journals of every day in the picked range, using the same
    ''' JID formula as the run. It logs one entry per day, then reports success. Only the
    ''' Jurnal_Detail and Jurnal_Head rows are deleted; the source transaction tables are untouched,
    ''' so a later run can rebuild the same days.
    ''' </summary>
    Private Sub btnBatal_Click(sender As System.Object, e As System.EventArgs) Handles btnBatal.Click
        Try
            Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) : If Msg = vbYes Then

                ' endP is set to 23:59:59 of the end day, as in the run, so the last day is
                ' included.
                startP = dtDari.Value.Date : endP = dtSampai.Value.Date & " 23:59:59" : CurrD = startP
                While CurrD <= endP
                    ' Must match the formula in btnProses_Click exactly, or the deletes would miss
                    ' the journals the run created.
                    JID = Format(CurrD, "yyMMdd") & "1000"
                    DELETE_Jurnal() : LOG("Edit/Insert", "Accounting", "", 0, "BATAL Proses Jurnal Harian")
                    CurrD = CurrD.AddDays(1)
                End While
                MsgBox("Sukses.", MsgBoxStyle.Information, Nothing)
            End If
        Catch ex As Exception
            MsgBox("ERROR " & ex.Message, MsgBoxStyle.Critical, Nothing)
        End Try
    End Sub
End Class
