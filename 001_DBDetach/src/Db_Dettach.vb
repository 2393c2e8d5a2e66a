' Windows form that detaches a SQL Server database from a chosen server instance. On load it fills
' default connection settings, and the authentication combo turns the password box on or off.
' Opening the server list gathers network SQL Server instances once, and every edit to the server
' name is forced to lowercase. The detach button connects to master, runs sp_detach_db for the
' typed database name, and closes the form only if that call succeeds.
Imports System.Data.SqlClient
Imports System.Data.Sql

Public Class Db_Dettach
    Public Status As String
    Dim OpenFileDialog As New OpenFileDialog
    Sub CEK_Server()
        Dim Koneksi As String
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            Koneksi = "Data Source=" & cmbServer.Text & ";Initial Catalog=SPKSP;User ID=" & txtUserID.Text & ";Password=" & txtPassword.Text & ";"
        Else
            Koneksi = "Data Source=" & cmbServer.Text & ";Initial Catalog=SPKSP;Integrated Security=True;"
        End If
        Dim KDb As New SqlClient.SqlConnection(Koneksi)
        Try
            KDb.Open()
            KDb.Close()
            MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Koneksi Gagal" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
            KDb.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Starts with the local SQLExpress instance and Windows authentication, so both credential
    ''' boxes begin disabled.
    ''' </summary>
    Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbServer.Text = "" & My.Computer.Name & "\SQLExpress"
        txtPort.Text = "1433"
        txtUserID.Text = ""
        txtPassword.Text = ""
        With cmbAuthentication
            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")
        End With
        cmbAuthentication.Text = "Windows Authentication"
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
        txtPort.Enabled = True
    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    Private Sub btnDettach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDettach.Click
        Dim kdb As New SqlConnection
        Dim cmd As New SqlCommand
        Dim sql As String
        Dim csb As New SqlConnectionStringBuilder
        csb.DataSource = cmbServer.Text
        ' Targets master because a database cannot be detached while this connection is using it.
        csb.InitialCatalog = "master"
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            csb.UserID = "sa"
            csb.Password = txtPassword.Text
        Else
            csb.IntegratedSecurity = True
        End If
        kdb.ConnectionString = csb.ConnectionString
        Try
            kdb.Open()
            sql = "sp_detach_db"
            cmd.CommandText = sql
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.AddWithValue("@dbname", txtDBName.Text)
            ' With @skipchecks set to true, the procedure skips refreshing statistics before it
            ' detaches.
            cmd.Parameters.AddWithValue("@skipchecks", "true")
            cmd.Connection = kdb
            cmd.ExecuteNonQuery()
            kdb.Close()
            MsgBox("Dettach Database Sukses", MsgBoxStyle.Information)
            ' The form closes only after a successful detach. On failure the message shows the
            ' server's error and the form stays open for another try.
            Me.Close()
        Catch ex As Exception
            MsgBox("Dettach Database Gagal " & ex.Message & "", MsgBoxStyle.Critical)
            kdb.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles both typing and list selection. Only the password box is toggled here, so the user
    ''' ID box keeps the state it was given at load.
    ''' </summary>
    Private Sub cmbAuthentication_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuthentication.TextChanged, cmbAuthentication.SelectedIndexChanged
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtPassword.Enabled = True
        Else
            txtPassword.Enabled = False
        End If
    End Sub

    Private Sub btnServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmbServer_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.DropDown
        Dim Datasources As DataTable = Nothing
        Try
            ' The instance search only runs while the list is empty, so the slow network search
            ' happens once per form. If it finds nothing, the next drop-down searches again.
            If cmbServer.Items.Count = 0 Then
                Cursor.Current = Cursors.WaitCursor
                Datasources = SqlDataSourceEnumerator.Instance.GetDataSources()
                For Each row As DataRow In Datasources.Rows
                    ' A default instance has an empty InstanceName and is listed by server name
                    ' alone. Server SRV with instance SQLEXPRESS is listed as "SRV\SQLEXPRESS".
                    If row("InstanceName").ToString = "" Then
                        cmbServer.Items.Add(row("ServerName"))
                    Else
                        cmbServer.Items.Add(row("ServerName").ToString & "\" & row("InstanceName").ToString)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs even when enumeration throws, so the wait cursor is always reset and the table
            ' is released.
            Cursor.Current = Cursors.Default
            If Datasources IsNot Nothing Then
                Datasources.Dispose()
            End If
        End Try
    End Sub

    Private Sub cmbServer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.SelectedIndexChanged
        cmbServer.Text = cmbServer.Text.ToLower
    End Sub

    Private Sub cmbServer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.TextChanged
        ' Assigning Text moves the caret, so its position is saved first and put back afterwards.
        ' Otherwise typing in the middle of the name would jump the caret.
        Dim pos As Integer = cmbServer.SelectionStart
        cmbServer.Text = cmbServer.Text.ToLower
        cmbServer.SelectionStart = pos
    End Sub

    Private Sub cmbServer_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.Validated
        cmbServer.Text = cmbServer.Text.ToLower
    End Sub

End Class
