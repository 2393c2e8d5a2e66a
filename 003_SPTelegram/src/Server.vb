Imports System.Data.SqlClient
''' <summary>
''' First-run server setup: shown by the splash screen while My.Settings.Server is "Localhost".
''' Saving writes the connection settings and starts the splash screen again.
''' </summary>
Public Class Server
	''' <summary>
	''' Copies the five form fields into the user settings as typed, with no connection test, and
	''' saves them so that the next start reads them.
	''' </summary>
	Sub Save_Setting()
		My.Settings.Server = cmbServer.Text
		My.Settings.UserID = txtUserID.Text
		My.Settings.Password = txtPassword.Text
		My.Settings.Authentication = cmbAuthentication.Text
		My.Settings.DBName = cboDBName.Text
		My.Settings.Save()
	End Sub
	''' <summary>
	''' Builds the connection string by concatenating the form text. Any authentication text other
	''' than exactly "SQL Server Authentication" uses Windows integrated security. Connect Timeout=2
	''' makes an unreachable server fail in about two seconds.
	''' </summary>
	Sub CEK_Server()
		Dim Strkoneksi As String
		Dim sqlkoneksi As SqlConnection

		If cmbAuthentication.Text = "SQL Server Authentication" Then
			Strkoneksi = "Data Source=" + cmbServer.Text + ";Initial Catalog=" & cboDBName.Text & ";" + "User ID=" + txtUserID.Text + ";Password=" + txtPassword.Text + ";Connect Timeout=2"
		Else
			Strkoneksi = "Data Source=" + cmbServer.Text + ";Initial Catalog=" & cboDBName.Text & ";" + "Integrated Security=True;Connect Timeout=2"
		End If

		sqlkoneksi = New SqlConnection(Strkoneksi)
		Try
			sqlkoneksi.Open()
			sqlkoneksi.Close()
			MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
		Catch ex As Exception
			' Inside the Catch, Err.Description holds the message of the exception that was
			' caught.
			MsgBox("Koneksi Gagal" + vbCrLf + Err.Description, MsgBoxStyle.Critical)
			sqlkoneksi.Close()
		End Try
	End Sub

	''' <summary>
	''' Scans the network for SQL Server instances only while the list is empty, so the slow scan
	''' runs at most once per list rather than on every drop-down.
	''' </summary>
	Sub GET_Server()
		Dim table As DataTable = Nothing
		Try
			If cmbServer.Items.Count = 0 Then
				MsgBox("Please Wait While We Getting Server Names. Please Click OK to Continue", MsgBoxStyle.Information)
				Cursor.Current = Cursors.WaitCursor
				table = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
				For Each row As DataRow In table.Rows
					If row("InstanceName").ToString = "" Then
						cmbServer.Items.Add(row("ServerName"))
					Else
						' A named instance is listed as server\instance, which is the form that
						' Data Source expects.
						cmbServer.Items.Add(row("ServerName").ToString & "\" & row("InstanceName").ToString)
					End If
				Next
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		Finally
			Cursor.Current = Cursors.Default
			' The table is Nothing when no scan ran or when the scan failed. So the first entry is
			' auto-selected only right after a scan, and later drop-downs keep the user's choice.
			If Not table Is Nothing Then
				table.Dispose()
				If cmbServer.Items.Count > 0 Then
					cmbServer.Text = cmbServer.Items(0)
				End If
			End If
		End Try
	End Sub

	''' <summary>
	''' Connects with no Initial Catalog and runs sp_databases, whose first column is the database
	''' name. The caller clears the list first, so repeated drop-downs don't pile up duplicates.
	''' </summary>
	Sub GetDatabaseNames()
		Dim connectionString As String
		If cmbAuthentication.Text = "SQL Server Authentication" Then
			connectionString = "Data Source=" + cmbServer.Text + ";User ID=" + txtUserID.Text + ";Password=" + txtPassword.Text + ";"
		Else
			connectionString = "Data Source=" + cmbServer.Text + ";Integrated Security=True;"
		End If

		Try
			Using conection As New SqlConnection(connectionString)
				conection.Open()
				Using command As New SqlCommand()
					command.Connection = conection
					command.CommandType = CommandType.StoredProcedure
					command.CommandText = "sp_databases"
					Using reader As SqlDataReader = command.ExecuteReader()
						While reader.Read()
							cboDBName.Items.Add(reader.GetString(0))
						End While
					End Using
				End Using
			End Using
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub cmbServer_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.DropDown
		GET_Server()
	End Sub

	Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Icon = My.Resources.TrayIcon
		' The value "Localhost" marks a server that was never configured, so this machine's name
		' is offered instead.
		If My.Settings.Server = "Localhost" Then
			cmbServer.Text = My.Computer.Name
		Else
			cmbServer.Text = My.Settings.Server
		End If
		txtUserID.Text = My.Settings.UserID
		txtPassword.Text = My.Settings.Password
		With cmbAuthentication
			.Items.Add("Windows Authentication")
			.Items.Add("SQL Server Authentication")
		End With
		' Setting this text fires the TextChanged handler below, which enables or disables the
		' user name and password boxes to match the stored mode.
		cmbAuthentication.Text = My.Settings.Authentication
		cboDBName.Text = My.Settings.DBName
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		Save_Setting()
		MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
		' Saving starts the splash screen again with its progress reset.
		Me.Close()
		With SplashScreen
			.Show()
			.PB.Value = 0
			.SplashTimer.Start()
		End With
	End Sub

	''' <summary>
	''' End stops the whole program at once, not just this form.
	''' </summary>
	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		End
	End Sub

	Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
		CEK_Server()
	End Sub

	''' <summary>
	''' Handles both typing and list selection, so the credential boxes follow the mode whichever
	''' way it changes.
	''' </summary>
	Private Sub cmbAuthentication_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuthentication.TextChanged, cmbAuthentication.SelectedIndexChanged
		If cmbAuthentication.Text = "SQL Server Authentication" Then
			txtPassword.Enabled = True
			txtUserID.Enabled = True
		Else
			txtPassword.Enabled = False
			txtUserID.Enabled = False
		End If
	End Sub

	Private Sub cboDBName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBName.DropDown
		cboDBName.Items.Clear()
		GetDatabaseNames()
	End Sub
End Class
