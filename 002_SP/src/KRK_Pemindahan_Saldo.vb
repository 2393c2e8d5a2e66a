' Copies each active account's balance into a 'Pemindahan Saldo' row of KRK_Transaksi, dated the
' first day of the current month. Start asks for confirmation, deletes this month's existing
' transfer rows, then inserts one row per account. Cancel only deletes those rows. Both routines
' set the shared Gagal flag on error, and the click handlers check it to skip later steps and the
' log entry.
Imports System
Imports System.Data.SqlClient
Public Class KRK_Pemindahan_Saldo
    ''' <summary>
    ''' Four digits of year and month followed by 00000001 give a twelve-digit number, which fits in
    ''' a Long.
    ''' </summary>
    Dim strNo_Trx As String = Format(Date.Today, "yyMM") & "00000001"
    ''' <summary>
    ''' Set once per form instance and never reset by btnStart, so a second run on the same open
    ''' form continues numbering from where the previous run stopped.
    ''' </summary>
    Dim No_Trx As Long = CLng(strNo_Trx)
    Dim No_Rek As String
    ''' <summary>
    ''' Every inserted row carries this date, which lies inside the range that DELETE_Pemindahan
    ''' removes.
    ''' </summary>
    Dim Tanggal As DateTime = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
    Dim Saldo As Double
    Dim Gagal As Boolean

    Sub DELETE_Pemindahan()
        Dim cmd = New SqlCommand
        With cmd
            .Connection = CONN.Open()
            ' Between is inclusive, so this covers the whole current month and catches rows from
            ' any earlier run this month. A rerun therefore replaces rows instead of duplicating
            ' them.
            .CommandText = "DELETE FROM KRK_Transaksi WHERE Keterangan='Pemindahan Saldo' AND Tgl_Trx Between @Awal AND @Akhir"
            .Parameters.AddWithValue("@Awal", Fungsi.GetFirstDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Akhir", Fungsi.GetLastDayOfMonth(Date.Today.Date))
        End With
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("ERROR ON DELETE " & ex.Message, MsgBoxStyle.Critical)
            ' Callers read this flag to stop before inserting or logging.
            Gagal = True
        End Try
    End Sub

    Sub PROCESS_Pemindahan()
        Try
            cmdKRK_Nasabah_ = New SqlClient.SqlCommand
            With cmdKRK_Nasabah_
                .Connection = CONN.Open()
                .CommandType = CommandType.Text
                ' The strict < keeps only accounts opened before the current month began.
                .CommandText = "Select * From KRK_Nasabah_Q Where Aktif=1 AND Tgl_Buka < @Tgl_Buka"
                .Parameters.AddWithValue("@Tgl_Buka", Fungsi.GetFirstDayOfMonth(Date.Today.Date))
            End With
            daKRK_Nasabah_ = New SqlClient.SqlDataAdapter(cmdKRK_Nasabah_)
            dsKRK_Nasabah_.Clear()
            daKRK_Nasabah_.Fill(dsKRK_Nasabah_, "MDT_KRK_Nasabah_")
            CONN.Close()
            dtKRK_Nasabah_ = dsKRK_Nasabah_.Tables("MDT_KRK_Nasabah_")
            ' An empty result leaves Gagal False, so btnStart still writes its log entry.
            If dtKRK_Nasabah_.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            lblStatus.Text = "Mohon Tunggu....."
            OK_Button.Visible = False
            btnStart.Enabled = False
            btnCancel.Enabled = False

            Dim jmlrecX As Integer = dtKRK_Nasabah_.Rows.Count
            PB.Maximum = jmlrecX
            For Each Row As DataRow In dtKRK_Nasabah_.Rows
                Application.DoEvents()
                ' Columns are read by position, so this depends on column order in KRK_Nasabah_Q:
                ' 0 is the account number and 14 is the balance.
                No_Rek = Row.Item(0)
                Saldo = Row.Item(14)

                Dim cmd = New SqlCommand
                With cmd
                    .Connection = CONN.Open()
                    ' Values are positional and must match KRK_Transaksi's column order. 1002 is
                    ' spliced in as a quoted literal rather than a parameter.
                    .CommandText = "INSERT INTO KRK_Transaksi VALUES(@No_Trx,@No_Rek,@Tanggal,'" _
                        & 1002 & "',0,0,@Saldo,'Pemindahan Saldo','00',@User_ID,@Jam" _
                        & ",@DefaultKas)"
                    .Parameters.AddWithValue("@No_Trx", CStr(No_Trx))
                    .Parameters.AddWithValue("@No_Rek", No_Rek)
                    .Parameters.AddWithValue("@Tanggal", Tanggal)
                    .Parameters.AddWithValue("@Saldo", Saldo)
                    .Parameters.AddWithValue("@User_ID", User_ID)
                    .Parameters.AddWithValue("@Jam", Format(Now, "HHmmssfff"))
                    .Parameters.AddWithValue("@DefaultKas", My.Settings.DefaultKas)

                    .ExecuteNonQuery()
                End With

                PB.Value += 1
                ' With N accounts, the rows get N consecutive numbers starting from the initial
                ' value.
                No_Trx += 1
            Next
            lblStatus.Text = "Sukses"
            OK_Button.Visible = True
            btnStart.Visible = False
        Catch ex As Exception
            MsgBox(Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
            Gagal = True
            ' Removes the transfers this run already inserted, so no half set is left.
            DELETE_Pemindahan()
            OK_Button.Visible = True
        Finally
            ' Finally also runs on the early Exit Sub and after errors, so the buttons are always
            ' re-enabled.
            btnStart.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Msg = MsgBox("Pastikan Tidak Semua Transaksi Tabungan Berjangka dan Transaksi Bunga Bulan Lalu Sudah Masuk. Lanjutkan?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical)

        If Msg = vbYes Then
            PB.Value = 0
            Gagal = False
            ' Clearing first makes Start repeatable within a month. If the delete fails, nothing
            ' is inserted.
            DELETE_Pemindahan()
            If Gagal Then Exit Sub
            PROCESS_Pemindahan()
            ' The log entry is written only when neither step set Gagal.
            If Not Gagal Then Fungsi.LOG("Pemindahan Saldo", "Kredit RC", "Multi", 0, "")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If Msg = vbYes Then
            Gagal = False
            ' Cancel removes every transfer row dated in the current month and inserts nothing.
            DELETE_Pemindahan()
            If Gagal Then Exit Sub
            Fungsi.LOG("Batal Pemindahan Saldo", "Kredit RC", "Multi", 0, "")
            MsgBox("Sukses", MsgBoxStyle.Information)
        End If
    End Sub
End Class
