' A form that works on one account's transactions, chosen by number in txtNo_Rek. Pressing Enter
' with a number pads it when AutoNum is on and shows the customer name; a blank field or F5 opens
' KRK_Nasabah_List instead. btnPrint stores the closing balance of the chosen date range in
' Last_Saldo and then shows Reports_General. btnRecalulate rewrites the running Saldo of every
' transaction of the account and then calls LOG. All queries go through CONN, and most of them
' also use Reader; the connection is closed after each step.
Imports System.Data.SqlClient

Public Class KRK_Transaksi_Per_Nasabah

    ''' <summary>
    ''' Set by btnPrint_Click just before Reports_General is shown. It holds the Saldo of the latest
    ''' transaction in the date range, or zero when the range has none.
    ''' </summary>
    Public Last_Saldo As Double
    ''' <summary>
    ''' Looks up Nama for the account number. If a row is found, it fills txtNama and moves focus to
    ''' btnPrint so the user can print next. If not, a message points the user to the F5 search.
    ''' </summary>
    Sub CEK_Nasabah()
        cmdNasabah = New SqlCommand
        With cmdNasabah
            .Connection = CONN.Open
            .CommandText = "Select (Nama) From KRK_Nasabah_Q Where No_Rek=@No_Rek"
            .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            Try
                Reader = cmdNasabah.ExecuteReader
                If Reader.Read Then
                    txtNama.Text = Reader.GetValue(0)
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
    ''' Rebuilds the balances. It starts from the account's Saldo_Awal, adds Debit and subtracts
    ''' Kredit row by row, and writes each result back as Saldo. For example, a start of 100 with a
    ''' row of debit 50 and credit 20 gives 130; a following row with credit 30 gives 100.
    ''' </summary>
    Sub RECALCULATE()
        Dim SQLText, Trx_No As String
        Dim cmd As SqlCommand
        Dim da As SqlDataAdapter
        Dim rdr As SqlDataReader
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dv As DataView
        Dim Saldo_Awal, Debit, Kredit, Saldo As Double
        Dim totalrows As Integer

        Try
            Dim cmdAmbilSaldoAwal As New SqlCommand
            With cmdAmbilSaldoAwal
                .Connection = CONN.Open
                .CommandText = "SELECT Saldo_Awal FROM KRK_Nasabah WHERE No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                Try
                    Reader = cmdAmbilSaldoAwal.ExecuteReader
                    If Reader.Read Then
                        ' Without a KRK_Nasabah row, the running balance starts from zero.
                        Saldo_Awal = Reader.GetValue(0)
                    Else
                        Saldo_Awal = 0.00
                    End If
                Catch ex As Exception
                    ' Sends the failure to the outer Catch, which shows it and closes CONN.
                    Throw
                End Try
            End With

            cmd = New SqlCommand
            With cmd
                .Connection = CONN.Open
                .CommandType = CommandType.Text
                ' The order is date, then time, then number. btnPrint_Click sorts the same way in
                ' reverse, so its TOP 1 reads the balance written here for the last row.
                SQLText = "Select * From KRK_Transaksi Where No_Rek=@No_Rek Order By Tgl_Trx,Jam,No_Trx"
                .CommandText = SQLText
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End With
            da = New SqlDataAdapter(cmd)
            ds.Clear()
            ' All rows are loaded before the connection closes, and each update in the loop opens
            ' it again.
            da.Fill(ds, "MDT_Recalculate")
            CONN.Close()
            dt = ds.Tables("MDT_Recalculate")
            ' With no transactions, nothing is updated and the method ends after the message.
            If Not dt.Rows.Count > 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            totalrows = dt.Rows.Count
            ' The bar's maximum is the row count, and it moves one step per successful update.
            PB.Maximum = totalrows
            PB.Value = 0
            Dim drow As DataRow
            Me.Cursor = Cursors.WaitCursor
            For Each drow In dt.Rows
                ' DoEvents lets the form repaint and update the progress bar during the loop.
                Application.DoEvents()
                ' Columns are read by position from SELECT *. Index 0 is used as the transaction
                ' number, 4 as the debit and 5 as the credit.
                Trx_No = drow(0)
                Debit = drow(4)
                Kredit = drow(5)
                Saldo = Saldo_Awal + Debit - Kredit
                ' The new balance becomes the starting point for the next row.
                Saldo_Awal = Saldo
                Dim cmdUpdater As New SqlCommand
                With cmdUpdater
                    .Connection = CONN.Open
                    .CommandText = "UPDATE KRK_Transaksi SET Saldo=@Saldo WHERE No_Trx=@No_Trx"
                    .Parameters.AddWithValue("@Saldo", Saldo)
                    .Parameters.AddWithValue("@No_Trx", Trx_No)
                    Try
                        .ExecuteNonQuery()
                    Catch myerror As Exception
                        ' If an update fails, the loop stops. Rows already processed keep their
                        ' new Saldo, and later rows keep their old one.
                        MsgBox("ERROR ON UPDATING Transaksi " & myerror.Message, MsgBoxStyle.Critical)
                        CONN.Close()
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End Try
                End With
                PB.Value += 1
            Next
            Me.Cursor = Cursors.Default
            CONN.Close()
            MsgBox("Kalkulasi Ulang Rekening Koran No. " & txtNo_Rek.Text & " Sukses.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Program Error" + vbCrLf + Err.Description)
            CONN.Close()
        End Try
    End Sub

    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Sets the date range to run from the first day of the current month to today.
        Tahun = Format(Date.Today, "yyyy")
        Bulan = Format(Date.Today, "MM")
        dtDari.Value = New Date(Tahun, Bulan, 1)
        dtSampai.Value = Date.Today
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' With no account number, the lookup list opens instead of the report.
        If txtNo_Rek.Text = "" Then
            With KRK_Nasabah_List
                .Status_Form = "From KRK Transaksi Per Nasabah"
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        Else
            ReportType = "KRK Transaksi Per Nasabah"

            Dim cmdLastSaldo As New SqlCommand
            With cmdLastSaldo
                .Connection = CONN.Open
                ' The latest transaction in the range, by date, then time, then transaction number,
                ' gives the closing balance. If the range has no transactions, the balance is zero.
                .CommandText = "SELECT TOP 1 Saldo FROM KRK_Transaksi WHERE No_Rek=@No_Rek AND Tgl_Trx Between @Dari AND @Sampai Order By Tgl_Trx DESC, Jam DESC, No_Trx DESC"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
                ' Only the date parts of the pickers are passed, so the range is compared by day.
                .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
                .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
            End With
            Try
                Reader = cmdLastSaldo.ExecuteReader
                If Reader.Read Then
                    Last_Saldo = Reader.GetValue(0)
                Else
                    Last_Saldo = 0.0
                End If
            Catch ex As Exception
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
                ' If the query fails, the report is not opened; Finally still closes the reader
                ' and CONN.
                Exit Sub
            Finally
                If Reader IsNot Nothing Then Reader.Close()
                CONN.Close()
            End Try


            ' The report opens only after Last_Saldo has been set.
            With Reports_General
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub txtNoRek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtNo_Rek.Text = "" Then
                With KRK_Nasabah_List
                    .Status_Form = "From KRK Transaksi Per Nasabah"
                    If Mode <> "Basic" Then
                        .MdiParent = MDI_Parent
                    End If
                    .Show()
                    .Focus()
                End With
            Else
                If My.Settings.AutoNum Then
                    ' Pads the number with leading zeros to eight characters, so "123" becomes
                    ' "00000123". Longer input is left as it is.
                    txtNo_Rek.Text = txtNo_Rek.Text.ToString.PadLeft(8, "0")
                End If
                CEK_Nasabah()
            End If
        ElseIf e.KeyCode = Keys.F5 Then
            With KRK_Nasabah_List
                .Status_Form = "From KRK Transaksi Per Nasabah"
                If Mode <> "Basic" Then
                    .MdiParent = MDI_Parent
                End If
                .Show()
                .Focus()
            End With
        End If
    End Sub

    Private Sub btnRecalulate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalulate.Click
        If txtNo_Rek.Text = "" Then
            Exit Sub
        End If
        RECALCULATE()
        ' LOG runs once RECALCULATE returns, however that method ended.
        LOG("Recalculate", "Saldo RC", txtNo_Rek.Text, 0.0, "")
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
