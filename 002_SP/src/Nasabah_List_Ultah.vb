Imports System.Data.SqlClient

''' <summary>
''' Customers (TBLNasabah) whose birthday (TanggalLahir) falls in the chosen month, by day.
''' </summary>
Public Class Nasabah_List_Ultah

    Private Sub Nasabah_List_Ultah_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Fills the grid for the month dtBulan shows when the form opens.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        ' Only the month is compared, so birthdays from every year match. Rows with a null
        ' TanggalLahir have no month and are never listed.
        Dim cmd As New SqlCommand("SELECT No_ID, Nama_Nasabah, TanggalLahir, Alamat, Telephone FROM TBLNasabah WHERE MONTH(TanggalLahir)=@Bulan ORDER BY DAY(TanggalLahir), Nama_Nasabah", CONN.Open)
        cmd.Parameters.AddWithValue("@Bulan", dtBulan.Value.Month)
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
            DG.DataSource = dt
            ' Column 2 is TanggalLahir in the SELECT order, and it is shown as a date without the
            ' time.
            DG.Columns(2).DefaultCellStyle.Format = "dd-MM-yyyy"
        Catch ex As Exception
            MsgBox("Program Error" & vbNewLine & ex.Message)
        End Try
        CONN.Close()
    End Sub

    Private Sub dtBulan_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dtBulan.ValueChanged
        ' Any change to the picker reloads the grid, even a change of day within the same month,
        ' which returns the same rows.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
