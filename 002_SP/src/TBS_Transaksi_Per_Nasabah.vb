' A Windows form that looks up one savings account, lists its transactions for a date range,
' rebuilds the stored running balances, and stages rows for passbook printing. An account number
' entered in txtNo_Rek (or the start-date picker closing) goes through CEK_Nasabah, which fills
' the name and calls DG_TBS to bind the grid, and DG_TBS then calls FORMAT_DG to style it. The
' passbook path reads the bound grid from the current row onward and writes TBS_Print rows for the
' account before printing. Every database step takes its connection from CONN.Open() and calls
' CONN.Close() when done or on error.
Imports System.Data.SqlClient

Public Class TBS_Transaksi_Per_Nasabah

    ''' <summary>
    ''' Reads the account name for txtNo_Rek. The grid is only reloaded when a matching row exists,
    ''' so an unknown number leaves the previous grid contents in place.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlCommand
        With cmdNasabah
            .Connection = CONN.Open()
            .CommandText = "Select (Nama_Nasabah) From TBS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader()
                If Reader.Read Then
                    txtNama.Text = (Reader.GetValue(0))
                    ' Loads the transactions only after the name is shown, then moves focus to the
                    ' print button.
                    DG_TBS()
                    btnPrint.Focus()
                Else
                    MsgBox("Nasabah tidak ditemukan. tekan F5 untuk mencari!")
                End If
                CONN.Close()
            Catch myerror As Exception
                MessageBox.Show(myerror.Message)
                CONN.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the Saldo column of every transaction of the account from Saldo_Awal. It walks all
    ''' of the account's rows in date and transaction-number order, not only the visible date range,
    ''' and it also includes the Kode_Trx 1002 rows that the grid hides.
    ''' </summary>
    Sub RECALCULATE()
        Dim cmd As SqlCommand
        Dim dts As New DataSet
        Dim dtb As New DataTable

        Try
            Dim NoTrx As String
            Dim DebetTrx As Double
            Dim KreditTrx As Double
            Dim tempSaldo As Double
            Dim runningSaldo As Double

            Dim cmdNasabah As New SqlCommand
            With cmdNasabah
                .Connection = CONN.Open()
                .CommandText = "SELECT Saldo_Awal FROM TBS_Nasabah WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                Try
                    Reader = cmdNasabah.ExecuteReader()
                    ' A missing account row or a null Saldo_Awal starts the running balance from 0.
                    If Reader.Read AndAlso Not IsDBNull(Reader.GetValue(0)) Then
                        tempSaldo = (Reader.GetValue(0))
                    Else
                        tempSaldo = 0
                    End If
                Catch ex As Exception
                    MsgBox("ERROR READING Saldo_Awal " & ex.Message, MsgBoxStyle.Critical)
                    CONN.Close()
                    Exit Sub
                End Try
            End With
            '-------------------------------------------------------

            cmd = New SqlCommand
            With cmd
                .Connection = CONN.Open()
                .CommandType = CommandType.Text
                ' The sort order defines the running balance: two rows on the same date are
                ' settled by No_Trx.
                .CommandText = "Select * From TBS_Transaksi Where No_Rek=@No_Rek Order By Tgl_Trx,No_Trx"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With
            Dim MDA_Recalculate As New SqlDataAdapter(cmd)
            dts.Clear()
            MDA_Recalculate.Fill(dts, "MDT_Recalculate")
            CONN.Close()

            dtb = dts.Tables("MDT_Recalculate")

            ' With no transactions, nothing is updated and the progress bar is left untouched.
            If dtb.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            Else
                ''----------Awal Tampilkan-----------
                Dim maximum As Integer
                maximum = dtb.Rows.Count
                ' The progress bar gets one step per transaction row, so it reaches Maximum when
                ' the loop ends.
                PB.Maximum = maximum
                PB.Value = 0

                Me.Cursor = Cursors.WaitCursor
                For Each objectItem As DataRow In dtb.Rows
                    ' Keeps the form repainting and the progress bar moving during a long run of
                    ' per-row updates.
                    Application.DoEvents()
                    ' Fields are read by position from SELECT *, so this depends on the physical
                    ' column order of TBS_Transaksi.
                    NoTrx = objectItem(0)
                    DebetTrx = objectItem(4)
                    KreditTrx = objectItem(5)

                    ' Each debit lowers and each credit raises the balance carried from the
                    ' previous row. For example, an opening balance of 100000, then Debet 20000,
                    ' gives 80000, and a following Kredit 50000 gives 130000.
                    runningSaldo = tempSaldo - DebetTrx + KreditTrx
                    tempSaldo = runningSaldo

                    ' One UPDATE per row keyed by No_Trx. The first failure stops the loop, and
                    ' rows already updated keep their new Saldo.
                    Dim cmdEdit_Tabungan As New SqlCommand
                    With cmdEdit_Tabungan
                        .Connection = CONN.Open()
                        .CommandText = "UPDATE TBS_Transaksi SET Saldo=@Saldo WHERE No_Trx=@No_Trx"
                        .Parameters.AddWithValue("@Saldo", runningSaldo)
                        .Parameters.AddWithValue("@No_Trx", NoTrx)
                        Try
                            .ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox("ERROR ON UPDATING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                            Me.Cursor = Cursors.Default
                            CONN.Close()
                            Exit Sub
                        End Try
                    End With
                    PB.Value += 1
                Next
                CONN.Close()

                Me.Cursor = Cursors.Default
                MsgBox("Kalkulasi Ulang Rekening Tabungan No. " & txtNo_Rek.Text & " Sukses.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the grid to the account's transactions between the two pickers, both dates inclusive
    ''' through BETWEEN. Rows with Kode_Trx 1002 are excluded.
    ''' </summary>
    Sub DG_TBS()
        Dim cmd As SqlCommand
        Dim dts As New DataSet
        Dim dtb As New DataTable

        Try
            cmd = New SqlCommand
            With cmd
                .Connection = CONN.Open()
                .CommandType = CommandType.Text
                .CommandText = "SELECT No_Trx,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,User_ID " & _
                                "FROM TBS_Transaksi WHERE No_Rek=@No_Rek AND Kode_Trx<>'1002'" & _
                                " AND (Tgl_Trx BETWEEN @Dari AND @Sampai)" & _
                                " ORDER BY Tgl_Trx ASC,No_Trx ASC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            End With
            Dim MDA_TBS As New SqlDataAdapter(cmd)
            dts.Clear()
            MDA_TBS.Fill(dts, "MDT_TBS")
            CONN.Close()

            dtb = dts.Tables("MDT_TBS")
            With DG
                ' Binding through the DataSet view manager with a DataMember shows the named table
                ' "MDT_TBS".
                .DataSource = dts.DefaultViewManager
                .DataMember = "MDT_TBS"
            End With

            FORMAT_DG()
        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Styles the grid by column position, which matches the SELECT order in DG_TBS. Reordering
    ''' that SELECT would put widths and number formats on the wrong columns.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 120 'No_Trx

            With .Columns(1) 'Tgl_Trx
                .Width = 70
                .DefaultCellStyle.Format = "dd-MM-yy"
            End With

            With .Columns(2) 'COD
                .Width = 40
                .HeaderText = "COD"
            End With

            With .Columns(3) 'Debet
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' "###,##0" shows whole numbers with group separators; for example 1234567.8 is
                ' shown as 1,234,568.
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(4) 'Kredit
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(5) 'Saldo
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            .Columns(6).Width = 50

        End With
    End Sub

    ''' <summary>
    ''' Defaults the range to the first of the current month through today, and the passbook start
    ''' line to 1.
    ''' </summary>
    Private Sub Periode_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour

        Tahun = Format(Date.Today, "yyyy")
        Bulan = Format(Date.Today, "MM")
        ' Builds the first day of the current month from the year and month directly.
        dtDari.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        dtSampai.Value = Date.Today

        txtBarisMulai.Text = 1
        ' The number of passbook lines comes from the TBS_Baris setting.
        txtJumlahBaris.Text = My.Settings.TBS_Baris

        txtNo_Rek.Select()
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ReportType = "TBS Transaksi Per Nasabah"
        With Reports_General
            ' Outside "Basic" mode, the report form opens as an MDI child.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show() : .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty box, or F5 at any time, opens the account list tagged with this form as
    ''' the caller. Enter with text looks the account up.
    ''' </summary>
    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                With TBS_Nasabah_List
                    .Status_Form = "From TBS Transaksi Per Nasabah"
                    If Mode <> "Basic" Then .MdiParent = MDI_Parent
                    .Show() : .Focus()
                End With
            Else
                If My.Settings.AutoNum = True Then
                    ' With AutoNum on, the number is left-padded with zeros to 8 characters, so
                    ' "123" becomes "00000123". Longer input is left as is.
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0"c)
                End If

                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With TBS_Nasabah_List
                .Status_Form = "From TBS Transaksi Per Nasabah"
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show() : .Focus()
            End With
        End If
    End Sub

    Private Sub btnRecalulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalulate.Click
        If txtNo_Rek.Text = "" Then Exit Sub

        ' Resets the end date to today before the balances are rebuilt.
        If dtSampai.Value.Date <> Date.Today.Date Then dtSampai.Value = Date.Today.Date
        RECALCULATE()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid for the new start date, but only once an account number is present.
    ''' </summary>
    Private Sub dtDari_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtDari.CloseUp
        If Me.txtNo_Rek.Text = "" Then Exit Sub
        CEK_Nasabah()
    End Sub

    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    Private Sub DG_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellClick
        ' Records the clicked row's No_Trx. The passbook button only checks that this is
        ' non-empty; the rows it prints start from the grid's current row.
        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value
    End Sub

    Private Sub txtBarisMulai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarisMulai.KeyPress
        '-----------Hanya Angka yang bisa diinput------------------
        If InStr("0123456789", e.KeyChar) = False And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    Private Sub txtBarisMulai_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarisMulai.TextChanged
        ' An empty value or one equal to zero (such as "0" or "00") is reset to 1, so the start
        ' line is never below 1.
        If txtBarisMulai.Text = "" OrElse txtBarisMulai.Text = 0 Then txtBarisMulai.Text = 1
    End Sub

    Private Sub txtJumlahBaris_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumlahBaris.KeyPress
        If InStr("0123456789", e.KeyChar) = False And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    Private Sub txtJumlahBaris_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlahBaris.TextChanged
        ' Clearing the box restores the configured line count.
        If txtJumlahBaris.Text = "" Then txtJumlahBaris.Text = My.Settings.TBS_Baris
    End Sub

    ''' <summary>
    ''' Rebuilds the account's TBS_Print rows as passbook lines numbered from 1 and then prints
    ''' them. Lines before txtBarisMulai are blank placeholders, and later lines take grid rows
    ''' starting at the current row.
    ''' </summary>
    Private Sub btnPrintPassbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPassbook.Click
        If Me.txtNo_Rek.Text = "" Then Exit Sub
        If Me.txtNo_Trx.Text = "" Then
            MsgBox("Pilih Data Pertama yang akan dicetak.", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim cmdInsert As New SqlCommand
        '**** HAPUS SEMUA DATA PRINT ******************
        With cmdInsert
            .Connection = CONN.Open()
            ' Any earlier staged lines for this account are removed first, so numbers in Baris are
            ' not duplicated.
            .CommandText = "DELETE FROM TBS_Print WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With

        Dim TotalBaris As Integer
        '**** ISI DULU BARIS KOSONG
        For x As Integer = 1 To Convert.ToInt16(txtBarisMulai.Text) - 1
            Dim cmdAddEmpty As New SqlCommand
            With cmdAddEmpty
                .Connection = CONN.Open()
                .CommandText = "INSERT INTO TBS_Print (No_Rek,Baris) VALUES (@No_Rek,@Baris)"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Baris", x)
                .ExecuteNonQuery()
            End With
        Next

        '**** ISI DATA YANG DIPILIH 
        Dim LooprowCount As Integer = 0
        Try
            '**** CEK JUMLAH BARIS DATA: the last line is JumlahBaris, or earlier when the grid runs
            ' out of rows from the current one.
            TotalBaris = DG.RowCount - DG.CurrentRow.Index + Convert.ToInt16(txtBarisMulai.Text) - 1
            If Convert.ToInt16(txtJumlahBaris.Text) < TotalBaris Then TotalBaris = txtJumlahBaris.Text
            For x As Integer = txtBarisMulai.Text To TotalBaris
                Dim cmdTBSPass As New SqlCommand
                With cmdTBSPass
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@Baris", x)
                    ' LooprowCount advances one grid row per passbook line, starting at the
                    ' current row.
                    .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index + LooprowCount).Value)
                    .Parameters.AddWithValue("@Tgl_Trx", DG.Item(1, DG.CurrentRow.Index + LooprowCount).Value)
                    .Parameters.AddWithValue("@COD", DG.Item(2, DG.CurrentRow.Index + LooprowCount).Value)
                    .Parameters.AddWithValue("@Debet", DG.Item(3, DG.CurrentRow.Index + LooprowCount).Value)
                    .Parameters.AddWithValue("@Kredit", DG.Item(4, DG.CurrentRow.Index + LooprowCount).Value)
                    .Parameters.AddWithValue("@Saldo", DG.Item(5, DG.CurrentRow.Index + LooprowCount).Value)
                    .Parameters.AddWithValue("@User_ID", DG.Item(6, DG.CurrentRow.Index + LooprowCount).Value)
                    .Connection = CONN.Open()
                    ' The INSERT has no column list, so the nine values must follow the column
                    ' order of TBS_Print.
                    .CommandText = "INSERT INTO TBS_Print VALUES (@No_Rek,@Baris,@No_Trx,@Tgl_Trx,@COD,@Debet,@Kredit,@Saldo,@User_ID)"
                    .ExecuteNonQuery()
                End With
                LooprowCount += 1
            Next
        Catch ex As Exception
            MsgBox("ERROR ON INSERTING TBS_Print " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
            Exit Sub
        End Try

        DP_Tabungan.Print_To_Printer()
    End Sub

    ''' <summary>
    ''' Prints the TBS.rpt passbook layout from the application folder to the configured passbook
    ''' printer, limited to this account's TBS_Print rows.
    ''' </summary>
    Sub Print_Crystal()
        ' Closing first releases any report loaded by an earlier call before the file is loaded
        ' again.
        cryRpt.Close()

        '------------------------------ Load Report--------------------------------
        cryRpt.Load(Application.StartupPath & "\Report\Passbook\" & "TBS.rpt")
        '------------------------------------------------------------------------------

        '--- Jika Sistem menggunakan SQL Server Authentication ---
        If My.Settings.Authentication = "SQL Server Authentication" Then
            Try
                ' A logon failure only shows a message, and printing still goes ahead.
                cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
            Catch ex As Exception
                MsgBox("Set Manualy User ID = " & My.Settings.UserID & " ERROR LOGIN ODBC " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
        '---------------------------------------------------------

        cryRpt.RecordSelectionFormula = "{TBS_Print.No_Rek} = '" & txtNo_Rek.Text.Replace("'", "''") & "'"

        Call CrDBLogin() 'Login ke CR Enginee

        CR.ReportSource = cryRpt

        '--------BEGIN CETAK----------------------
        cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Passbook
        ' Sends one uncollated copy.
        cryRpt.PrintToPrinter(1, False, 1, 0)
        '--------------------------------------
    End Sub

    ''' <summary>
    ''' Opens TBS.rpt with whatever program the shell associates with the file type, so the passbook
    ''' layout can be edited.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        'Open RPT
        Dim myProcess As New Process
        Dim myProcessStart As New ProcessStartInfo(Application.StartupPath & "\Report\Passbook\" & "TBS.rpt")
        myProcessStart.UseShellExecute = True
        myProcessStart.WindowStyle = ProcessWindowStyle.Normal
        myProcess.StartInfo = myProcessStart
        myProcess.Start()
    End Sub
End Class
