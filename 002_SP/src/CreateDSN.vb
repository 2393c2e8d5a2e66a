''' <summary>
''' The ODBC data source through which the report files reach the database.
''' </summary>
Module CreateDSN
    ''' <summary>
    ''' Writes (or refreshes) the user ODBC data source named after the database, pointing at the
    ''' saved server settings.
    ''' </summary>
    Public Sub SQL()
        Dim DSN As String = My.Settings.DBName
        Dim Server As String = My.Settings.Server
        If My.Settings.TCP = True Then Server = Server & "," & My.Settings.Port
        Using Sources As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\ODBC Data Sources")
            Sources.SetValue(DSN, "SQL Server")
        End Using
        Using Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\ODBC.INI\" & DSN)
            Key.SetValue("Driver", IO.Path.Combine(Environment.SystemDirectory, "SQLSRV32.dll"))
            Key.SetValue("Server", Server)
            Key.SetValue("Database", My.Settings.DBName)
            Key.SetValue("Description", DSN)
            If My.Settings.Authentication = "SQL Server Authentication" Then
                Key.SetValue("LastUser", My.Settings.UserID)
                Key.SetValue("Trusted_Connection", "No")
            Else
                Key.SetValue("Trusted_Connection", "Yes")
            End If
        End Using
    End Sub
End Module
