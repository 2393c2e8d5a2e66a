Imports DB_Detach

''' <summary>
''' Each test drives the Db_Dettach form through its controls, then checks the message text compared
''' via Dialogs, whether the form closed and, against a StandIn server, which databases remain.
''' </summary>
Public Class DetachTests

    <Fact>
    Public Sub Dettach_with_no_reachable_server_reports_failure_and_stays_open()
        Dim f As New Db_Dettach
        f.Show()
        ' Host,port form: port 1 on the loopback address, so the connection attempt fails and the
        ' failure path runs.
        f.cmbServer.Text = "127.0.0.1,1"
        f.cmbAuthentication.SelectedIndex = f.cmbAuthentication.Items.IndexOf("SQL Server Authentication")
        f.txtPassword.Text = "x"
        f.txtDBName.Text = "SPKSP"
        Using d As New Dialogs
            f.btnDettach.PerformClick()
            Assert.StartsWith("Dettach Database Gagal ", d.Last)
        End Using
        ' After a failed detach the form stays shown and undisposed, so the inputs can be
        ' corrected and retried.
        Assert.False(f.IsDisposed)
        Assert.True(f.Visible)
        f.Dispose()
    End Sub

    ' Fills the window as a user does (server, SQL Server Authentication, sa password, database
    ' SPKSP), presses Dettach and returns the message box text.
    Private Shared Function Dettach(server As String, password As String, ByRef closed As Boolean) As String
        Dim f As New Db_Dettach
        f.Show()
        f.cmbServer.Text = server
        ' Picked from the drop-down list as a user picks it; the sa password box opens.
        f.cmbAuthentication.SelectedIndex = f.cmbAuthentication.Items.IndexOf("SQL Server Authentication")
        ' The selection is expected to have enabled the password box; without it the typed
        ' password would not be used.
        Assert.True(f.txtPassword.Enabled)
        f.txtPassword.Text = password
        f.txtDBName.Text = "SPKSP"
        Using d As New Dialogs
            f.btnDettach.PerformClick()
            ' Read before the Using block ends: success disposes the form, failure leaves it open,
            ' and an open form is disposed here so no window outlives the call.
            closed = f.IsDisposed
            If Not closed Then f.Dispose()
            Return d.Last
        End Using
    End Function

    Private Shared Function Databases(s As StandIn) As List(Of String)
        Dim names As New List(Of String)
        ' sp_databases run on master returns one row per database with its name in column 0; a
        ' fresh connection each call reflects the server's current state.
        Using c As New Data.SqlClient.SqlConnection(s.ConnectionString("master")), cmd As New Data.SqlClient.SqlCommand("sp_databases", c)
            c.Open()
            cmd.CommandType = Data.CommandType.StoredProcedure
            Using r = cmd.ExecuteReader()
                While r.Read()
                    names.Add(r.GetString(0))
                End While
            End Using
        End Using
        Return names
    End Function

    <Fact>
    Public Sub Dettach_removes_SPKSP_from_the_server_and_keeps_its_file_and_a_second_try_fails()
        Using s As New StandIn("SPKSP=" & StandIn.SpkspScript())
            Dim file = IO.Path.Combine(s.DataDir, "SPKSP.db")
            Assert.Contains("SPKSP", Databases(s))
            Dim closed As Boolean
            Assert.Equal("Dettach Database Sukses", Dettach(s.Server, StandIn.Password, closed))
            Assert.True(closed)
            Assert.DoesNotContain("SPKSP", Databases(s))
            Assert.True(IO.File.Exists(file))
            ' The first detach already removed SPKSP, so the server's error text follows the
            ' failure prefix and the data file stays on disk.
            Assert.StartsWith("Dettach Database Gagal The database 'SPKSP' does not exist.", Dettach(s.Server, StandIn.Password, closed))
            Assert.False(closed)
            Assert.True(IO.File.Exists(file))
        End Using
    End Sub

    <Fact>
    Public Sub Dettach_with_a_wrong_password_reports_the_login_failure_and_keeps_SPKSP()
        Using s As New StandIn("SPKSP=" & StandIn.SpkspScript())
            Dim closed As Boolean
            ' The login fails before any detach runs, so SPKSP is still listed afterwards.
            Assert.StartsWith("Dettach Database Gagal Login failed for user 'sa'.", Dettach(s.Server, "wrong", closed))
            Assert.False(closed)
            Assert.Contains("SPKSP", Databases(s))
        End Using
    End Sub
End Class
