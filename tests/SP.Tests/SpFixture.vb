Imports System.IO

' The program as a user starts it, on a database made here: the SQL Server stand-in with the
' SPKSP database its scripts create, the settings pointed at it, and an output folder for what the
' report, printer and chat stand-ins write.
Public Class SpFixture
    Implements IDisposable

    Public ReadOnly Db As StandIn
    Public ReadOnly Output As String

    Public Sub New()
        Output = Path.Combine(Path.GetTempPath(), "sp-tests-" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(Output)
        Environment.SetEnvironmentVariable("BACKEND_OUTPUT", Output)
        Db = New StandIn("SPKSP=" & StandIn.SpkspScript())
        Dialogs.Guard(10)
        ' Only the server differs from the shipped settings (the Server window's job), as for a new
        ' user: the rest stay at their defaults, which the settings file must keep.
        SP.My.MySettings.Default.Server = Db.Server
    End Sub

    Public Sub Exec(sql As String, ParamArray values As Object())
        Db.Exec("SPKSP", sql, values)
    End Sub

    Public Function Query(sql As String, ParamArray values As Object()) As DataTable
        Return Db.Query("SPKSP", sql, values)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Db.Dispose()
    End Sub
End Class

<CollectionDefinition("SP")>
Public Class SpCollection
    Implements ICollectionFixture(Of SpFixture)
End Class
