' Builds a SQL Server connection string from application settings and opens one SqlConnection held
' by the instance. Open picks the string in this order: a non-empty Conn_Online setting wins
' outright. Otherwise the TCP setting decides whether the server is written as "server,port" with
' the TCP network library, and Authentication decides between user/password and integrated
' security. The chosen string is also copied to CNStr. Close closes the same object that Open
' returns.
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient

Namespace SQL_DB
Public Class SQL_Connection
    Public Server As String
    Public Port As String
    Public UserID As String
    Public Password As String
    Public Conn_String As String
    Public Koneksi As New SqlConnection

    Public Function Open() As SqlConnection
        Server = My.Settings.Server
        Port = My.Settings.Port
        UserID = My.Settings.UserID
        Password = My.Settings.Password

        If My.Settings.Conn_Online <> "" Then
            Conn_String = My.Settings.Conn_Online
        Else
            If My.Settings.TCP = True Then
                ' Only an exact match of this text selects user/password login; any other value,
                ' including empty, falls through to integrated security.
                If My.Settings.Authentication = "SQL Server Authentication" Then
                    ' For example, Server "db1" and Port "1433" give "Data Source=db1,1433".
                    Conn_String = "Data Source=" & My.Settings.Server & "," & My.Settings.Port & ";Network library=DBMSSOCN;Initial Catalog=" & My.Settings.DBName & ";User ID=" & My.Settings.UserID & ";Password=" & My.Settings.Password & ";Pooling=True;Connection Timeout=300;"
                Else
                    Conn_String = "Data Source=" & My.Settings.Server & "," & My.Settings.Port & ";Network library=DBMSSOCN;Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;Pooling=True;Connection Timeout=300;"
                End If
            Else
                If My.Settings.Authentication = "SQL Server Authentication" Then
                    Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";User ID=" & My.Settings.UserID & ";Password=" & My.Settings.Password & ";Pooling=True;Connection Timeout=300;"
                Else
                    Conn_String = "Data Source=" & My.Settings.Server & ";Initial Catalog=" & My.Settings.DBName & ";Integrated Security=True;Pooling=True;Connection Timeout=300;"
                End If

            End If
        End If
        ' ConnectionString cannot be changed while the connection is open, so an open connection
        ' is closed first; a second call to Open reconnects instead of throwing.
        If Koneksi.State = ConnectionState.Open Then Koneksi.Close()
        Koneksi.ConnectionString = Conn_String
        Koneksi.Open()
        CNStr = Conn_String
        Return Koneksi
    End Function

    Public Function Close() As SqlConnection
        Koneksi.Close()
        Return Koneksi
    End Function
End Class
End Namespace
