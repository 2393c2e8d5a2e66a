Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Telegram.Bot

' The part started as a user starts it, on input made here: the SQL Server stand-in with the
' schema and two members, the time stand-in, the PPOB supplier stand-in, and the program's own
' start (splash screen -> date check -> loads -> main window -> InitBot).
Public Class BotFixture
    Implements IDisposable

    Public Const Member1 As Integer = 5001      ' registered (TelegramID set), PIN 1234
    Public Const Member2 As Integer = 5002      ' not yet registered, phone 081200000002
    Public Const Stranger As Integer = 5009     ' no member at all
    Public ReadOnly Root As String
    Public ReadOnly Output As String
    Public ReadOnly ConnString As String
    ''' <summary>
    ''' Filled by the PPOB process's output handler on another thread, so any reader should lock on
    ''' it as the handler does.
    ''' </summary>
    Public ReadOnly SupplierRequests As New List(Of String)
    ''' <summary>
    ''' Every process launched by Start, so that Dispose can kill each of them.
    ''' </summary>
    Private ReadOnly Started As New List(Of Process)
    Public Splash As SPTelegram.SplashScreen
    ' Message boxes shown during the start (none expected).
    Public StartMessages As List(Of String)

    Public Sub New()
        Root = Path.GetDirectoryName(GetType(BotFixture).Assembly.Location)
        Do Until Directory.Exists(Path.Combine(Root, "stubs"))
            ' TrimEnd drops a trailing separator, so GetDirectoryName really moves up a level
            ' instead of returning the same folder.
            Root = Path.GetDirectoryName(Root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Output = Path.Combine(Path.GetTempPath(), "sptelegram-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Output)
        Environment.SetEnvironmentVariable("BACKEND_OUTPUT", Output)

        ' The date check asks time.nist.gov (the hosts line points it here) on port 13.
        If Not Answers("time.nist.gov", 13) Then
            Start(Path.Combine(Root, "stubs/TimeServer/bin/Debug/net10.0/TimeServer.dll"), "")
            WaitFor("time.nist.gov", 13)
        End If

        ' The operating system picks the port, so parallel runs on one machine do not collide.
        Dim port As Integer = FreePort()
        Dim data As String = Path.Combine(Output, "data")
        Directory.CreateDirectory(data)
        ' The schema of 002_SP: the scripts its Init.txt names, in that order.
        Dim schema As String = Path.Combine(Root, "002_SP/src/SQL/Init.txt")
        ' This gives, for example, "--port 51234 --data "<Output>\data" --password backend --init
        ' SPKSP="<Init.txt>"". The password here must match the one in ConnString.
        Start(Path.Combine(Root, "stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll"),
              "--port " & port & " --data """ & data & """ --password backend --init SPKSP=""" & schema & """")
        WaitFor("127.0.0.1", port)
        ' The ",port" after the host is SQL Server's syntax for a port other than the default.
        ConnString = "Data Source=127.0.0.1," & port & ";Initial Catalog=SPKSP;User ID=sa;Password=backend;Connection Timeout=30;"

        ' The top-up supplier: the PPOB stand-in, with the account the settings hold; every request it
        ' gets is kept.
        Dim supplierPort As Integer = FreePort()
        Start(Path.Combine(Root, "stubs/PPOB/bin/Debug/net10.0/PPOB.dll"), "--ports " & supplierPort & " --user coopuser --key coopkey",
              Sub(sender, e)
                  ' Only lines containing "<commands>" are kept. e.Data is Nothing when the stream
                  ' ends.
                  If e.Data IsNot Nothing AndAlso e.Data.Contains("<commands>") Then
                      SyncLock SupplierRequests
                          SupplierRequests.Add(e.Data)
                      End SyncLock
                  End If
              End Sub)
        WaitFor("127.0.0.1", supplierPort)

        Seed("http://127.0.0.1:" & supplierPort & "/v1/legacy/index")

        ' The program's own start: the splash screen runs it and opens the main window. Its Load
        ' may reload the settings (on a new version), so the server is set after it.
        Splash = New SPTelegram.SplashScreen
        Splash.Show()
        With SPTelegram.My.MySettings.Default
            .Server = "127.0.0.1," & port
            .DBName = "SPKSP"
            .UserID = "sa"
            .Password = "backend"
            .Authentication = "SQL Server Authentication"
            .TelegramUserName = "coop_test_bot"
            .TelegramToken = "1234567:test"
        End With
        Using d As New Dialogs
            Dim until As Date = Now.AddSeconds(60)
            ' DoEvents pumps this thread's messages, so the splash screen's timer and loads run
            ' while the loop waits up to 60 seconds for the Telegram_Pending window. A timeout is
            ' not an error here.
            Do While Now < until AndAlso Not Application.OpenForms.OfType(Of SPTelegram.Telegram_Pending).Any()
                Application.DoEvents()
                Thread.Sleep(20)
            Loop
            ' These are the dialog texts caught during the start, kept for the tests to check.
            StartMessages = d.Texts
        End Using
    End Sub

    Private Sub Seed(supplierUrl As String)
        ' The Password column holds the PIN times 123456 as text. For PIN 1234 that is
        ' "152344704"; for Member2's 4321 it is "533453376".
        Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, Alamat, No_Identitas, Telephone, Sex, TelegramID, Password) VALUES (@a, @b, @c, @d, @e, @f, @g, @h)",
             "0001", "Made Wirawan", "Jl. Raya 1", "5101000001", "081200000001", "Pria", CStr(Member1), CStr(1234 * 123456))
        Exec("INSERT INTO TBLNasabah (No_ID, Nama_Nasabah, Alamat, No_Identitas, Telephone, Sex, TelegramID, Password) VALUES (@a, @b, @c, @d, @e, @f, @g, @h)",
             "0002", "Ni Luh Sari", "Jl. Raya 2", "5101000002", "081200000002", "Wanita", "", CStr(4321 * 123456))
        Exec("INSERT INTO TBS_Nasabah (No_Rek, No_ID, Jenis, Suku_Bunga, Saldo_Awal, Aktif) VALUES (@a, @b, @c, @d, @e, @f)",
             "01.0001", "0001", "SIMPANAN SUKARELA", 3.5D, 0D, True)
        ' This gives member 0001 a balance of 500000 from a credit dated three days ago.
        Exec("INSERT INTO TBS_Transaksi (No_Trx, No_Rek, Tgl_Trx, Kode_Trx, Debet, Kredit, Saldo, Keterangan, Jurnal_ID, User_ID, Kas_ID) VALUES (@a, @b, @c, @d, @e, @f, @g, @h, @i, @j, @k)",
             "TS0001", "01.0001", Today.AddDays(-3), "1001", 0D, 500000D, 500000D, "Setoran", "Auto", "admin", "1111011001")
        Exec("INSERT INTO MoPulPriceList (Kode, Operator, Nominal, HPP, Harga) VALUES (@a, @b, @c, @d, @e)",
             "htelkomsel10000", "TELKOMSEL", "10000", 10200D, 11000D)
        Exec("INSERT INTO MoPulPriceList (Kode, Operator, Nominal, HPP, Harga) VALUES (@a, @b, @c, @d, @e)",
             "htelkomsel25000", "TELKOMSEL", "25000", 25100D, 26000D)
        Exec("INSERT INTO MoPulPriceList (Kode, Operator, Nominal, HPP, Harga) VALUES (@a, @b, @c, @d, @e)",
             "xld10000", "XL", "10000", 10300D, 11000D)
        Exec("UPDATE My_Setting SET MoPulUser=@a, MoPulKey=@b, MoPulURL=@c", "coopuser", "coopkey", supplierUrl)
        Exec("UPDATE Settings SET Kas=@a", "1111011001")
    End Sub

    Public Sub Exec(sql As String, ParamArray values As Object())
        Using c As New SqlConnection(ConnString)
            c.Open()
            Using cmd As New SqlCommand(sql, c)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@" & ChrW(AscW("a"c) + i), values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(sql As String, ParamArray values As Object()) As DataTable
        Dim dt As New DataTable
        Using c As New SqlConnection(ConnString)
            c.Open()
            Using cmd As New SqlCommand(sql, c)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@" & ChrW(AscW("a"c) + i), values(i))
                Next
                Using da As New SqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>Hands one update to the bot and returns what it sent in answer.</summary>
    Public Function Send(line As String) As List(Of SentItem)
        ' Counts the items already in Sent, so only those appended during this Deliver are
        ' returned and earlier replies are left out.
        Dim before As Integer = TelegramBotClient.Sent.Count
        TelegramBotClient.Deliver(line)
        Return TelegramBotClient.Sent.Skip(before).ToList()
    End Function

    Private Sub Start(dll As String, args As String, Optional onLine As DataReceivedEventHandler = Nothing)
        ' Runs "dotnet "<dll>" <args>" with both streams redirected. Reading them asynchronously
        ' keeps a full pipe from stalling the child.
        Dim p As Process = Process.Start(New ProcessStartInfo("dotnet", """" & dll & """ " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' Attached before BeginOutputReadLine, so no line goes to the handler before it is in
        ' place.
        If onLine IsNot Nothing Then AddHandler p.OutputDataReceived, onLine
        p.BeginOutputReadLine()
        p.BeginErrorReadLine()
        Started.Add(p)
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the operating system pick a free port. The listener is stopped at once, and
        ' only the number is kept.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return port
    End Function

    ''' <summary>
    ''' True only if a TCP connection opens. Any exception, such as a refused connection or an
    ''' unknown host, gives False.
    ''' </summary>
    Private Shared Function Answers(host As String, port As Integer) As Boolean
        Try
            Using c As New TcpClient(host, port)
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Polls every 200 ms for up to 30 seconds and returns quietly on timeout. A server that never
    ''' came up shows as a later failure.
    ''' </summary>
    Private Shared Sub WaitFor(host As String, port As Integer)
        Dim until As Date = Now.AddSeconds(30)
        Do Until Answers(host, port) OrElse Now > until
            Thread.Sleep(200)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In Started
            Try
                ' Errors are ignored, for example when a process has already exited.
                p.Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub
End Class

''' <summary>
''' Every test class marked Collection("bot") shares one BotFixture, made once and disposed after
''' the last of them.
''' </summary>
<CollectionDefinition("bot")>
Public Class BotCollection
    Implements ICollectionFixture(Of BotFixture)
End Class
