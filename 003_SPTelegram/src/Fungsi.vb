Imports System.Net.Sockets
Imports System.IO
Imports System.Globalization

Module Fungsi

    ''' <summary>
    ''' Asks a NIST time server for the date and time over the daytime protocol (TCP port 13) and
    ''' stores it, in local time, in Public_Var.SDate. The server answers one line,
    ''' "JJJJJ YY-MM-DD HH:MM:SS TT L H msADV UTC(NIST) OTM", in UTC. When the server cannot be
    ''' reached or the answer cannot be read, SDate becomes Date.MinValue, so the caller's date
    ''' check fails.
    ''' </summary>
    Public Function GetNISTTime(ByVal Host As String) As Date
        Try
            Dim Answer As String
            Using Client As New TcpClient(Host, 13)
                Client.ReceiveTimeout = 10000
                Using Reader As New StreamReader(Client.GetStream())
                    Answer = Reader.ReadToEnd().Trim()
                End Using
            End Using
            Dim UTC As Date = Date.ParseExact(Answer.Substring(6, 17), "yy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            SDate = Date.SpecifyKind(UTC, DateTimeKind.Utc).ToLocalTime()
        Catch ex As Exception
            SDate = Date.MinValue
        End Try
        Return SDate
    End Function

    Public Function GetFirstDayOfMonth() As Date
        Return New Date(Today.Year, Today.Month, 1)
    End Function

    Public Function GetFirstDayOfLastMonth() As Date
        Return GetFirstDayOfMonth().AddMonths(-1)
    End Function

    Public Function GetLastDayOfLastMonth() As Date
        Return GetFirstDayOfMonth().AddDays(-1)
    End Function
End Module
