Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Viewer of the accounting reports. ReportType picks the .rpt under Report beneath the startup
''' folder and the screen whose period (and account) fill the record filter and parameters:
''' "Jurnal Umum" (Jurnal_Umum), "Rekap Jurnal" (Jurnal_Umum_Rekap, rows in Jurnal_PA/Jurnal_PI),
''' "Buku Besar" and "Buku Besar Added" (Buku_Besar), "Buku Besar Rekap" (Buku_Besar_Rekap, rows
''' in BB_Rekap), and the financial statements chosen on Report_Accounting ("Neraca", "Laba Rugi",
''' "Neraca Saldo", "Neraca Lajur"; rdoNP loads the official "_Dinas" layout).
''' </summary>
Public Class Report

    ''' <summary>
    ''' Sets one parameter of the loaded report; the report must define it.
    ''' </summary>
    Sub SET_PARAMETER(ByVal Name As String, ByVal Value As Object)
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        crParameterFieldLocation = crParameterFieldDefinitions(Name)
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
        crParameterDiscreteValue.Value = Value
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    Sub LOAD_Report(ByVal File As String, ByVal Formula As String, ByVal Dari As Date, ByVal Sampai As Date)
        cryRpt.Close()
        cryRpt.Load(Application.StartupPath & "\Report\" & File)
        If Formula <> "" Then cryRpt.RecordSelectionFormula = Formula
        SET_PARAMETER("Dalsatro", Dalsatro)
        SET_PARAMETER("Alamat", Alamat)
        SET_PARAMETER("Telpon", Telpon)
        SET_PARAMETER("Dari", Dari)
        SET_PARAMETER("Sampai", Sampai)
    End Sub

    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Mode = "Basic" Then Me.WindowState = FormWindowState.Maximized
        ' Company name, address and phone for the report header.
        MDI_Parent.GET_System()
        Try
            Select Case ReportType
                Case "Jurnal Umum"
                    LOAD_Report("ACC_Jurnal_Umum.rpt", "{Jurnal_Detail.Tanggal} IN " & CrDateTime(Jurnal_Umum.dtDari.Value.Date) & " TO " & CrDateTime(Jurnal_Umum.dtSampai.Value.Date), _
                                Jurnal_Umum.dtDari.Value.Date, Jurnal_Umum.dtSampai.Value.Date)
                Case "Rekap Jurnal"
                    LOAD_Report("ACC_Rekap_Jurnal.rpt", "", Jurnal_Umum_Rekap.dtDari.Value.Date, Jurnal_Umum_Rekap.dtSampai.Value.Date)
                Case "Buku Besar", "Buku Besar Added"
                    ' "Buku Besar Added" is the second print button of Buku_Besar: the same ledger in
                    ' its own layout.
                    LOAD_Report(IIf(ReportType = "Buku Besar", "ACC_Buku_Besar.rpt", "ACC_Buku_Besar_Added.rpt"), _
                                "{Jurnal_Detail.KodeAkun}='" & Replace(Buku_Besar.txtNokun.Text, "'", "''") & "' AND {Jurnal_Detail.Tanggal} IN " & _
                                CrDateTime(Buku_Besar.dtDari.Value.Date) & " TO " & CrDateTime(Buku_Besar.dtSampai.Value.Date), _
                                Buku_Besar.dtDari.Value.Date, Buku_Besar.dtSampai.Value.Date)
                    SET_PARAMETER("KodeAkun", Buku_Besar.txtNokun.Text)
                    SET_PARAMETER("NamaAkun", Buku_Besar.txtNakun.Text)
                    SET_PARAMETER("Saldo_Awal", Buku_Besar.txtAwal.Text)
                Case "Buku Besar Rekap"
                    LOAD_Report("ACC_Buku_Besar_Rekap.rpt", "", Buku_Besar_Rekap.dtDari.Value.Date, Buku_Besar_Rekap.dtSampai.Value.Date)
                    SET_PARAMETER("KodeAkun", Buku_Besar_Rekap.txtNokun.Text)
                    SET_PARAMETER("NamaAkun", Buku_Besar_Rekap.txtNakun.Text)
                    SET_PARAMETER("Saldo_Awal", Buku_Besar_Rekap.txtAwal.Text)
                Case "Neraca", "Laba Rugi", "Neraca Saldo", "Neraca Lajur"
                    LOAD_Report("ACC_" & Replace(ReportType, " ", "_") & IIf(Report_Accounting.rdoNP.Checked, "_Dinas", "") & ".rpt", "", _
                                Report_Accounting.dtDari.Value.Date, Report_Accounting.dtSampai.Value.Date)
                    SET_PARAMETER("Rupiah", Report_Accounting.cboRupiah.Text)
            End Select
            CrDBLogin()
            CR.ReportSource = cryRpt
        Catch ex As Exception
            MsgBox("ERROR GETING PARAMETER " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
