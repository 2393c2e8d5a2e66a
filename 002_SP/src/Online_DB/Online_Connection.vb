' Opens a SQL Server connection using the Web_Conn application setting and returns the one
' SqlConnection instance this object keeps, reopening it on each call.
Imports System.Data.SqlClient

Namespace Online_DB
Public Class Online_Connection
    Public Sub New()
        Koneksi = New SqlConnection
    End Sub

    Public Server As String
    Public Port As String
    Public UserID As String
    Public Password As String
    Public DBName As String
    Public Conn_String As String
    Public Koneksi As SqlConnection


    Public Function Online() As SqlConnection
        Try
            Conn_String = My.Settings.Web_Conn

            ' SqlConnection rejects a ConnectionString change while open, so an open connection is
            ' closed first.
            If Koneksi.State = ConnectionState.Open Then
                Koneksi.Close()
            End If

            Koneksi.ConnectionString = Conn_String
            Koneksi.Open()
            Return Koneksi
        Catch

        End Try
        ' Reached only when an exception is swallowed above, so callers must check for Nothing.
        Return Nothing
    End Function
End Class
End Namespace
