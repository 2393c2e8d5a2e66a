Imports System.Data.SqlClient
''' <summary>
''' PPOB postpaid bills saved in MoPulPostpaid, by inquiry date. Enter or a double-click on a row
''' prints its receipt again through DP_Postpaid.
''' </summary>
Public Class Postpaid_List
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            ' Rows are picked by tgl_inquiry within dtDari..dtSampai, both ends included, and
            ' ordered by ref_id. The load and Refresh both call this.
            .CommandText = "SELECT * FROM MoPulPostpaid " & _
                           "WHERE tgl_inquiry Between @Dari AND @Sampai"
            .CommandText &= " Order By ref_id"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            CONN.Close()
            DG.DataSource = dt
            ' These five amount columns are formatted after binding. A name missing from the
            ' result throws into the Catch.
            For Each Col As String In New String() {"nominal", "admin", "denda", "price", "selling_price"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub Postpaid_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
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

    Sub REPRINT()
        ' With no rows there is nothing to print. Otherwise the current row's DataBoundItem is the
        ' DataRowView of the table bound in SELECT_Transaksi.
        If DG.RowCount = 0 Then Exit Sub
        Dim dr As DataRowView = DG.CurrentRow.DataBoundItem
        With DP_Postpaid
            ' The title carries the product code after "STRUK PEMBAYARAN ".
            .Judul = "STRUK PEMBAYARAN " & dr("code")
            ' Appending "" makes a DBNull field an empty string, so a missing value prints as
            ' blank rather than failing.
            .CODE = dr("code") & ""
            .tr_id = dr("tr_id") & ""
            .hp = dr("hp") & ""
            .tr_name = dr("tr_name") & ""
            .period = dr("period") & ""
            .ref_id = dr("ref_id") & ""
            .message = dr("message") & ""
            .lembar_tagihan = dr("lembar_tagihan") & ""
            .tgl_bayar = dr("tgl_bayar") & ""
            .noref = dr("noref") & ""
            ' Val reads the leading number of the text, giving 0 for an empty one. Format then
            ' groups it, e.g. "125000" becomes "125,000".
            .nominal = Format(Val(dr("nominal") & ""), "###,##0")
            .admin = Format(Val(dr("admin") & ""), "###,##0")
            .denda = Format(Val(dr("denda") & ""), "###,##0")
            ' The receipt's price comes from selling_price, not from the price column.
            .price = Format(Val(dr("selling_price") & ""), "###,##0")
            ' Print_To_Printer is called only after every field has been set.
            .Print_To_Printer()
        End With
    End Sub

    Private Sub DG_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DG.CellDoubleClick
        ' A RowIndex of -1 is the column header, so a double-click there prints nothing.
        If e.RowIndex >= 0 Then REPRINT()
    End Sub

    Private Sub DG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled = True keeps the grid from also acting on Enter, such as moving to the next
            ' row, so the receipt printed belongs to the row that was current.
            e.Handled = True
            REPRINT()
        End If
    End Sub
End Class
