Imports System.Data.SqlClient
''' <summary>
''' PPOB sales (MoPul_Transaksi) of the period.
''' </summary>
Public Class MoPul_ListTransaksi
    ''' <summary>
    ''' Reads the MoPul_Transaksi rows whose Tgl lies in the picker range into DG, in No_Trx order,
    ''' then formats the money columns. Both bounds are passed as dates without a time part, and
    ''' Between includes both ends.
    ''' </summary>
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM MoPul_Transaksi " & _
                           "WHERE Tgl Between @Dari AND @Sampai"
            .CommandText &= " Order By No_Trx"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            ' The rows are already held in dt, so the connection can be closed before the grid is
            ' bound.
            CONN.Close()
            DG.DataSource = dt
            ' HPP, Harga and Laba must all come back from the query. If one is missing, the error
            ' is raised inside the Try and shown by the Catch.
            For Each Col As String In New String() {"HPP", "Harga", "Laba"}
                ' Shows whole numbers with group separators, e.g. 1250000 appears as 1,250,000
                ' under an en-US culture.
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            ' The connection is closed here as well, because a failure before the close in the Try
            ' would otherwise leave it open.
            CONN.Close()
        End Try
    End Sub

    Private Sub MoPul_ListTransaksi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The default period runs from GetFirstDayOfMonth of today up to today, and it is loaded
        ' at once when the form opens.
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
        ' The menu entry goes through the button, so both paths run the same reload.
        btnRefresh.PerformClick()
    End Sub
End Class
