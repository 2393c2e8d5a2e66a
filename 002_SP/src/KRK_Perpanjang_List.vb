Imports System.Data.SqlClient
''' <summary>
''' Term extensions and limit increases of current-account credit (KRK_Perpanjang) of the period.
''' Insert opens KRK_Perpanjang.
''' </summary>
Public Class KRK_Perpanjang_List
    ''' <summary>
    ''' Fills DG with the KRK_Perpanjang rows dated between the two pickers, both ends included,
    ''' each with the account holder's name.
    ''' </summary>
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            ' The LEFT OUTER JOIN keeps a row whose No_Rek has no match in KRK_Nasabah_Q, and its
            ' Nama is then NULL.
            .CommandText = "SELECT P.No_Trx, P.Tgl_Trx, P.No_Rek, N.Nama, P.[Limit], P.JW, P.Adm, P.Kas_ID " & _
                           "FROM KRK_Perpanjang P LEFT OUTER JOIN KRK_Nasabah_Q N ON P.No_Rek=N.No_Rek " & _
                           "WHERE P.Tgl_Trx Between @Dari AND @Sampai"
            .CommandText &= " Order By P.No_Trx"
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            ' The connection is closed right after Fill, and the Catch closes it on the error path
            ' too.
            CONN.Close()
            DG.DataSource = dt
            ' Formatting is set after DataSource because the grid's columns exist only once it has
            ' bound to the table. "###,##0" shows 1500000 with group separators, such as
            ' 1,500,000.
            For Each Col As String In New String() {"Limit", "Adm"}
                DG.Columns(Col).DefaultCellStyle.Format = "###,##0"
                DG.Columns(Col).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            CONN.Close()
        End Try
    End Sub

    Private Sub KRK_Perpanjang_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The default period runs from the first of this month to today, and the list loads at
        ' once.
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
        ' Menu items go through the buttons' PerformClick, so each action has a single handler.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Status is set to "New" before Show so the value is in place when the form loads. Outside
        ' Basic mode the form opens as an MDI child.
        With KRK_Perpanjang
            .Status = "New"
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub mnuInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsert.Click
        btnNew.PerformClick()
    End Sub
End Class
