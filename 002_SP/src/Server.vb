' Lets the user choose a SQL Server instance, an authentication mode, a database and an optional
' raw connection string, test the connection, and save the choices to My.Settings. Load fills the
' controls from the saved settings. The server dropdown is filled once by network enumeration, and
' the database dropdown is refilled through sp_databases each time it opens. Saving writes the
' settings and then calls CreateDSN.SQL. The public Status field decides whether the form acts as
' an in-app settings dialog ("Setting") or as a startup step that hands off to SplashScreen or
' ends the program.
Imports System.Data.SqlClient
Public Class Server
	''' <summary>
	''' Set by the caller before the form is shown; "Setting" selects the in-app behaviour, and any
	''' other value selects the startup behaviour.
	''' </summary>
	Public Status As String
	Sub Save_Setting()

		' Each control's current text or check state is copied to its setting without validation,
		' and Save persists them all at once.
		My.Settings.TCP = chkOnline.CheckState
		My.Settings.Server = cmbServer.Text
		My.Settings.Port = txtPort.Text
		My.Settings.UserID = txtUserID.Text
		My.Settings.Password = txtPassword.Text
		My.Settings.FTP = chkFTP.CheckState
		My.Settings.Authentication = cmbAuthentication.Text
		My.Settings.DBName = cboDBName.Text
		My.Settings.Conn_Online = txtConnString.Text
		My.Settings.Save()
	End Sub
	Sub CEK_Server()
		Dim Strkoneksi As String
		Dim sqlkoneksi As SqlConnection

		' A non-empty manual connection string overrides every other field.
		If Not txtConnString.Text = "" Then
			Strkoneksi = txtConnString.Text
		Else
			' TCP mode appends the port after a comma and forces the TCP network library, so
			' server "DB01" with port "1433" gives Data Source=DB01,1433; otherwise no port is
			' used and a 2-second connect timeout is added.
			If chkOnline.Checked = True Then
				If cmbAuthentication.Text = "SQL Server Authentication" Then
					Strkoneksi = "Data Source=" + cmbServer.Text + "," + txtPort.Text + ";Network library=DBMSSOCN;Initial Catalog=" & cboDBName.Text & ";" + "User ID=" + txtUserID.Text + ";Password=" + txtPassword.Text + ";"
				Else
					Strkoneksi = "Data Source=" + cmbServer.Text + "," + txtPort.Text + ";Network library=DBMSSOCN;Initial Catalog=" & cboDBName.Text & ";" + "Integrated Security=True;"
				End If
			Else
				If cmbAuthentication.Text = "SQL Server Authentication" Then
					Strkoneksi = "Data Source=" + cmbServer.Text + ";Initial Catalog=" & cboDBName.Text & ";" + "User ID=" + txtUserID.Text + ";Password=" + txtPassword.Text + ";Connect Timeout=2"
				Else
					Strkoneksi = "Data Source=" + cmbServer.Text + ";Initial Catalog=" & cboDBName.Text & ";" + "Integrated Security=True;Connect Timeout=2"
				End If
			End If
		End If

		' The connection is opened and closed only to prove it is reachable; a failure is reported
		' through Err.Description in a message box instead of being rethrown.
		sqlkoneksi = New SqlConnection(Strkoneksi)
		Try
			sqlkoneksi.Open()
			sqlkoneksi.Close()
			MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
		Catch ex As Exception
			MsgBox("Koneksi Gagal" + vbCrLf + Err.Description, MsgBoxStyle.Critical)
			sqlkoneksi.Close()
		End Try


	End Sub

	Sub GET_Server()
		Dim table As DataTable = Nothing
		Try

			' Enumeration runs only while the list is empty, so reopening the dropdown reuses the
			' first results.
			If cmbServer.Items.Count = 0 Then
				MsgBox("Please Wait While We Getting Server Names. Please Click OK to Continue", MsgBoxStyle.Information)
				Cursor.Current = Cursors.WaitCursor
				table = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
				For Each row As DataRow In table.Rows
					' A default instance has an empty InstanceName and is listed by server name
					' alone; a named instance becomes SERVER\INSTANCE.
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
			Cursor.Current = Cursors.Default
			' table stays Nothing when enumeration was skipped or failed, so the first item is
			' auto-selected only after a fresh enumeration.
			If Not table Is Nothing Then
				table.Dispose()
				If cmbServer.Items.Count > 0 Then
					cmbServer.Text = cmbServer.Items(0)
				End If
			End If
		End Try
	End Sub

	Function GetDatabaseNames() As List(Of String)
		Dim listDatabase As New List(Of String)()
		Dim connectionString As String
		' No Initial Catalog is set and the TCP port is ignored, so the connection uses the
		' login's default database and can run sp_databases to list every database.
		If cmbAuthentication.Text = "SQL Server Authentication" Then
			connectionString = "Data Source=" + cmbServer.Text + ";User ID=" + txtUserID.Text + ";Password=" + txtPassword.Text + ";"
		Else

			connectionString = "Data Source=" + cmbServer.Text + ";Integrated Security=True;"
		End If

		Using conection As New SqlConnection(connectionString)
			conection.Open()
			Using command As New SqlCommand()
				command.Connection = conection
				command.CommandType = CommandType.StoredProcedure
				command.CommandText = "sp_databases"
				Using reader As SqlDataReader = command.ExecuteReader()
					While reader.Read()
						' Names go straight into cboDBName, which cboDBName_DropDown clears before
						' each call.
						cboDBName.Items.Add(reader.GetString(0))
					End While
				End Using
			End Using
		End Using

		Return listDatabase
	End Function
	Private Sub cmbServer_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.DropDown
		GET_Server()
	End Sub

	Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		chkFTP.Checked = My.Settings.FTP
		chkOnline.Checked = My.Settings.TCP
		' In startup mode a stored "Localhost" is replaced by this machine's name; in settings
		' mode the stored value is shown as is.
		If Status = "Setting" Then
			cmbServer.Text = My.Settings.Server
		Else
			If My.Settings.Server = "Localhost" Then
				cmbServer.Text = My.Computer.Name
			Else
				cmbServer.Text = My.Settings.Server
			End If
		End If
		txtPort.Text = My.Settings.Port
		txtUserID.Text = My.Settings.UserID
		txtPassword.Text = My.Settings.Password
		With cmbAuthentication
			.Items.Add("Windows Authentication")
			.Items.Add("SQL Server Authentication")
		End With
		' Setting Text after the items exist also raises TextChanged, whose handler applies the
		' same enable/disable rule as the block below.
		cmbAuthentication.Text = My.Settings.Authentication
		If cmbAuthentication.Text = "SQL Server Authentication" Then
			txtUserID.Enabled = True
			txtPassword.Enabled = True
		Else
			txtUserID.Enabled = False
			txtPassword.Enabled = False
		End If
		If My.Settings.TCP = True Then
			txtPort.Enabled = True
		Else
			txtPort.Enabled = False
		End If
		cboDBName.Text = My.Settings.DBName
		txtConnString.Text = My.Settings.Conn_Online
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		' Both branches save and regenerate the DSN; only startup mode closes this form and
		' restarts the splash screen with its progress bar reset to 0.
		If Status = "Setting" Then
			Call Save_Setting()
			CreateDSN.SQL()
			MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
		Else
			Save_Setting()
			CreateDSN.SQL()
			MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
			Me.Close()
			With SplashScreen
				.Show()
				.PB.Value = 0
				.SplashTimer.Start()
			End With
		End If

	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		' In startup mode, closing ends the whole application with End instead of closing only
		' this form.
		If Status = "Setting" Then
			Me.Close()
		Else
			End
		End If
	End Sub

	Private Sub chkOnline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnline.CheckedChanged
		' Keeps the port box in step with the TCP checkbox, matching the rule applied on Load.
		If chkOnline.Checked = False Then
			txtPort.Enabled = False
		Else
			txtPort.Enabled = True
		End If
	End Sub

	Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
		CEK_Server()
	End Sub

	Private Sub cmbAuthentication_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAuthentication.TextChanged
		If cmbAuthentication.Text = "SQL Server Authentication" Then
			txtPassword.Enabled = True
			txtUserID.Enabled = True
		Else
			txtPassword.Enabled = False
			txtUserID.Enabled = False
		End If

	End Sub

	''' <summary>
	''' Clearing before each fetch stops names from piling up across openings; connection errors
	''' appear as a message instead of escaping the event.
	''' </summary>
	Private Sub cboDBName_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBName.DropDown
		cboDBName.Items.Clear()
		Try
			GetDatabaseNames()
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.Click
		' Status is passed on so DB_Attach shares this form's mode; in settings mode it becomes an
		' MDI child unless Mode is "Basic".
		DB_Attach.Status = Status
		Me.Close()
		If Status = "Setting" Then
			With DB_Attach
				If Mode <> "Basic" Then .MdiParent = MDI_Parent
				.Show()
				.Focus()
			End With
		Else
			DB_Attach.Show()
		End If
	End Sub

End Class
