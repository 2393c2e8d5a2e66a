' Shows and maintains one savings account's transactions, and prints them onto a passbook.
' Entering an account number runs CEK_Nasabah, which fills in the holder's name and then DG_BS,
' which loads the chosen date range into the grid; FORMAT_DG then styles its columns by position.
' RECALCULATE rewrites every stored running balance for the account from its opening balance.
' Passbook printing copies grid rows from the clicked row onward into BS_Print, placing them on
' numbered lines, and prints them through a Crystal report filtered by the account. Each database
' step opens the shared CONN and closes it again.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class BS_Transaksi_Per_Nasabah
    ''' <summary>
    ''' Looks up the holder's name for the typed account number. Only when a row is found does it
    ''' load the grid and move focus to the print button; otherwise the user is pointed to F5, which
    ''' opens the account list.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select (Nama_Nasabah) From BS_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader()
                If Reader.Read Then
                    txtNama.Text = Reader.GetValue(0)
                    Call DG_BS()
                    btnPrint.Focus()
                Else
                    MsgBox("Nasabah tidak ditemukan. tekan F5 untuk mencari!")
                End If
                CONN.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                CONN.Close()
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Recomputes Saldo for every transaction of the account, in date and then No_Trx order. It
    ''' includes Kode_Trx '1002' rows, which the grid hides, so stored balances can step between two
    ''' visible rows.
    ''' </summary>
    Sub RECALCULATE()
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim No_Trx As String
        Dim Debit, Kredit, saldo, awal As Double
        Dim NextDT As DataRow
        Dim NoofRecord As Integer
        Try
            Dim tmp As New SqlCommand
            With tmp
                .Connection = CONN.Open
                .CommandText = "SELECT Saldo_Awal FROM BS_Nasabah WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                Try
                    Reader = tmp.ExecuteReader()
                    ' With no account row, or a null Saldo_Awal, the run starts from a zero opening
                    ' balance.
                    If Reader.Read AndAlso Not IsDBNull(Reader.GetValue(0)) Then
                        awal = Reader.GetValue(0)
                    Else
                        awal = 0
                    End If
                Catch ex As Exception
                    MsgBox("ERROR READING Saldo_Awal " & ex.Message, MsgBoxStyle.Critical)
                    CONN.Close()
                    Exit Sub
                End Try
            End With

            cmd = New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' The ordering sets the running-balance sequence, and No_Trx breaks ties within a
                ' day.
                .CommandText = "Select * From BS_Transaksi Where No_Rek=@No_Rek Order By Tgl_Trx,No_Trx"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With

            da = New SqlDataAdapter(cmd)

            ds.Clear()
            da.Fill(ds, "MDT_Recalculate")
            CONN.Close()

            dt = ds.Tables("MDT_Recalculate")
            If dt.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
                Exit Sub
            Else
                NoofRecord = dt.Rows.Count
                PB.Maximum = NoofRecord
                PB.Value = 0

                Cursor = Cursors.WaitCursor
                For Each NextDT In dt.Rows
                    ' Lets the window repaint and the progress bar advance while one UPDATE runs
                    ' per row.
                    Application.DoEvents()
                    No_Trx = NextDT.Item(0)

                    ' Debit and credit are read by column position (fifth and sixth) of the
                    ' BS_Transaksi row, so they depend on the table's column order.
                    Debit = NextDT.Item(4)
                    Kredit = NextDT.Item(5)

                    ' Example: opening balance 100000, then debit 20000 gives 80000, then credit
                    ' 50000 gives 130000. Each result becomes the start for the next row.
                    saldo = awal - Debit + Kredit
                    awal = saldo
                    Dim cmdupdate = New SqlCommand
                    With cmdupdate
                        .Connection = CONN.Open
                        .CommandText = "UPDATE BS_Transaksi SET Saldo=@Saldo WHERE No_Trx=@No_Trx"
                        .Parameters.AddWithValue("@Saldo", saldo)
                        .Parameters.AddWithValue("@No_Trx", No_Trx)
                        Try
                            .ExecuteNonQuery()
                        Catch ex As Exception
                            MsgBox("ERROR ON UPDATING Transaksi " & ex.Message, MsgBoxStyle.Critical)
                            Cursor = Cursors.Default
                            CONN.Close()
                            ' Leaving here stops the run, and rows before the failing one keep
                            ' their new Saldo.
                            Exit Sub
                        End Try
                    End With
                    PB.Value += 1
                Next
                CONN.Close()
                Cursor = Cursors.Default
                MsgBox("Kalkulasi Ulang Rekening Tabungan No. " & txtNo_Rek.Text & " Sukses.", MsgBoxStyle.Information)
            End If

        Catch ex As Exception
            MsgBox("Program Error" & vbCrLf & Err.Description)
            CONN.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid for the account within the chosen date range, leaving out Kode_Trx '1002'
    ''' rows.
    ''' </summary>
    Sub DG_BS()
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Try
            cmd = New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' The seven columns are selected in a fixed order, and FORMAT_DG and the passbook
                ' insert read them by index 0–6.
                .CommandText = "SELECT No_Trx,Tgl_Trx,Kode_Trx,Debet,Kredit,Saldo,User_ID FROM BS_Transaksi WHERE No_Rek=@No_Rek AND Kode_Trx<>'1002' AND (Tgl_Trx BETWEEN @Dari AND @Sampai) ORDER BY Tgl_Trx ASC,No_Trx ASC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                ' Only the date part of each picker is passed, and BETWEEN includes both ends.
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            End With

            da = New SqlDataAdapter(cmd)

            ds.Clear()
            da.Fill(ds, "MDT_BS")
            CONN.Close()

            dt = ds.Tables("MDT_BS")
            With DG
                .DataSource = ds.DefaultViewManager
                .DataMember = "MDT_BS"
            End With
            FORMAT_DG()
        Catch ex As Exception
            MsgBox("ERROR READING Transaksi " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Styles the grid by column index to match the SELECT in DG_BS. The fourth to sixth columns
    ''' (Debet, Kredit, Saldo) are right-aligned with thousands separators and no decimals.
    ''' </summary>
    Sub FORMAT_DG()
        With DG
            .Columns(0).Width = 120
            With .Columns(1)
                .Width = 70
                .DefaultCellStyle.Format = "dd-MM-yy"
            End With

            With .Columns(2)
                .Width = 40
                .HeaderText = "COD"
            End With

            With .Columns(3)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(4)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            With .Columns(5)
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "###,##0"
            End With

            .Columns(6).Width = 50
        End With
    End Sub

    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        BackColor = My.Settings.FormColour
        Tahun = Format(Date.Today, "yyyy")
        Bulan = Format(Date.Today, "MM")
        ' Tahun and Bulan hold the text of the year and two-digit month, which is converted to
        ' numbers here.
        dtDari.Value = New Date(Tahun, Bulan, 1)
        dtSampai.Value = Date.Today
        txtBarisMulai.Text = 1
        txtJumlahBaris.Text = My.Settings.TBS_Baris
    End Sub

    ''' <summary>
    ''' Opens the general report form for this report type. In "Basic" mode it stands alone;
    ''' otherwise it becomes an MDI child.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ReportType = "BS Transaksi Per Nasabah"
        With Reports_General
            If Mode = "Basic" Then
            Else
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    ''' <summary>
    ''' Enter on an empty box, or F5 at any time, opens the account list tagged with this form's
    ''' name. Enter with a number looks the account up.
    ''' </summary>
    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                With BS_Nasabah_List
                    .Status_Form = "From BS Transaksi Per Nasabah"
                    If Mode = "Basic" Then
                    Else
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            Else
                ' With AutoNum on, short numbers are zero-padded to eight characters, e.g. "123"
                ' becomes "00000123".
                If My.Settings.AutoNum Then txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With BS_Nasabah_List
                .Status_Form = "From BS Transaksi Per Nasabah"
                If Mode = "Basic" Then
                Else
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Recalculation runs only when an account number has been entered.
    ''' </summary>
    Private Sub btnRecalulate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRecalulate.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        Else
            RECALCULATE()
        End If
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in the start-date picker moves focus to the account number box.
    ''' </summary>
    Private Sub dtDari_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtDari.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtNo_Rek.Select()
        End If
    End Sub

    ''' <summary>
    ''' Remembers the No_Trx of the clicked row. The passbook print refuses to run until this is
    ''' set, and it starts from the grid's current row.
    ''' </summary>
    Private Sub DG_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellClick
        txtNo_Trx.Text = DG.Item(0, DG.CurrentRow.Index).Value
    End Sub

    Private Sub txtBarisMulai_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBarisMulai.KeyPress
        ' Only digits and backspace (code 8) are let through, and any other key is blanked.
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    Private Sub txtBarisMulai_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBarisMulai.TextChanged
        If txtBarisMulai.Text = "" OrElse txtBarisMulai.Text = 0 Then
            txtBarisMulai.Text = 1
        End If
    End Sub

    Private Sub txtJumlahBaris_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJumlahBaris.KeyPress
        If InStr("0123456789", e.KeyChar) = 0 And Asc(e.KeyChar) <> 8 Then e.KeyChar = ""
    End Sub

    Private Sub txtJumlahBaris_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJumlahBaris.TextChanged
        ' An empty or zero line count falls back to the TBS_Baris setting.
        If txtJumlahBaris.Text = "" OrElse txtJumlahBaris.Text = 0 Then
            txtJumlahBaris.Text = My.Settings.TBS_Baris
        End If
    End Sub

    ''' <summary>
    ''' Builds the account's BS_Print rows, one per passbook line, then prints them.
    ''' </summary>
    Private Sub btnPrintPassbook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPassbook.Click
        If txtNo_Rek.Text = "" Then Exit Sub
        If txtNo_Trx.Text = "" Then
            MsgBox("Pilih Data Pertama yang akan dicetak.", MsgBoxStyle.Information)
            Exit Sub
        End If
        'BUAT CONTROL FORMAT DAFTAR TABUNGAN 
        Dim cmd As New SqlCommand
        Dim BarisAwal, BarisAkhir, CounterDG As Integer
        With cmd
            .Connection = CONN.Open
            ' Old print rows for this account are removed first, so only this run's lines reach
            ' the report.
            .CommandText = "DELETE FROM BS_Print WHERE No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            .ExecuteNonQuery()
        End With

        For BarisAwal = 1 To Convert.ToInt16(txtBarisMulai.Text) - 1
            Dim cmd2 As New SqlCommand
            With cmd2
                .Connection = CONN.Open
                .CommandText = "INSERT INTO BS_Print (No_Rek,Baris) VALUES " & _
                                "(@No_Rek,@Baris)"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                .Parameters.AddWithValue("@Baris", BarisAwal)
                .ExecuteNonQuery()
            End With
        Next

        CounterDG = 0
        Try
            ' The last line is JumlahBaris, or earlier when the grid runs out of rows from the
            ' current one.
            BarisAkhir = DG.RowCount - DG.CurrentRow.Index + Convert.ToInt16(txtBarisMulai.Text) - 1
            If Convert.ToInt16(txtJumlahBaris.Text) < BarisAkhir Then BarisAkhir = txtJumlahBaris.Text
            For BarisAwal = txtBarisMulai.Text To BarisAkhir
                Dim cmdx As New SqlCommand
                With cmdx
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                    .Parameters.AddWithValue("@Baris", CInt(BarisAwal))
                    ' CounterDG steps down the grid from the current row in step with the line
                    ' number, reading the same seven columns DG_BS selected.
                    .Parameters.AddWithValue("@No_Trx", DG.Item(0, DG.CurrentRow.Index + CounterDG).Value)
                    .Parameters.AddWithValue("@Tgl_Trx", DG.Item(1, DG.CurrentRow.Index + CounterDG).Value)
                    .Parameters.AddWithValue("@COD", DG.Item(2, DG.CurrentRow.Index + CounterDG).Value)
                    .Parameters.AddWithValue("@Debet", DG.Item(3, DG.CurrentRow.Index + CounterDG).Value)
                    .Parameters.AddWithValue("@Kredit", DG.Item(4, DG.CurrentRow.Index + CounterDG).Value)
                    .Parameters.AddWithValue("@Saldo", DG.Item(5, DG.CurrentRow.Index + CounterDG).Value)
                    .Parameters.AddWithValue("@User_ID", DG.Item(6, DG.CurrentRow.Index + CounterDG).Value)
                    .Connection = CONN.Open
                    .CommandText = "INSERT INTO BS_Print VALUES " & _
                                    "(@No_Rek,@Baris,@No_Trx,@Tgl_Trx,@COD,@Debet,@Kredit,@Saldo,@User_ID)"
                    .ExecuteNonQuery()
                End With

                CounterDG = CounterDG + 1
            Next

        Catch ex As Exception
            MsgBox("ERROR ON INSERTING BS_Print " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
            Exit Sub
        End Try
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\Passbook\BS.rpt")
        ' Restricts the report to this account's BS_Print rows, with single quotes doubled inside
        ' the literal.
        cryRpt.RecordSelectionFormula = "{BS_Print.No_Rek} = '" & txtNo_Rek.Text.Replace("'", "''") & "'"
        Call CrDBLogin()
        CR.ReportSource = cryRpt
        cryRpt.PrintOptions.PrinterName = My.Settings.Printer_Passbook
        ' Sends one copy straight to the printer named in the Printer_Passbook setting.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    ''' <summary>
    ''' Opens the passbook report file with the program Windows associates with .rpt files, so its
    ''' layout can be edited.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim Print As New Process()
        Dim PSI As New ProcessStartInfo(Application.StartupPath & "\Report\Passbook\BS.rpt")
        PSI.UseShellExecute = True
        PSI.WindowStyle = ProcessWindowStyle.Normal
        Print.StartInfo = PSI
        Print.Start()
    End Sub
End Class
