Imports System.Data.SqlClient
''' <summary>
''' Deposit (TBJ) withdrawals of the period. Insert opens the withdrawal screen TBJ_Transaksi.
''' </summary>
Public Class TBJ_Transaksi_List
    ''' <summary>
    ''' Lists every withdrawal in the dtDari to dtSampai range; unlike TBJ_Auto_Bunga_List there is
    ''' no account filter. The left join keeps a row whose account is absent from TBJ_Nasabah_Q,
    ''' with an empty name.
    ''' </summary>
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT T.No_Trx, T.Tgl_Trx, T.No_Rek, N.Nama_Nasabah, T.Jumlah, T.Penalti, T.Keterangan, " & _
                           "T.Jurnal_ID FROM TBJ_Transaksi T LEFT OUTER JOIN TBJ_Nasabah_Q N ON T.No_Rek=N.No_Rek " & _
                           "WHERE T.Tgl_Trx Between @Dari AND @Sampai"
            .CommandText &= " Order By T.No_Trx"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            ' All rows are already in dt, so the connection closes before binding and formatting.
            CONN.Close()
            DG.DataSource = dt
            ' Jumlah and Penalti show as whole numbers with group separators. A missing column
            ' name falls into the Catch below.
            For Each Col As String In New String() {"Jumlah", "Penalti"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub TBJ_Transaksi_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Opens on the current month up to today and lists it at once.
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
        With TBJ_Transaksi
            ' Status is set to "New" before TBJ_Transaksi is shown.
            .Status = "New"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        ' The menu item reuses btnNew's handler.
        btnNew.PerformClick()
    End Sub
End Class
