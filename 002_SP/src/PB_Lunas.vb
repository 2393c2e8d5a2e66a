''' <summary>
''' Form that picks a date range, from the start of the current month to today by default, and opens
''' the shared Reports_General form with ReportType set to "PB Lunas".
''' </summary>
Public Class PB_Lunas
    Private Sub Periode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        Me.dtSampai.Value = Date.Today.Date
        Me.BackColor = My.Settings.FormColour
    End Sub
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' ReportType is assigned before Reports_General is shown.
        ReportType = "PB Lunas"
        With Reports_General
            ' Any Mode other than "Basic" opens the report inside MDI_Parent; "Basic" opens it as
            ' a separate window.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
