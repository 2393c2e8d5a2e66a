Imports System.Data.SqlClient

''' <summary>
''' Deletes the unposted journals (Jurnal_Head and their Jurnal_Detail lines) dated in the period,
''' so that Proses_Jurnal can build them again.
''' </summary>
Public Class Reset_Jurnal

    Private Sub Reset_Jurnal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = GetLastDayOfMonth(Date.Today.Date)
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ' The period in the prompt is the same range used for both deletes, and any answer but Yes
        ' leaves the tables untouched.
        Msg = MsgBox("Hapus Semua Jurnal Yang Belum Diposting Dari " & Format(dtDari.Value, "dd-MM-yyyy") & " Sampai " & Format(dtSampai.Value, "dd-MM-yyyy") & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)
        If Msg <> vbYes Then Exit Sub
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            ' The end bound is the day after dtSampai, used with Tanggal<@Sampai, so journals
            ' timed during the last day still match; for example, an end date of 31-01 gives a
            ' bound of 01-02 00:00, which includes 31-01 15:30.
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date.AddDays(1))
            Try
                ' Detail lines go first because their subquery finds the No_Trx values through the
                ' heads. Deleting the heads first would leave those lines unmatched. ISNULL counts
                ' a null Posted as unposted.
                .CommandText = "DELETE FROM Jurnal_Detail WHERE No_Trx IN (SELECT No_Trx FROM Jurnal_Head WHERE Tanggal>=@Dari AND Tanggal<@Sampai AND ISNULL(Posted,0)=0)"
                .ExecuteNonQuery()
                .CommandText = "DELETE FROM Jurnal_Head WHERE Tanggal>=@Dari AND Tanggal<@Sampai AND ISNULL(Posted,0)=0"
                ' Jumlah counts only head rows, so the message and log report journals, not detail
                ' lines.
                Dim Jumlah As Integer = .ExecuteNonQuery()
                CONN.Close()
                LOG("Delete", "Reset Jurnal", "Multi", Jumlah, Format(dtDari.Value, "dd-MM-yyyy") & " - " & Format(dtSampai.Value, "dd-MM-yyyy"))
                MsgBox(Jumlah & " Jurnal Terhapus", MsgBoxStyle.Information)
            Catch ex As Exception
                ' The connection is closed on failure as well.
                CONN.Close()
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
