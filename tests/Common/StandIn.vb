Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

' Test helper: starts the SQL Server stand-in (stubs/SqlServer) on a free loopback port with a
' fresh data folder, creating the databases from the given scripts, and stops it on Dispose.
Public Class StandIn
    Implements IDisposable

    Public Const Password As String = "backend"
    Public ReadOnly Port As Integer
    Public ReadOnly DataDir As String
    Private ReadOnly Proc As Process

    Public Shared ReadOnly Property RepoRoot As String
        Get
            ' Climbs from the test assembly's folder until it finds a folder holding Back-end.sln,
            ' so one must exist above it.
            Dim d = New DirectoryInfo(Path.GetDirectoryName(GetType(StandIn).Assembly.Location))
            Do Until File.Exists(Path.Combine(d.FullName, "Back-end.sln"))
                d = d.Parent
            Loop
            Return d.FullName
        End Get
    End Property

    ' The SPKSP database of 002_SP: the list of scripts its SQL\Init.txt names, in that order.
    Public Shared Function SpkspScript() As String
        Return Path.Combine(RepoRoot, "002_SP", "src", "SQL", "Init.txt")
    End Function

    Public ReadOnly Property Server As String
        Get
            Return "127.0.0.1," & Port
        End Get
    End Property

    ' inits: "NAME=script.sql" pairs, as the stand-in's --init takes them.
    Public Sub New(ParamArray inits As String())
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        DataDir = Path.Combine(Path.GetTempPath(), "standin-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(DataDir)
        Dim args = """" & Path.Combine(RepoRoot, "stubs", "SqlServer", "bin", "Debug", "net10.0", "SqlServer.dll") & """ --port " & Port &
                   " --data """ & DataDir & """ --password " & Password
        For Each i In inits
            ' Each pair becomes its own --init, in the order given.
            args &= " --init """ & i & """"
        Next
        Dim psi As New ProcessStartInfo("dotnet", args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Proc = Process.Start(psi)
        Dim line As String
        Do
            line = Proc.StandardOutput.ReadLine()
            If line Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in did not start")
        Loop Until line.Contains("listening")
        Dim drain As New Threading.Thread(Sub() Proc.StandardOutput.ReadToEnd()) With {.IsBackground = True}
        drain.Start()
    End Sub

    Public Function ConnectionString(database As String) As String
        Return "Data Source=" & Server & ";Initial Catalog=" & database & ";User ID=sa;Password=" & Password & ";"
    End Function

    Public Sub Exec(database As String, sql As String, ParamArray values As Object())
        Using c As New SqlClient.SqlConnection(ConnectionString(database)), cmd As New SqlClient.SqlCommand(sql, c)
            c.Open()
            ' Values bind by position. For example, Exec(db, "... WHERE id = @p0 AND name = @p1",
            ' 5, "x") binds 5 to @p0 and "x" to @p1.
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Query(database As String, sql As String, ParamArray values As Object()) As DataTable
        Dim dt As New DataTable
        Using c As New SqlClient.SqlConnection(ConnectionString(database)), cmd As New SqlClient.SqlCommand(sql, c)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            ' Fill opens and closes the connection itself, so Query, unlike Exec, never calls
            ' Open.
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Proc.HasExited Then Proc.Kill()
        ' Waiting for exit lets the process release its files before the data folder is deleted. A
        ' failed delete is ignored.
        Proc.WaitForExit()
        Try
            Directory.Delete(DataDir, True)
        Catch
        End Try
    End Sub
End Class
