''' <summary>
''' Offers a date-range form for the PB realisation reports, with three buttons that each assign a
''' different ReportType string and then open the same Reports_General form. On load the range is
''' preset to the current month so far, and the title comes from Status_Form, which the caller must
''' set before the form loads.
''' </summary>
Public Class PB_Realisasi
    Public Status_Form As String
    Public KodeWil As String = Nothing
    Private Sub Periode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' For a day in month 7, Bulan becomes 7, and dtDari below becomes the 1st of month 7.
        Tahun = CInt(Format(Date.Today, "yyyy"))
        Bulan = CInt(Format(Date.Today, "MM"))
        ' Sets the start to the first day of the current month, built from the year, month and
        ' day directly.
        dtDari.Value = New Date(Tahun, Bulan, 1)
        dtSampai.Value = Date.Today
        Me.Text = Status_Form
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        ' ReportType is assigned before Reports_General is shown, so the report form opens with
        ' this choice; the other two buttons repeat this pattern with a different string.
        ReportType = "PB Realisasi"
        With Reports_General
            ' In any Mode other than Basic the report becomes a child window of MDI_Parent; in
            ' Basic it opens as its own top-level window.
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
    Private Sub btnPerKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerKolektor.Click
        ReportType = "PB Realisasi Kolektor"
        With Reports_General
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub btnRekapKolektor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRekapKolektor.Click
        ReportType = "PB Realisasi Kolektor Rekap"
        With Reports_General
            If Not Mode = "Basic" Then
                .MdiParent = MDI_Parent
            End If
            .Show()
            .Focus()
        End With
    End Sub
End Class
