Imports DB_Detach

Public Class DetachTests

    <Fact>
    Public Sub Dettach_with_no_reachable_server_reports_failure_and_stays_open()
        Dim f As New Db_Dettach
        f.Show()
        f.cmbServer.Text = "127.0.0.1,1"
        f.cmbAuthentication.Text = "SQL Server Authentication"
        f.txtPassword.Text = "x"
        f.txtDBName.Text = "SPKSP"
        Using d As New Dialogs
            f.btnDettach.PerformClick()
            Assert.StartsWith("Dettach Database Gagal ", d.Last)
        End Using
        Assert.False(f.IsDisposed)
        Assert.True(f.Visible)
        f.Dispose()
    End Sub
End Class
