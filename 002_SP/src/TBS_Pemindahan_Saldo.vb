' Rebuilds the current month's code-1002 rows in TBS_Transaksi, dated the first of the month and
' carrying each active account's balance. The Start button deletes this month's 1002 rows, then
' inserts one row per active account from TBS_Nasabah_Q, all inside one transaction. The Cancel
' button deletes the same rows and commits without reinserting. DELETE_Pemindahan must run first,
' because it opens the connection and the transaction that the later steps use, and DeleteOk tells
' the caller whether to continue.
Imports System.Data.SqlClient

Public Class TBS_Pemindahan_Saldo
    ''' <summary>
    ''' The number is the year and month as four digits followed by 00000001, so the first inserted
    ''' row gets that value.
    ''' </summary>
    Dim strNo_Trx As String = Format(Date.Today, "yyMM") + "00000001"
    Dim No_Trx As Long = CLng(strNo_Trx)
    Dim No_Rek As String
    ''' <summary>
    ''' Set once when the form is created, so every inserted row carries the first day of that
    ''' month.
    ''' </summary>
    Dim Tanggal As Date = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
    Dim Saldo As Double
    Dim DeleteOk As Boolean
    ''' <summary>
    ''' The delete and the insert pass share this transaction, so a pass that fails part-way is
    ''' rolled back together with the delete and the month's earlier carry-over stays.
    ''' </summary>
    Dim TRX As SqlTransaction

    ''' <summary>
    ''' Opens the connection and starts TRX but never commits. The caller must commit or roll back.
    ''' DeleteOk stays False on any error, and both callers stop on that.
    ''' </summary>
    Sub DELETE_Pemindahan()
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            TRX = .Connection.BeginTransaction()
            .Transaction = TRX
            ' Covers the first through the last day of the current month, so only this month's
            ' 1002 rows go.
            .CommandText = "DELETE FROM TBS_Transaksi WHERE Kode_Trx='" + "1002" + "' AND Tgl_Trx Between @Tgl_Awal AND @Tgl_Akhir"
            .Parameters.AddWithValue("@Tgl_Awal", Fungsi.GetFirstDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Tgl_Akhir", Fungsi.GetLastDayOfMonth(Date.Today.Date))
        End With
        DeleteOk = False
        Try
            cmd.ExecuteNonQuery()
            DeleteOk = True
        Catch ex As Exception
            MsgBox("ERROR ON DELETE " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the connection and transaction left open by DELETE_Pemindahan, so it must follow a
    ''' successful delete.
    ''' </summary>
    Sub PROCESS_Pemindahan()
        Try
            'Cari & Insert Transaksi Ke Nasabah Pindahan Ke Tabungan Ber-Saldo
            cmdTBS_Nasabah_ = New SqlCommand
            cmdTBS_Nasabah_.Connection = TRX.Connection
            cmdTBS_Nasabah_.Transaction = TRX
            cmdTBS_Nasabah_.CommandType = CommandType.Text
            cmdTBS_Nasabah_.CommandText = "Select * From TBS_Nasabah_Q Where Aktif=1"
            daTBS_Nasabah_ = New SqlDataAdapter(cmdTBS_Nasabah_)
            dsTBS_Nasabah_.Clear()
            daTBS_Nasabah_.Fill(dsTBS_Nasabah_, "MDT_TBS_Nasabah_")
            dtTBS_Nasabah_ = dsTBS_Nasabah_.Tables("MDT_TBS_Nasabah_")

            ' The buttons stay disabled during the loop, and the Finally block turns them back on.
            If dtTBS_Nasabah_.Rows.Count > 0 Then
                lblStatus.Text = "Mohon Tunggu....."
                OK_Button.Visible = False
                btnStart.Enabled = False
                btnCancel.Enabled = False
                Dim RecCount As Integer = dtTBS_Nasabah_.Rows.Count
                PB.Maximum = RecCount
                For Each row As DataRow In dtTBS_Nasabah_.Rows
                    ' Lets the form repaint and the progress bar advance while the loop runs on
                    ' the UI thread.
                    System.Windows.Forms.Application.DoEvents()
                    ' Columns are read by position, with 0 as the account and 7 as the balance, so
                    ' the query's column order matters.
                    No_Rek = row.Item(0)
                    Saldo = row.Item(7)
                    Dim cmd As New SqlCommand
                    With cmd
                        .Connection = TRX.Connection
                        .Transaction = TRX
                        .CommandText = "INSERT INTO TBS_Transaksi (No_Trx,No_Rek,Tgl_Trx,Kode_trx,Debet,Kredit,Saldo,Keterangan,Jurnal_ID,User_ID,Kas_ID) " & _
                                        "VALUES(@No_Trx,@No_Rek,@Tgl_Trx,'" & 1002 & "',0,0,@Saldo," & _
                                        "'Pemindahan Saldo','" & "00" & "',@User_ID,@Kas_ID)"
                        .Parameters.AddWithValue("@No_Trx", CStr(No_Trx))
                        .Parameters.AddWithValue("@No_Rek", No_Rek)
                        .Parameters.AddWithValue("@Tgl_Trx", Tanggal)
                        .Parameters.AddWithValue("@Saldo", Saldo)
                        .Parameters.AddWithValue("@User_ID", User_ID)
                        .Parameters.AddWithValue("@Kas_ID", My.Settings.DefaultKas)
                        .ExecuteNonQuery()
                    End With
                    PB.Value += 1
                    ' The field is never reset, so a second run in the same form continues
                    ' numbering from where the last run stopped.
                    No_Trx += 1
                Next
                TRX.Commit()
                lblStatus.Text = "Sukses"
                OK_Button.Visible = True
                btnStart.Visible = False
            Else
                ' Commits even when no account is active, so the delete still stands.
                TRX.Commit()
                MsgBox("No Data", MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            ' The connection check skips the rollback once TRX has already finished, because the
            ' connection is then cleared.
            If TRX IsNot Nothing AndAlso TRX.Connection IsNot Nothing Then TRX.Rollback()
            ' The rollback undid the delete too, and this keeps the pass from being logged.
            DeleteOk = False
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            OK_Button.Visible = True
        Finally
            btnStart.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Msg = MsgBox("Pastikan Tidak Semua Transaksi Tabungan Sukarela dan Transaksi Bunga Bulan Lalu Sudah Masuk. Lanjutkan?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo)
        If Msg = DialogResult.Yes Then
            PB.Value = 0
            DELETE_Pemindahan()
            ' A failed delete means no transaction is ready for PROCESS_Pemindahan to use.
            If Not DeleteOk Then Exit Sub
            PROCESS_Pemindahan()
            ' Logs only when the process did not clear DeleteOk after a rollback.
            If DeleteOk Then LOG("Insert", "Pemindahan Saldo Tabungan", "Multi", 0, "")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = DialogResult.Yes Then
            DELETE_Pemindahan()
            If Not DeleteOk Then Exit Sub
            ' Commits the delete alone, leaving the month with no carry-over rows.
            TRX.Commit()
            LOG("Delete", "Pemindahan Saldo Tabungan", "Multi", 0, "")
            MsgBox("Sukses", MsgBoxStyle.Information)
        End If
    End Sub
End Class
