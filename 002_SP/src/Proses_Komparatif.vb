Imports System.Data.SqlClient

''' <summary>
''' Fills the comparative report tables for the chosen month: R_NR* (balance sheet, NR accounts:
''' balance at the period end) and R_LR* (profit and loss, LR accounts: movement within the
''' period), each as (KodeAkun, NamaAkun, Saldo). B = the month, B1 and B2 = one and two months
''' before; T = January to the month, T1 and T2 = the same span one and two years before.
''' </summary>
Public Class Proses_Komparatif

    ' Saldo follows the account's normal side: Debet - Kredit for "Debet" accounts, else the reverse.
    Sub PROSES(ByVal Tabel As String, ByVal Neraca As Boolean, ByVal Dari As Date, ByVal Sampai As Date)
        Dim cmd As New SqlCommand
        With cmd
            .Connection = CONN.Open
            .CommandText = "DELETE FROM " & Tabel
            .ExecuteNonQuery()
            .CommandText = "INSERT INTO " & Tabel & " (KodeAkun, NamaAkun, Saldo) " & _
                           "SELECT A.KodeAkun, A.NamaAkun, " & If(Neraca, "ISNULL(A.Saldo_Awal,0) + ", "") & _
                           "ISNULL((SELECT SUM(CASE WHEN A.Normal_Post='Debet' THEN D.Debet-D.Kredit ELSE D.Kredit-D.Debet END) " & _
                           "FROM Jurnal_Detail D WHERE D.KodeAkun=A.KodeAkun AND D.Tanggal<=@Sampai" & If(Neraca, "", " AND D.Tanggal>=@Dari") & "),0) " & _
                           "FROM Akun_Daftar A WHERE " & If(Neraca, "A.NR=1", "A.LR=1")
            .Parameters.AddWithValue("@Dari", Dari)
            .Parameters.AddWithValue("@Sampai", Sampai)
            .ExecuteNonQuery()
        End With
        CONN.Close()
        PB.Value += 1
    End Sub

    Private Sub Proses_Komparatif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = My.Settings.FormColour
        dtSampai.Value = Date.Today
    End Sub

    Private Sub btnProses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProses.Click
        Dim Awal As New Date(dtSampai.Value.Year, dtSampai.Value.Month, 1)
        Cursor = Cursors.WaitCursor
        PB.Value = 0
        PB.Maximum = 12
        Try
            For i As Integer = 0 To 2
                Dim Suffix As String = If(i = 0, "", i.ToString)
                ' Months: the chosen month and the two before it.
                Dim B As Date = Awal.AddMonths(-i)
                PROSES("R_NRB" & Suffix, True, B, B.AddMonths(1).AddDays(-1))
                PROSES("R_LRB" & Suffix, False, B, B.AddMonths(1).AddDays(-1))
                ' Years: January to the end of the chosen month, this year and the two before.
                Dim T As Date = Awal.AddYears(-i)
                PROSES("R_NRT" & Suffix, True, New Date(T.Year, 1, 1), T.AddMonths(1).AddDays(-1))
                PROSES("R_LRT" & Suffix, False, New Date(T.Year, 1, 1), T.AddMonths(1).AddDays(-1))
            Next
            LOG("Insert", "Proses Laporan Komparatif", Format(Awal, "yyyyMM"), 0, "")
            MsgBox("Proses Selesai.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
