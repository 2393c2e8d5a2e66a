Imports System.Data.SqlClient
''' <summary>
''' Current-account credit (KRK) transactions of the period, optionally of one account
''' (txtNo_Rek). Callers set Status_Transaksi before the refresh: "Bunga" keeps the interest and
''' admin rows of the monthly run (RC and giro), anything else every row. Carried-forward balances
''' (Jurnal_ID '00') are left out, as in the reports. Insert opens the teller screen KRK_Transaksi;
''' Cetak prints through Reports_General on the same period.
''' </summary>
Public Class KRK_Transaksi_List
    ''' <summary>
    ''' Read on every refresh and print. "Bunga" narrows the query and selects the Bunga report and
    ''' the Bunga region source; any other value gives all transactions.
    ''' </summary>
    Public Status_Transaksi As String = ""

    ''' <summary>
    ''' Builds the query clause by clause: the base filter, then the optional code and account
    ''' filters, then the order. Each parameter is added next to its clause.
    ''' </summary>
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT T.No_Trx, T.Tgl_Trx, T.No_Rek, N.Nama, T.Kode_Trx, T.Keterangan, " & _
                           "T.Debet, T.Kredit, T.Saldo, T.Jurnal_ID, T.User_ID FROM KRK_Transaksi T " & _
                           "LEFT OUTER JOIN KRK_Nasabah_Q N ON T.No_Rek=N.No_Rek " & _
                           "WHERE T.Tgl_Trx Between @Dari AND @Sampai AND T.Jurnal_ID<>'00'"
            ' The four codes are compared as text against Kode_Trx.
            If Status_Transaksi = "Bunga" Then
                .CommandText &= " AND T.Kode_Trx IN ('4001','4002','5001','5002')"
            End If
            ' An empty account box means all accounts; otherwise only rows with exactly that
            ' No_Rek.
            If txtNo_Rek.Text <> "" Then
                .CommandText &= " AND T.No_Rek=@No_Rek"
                .Parameters.AddWithValue("@No_Rek", txtNo_Rek.Text)
            End If
            .CommandText &= " Order By T.No_Trx"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            CONN.Close()
            DG.DataSource = dt
            For Each Col As String In New String() {"Debet", "Kredit", "Saldo"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
            ' The name comes from the first row, and only when an account filter is set and rows
            ' came back. Appending "" turns a NULL Nama into an empty string.
            If txtNo_Rek.Text <> "" And dt.Rows.Count > 0 Then txtNama.Text = dt.Rows(0)("Nama") & ""
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens Reports_General on the given ReportType; it reads this form's dates and account box.
    ''' </summary>
    Sub PRINT_Report(ByVal Type As String)
        ' ReportType is a shared value, so it is set before Reports_General is shown.
        ReportType = Type
        With Reports_General
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub KRK_Transaksi_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Load refreshes with whatever Status_Transaksi holds at that moment. Callers that set it
        ' after Show have to refresh again.
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = Date.Today.Date
        SELECT_Transaksi()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        SELECT_Transaksi()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        With KRK_Transaksi
            .Status = "New"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtNo_Rek_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNo_Rek.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' With AutoNum on, Enter pads the number to eight digits with leading zeros, so "123"
            ' becomes "00000123". The name is cleared first, so a stale name does not remain when
            ' no row matches.
            If txtNo_Rek.Text <> "" And My.Settings.AutoNum = True Then txtNo_Rek.Text = txtNo_Rek.Text.PadLeft(8, "0")
            txtNama.Text = ""
            btnRefresh.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Handles Click rather than MouseClick so that callers' btnPrint.PerformClick also opens the menu.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The menu opens just below the button's lower-left corner.
        ContextPrint.Show(btnPrint, New Point(0, btnPrint.Height))
    End Sub

    Private Sub mnuPrintAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintAll.Click
        If Status_Transaksi = "Bunga" Then PRINT_Report("KRK Bunga") Else PRINT_Report("KRK Transaksi")
    End Sub

    Private Sub mnuPrintWilayah_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintWilayah.Click
        MsgBox("Silahkan Pilih Wilayah.", MsgBoxStyle.Information)
        With Wilayah
            ' Source is set before Show, and it follows Status_Transaksi the same way the
            ' print-all choice does.
            If Status_Transaksi = "Bunga" Then .Source = "KRK Transaksi Bunga Per Wilayah" Else .Source = "KRK Transaksi Per Wilayah"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub

    Private Sub mnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnRefresh.Click
        btnRefresh.PerformClick()
    End Sub
End Class
