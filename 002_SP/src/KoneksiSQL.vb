''' <summary>
''' Connection helpers beside the shared CONN.
''' </summary>
Module KoneksiSQL
    ''' <summary>The connection string last opened by SQL_Connection.Open.</summary>
    Public CNStr As String

    ''' <summary>
    ''' A connection of its own on the current settings (not yet open), so that a Reader a caller
    ''' still has open on CONN is not closed under it.
    ''' </summary>
    Public Function Koneksi_Baru() As SqlClient.SqlConnection
        If String.IsNullOrEmpty(CNStr) Then CONN.Open()
        Return New SqlClient.SqlConnection(CNStr)
    End Function

    ''' <summary>
    ''' Runs sql and fills dt with its rows. Errors go to the caller.
    ''' </summary>
    Public Sub DTCreate(ByVal sql As String, ByVal dt As DataTable)
        Using cn As SqlClient.SqlConnection = Koneksi_Baru()
            Dim da As New SqlClient.SqlDataAdapter(sql, cn)
            da.Fill(dt)
        End Using
    End Sub
End Module
