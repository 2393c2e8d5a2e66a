Imports System.Data.SqlClient
''' <summary>
''' Depreciation postings (Aktiva_Penyusutan) of the period; Cetak prints RG "Penyusutan Aktiva"
''' on the same period.
''' </summary>
Public Class AktivaPenyusutan_List
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            ' BETWEEN includes both ends. The pickers are passed as .Date, so their time of day is
            ' ignored.
            .CommandText = "SELECT Tanggal, NoTrx, Kode_Aktiva, Nama, Jenis, Penyusutan, Jurnal_ID FROM Aktiva_Penyusutan " & _
                           "WHERE Tanggal Between @Dari AND @Sampai"
            .CommandText &= " Order By Tanggal, Kode_Aktiva"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            ' Closed right after Fill, before the grid is bound and styled.
            CONN.Close()
            DG.DataSource = dt
            ' Each listed column must be in the SELECT. Otherwise DG.Columns(Col) is Nothing and
            ' the error reaches the message box.
            For Each Col As String In New String() {"Penyusutan"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub AktivaPenyusutan_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Reports_General reads ReportType, so it is set before the report is shown. In Basic mode
        ' the report opens as its own window.
        ReportType = "Penyusutan Aktiva"
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub
End Class
