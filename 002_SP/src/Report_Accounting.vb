''' <summary>
''' Options of the financial statements. The menu sets the period and the variant before Show:
''' rdoNH for the internal statements (1 January to today), rdoNP for the official ("Resmi/Dinas")
''' ones. "Laporan Kegiatan" and "Sektor Kredit" print through Reports_General, which reads
''' dtSampai and cboRupiah here; the other statements print through Report.
''' </summary>
Public Class Report_Accounting

    Private Sub Report_Accounting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour
        ' The period and the variant are left as the caller set them.
        cboLaporan.Items.AddRange(New Object() {"Neraca", "Laba Rugi", "Neraca Saldo", "Neraca Lajur", "Laporan Kegiatan", "Sektor Kredit"})
        cboLaporan.SelectedIndex = 0
        cboRupiah.Items.AddRange(New Object() {"Rupiah", "Ribuan Rupiah", "Jutaan Rupiah"})
        cboRupiah.SelectedIndex = 0
        If rdoNH.Checked = False And rdoNP.Checked = False Then rdoNH.Checked = True
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim Viewer As Form
        Select Case cboLaporan.Text
            Case "Laporan Kegiatan"
                ReportType = "Laporan Kegiatan"
                Viewer = Reports_General
            Case "Sektor Kredit"
                ReportType = "PB Sektor Kredit"
                Viewer = Reports_General
            Case Else
                ReportType = cboLaporan.Text
                Viewer = Report
        End Select
        If Mode <> "Basic" Then Viewer.MdiParent = MDI_Parent
        Viewer.Show()
        Viewer.Focus()
    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        Me.Close()
    End Sub
End Class
