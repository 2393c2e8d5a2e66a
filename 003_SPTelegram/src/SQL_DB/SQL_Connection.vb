' Builds a SQL Server connection string from saved settings using either SQL login or integrated
' security, then reopens one shared connection with it. Close shuts that same object.
Namespace SQL_DB
Public Class SQL_Connection
    Public Conn_String As String
    Public Koneksi As New SqlClient.SqlConnection
    Public Server As String
    Public Port As String
    Public UserID As String
    Public Password As String
    Public Function Open() As SqlClient.SqlConnection
        Server = My.Settings.Server
        UserID = My.Settings.UserID
        Password = My.Settings.Password
        ' Any value other than this exact text falls through to integrated security, so the user
        ' ID and password go unused.
        If My.Settings.Authentication = "SQL Server Authentication" Then
            Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";User ID=" & My.Settings.UserID & ";Password=" & My.Settings.Password & ";Connection Timeout=10;"
        Else
            Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;Connection Timeout=10;"
        End If

        If Koneksi.State = ConnectionState.Open Then Koneksi.Close()
        Koneksi.ConnectionString = Conn_String
        ' Failures here are not caught, unlike in the online helper, so the exception reaches the
        ' caller.
        Koneksi.Open()
        Return Koneksi
    End Function

    Public Function Close() As SqlClient.SqlConnection
        Koneksi.Close()
        Return Koneksi
    End Function
End Class
End Namespace
