''' <summary>
''' Lets the user pick a date range, then sets the shared ReportType and shows the shared
''' Reports_General form.
''' </summary>
Public Class TBS_Baru

    Private Sub Periode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)

        ' Defaults to the month so far: on the 15th, the range runs from the 1st to the 15th.
        dtDari.Value = GetFirstDayOfMonth(Date.Today.Date)
        dtSampai.Value = Date.Today.Date
        BackColor = My.Settings.FormColour
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Set before Show so it is in place when the report form opens.
        ReportType = "TBS Baru"
        With Reports_General
            ' Outside Basic mode the report becomes a child window of MDI_Parent.
            If Mode <> "Basic" Then .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Close()
    End Sub
End Class
