' Closes savings accounts in bulk. Get Data copies the accounts that match the chosen filters from
' a view into the work table TBS_Max_Temp. Refresh loads that table into the grid, formats it and
' totals it, and pressing Delete in the grid removes an account from the list first. Each save
' button walks the loaded rows one by one and marks each account inactive; btnSimpan also posts a
' withdrawal of the whole balance before that. Changing any filter turns both save buttons off
' until Refresh runs again (Get Data ends by running it). The print menu fills a Crystal Reports
' voucher from company data and the loaded totals.
Imports System.Data.SqlClient
Public Class TBS_Penutupan
    ''' <summary>
    ''' Month key in yyyyMM form, set on Load. CEK_Posted matches it against Jurnal_Head.No_Trx, and
    ''' GET_PARAMETER sends it as the No_Trx and Jurnal_ID report parameters.
    ''' </summary>
    Private Bulan As String
    ''' <summary>
    ''' Transaction number made by GET_NUM_TBS and read by INSERT_TBS_Transaksi, so the two must be
    ''' called in that order for each account.
    ''' </summary>
    Private TBS_NoTrx As String
    ''' <summary>
    ''' strNoRek, strNama and Jumlah hold the row currently being processed. They are set from
    ''' columns 0, 1 and 2 of each grid row in the closing loops and read by the insert and journal
    ''' methods.
    ''' </summary>
    Private strNoRek As String
    Private strNama As String
    Private Jumlah As Double
    ''' <summary>
    ''' Journal number built by GET_NUM_JURNAL and used as No_Trx by the three journal insert
    ''' methods.
    ''' </summary>
    Dim JID As String
    Dim Saldo_Lalu As Double
    Dim Saldo As Double
    ''' <summary>
    ''' Removes the work table and ignores any error, for example when the table does not exist yet.
    ''' Until CreateTemp builds the table again, SELECT_TBS_Penutupan finds nothing to read and
    ''' shows its error box.
    ''' </summary>
    Sub DropTemp()
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = CONN.Open
            Try
                .CommandText = "DROP TABLE TBS_Max_Temp"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds TBS_Max_Temp from one of two views. With chkSetorTarik on, the source is
    ''' TBS_Max_SetorTarik (which btnGet_Click creates); otherwise it is TBS_Max. The old table is
    ''' dropped first because SELECT INTO fails when the target table already exists.
    ''' </summary>
    Sub CreateTemp()
        Dim Cmd As New SqlCommand
        With Cmd
            .Connection = CONN.Open

            Try 'Drop old temp table
                .CommandText = "DROP TABLE TBS_Max_Temp"
                .ExecuteNonQuery()
            Catch ex As Exception
            End Try
            Dim ViewName As String
            ' The view name is pasted into the SQL text because it can only be one of these two
            ' fixed strings; table names cannot be passed as parameters.
            If chkSetorTarik.Checked Then
                ViewName = "TBS_Max_SetorTarik"
            Else
                ViewName = "TBS_Max"
            End If
            If cboFilter.Text = "Aktif" Then
                ' "Aktif" keeps active accounts whose balance is at most the minimum and whose
                ' last transaction is on or before dtLast. For example, with a minimum of 10,000,
                ' an account holding 8,500 that was last used before the cutoff is copied, and one
                ' holding 12,000 is not.
                .CommandText = "SELECT * INTO TBS_Max_Temp FROM " & ViewName & " WHERE Saldo<=@Saldo AND Last_Trx<=@Last_Trx AND Aktif=1 Order By No_Rek"
                ' txtMinSaldo holds text formatted with group separators, such as "10,000".
                ' Convert.ToDecimal reads it using the current culture.
                .Parameters.AddWithValue("@Saldo", Convert.ToDecimal(txtMinSaldo.Text))
                .Parameters.AddWithValue("@Last_Trx", dtLast.Value.Date)
            ElseIf cboFilter.Text = "Tidak Aktif Dengan Saldo" Then
                ' "Tidak Aktif Dengan Saldo" ignores the minimum balance. It takes inactive
                ' accounts that still hold a positive balance and whose last transaction is on or
                ' before the cutoff.
                .CommandText = "SELECT * INTO TBS_Max_Temp FROM " & ViewName & " WHERE Last_Trx<=@Last_Trx AND Aktif=0 AND Saldo>0 Order By No_Rek"
                .Parameters.AddWithValue("@Last_Trx", dtLast.Value.Date)
            End If
            .ExecuteNonQuery()
        End With
    End Sub
    ''' <summary>
    ''' Reads the whole work table into table MDT_TBS_Penutupan of dsTBS_Penutupan and keeps a
    ''' reference to it in dtTBS_Penutupan, which both closing loops iterate. The dataset is cleared
    ''' first so that rows from an earlier load do not pile up.
    ''' </summary>
    Sub SELECT_TBS_Penutupan() 'menampilkan semua data
        Try
            cmdTBS_Penutupan = New SqlClient.SqlCommand
            cmdTBS_Penutupan.Connection = CONN.Open
            cmdTBS_Penutupan.CommandType = CommandType.Text
            cmdTBS_Penutupan.CommandText = "Select * From TBS_Max_Temp"
            daTBS_Penutupan = New SqlClient.SqlDataAdapter(cmdTBS_Penutupan)
            dsTBS_Penutupan.Clear()
            daTBS_Penutupan.Fill(dsTBS_Penutupan, "MDT_TBS_Penutupan")
            CONN.Close()
            dtTBS_Penutupan = dsTBS_Penutupan.Tables("MDT_TBS_Penutupan")
        Catch ex As Exception
            MsgBox("Program error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Binds the grid to the dataset through its DefaultViewManager, with the member name set to
    ''' the table filled above. FORMAT_DG depends on the columns this creates.
    ''' </summary>
    Sub DG_TBS_Penutupan()
        With DG
            .DataSource = dsTBS_Penutupan.DefaultViewManager
            .DataMember = "MDT_TBS_Penutupan"
        End With
    End Sub
    ''' <summary>
    ''' Formats the columns by position, so it assumes the view's column order: account number,
    ''' name, balance, last transaction, active flag. Balances are shown as whole numbers with group
    ''' separators.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 90
            .Columns(1).Width = 150
            With .Columns(2)
                .HeaderText = "Saldo"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With
            With .Columns(3)
                .HeaderText = "Last Trans"
                .Width = 80
            End With
            With .Columns(4)
                .HeaderText = "Aktif"
                .Width = 50
            End With
        End With
    End Sub
    ''' <summary>
    ''' Fills the total and count boxes from the work table. On an empty table SUM returns NULL, so
    ''' both boxes show 0. Otherwise, for example, balances of 1,500 and 2,250 give a total of
    ''' "3,750" and a count of "2".
    ''' </summary>
    Sub SUM_DG()
        Dim Cmd As New SqlClient.SqlCommand
        With Cmd
            .Connection = CONN.Open
            .CommandText = "Select SUM(Saldo),COUNT(No_Rek) From TBS_Max_Temp"
        End With

        Try
            Reader = Cmd.ExecuteReader
            Do While Reader.Read
                If Reader.GetValue(0) Is System.DBNull.Value Then
                    txtSaldo.Text = Format(0D, "###,##0")
                    txtCount.Text = Format(0D, "###,##0")
                Else
                    txtSaldo.Text = Format(CDec(Reader.GetValue(0)), "###,##0")
                    txtCount.Text = Format(CDec(Reader.GetValue(1)), "###,##0")
                End If
            Loop
        Catch ex As Exception
            ' The error text begins with the name of the current method so the box shows where it
            ' came from.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the shared Posted flag from the Jurnal_Head row whose No_Trx equals the month key. If
    ''' several rows match, the last one read wins; if none match, Posted keeps its earlier value.
    ''' </summary>
    Sub CEK_Posted()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
            .CommandText = "Select (Posted) From Jurnal_Head Where No_Trx=@No_Trx"
            .Parameters.AddWithValue("@No_Trx", Bulan)
        End With
        Try
            Reader = cmdJurnal_Head.ExecuteReader
            Do While Reader.Read
                Posted = Reader.GetBoolean(0)
            Loop
            CONN.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Closes each loaded account and withdraws its balance. For each row it gets a new transaction
    ''' number, inserts a debit of the full balance, and then sets Aktif=0 on the account. The
    ''' controls are disabled while the loop runs, and Application.DoEvents lets the progress bar
    ''' and labels repaint between rows.
    ''' </summary>
    Sub PROSES_Penutupan()
        Try
            If dtTBS_Penutupan.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            Else
                Dim R As DataRow
                ' Total sets the progress bar maximum; "remaining" is Total minus rows done. For
                ' example, with 40 rows, after the 15th row the label reads 25.
                Dim Total As Integer = dtTBS_Penutupan.Rows.Count
                PB.Maximum = Total
                PB.Value = 0
                lblRemaining.Text = Total & " Record Remaining"
                Me.Cursor = Cursors.WaitCursor
                btnTutup.Enabled = False
                btnRefresh.Enabled = False
                btnSimpan2.Enabled = False
                DG.Enabled = False
                For Each R In dtTBS_Penutupan.Rows
                    Application.DoEvents()
                    strNoRek = R.Item(0)
                    strNama = R.Item(1)
                    Jumlah = R.Item(2)


                    ' The number is requested again for every row. Each insert raises the day's
                    ' MAX(No_Trx), so the next call returns the following number.
                    GET_NUM_TBS()
                    ' If this insert fails, INSERT_TBS_Transaksi shows its message and rethrows
                    ' the error. The loop then ends in the Catch below before this account is
                    ' marked inactive, and accounts processed earlier stay closed.
                    INSERT_TBS_Transaksi()

                    Dim Cmd As New SqlClient.SqlCommand
                    With Cmd
                        .Connection = CONN.Open
                        .CommandText = "UPDATE TBS_Nasabah SET Aktif=0 WHERE No_Rek=@No_Rek"
                        .Parameters.AddWithValue("@No_Rek", strNoRek)
                        .ExecuteNonQuery()
                    End With
                    PB.Value += 1
                    lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                    lblRemaining.Text = Total - PB.Value & " Record Remaining"
                Next
                btnRefresh.Enabled = True
                DG.Enabled = True
                ' Refresh reloads the work table into the grid and turns the save buttons back on.
                btnRefresh.PerformClick()
                Me.Cursor = Cursors.Default
                btnTutup.Enabled = True
                MsgBox("Transaksi Penutupan Penutupann Sukses.", MsgBoxStyle.Information)
            End If
        Catch
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
            Me.Cursor = Cursors.Default
            btnTutup.Enabled = True
            btnRefresh.Enabled = True
            DG.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Same loop as PROSES_Penutupan, but it only sets Aktif=0. It writes no withdrawal
    ''' transaction, so each account keeps its balance.
    ''' </summary>
    Sub PROSES_Penutupan2()
        Try
            If dtTBS_Penutupan.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            Else
                Dim R As DataRow
                Dim Total As Integer = dtTBS_Penutupan.Rows.Count
                PB.Maximum = Total
                PB.Value = 0
                lblRemaining.Text = Total & " Record Remaining"
                Me.Cursor = Cursors.WaitCursor
                btnTutup.Enabled = False
                btnRefresh.Enabled = False
                btnSimpan2.Enabled = False
                DG.Enabled = False
                For Each R In dtTBS_Penutupan.Rows
                    Application.DoEvents()
                    strNoRek = R.Item(0)
                    strNama = R.Item(1)
                    Jumlah = R.Item(2)

                    Dim Cmd As New SqlClient.SqlCommand
                    With Cmd
                        .Connection = CONN.Open
                        .CommandText = "UPDATE TBS_Nasabah SET Aktif=0 WHERE No_Rek=@No_Rek"
                        .Parameters.AddWithValue("@No_Rek", strNoRek)
                        .ExecuteNonQuery()
                    End With
                    PB.Value += 1
                    lblProcess.Text = strNoRek & " : " & strNama & " ----> " & Format(CDec(Jumlah), "###,##0") & ""
                    lblRemaining.Text = Total - PB.Value & " Record Remaining"
                Next
                btnRefresh.Enabled = True
                DG.Enabled = True
                btnRefresh.PerformClick()
                Me.Cursor = Cursors.Default
                btnTutup.Enabled = True
                MsgBox("Transaksi Penutupan Penutupann Sukses.", MsgBoxStyle.Information)
            End If
        Catch
            MsgBox("Program Error" & vbNewLine & Err.Description)
            CONN.Close()
            Me.Cursor = Cursors.Default
            btnTutup.Enabled = True
            btnRefresh.Enabled = True
            DG.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Builds the next transaction number for today: branch code, computer ID and yyMMdd, followed
    ''' by a five-digit counter. The prefix is matched with LIKE so that only today's numbers from
    ''' this branch and computer are counted. With no match the counter starts at 1, giving the
    ''' prefix followed by 00001.
    ''' </summary>
    Sub GET_NUM_TBS()
        Dim StringId As String
        Dim zeros As String
        Dim number As Integer
        Dim n As Integer

        Dim cmd As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM TBS_Transaksi WHERE No_Trx LIKE @Prefix", CONN.Open)
        cmd.Parameters.AddWithValue("@Prefix", My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Today, "yyMMdd") & "%")
        Dim idn As Object = cmd.ExecuteScalar
        If idn Is System.DBNull.Value Then
            number = 1
            StringId = 1
        Else
            ' Removes the first eight characters and converts the rest to Integer. For example,
            ' with an eight-character prefix and a current maximum ending in 00042, the counter
            ' becomes 43.
            number = idn.Remove(0, 8)
            number += 1
            StringId = number.ToString
        End If

        ' Pads the counter to five digits by its length. For example, 43 has length 2, so three
        ' zeros are added, giving 00043.
        n = StringId.Length
        If n = 1 Then
            zeros = "0000"
        ElseIf n = 2 Then
            zeros = "000"
        ElseIf n = 3 Then
            zeros = "00"
        ElseIf n = 4 Then
            zeros = "0"
        ElseIf n = 5 Then
            zeros = ""
        End If
        StringId = My.Settings.KodeCabang & My.Settings.IDKomputer & Format(Date.Today, "yyMMdd") & zeros & number.ToString
        TBS_NoTrx = StringId
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Inserts one TBS_Transaksi row with code 2002. The row debits the whole balance in Jumlah and
    ''' records a Saldo of 0, using the number from GET_NUM_TBS and the default cash account from
    ''' the settings.
    ''' </summary>
    Sub INSERT_TBS_Transaksi()
        Dim cmdInsert As New SqlCommand
        With cmdInsert
            .Connection = CONN.Open
            .Parameters.AddWithValue("@No_Trx", TBS_NoTrx)
            .Parameters.AddWithValue("@No_Rek", strNoRek)
            .Parameters.AddWithValue("@Tgl_Trx", Date.Today.Date)
            .Parameters.AddWithValue("@Kode_Trx", 2002)
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Saldo", 0)
            .Parameters.AddWithValue("@Keterangan", "Penutupan Tabungan")
            .Parameters.AddWithValue("@Jurnal_ID", "Auto")
            .Parameters.AddWithValue("@User_ID", User_ID)
            .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
            .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) VALUES (@No_Trx,@No_Rek,@Tgl_Trx,@Kode_trx,@Debet,@Kredit,@Saldo,@Keterangan,@Jurnal_ID,@User_ID,@Kas_ID)"

            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                MsgBox("ERROR INSERT TBS_Transaksi " & ex.Message, MsgBoxStyle.Critical)
                ' Rethrows after the message so the calling loop stops at the failed row.
                Throw
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Builds today's journal number as yyMMdd followed by a counter, starting at 1001. Otherwise
    ''' it drops the first six characters of the highest matching number and adds 1. For example, a
    ''' remainder of 1007 gives a JID ending in 1008.
    ''' </summary>
    Sub GET_NUM_JURNAL()
        Dim Extract As String
        Dim number As Integer
        Dim cmd As New SqlClient.SqlCommand("SELECT MAX([No_Trx]) AS MaxID FROM Jurnal_Head WHERE No_Trx  LIKE @Pattern", CONN.Open)
        cmd.Parameters.AddWithValue("@Pattern", "%" & Format(Date.Today.Date, "yyMMdd") & "%")
        Dim idn As Object = cmd.ExecuteScalar
        If idn Is System.DBNull.Value Then
            number = 1001
        Else
            JID = idn
            Extract = JID.Remove(0, 6)
            number = Extract
            number += 1
        End If
        JID = Format(Date.Today.Date, "yyMMdd") & number.ToString
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Inserts the journal header under JID, with its nominal taken from the TBS_Administrasi
    ''' setting and 0 in the last column. Only DataException is caught here, so other errors, such
    ''' as SqlException, reach the caller.
    ''' </summary>
    Sub INSERT_HEAD_JURNAL_ADM()
        cmdJurnal_Head = New SqlClient.SqlCommand
        With cmdJurnal_Head
            .Connection = CONN.Open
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
    Sub INS_JURNAL_DETAIL_TBS_Debet()
        Dim cmdInsert As New SqlCommand
        With cmdInsert
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Idx", 1)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Simpanan_Sukarela)
            .Parameters.AddWithValue("@NamaAkun", "TaPenutupann Sukarela")
            .Parameters.AddWithValue("@Debet", Jumlah)
            .Parameters.AddWithValue("@Kredit", 0)
            .Parameters.AddWithValue("@Keterangan", "Administrasi TaPenutupann Sukarela No." & strNoRek & "")
            .CommandText = "Insert Into Jurnal_Detail VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan,0)"
            Try
                .ExecuteNonQuery()
            Catch ex As DataException
                MessageBox.Show(ex.Message)
            End Try
        End With
        CONN.Close()
    End Sub
    Sub INS_JURNAL_DETAIL_Administrasi_Kredit()
        Dim cmdInsert As New SqlCommand
        With cmdInsert
            .Connection = CONN.Open
            .Parameters.Clear()
            .Parameters.AddWithValue("@No_Trx", JID)
            .Parameters.AddWithValue("@Tanggal", Date.Today.Date)
            .Parameters.AddWithValue("@Idx", 2)
            .Parameters.AddWithValue("@KodeAkun", MDI_Parent.Pendapatan_Adm)
            .Parameters.AddWithValue("@NamaAkun", "Pendapatan Administrasi")
            .Parameters.AddWithValue("@Debet", 0)
            .Parameters.AddWithValue("@Kredit", Jumlah)
            .Parameters.AddWithValue("@Keterangan", "Penutupan TaPenutupann Sukarela No." & strNoRek & "")
            .CommandText = "Insert Into Jurnal_Detail VALUES (@No_Trx,@Tanggal,@Idx, @KodeAkun, @NamaAkun,@Debet, @Kredit, @Keterangan,0)"
            Try
                .ExecuteNonQuery()
            Catch ex As DataException
                MessageBox.Show(ex.Message)
            End Try
        End With
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Fills the report parameters. Each block looks up a parameter by name, adds a single discrete
    ''' value to its current values and applies them. Debet and Kredit both receive the formatted
    ''' total text from txtSaldo, and No_Trx and Jurnal_ID both receive the month key.
    ''' </summary>
    Sub GET_PARAMETER()
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        ' Run first so that the company name, address and phone fields are filled before they are
        ' copied into the report.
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
        crParameterDiscreteValue.Value = Bulan
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Tgl_Trx")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Date.Today.Date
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
        crParameterDiscreteValue.Value = txtSaldo.Text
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
        crParameterDiscreteValue.Value = txtSaldo.Text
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
    ''' Reads the company name, address and phone from the System table into shared fields; the
    ''' fourth column read is not used. If reading fails, all three are set to "-". With several
    ''' rows, the last row's values remain.
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT (NamaPerusahaan),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            Do While Reader.Read
                Dalsatro = Reader.GetValue(0)
                Alamat = Reader.GetValue(1)
                Telpon = Reader.GetValue(2)
            Loop
        Catch ex As Exception
            Dalsatro = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    ''' <summary>
    ''' Sets the month key and makes the cutoff date three months before today. The minimum balance
    ''' comes from the settings, and the filter starts at "Aktif". DropTemp then removes any work
    ''' table left behind, so the grid stays empty until Get Data runs.
    ''' </summary>
    Private Sub TBS_Penutupan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        Bulan = Format(Date.Today.Date, "yyyyMM")
        dtLast.Text = DateAdd(DateInterval.Month, -3, Date.Today.Date)
        txtMinSaldo.Text = Format(CDec(My.Settings.TBS_Saldo_Minimum), "###,##0")
        With cboFilter
            .Items.Clear()
            .Items.Add("Aktif")
            .Items.Add("Tidak Aktif Dengan Saldo")
            .Text = "Aktif"
        End With
        DropTemp()
    End Sub

    ''' <summary>
    ''' The order matters: the query fills the dataset, binding creates the columns, FORMAT_DG
    ''' styles those columns, and SUM_DG totals the same table. Only then are the save buttons
    ''' enabled, so saving always works on the list just loaded.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_TBS_Penutupan()
        DG_TBS_Penutupan()
        FORMAT_DG()
        SUM_DG()
        btnSimpan.Enabled = True
        btnSimpan2.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs only when the Pusat setting is true, and only after two Yes answers. The log entry is
    ''' written once PROSES_Penutupan returns, whether or not the batch failed partway.
    ''' </summary>
    Private Sub btnSimpan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan.Click
        If My.Settings.Pusat = False Then
            MsgBox("Transaksi Penutupan Tabungan Hanya Dapat Dilakukan Di Server Pusat.", MsgBoxStyle.Critical)
        Else
            btnSimpan.Enabled = False

            Msg = MsgBox("Anda Yakin Akan Menutup Seluruh Tabungan Dengan Saldo Dibawah " & Format(CDec(txtMinSaldo.Text), "###,##0") & " dan Transaksi Terakhir Dibawah " & dtLast.Text & "?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel)
            If Msg = MsgBoxResult.Yes Then
                Msg = MsgBox("PERHATIAN. PROSES INI TIDAK DAPAT DIBATALKAN. LANJUTKAN?", MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel)
                If Msg = MsgBoxResult.Yes Then
                    PROSES_Penutupan()
                    LOG("Edit/Insert", "Penutupan Tabungan dan Tarik Saldo", "Multi", 0, "")
                End If
            End If
        End If
    End Sub

    Private Sub btnPrint_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrint.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.Location is relative to the button, so the menu opens where the button was
            ' clicked.
            ContextMenu.Show(btnPrint, e.Location)
        End If
    End Sub

    ''' <summary>
    ''' Loads the voucher report from the Report folder under the startup path, fills its parameters
    ''' and sends one copy to the default printer. cryRpt.Close runs first so that a report loaded
    ''' earlier is released.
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
    ''' Cancelling only clears the grid and the total and disables both save buttons; it changes no
    ''' database rows. It goes ahead only when the month's Jurnal_Head row is not posted.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Msg = MsgBox("Transaksi ini akan membatalkan Penutupan bulan ini ke semua nasabah taPenutupann. Apakah akan dilanjutkan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = MsgBoxResult.Yes Then
            CEK_Posted()
            If Posted = False Then
                With DG
                    .DataSource = Nothing
                End With
                txtSaldo.Text = 0
                btnSimpan.Enabled = False
                btnSimpan2.Enabled = False
                MsgBox("Pembatalan transaksi sukses.", MsgBoxStyle.Information)
            Else
                MsgBox("Transaksi Sudah Ditutup. Perubahan tidak dapat dilakukan.", MsgBoxStyle.Information)
            End If
        End If
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' With chkSetorTarik on, tries to create the two views the setor/tarik filter reads, then
    ''' rebuilds the work table and refreshes. Any error is ignored, for example when the views
    ''' already exist.
    ''' </summary>
    Private Sub btnGet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGet.Click
        If chkSetorTarik.Checked = True Then
            Dim cmd As New SqlClient.SqlCommand
            With cmd
                Try
                    .Connection = CONN.Open
                    ' Only the three listed Kode_Trx values count as activity. This view must be
                    ' created before TBS_Max_SetorTarik, which reads from it.
                    .CommandText = "CREATE VIEW [dbo].[TBS_Max_Transaksi_SetorTarik] AS SELECT     No_Trx, No_Rek, Tgl_Trx, Kode_Trx, Debet, Kredit, Saldo, Keterangan, Jurnal_ID, User_ID, Kas_ID, Kolektor FROM TBS_Transaksi WHERE Kode_Trx = N'1001' OR Kode_Trx = N'2001' OR Kode_Trx = N'1002'"
                    .ExecuteNonQuery()
                    ' The LEFT JOIN keeps accounts that have no matching transaction. For them,
                    ' ISNULL gives 0 instead of NULL for Last_Trx.
                    .CommandText = "CREATE VIEW [dbo].[TBS_Max_SetorTarik] AS SELECT     TBS_Nasabah_Q.No_Rek, TBS_Nasabah_Q.Nama_Nasabah, TBS_Nasabah_Q.Saldo, ISNULL(MAX(TBS_Max_Transaksi_SetorTarik.Tgl_Trx), 0) AS Last_Trx,TBS_Nasabah_Q.Aktif FROM         TBS_Nasabah_Q LEFT OUTER JOIN TBS_Max_Transaksi_SetorTarik ON TBS_Nasabah_Q.No_Rek = TBS_Max_Transaksi_SetorTarik.No_Rek GROUP BY TBS_Nasabah_Q.No_Rek, TBS_Nasabah_Q.Nama_Nasabah, TBS_Nasabah_Q.Saldo, TBS_Nasabah_Q.Aktif"
                    .ExecuteNonQuery()
                Catch ex As Exception
                End Try
            End With
        End If
        CreateTemp()
        btnRefresh.PerformClick()
    End Sub

    Private Sub txtMinSaldo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMinSaldo.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMinSaldo.Text = "" Then
                Exit Sub
            Else
                ' Reformats on Enter, for example 25000 becomes "25,000". Setting Text also fires
                ' txtMinSaldo_TextChanged, which disables the save buttons.
                txtMinSaldo.Text = Format(CDec(txtMinSaldo.Text), "###,##0")
            End If
        End If
    End Sub

    Private Sub dtLast_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtLast.ValueChanged, cboFilter.SelectedIndexChanged, chkSetorTarik.CheckedChanged
        ' Changing a criterion disables btnSimpan and btnSimpan2 until Get Data or a refresh loads
        ' a matching list.
        btnSimpan.Enabled = False
        btnSimpan2.Enabled = False
    End Sub

    ''' <summary>
    ''' Any edit to the minimum balance disables both save buttons, so the list must be reloaded
    ''' before saving.
    ''' </summary>
    Private Sub txtMinSaldo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinSaldo.TextChanged
        btnSimpan.Enabled = False
        btnSimpan2.Enabled = False
    End Sub

    ''' <summary>
    ''' Delete removes the selected account from TBS_Max_Temp only, then reloads the list, so that
    ''' account is left out of the closing. An empty grid is skipped.
    ''' </summary>
    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Delete Then
            If DG.RowCount <= 0 Then
                Exit Sub
            Else
                Try
                    Dim Cmd As New SqlCommand
                    With Cmd
                        .Connection = CONN.Open
                        .CommandText = "DELETE FROM TBS_Max_Temp WHERE No_Rek=@No_Rek"
                        .Parameters.Clear()
                        ' The account number comes from column 0 of the current row.
                        .Parameters.AddWithValue("@No_Rek", DG.Item(0, DG.CurrentRow.Index).Value)
                        .ExecuteNonQuery()
                    End With
                Catch ex As Exception
                    MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
            btnRefresh.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Same two confirmations and Pusat check as btnSimpan_Click, but it runs the closing without
    ''' withdrawal and logs it under a different description.
    ''' </summary>
    Private Sub btnSimpan2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimpan2.Click
        If My.Settings.Pusat = False Then
            MsgBox("Transaksi Penutupan TaPenutupann Hanya Dapat Dilakukan Di Server Pusat.", MsgBoxStyle.Critical)
        Else
            btnSimpan.Enabled = False
            Msg = MsgBox("Anda Yakin Akan Menutup Seluruh TaPenutupann Dengan Saldo Dibawah " & Format(CDec(txtMinSaldo.Text), "###,##0") & " dan Transaksi Terakhir Dibawah " & dtLast.Text & "?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel)
            If Msg = MsgBoxResult.Yes Then
                Msg = MsgBox("PERHATIAN. PROSES INI TIDAK DAPAT DIBATALKAN. LANJUTKAN?", MsgBoxStyle.Critical + MsgBoxStyle.YesNoCancel)
                If Msg = MsgBoxResult.Yes Then
                    PROSES_Penutupan2()
                    LOG("Edit/Insert", "Penutupan Tabungan Tanpa Tarik Saldo", "Multi", 0, "")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the loaded dataset to an .xls file in the chosen folder under a fixed file name. The
    ''' wait cursor is reset whether or not the write fails.
    ''' </summary>
    Private Sub btnIExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIExport.Click
        Dim dialog As New FolderBrowserDialog()
        Dim folder As String
        If dialog.ShowDialog() = DialogResult.OK Then
            folder = dialog.SelectedPath
            Cursor = Cursors.WaitCursor
            Try
                WriteXLSFile(folder & "/Tabungan Last Transaksi.xls", dsTBS_Penutupan, "Last Transaksi")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
            Cursor = Cursors.Default
        End If
    End Sub
End Class
