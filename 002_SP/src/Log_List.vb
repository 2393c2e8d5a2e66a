''' <summary>
''' Activity log: the _LOG rows written by Fungsi.LOG, newest last.
''' </summary>
Public Class Log_List

    Private Sub Log_List_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' Load goes through the Refresh button, so the first load and later refreshes run the same
        ' query.
        btnRefresh.PerformClick()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim dt As New DataTable
        ' The whole _LOG table is read, each time into a new DataTable.
        DTCreate("SELECT * FROM _LOG", dt)
        DG.DataSource = dt
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
