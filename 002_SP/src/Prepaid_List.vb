Imports System.Data.SqlClient
''' <summary>
''' PPOB prepaid (top-up) requests saved in MoPulPrepaid, by transaction date.
''' </summary>
Public Class Prepaid_List
    ''' <summary>
    ''' The list shows MoPulPrepaid rows whose Tgl_Trx lies within dtDari..dtSampai, both ends
    ''' included, ordered by Ref_ID. The load and Refresh both call this.
    ''' </summary>
    Sub SELECT_Transaksi()
        Dim Command As New SqlCommand
        With Command
            .Connection = CONN.Open
            .CommandText = "SELECT * FROM MoPulPrepaid " & _
                           "WHERE Tgl_Trx Between @Dari AND @Sampai"
            .CommandText &= " Order By Ref_ID"
            ' Only the date part of each picker is passed, so the time on the pickers plays no
            ' part.
            .Parameters.AddWithValue("@Dari", dtDari.Value.Date)
            .Parameters.AddWithValue("@Sampai", dtSampai.Value.Date)
        End With
        Try
            Dim dt As New DataTable
            Dim da As New SqlDataAdapter(Command)
            da.Fill(dt)
            CONN.Close()
            ' The table is bound as returned. No column formats are set here, so amounts show in
            ' their raw form.
            DG.DataSource = dt
        Catch ex As Exception
            MsgBox("Program Error" & ex.Message, MsgBoxStyle.Critical)
            ' CONN.Close is called on the failure path too, as it is after a successful Fill.
            CONN.Close()
        End Try
    End Sub

    Private Sub Prepaid_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Default period: from GetFirstDayOfMonth of today up to today, loaded as soon as the form
        ' opens.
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
        ' The menu item goes through the button's handler, so both reload the same way.
        btnRefresh.PerformClick()
    End Sub
End Class
