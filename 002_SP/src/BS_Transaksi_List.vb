Imports System.Data.SqlClient
''' <summary>
''' Waste-bank (BS) transactions of the period. Setoran opens the deposit screen BS_Penerimaan,
''' Penarikan the withdrawal screen BS_Transaksi; Cetak prints RG "BS Transaksi" on the same period.
''' </summary>
Public Class BS_Transaksi_List
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            ' The LEFT OUTER JOIN keeps transactions whose No_Rek has no match in BS_Nasabah_Q;
            ' their Nama_Nasabah is shown blank.
            .CommandText = "SELECT T.No_Trx, T.Tgl_Trx, T.No_Rek, N.Nama_Nasabah, T.Kode_Trx, T.Keterangan, T.Debet, " & _
                           "T.Kredit, T.Saldo, T.Jurnal_ID, T.User_ID FROM BS_Transaksi T " & _
                           "LEFT OUTER JOIN BS_Nasabah_Q N ON T.No_Rek=N.No_Rek " & _
                           "WHERE T.Tgl_Trx Between @Dari AND @Sampai"
            ' Ordered by transaction number, and BETWEEN takes both ends of the period, date parts
            ' only.
            .CommandText &= " Order By T.No_Trx"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            ' Closed right after Fill, before the grid is bound.
            CONN.Close()
            DG.DataSource = dt
            ' Debet, Kredit and Saldo must be in the SELECT, or styling fails and goes to the
            ' message box.
            For Each Col As String In New String() {"Debet", "Kredit", "Saldo"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub BS_Transaksi_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The default period runs from the first day of this month to today.
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = Date.Today.Date
        SELECT_Transaksi()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Transaksi()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With BS_Penerimaan
            ' Status is set before Show so the deposit screen starts as a new entry. In Basic mode
            ' it opens as its own window instead of an MDI child.
            .Status = "New"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        ' The Insert menu item works the same as Setoran.
        btnNew.PerformClick()
    End Sub

    Private Sub btnPenarikan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPenarikan.Click
        With BS_Transaksi
            ' Penarikan opens BS_Transaksi in the same "New" state, with the same Mode rule.
            .Status = "New"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Reports_General reads ReportType, so it must be set before the report is shown.
        ReportType = "BS Transaksi"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
