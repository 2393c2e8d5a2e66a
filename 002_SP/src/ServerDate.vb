' Shows the server's clock on the main window's label, counting it locally so the database is not
' queried every second. GetServerDateTime starts a one-second timer. The first successful tick
' reads GETDATE() into SDate, and each later tick adds one second to SDate.
Imports System
Public Class ServerDate
    Private Shared tmrLocalTimer As New Timer
    Dim IsFirstTime As Boolean = True

    Sub TimerEventProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs)
        If IsFirstTime Then
            Dim MCom As New SqlClient.SqlCommand

            Try
                With MCom
                    .Connection = CONN.Open
                    .CommandText = "Select GetDate()"
                End With
                SDate = MCom.ExecuteScalar
                MDI_Parent.lblServerTime.Text = Format(SDate, "dd-MM-yyyy HH:mm:ss")

                IsFirstTime = False
            Catch ex As Exception
                ' On failure IsFirstTime stays True and the line below re-enables the timer, so
                ' the next tick queries the server again.
                tmrLocalTimer.Enabled = False
                MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)

            End Try
        Else
            SDate = DateAdd(DateInterval.Second, 1, SDate)
        End If

        tmrLocalTimer.Enabled = True
        MDI_Parent.lblServerTime.Text = Format(SDate, "dd-MM-yyyy HH:mm:ss")
    End Sub

    Sub GetServerDateTime()
        AddHandler tmrLocalTimer.Tick, AddressOf TimerEventProcessor
        ' Set the Interval to 1 second.
        tmrLocalTimer.Interval = 1000
        tmrLocalTimer.Start()
    End Sub
End Class
