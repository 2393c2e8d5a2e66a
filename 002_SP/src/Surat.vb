' Clicking OK sets ReportType to "Surat Pengantar", then shows and focuses the Reports_General
' form as a child of MDI_Parent.
Imports CrystalDecisions.CrystalReports.Engine
Public Class Surat

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        ReportType = "Surat Pengantar"

        With Reports_General
            .MdiParent = MDI_Parent
            .Show()
            .Focus()
        End With

    End Sub


End Class
