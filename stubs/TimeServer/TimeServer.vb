' Stands in for the NIST internet time service (time.nist.gov), which can't be reached here.
' It answers the daytime protocol (RFC 867) in NIST's format on TCP port 13 with this machine's
' clock:  <LF>JJJJJ YY-MM-DD HH:MM:SS TT L H msADV UTC(NIST) OTM<LF>
' Usage: TimeServer [--address 127.0.0.1] [--port 13]
' A hosts line "127.0.0.1 time.nist.gov" points the name the programs use at it.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Module TimeServer
    Function Main(args As String()) As Integer
        Dim address As IPAddress = IPAddress.Loopback
        Dim port As Integer = 13
        For i As Integer = 0 To args.Length - 2
            If args(i) = "--address" Then address = IPAddress.Parse(args(i + 1))
            If args(i) = "--port" Then port = CInt(args(i + 1))
        Next
        Dim listener As New TcpListener(address, port)
        listener.Start()
        Console.WriteLine("daytime (NIST format) on " & address.ToString() & ":" & port)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Answer(client))
        Loop
    End Function

    ''' <summary>The NIST daytime line for the given UTC time.</summary>
    Function DaytimeLine(utc As DateTime) As String
        ' Modified Julian Date: days since 1858-11-17.
        Dim mjd As Integer = CInt((utc.Date - New DateTime(1858, 11, 17)).TotalDays)
        ' TT: 00 = standard time, 50 = daylight saving time (US), as NIST reports it; 0 here.
        Return vbLf & mjd.ToString("00000") & " " & utc.ToString("yy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture) &
            " 00 0 0   0.0 UTC(NIST) * " & vbLf
    End Function

    Sub Answer(client As TcpClient)
        Try
            Using client
                Dim bytes As Byte() = Encoding.ASCII.GetBytes(DaytimeLine(DateTime.UtcNow))
                client.GetStream().Write(bytes, 0, bytes.Length)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
        End Try
    End Sub
End Module
