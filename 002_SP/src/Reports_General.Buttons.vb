Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Reports_General
    Inherits System.Windows.Forms.Form

    Private Sub btnTutup_Click(sender As System.Object, e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub

    Private Sub btnLayout_Click(sender As System.Object, e As EventArgs) Handles btnLayout.Click
        Dim tempProcess As New Process
        Dim ps As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        ps.UseShellExecute = True
        ps.WindowStyle = ProcessWindowStyle.Normal
        tempProcess.StartInfo = ps
        tempProcess.Start()
        ' Dispose frees only this Process object. The program that Start launched keeps running.
        tempProcess.Dispose()
    End Sub

    Private Sub btnPrint_Click_1(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try
            ' Prints one uncollated copy, with start page 1 and end page 0.
            cryRpt.PrintToPrinter(1, False, 1, 0)
        Catch ex As Exception
            ' Prefixing the running method's name shows which handler failed.
            MsgBox(System.Reflection.MethodBase.GetCurrentMethod().Name & " " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
