' Reopens one shared SQL Server connection from the Web_Conn setting and hands that same object
' back to callers.
Imports System.Data.SqlClient
Imports System.Windows

Namespace Online_DB
Public Class Online_Connection
    Public Server As String
    Public Port As String
    Public UserID As String
    Public Password As String
    Public DBName As String
    Public Conn_String As String
    Public Koneksi As New SqlConnection
    Public Function Online() As SqlClient.SqlConnection
        Try
            Conn_String = My.Settings.Web_Conn
            ' Closing first lets the connection string be reassigned, since an open connection
            ' rejects that change.
            If Koneksi.State = ConnectionState.Open Then Koneksi.Close()
            Koneksi.ConnectionString = Conn_String
            Koneksi.Open()
            Online = Koneksi
        Catch ex As Exception
        End Try
    End Function
End Class
End Namespace
