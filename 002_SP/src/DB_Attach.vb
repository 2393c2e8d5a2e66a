' A settings form lets the user pick a SQL Server, an authentication mode and a database, then
' test a connection, attach an .MDF file and store the choices in My.Settings. Server_Load fills
' the controls from saved settings. The checkbox and combo handlers keep the port and credential
' boxes enabled to match. The server list is filled from the network the first time the dropdown
' opens. CEK_Server and btnAttach_Click each build a connection string from the current control
' values and check it by opening and closing a SqlConnection. The Status field decides whether
' closing or saving returns to the caller or moves on to other forms.
Imports System.Data.SqlClient
Public Class DB_Attach
    ''' <summary>
    ''' Only the value "Setting" is tested. With it, the close, save and server buttons just close
    ''' or reopen forms; any other value, including Nothing, makes close end the application and
    ''' save go on to Login.
    ''' </summary>
    Public Status As String

    Sub Save_Setting()
        My.Settings.TCP = chkOnline.CheckState
        My.Settings.Server = cmbServer.Text
        My.Settings.Port = txtPort.Text
        My.Settings.UserID = txtUserID.Text
        My.Settings.Password = txtPassword.Text
        My.Settings.FTP = chkFTP.CheckState
        My.Settings.Authentication = cmbAuthentication.Text
        My.Settings.DBName = txtDBName.Text
        ' Save writes the assignments above to the user settings file now, rather than leaving
        ' them only in memory.
        My.Settings.Save()
    End Sub

    Sub CEK_Server()
        Dim STRING_KONEKSI As String
        ' With FTP checked no string is built, so the connection below gets no connection string,
        ' Open throws, and the failure message is shown.
        If chkFTP.Checked = True Then
        Else
            If chkOnline.Checked = True Then
                ' This branch reads the authentication chosen in the combo, so it follows the
                ' current selection.
                If cmbAuthentication.Text = "SQL Server Authentication" Then
                    ' Over TCP the port is appended after a comma, and DBMSSOCN selects the TCP/IP
                    ' network library. For example, server HOST and port 1433 give Data
                    ' Source=HOST,1433.
                    STRING_KONEKSI = "Data Source=" & cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN;Initial Catalog=" & txtDBName.Text & ";User ID=" & txtUserID.Text & ";Password=" & txtPassword.Text & ";"
                Else
                    STRING_KONEKSI = "Data Source=" & cmbServer.Text & "," & txtPort.Text & ";Network library=DBMSSOCN;Initial Catalog=" & txtDBName.Text & ";Integrated Security=True;"
                End If
            Else
                If cmbAuthentication.Text = "SQL Server Authentication" Then
                    ' Without TCP only the server name is used, so the client library chooses the
                    ' protocol and port itself.
                    STRING_KONEKSI = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & txtDBName.Text & ";User ID=" & txtUserID.Text & ";Password=" & txtPassword.Text & ";"
                Else
                    STRING_KONEKSI = "Data Source=" & cmbServer.Text & ";Initial Catalog=" & txtDBName.Text & ";Integrated Security=True;"
                End If
            End If
        End If
        ' The connection is opened and closed purely as a test; no setting is written here in
        ' either outcome.
        Dim cn As New SqlConnection(STRING_KONEKSI)
        Try
            cn.Open()

            cn.Close()

            MsgBox("Koneksi Sukses", MsgBoxStyle.Information)
        Catch ex As Exception
            ' Inside a Catch block Err.Description holds the caught exception's message.
            MsgBox("Koneksi Gagal" & vbCrLf & Err.Description, MsgBoxStyle.Critical)
            cn.Close()
        End Try
    End Sub

    Sub GET_Server()
        Dim dtServer As DataTable
        Try
            ' The network is enumerated only while the list is empty, so once names are loaded,
            ' later dropdowns reuse them.
            If cmbServer.Items.Count = 0 Then
                MsgBox("Please Wait While We Getting Server Names. Please Click OK to Continue", MsgBoxStyle.Information)
                Cursor.Current = Cursors.WaitCursor
                ' GetDataSources broadcasts for SQL Server instances and can take several seconds,
                ' hence the message and wait cursor before it.
                dtServer = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources
                ' Loop through the data table to extract server names 
                For Each dtrow As DataRow In dtServer.Rows
                    ' Check if instance name is empty, add only server name 
                    If dtrow("InstanceName").ToString = "" Then
                        cmbServer.Items.Add(dtrow("ServerName"))
                    Else
                        ' If instance name exists, add server name with instance name 
                        cmbServer.Items.Add(dtrow("ServerName").ToString & "\" & dtrow("InstanceName").ToString)
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Restoring the cursor in Finally keeps an enumeration error from leaving the wait
            ' cursor on screen.
            Cursor.Current = Cursors.Default
            ' dtServer stays Nothing when enumeration was skipped, so the first name (e.g.
            ' PC1\SQLEXPRESS from ServerName PC1 and InstanceName SQLEXPRESS) is selected only
            ' right after a fresh fill.
            If Not dtServer Is Nothing Then
                dtServer.Dispose()
                If cmbServer.Items.Count > 0 Then
                    cmbServer.Text = cmbServer.Items(0)
                End If
            End If
        End Try
    End Sub

    Private Sub Server_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkFTP.Checked = My.Settings.FTP
        chkOnline.Checked = My.Settings.TCP
        cmbServer.Text = My.Settings.Server
        txtPort.Text = My.Settings.Port
        txtUserID.Text = My.Settings.UserID
        txtPassword.Text = My.Settings.Password

        ' The two choices are added here on load; the TextChanged handler compares against these
        ' exact strings.
        With cmbAuthentication
            .Items.Add("Windows Authentication")
            .Items.Add("SQL Server Authentication")
        End With
        ' The saved Authentication setting is not read back, so the form starts at Windows
        ' Authentication with the credential boxes disabled.
        cmbAuthentication.Text = "Windows Authentication"
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
        ' Applies the same port rule as chkOnline_CheckedChanged, but from the saved flag.
        If My.Settings.TCP = True Then
            txtPort.Enabled = True
        Else
            txtPort.Enabled = False
        End If
        txtDBName.Text = My.Settings.DBName
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both branches save and call CreateDSN.SQL; only the non-Setting branch also closes this
        ' form and shows Login.
        If Status = "Setting" Then
            Call Save_Setting()
            Call CreateDSN.SQL()
            MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
        Else
            Call Save_Setting()
            Call CreateDSN.SQL()
            MsgBox("Pengaturan Tersimpan", MsgBoxStyle.Information)
            Me.Close()
            Login.Show()
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' In Setting mode only this form closes; otherwise End stops the whole application at
        ' once.
        If Status = "Setting" Then
            Me.Close()
        Else
            End
        End If
    End Sub

    Private Sub chkOnline_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOnline.CheckedChanged
        If chkOnline.Checked = False Then
            txtPort.Enabled = False
        Else
            txtPort.Enabled = True
        End If
    End Sub


    Private Sub btnAttach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttach.Click
        Dim cmd As New SqlConnection

        If cmbAuthentication.Text = "SQL Server Authentication" Then
            ' AttachDbFilename makes the server attach the chosen .MDF under the txtDBName name if
            ' it is not attached yet, so a successful Open is the attach itself.
            cmd.ConnectionString = "Data Source=" & cmbServer.Text & ";AttachDbFilename=" & txtLocation.Text & ";User ID=" & txtUserID.Text & ";Password=" & txtPassword.Text & ";Database=" & txtDBName.Text & ";"
        Else
            cmd.ConnectionString = "Data Source=" & cmbServer.Text & ";AttachDbFilename=" & txtLocation.Text & ";Integrated Security=True;Database=" & txtDBName.Text & ";"
        End If

        Try
            cmd.Open()
            cmd.Close()
            ' Settings change only after the attach succeeds; Save is not called here, and TCP,
            ' port and FTP keep their values.
            My.Settings.Server = cmbServer.Text
            My.Settings.Authentication = cmbAuthentication.Text
            My.Settings.UserID = txtUserID.Text
            My.Settings.Password = txtPassword.Text
            My.Settings.DBName = txtDBName.Text
            CreateDSN.SQL()
            MsgBox("Attach Database Sukses", MsgBoxStyle.Information)
            Me.Close()
            ' The splash progress bar is reset to 0 and its timer started after this form closes.
            With SplashScreen
                .Show()
                .PB.Value = 0
                .SplashTimer.Start()
            End With
        Catch ex As Exception
            MsgBox("Attach Database Gagal " & ex.Message & "", MsgBoxStyle.Critical)
            cmd.Close()
        End Try
    End Sub

    Private Sub cmbAuthentication_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAuthentication.TextChanged
        ' Credentials are editable only for SQL Server Authentication, since Windows
        ' Authentication builds strings with Integrated Security instead.
        If cmbAuthentication.Text = "SQL Server Authentication" Then
            txtUserID.Enabled = True
            txtPassword.Enabled = True
        Else
            txtUserID.Enabled = False
            txtPassword.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A single dialog instance serves every btnOpen click; its InitialDirectory and Filter are set
    ''' again on each use.
    ''' </summary>
    Dim OpenFileDialog As New OpenFileDialog
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        OpenFileDialog.InitialDirectory = Application.StartupPath & "\Database"
        OpenFileDialog.Filter = "SQL Server Database (*.MDF)|*.MDF"
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            txtLocation.Text = OpenFileDialog.FileName
            Try
                Dim UserAccount As String = System.Environment.UserDomainName & "\" & System.Environment.UserName
                AccessControl.AddDirectorySecurity(txtLocation.Text, UserAccount, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Allow)
            Catch ex As Exception
                ' The message is prefixed with the running method's name, btnOpen_Click.
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod.Name & " " & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub btnServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServer.Click
        ' Status is copied before closing so the Server form follows the same mode.
        Server.Status = Status
        Me.Close()
        If Status = "Setting" Then
            With Server
                ' Server becomes an MDI child of MDI_Parent only in Setting mode and when Mode is
                ' not "Basic".
                If Mode <> "Basic" Then .MdiParent = MDI_Parent
                .Show()
                .Focus()
            End With
        Else
            Server.Show()
        End If
    End Sub

    Private Sub cmbServer_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServer.DropDown
        ' Every dropdown opening calls GET_Server, which does nothing once the list already holds
        ' names.
        Call GET_Server()
    End Sub

End Class
