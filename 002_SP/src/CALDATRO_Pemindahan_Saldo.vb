' Copies the balance of each active customer account opened before the current month into
' CALDATRO_Transaksi as a 'Pemindahan Saldo' transaction dated the first of the month. The Start
' button first deletes any such rows already in the current month and then inserts one row per
' account. If inserting fails, the same delete runs again to remove the partial batch. The shared
' Gagal flag carries failure from DELETE_Pemindahan and PROCESS_Pemindahan back to the click
' handlers, and Cancel runs only the delete.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection.MethodBase
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class CALDATRO_Pemindahan_Saldo
    ''' <summary>
    ''' Starting transaction number is the two-digit year and month followed by 00000001, converted
    ''' to Long by the next field. It is set once per form instance and incremented per inserted
    ''' row, so a second run in the same form continues counting from where the first stopped.
    ''' </summary>
    Dim strNo_Trx As String = Format(Date.Today, "yyMM") & "00000001"
    Dim No_Trx As Long = strNo_Trx

    Dim No_Rek As String
    ''' <summary>
    ''' First day of the current month; every inserted row gets this date, which lies inside the
    ''' range DELETE_Pemindahan removes.
    ''' </summary>
    Dim Tanggal As Date = Fungsi.GetFirstDayOfMonth(Date.Today.Date)
    Dim Saldo As Double
    Dim Gagal As Boolean

    Sub DELETE_Pemindahan()
        Dim sqlCMD As New SqlCommand
        With sqlCMD
            .Connection = CONN.Open
            .CommandText = "DELETE FROM CALDATRO_Transaksi WHERE Keterangan='Pemindahan Saldo' AND Tgl_Trx Between @Tgl_Awal AND @Tgl_Akhir"
            .Parameters.AddWithValue("@Tgl_Awal", Fungsi.GetFirstDayOfMonth(Date.Today.Date))
            .Parameters.AddWithValue("@Tgl_Akhir", Fungsi.GetLastDayOfMonth(Date.Today.Date))
        End With
        ' Reset here so a following PROCESS_Pemindahan starts clean; PROCESS_Pemindahan never
        ' clears Gagal itself, so it must be preceded by this call.
        Gagal = False
        Try
            sqlCMD.ExecuteNonQuery()
        Catch ex As Exception
            Gagal = True
            MsgBox("ERROR ON DELETE " & ex.Message, vbCritical)
        End Try
    End Sub

    Sub PROCESS_Pemindahan()
        Try
            ' Membuka table master Tabel      
            cmdCALDATRO_Nasabah_ = New SqlClient.SqlCommand
            cmdCALDATRO_Nasabah_.Connection = CONN.Open
            cmdCALDATRO_Nasabah_.CommandType = CommandType.Text
            ' Accounts opened on or after the first of the current month are excluded.
            cmdCALDATRO_Nasabah_.CommandText = "Select * From CALDATRO_Nasabah_Q Where Aktif=1 AND Tgl_Buka < @Tgl_Buka"
            cmdCALDATRO_Nasabah_.Parameters.AddWithValue("@Tgl_Buka", Fungsi.GetFirstDayOfMonth(Date.Today.Date))
            daCALDATRO_Nasabah_ = New SqlClient.SqlDataAdapter(cmdCALDATRO_Nasabah_)
            dsCALDATRO_Nasabah_.Clear()
            daCALDATRO_Nasabah_.Fill(dsCALDATRO_Nasabah_, "MDT_CALDATRO_Nasabah_")
            CONN.Close()
            dtCALDATRO_Nasabah_ = dsCALDATRO_Nasabah_.Tables("MDT_CALDATRO_Nasabah_")

            Dim r As DataRow
            ' Returning here leaves Gagal False, so btnStart_Click still writes the insert log
            ' entry.
            If dtCALDATRO_Nasabah_.Rows.Count <= 0 Then
                MsgBox("No Data", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' Buttons are disabled because Application.DoEvents in the loop lets clicks be
            ' processed mid-run.
            lblStatus.Text = "Mohon Tunggu....."
            OK_Button.Visible = False
            btnStart.Enabled = False
            btnCancel.Enabled = False
            Dim jumlah As Integer = dtCALDATRO_Nasabah_.Rows.Count
            PB.Maximum = jumlah
            For Each r In dtCALDATRO_Nasabah_.Rows
                Application.DoEvents()
                ' Columns are read by position, so reordering the CALDATRO_Nasabah_Q view changes which
                ' values are read here.
                No_Rek = r(0)
                Saldo = r(14)

                Dim sqlCMD As New SqlCommand
                With sqlCMD
                    .Connection = CONN.Open
                    ' The VALUES list is positional and must match CALDATRO_Transaksi's column order.
                    .CommandText = "INSERT INTO CALDATRO_Transaksi VALUES(@No_Trx,@No_Rek,@Tanggal,'1002',0,0,@Saldo,'Pemindahan Saldo','00',@User_ID)"
                    .Parameters.AddWithValue("@No_Trx", No_Trx)
                    .Parameters.AddWithValue("@No_Rek", No_Rek)
                    .Parameters.AddWithValue("@Tanggal", Tanggal)
                    .Parameters.AddWithValue("@Saldo", Saldo)
                    .Parameters.AddWithValue("@User_ID", User_ID)
                    .ExecuteNonQuery()
                End With
                PB.Value += 1
                No_Trx += 1
            Next
            lblStatus.Text = "Sukses"
            OK_Button.Visible = True
            btnStart.Visible = False
        Catch ex As Exception
            ' Rows inserted before the failure stay in the table; the caller removes them by
            ' running DELETE_Pemindahan again.
            Gagal = True
            MsgBox(GetCurrentMethod().Name & " " & ex.Message, vbCritical)
        Finally
            btnStart.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

    Private Sub btnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Msg = MsgBox("Pastikan Tidak Semua Transaksi Tabungan Berjangka dan Transaksi Bunga Bulan Lalu Sudah Masuk. Lanjutkan?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Msg = vbYes Then
            PB.Value = 0
            ' Deleting first keeps reruns in the same month from duplicating rows.
            DELETE_Pemindahan()
            If Gagal Then Exit Sub
            PROCESS_Pemindahan()
            If Gagal Then
                DELETE_Pemindahan()
                Exit Sub
            End If
            Fungsi.LOG("Insert", "Pemindahan Saldo CALDATRO", "Multi", 0, "")
        End If
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Msg = MsgBox("Anda Yakin?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg = vbYes Then
            DELETE_Pemindahan()
            If Gagal Then Exit Sub
            Fungsi.LOG("Delete", "Pemindahan Saldo CALDATRO", "Multi", 0, "Pembatalan pemindahan saldo")
            MsgBox("Sukses", MsgBoxStyle.Information)
        End If
    End Sub

End Class
