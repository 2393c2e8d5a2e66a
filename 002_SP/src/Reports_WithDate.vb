' A form that builds one of several Crystal Reports over a user-chosen date range and shows,
' prints or opens it. A preview picks the .rpt file from ReportType, loads it into the shared
' cryRpt and sets a date-based record selection formula. It then fills the company header
' parameters from the System table and the Dari/Sampai date parameters. Those parameter steps and
' the table logon loop act on whichever report cryRpt holds, so they must run after Load. The
' shared crParameter* variables are reused for each field in turn.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class Reports_WithDate

    ''' <summary>
    ''' Every report loaded here must define the parameters Dalsatro, Alamat and Telpon, because Item
    ''' fails for a missing name.
    ''' </summary>
    Public Sub GET_PARAMETER()
        ' The parameter collection belongs to the currently loaded report. GET_System is called
        ' first so the header values are fresh from the database before they are applied.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
        GET_System()
        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

    End Sub

    Public Sub GET_DATE_PARAMETER()
        ' Requires the loaded report to define Dari and Sampai. Each value is taken through .Date,
        ' which drops the time part, so both parameters hold midnight of the chosen day.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = dtDari.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue()
        crParameterDiscreteValue.Value = dtSampai.Value.Date
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub

    ''' <summary>
    ''' Reads the company header values into shared variables used by GET_PARAMETER.
    ''' </summary>
    Public Sub GET_System()
        cmdSystem = New SqlClient.SqlCommand
        With cmdSystem
            .Connection = CONN.Open
            .CommandText = "SELECT " & _
                "(NamaPerusahaan),(Unit),(Alamat),(Tlp),(Promo)" & _
                " FROM System"
        End With
        Reader = cmdSystem.ExecuteReader
        Try
            ' Every row is read and each one overwrites the last, so with several rows the final
            ' row wins. With no rows, the variables keep whatever they held before.
            While Reader.Read
                Dalsatro = Reader.GetValue(0)
                BH = Reader.GetValue(1)
                Alamat = Reader.GetValue(2)
                Telpon = Reader.GetValue(3)
            End While
        Catch ex As Exception
            ' If reading fails, every header value becomes "-" so the report still shows a
            ' placeholder.
            Dalsatro = "-"
            BH = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()
        End Try
        CONN.Close()
    End Sub

    Public Sub Login_DB()
        With crConnectionInfo
            .UserID = "Admin"
            .Password = "<password>"
            .Type = ConnectionInfoType.SQL
        End With

        ' Tables comes from the report currently in cryRpt, so this must run after Load. Each
        ' table gets the same connection info.
        CrTables = cryRpt.Database.Tables
        For Each CrTable In CrTables
            crtableLogoninfo = CrTable.LogOnInfo
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crtableLogoninfo)
        Next
    End Sub

    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Mode = "Basic" Then Me.WindowState = FormWindowState.Maximized
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = My.Settings.FormColour

        ' "MM" gives a two-digit month, so the string passed to CDate is always year-month-01.
        Bulan = Format(Date.Today, "MM")
        Tahun = Format(Date.Today, "yyyy")
        ' Sets the start date to the first day of the current month (Mono's picker parses Text only
        ' in its own display format, so the date is parsed here).
        dtDari.Value = CDate(Tahun & "-" & Bulan & "-01")
        ' Loads the header values once when the form opens. Each preview reloads them through
        ' GET_PARAMETER.
        Call GET_System()
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        ' A ReportType matching no case loads nothing, so cryRpt keeps whatever report it last
        ' held.
        Select Case ReportType
            Case "TBJ JT"
                ' Closing before Load releases the previously loaded document, since cryRpt is
                ' reused for every preview.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Nasabah_JT.rpt")
                ' Filters on the end date only: rows due on or before Sampai with a positive Sisa.
                ' The start date does not limit selection, though it is still passed as the Dari
                ' parameter.
                cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.JT} <= " & CrDateTime(dtSampai.Value.Date()) & _
                            " AND " & _
                            "{TBJ_Nasabah_Q.Sisa}>0"
                Call GET_PARAMETER()
                Call GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "Simpanan Anggota"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptAnggota_Simpanan.rpt")
                ' The IN … TO range includes both ends, selecting transactions from Dari through
                ' Sampai.
                cryRpt.RecordSelectionFormula = "{Anggota_Simpanan.TglTrx} IN " & CrDateTime(dtDari.Value.Date) & " TO " & CrDateTime(dtSampai.Value.Date)
                Call GET_PARAMETER()
                Call GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Penerimaan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Penerimaan_List.rpt")
                cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.Tgl_Simpan} IN " & CrDateTime(dtDari.Value.Date) & " TO " & CrDateTime(dtSampai.Value.Date)
                Call GET_PARAMETER()
                Call GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Penarikan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Penarikan_List.rpt")
                cryRpt.RecordSelectionFormula = "{TBJ_Transaksi.Tgl_Trx} IN " & CrDateTime(dtDari.Value.Date) & " TO " & CrDateTime(dtSampai.Value.Date)
                Call GET_PARAMETER()
                Call GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
        End Select

        ' Runs after ReportSource has been assigned. If the logon call throws, the user is asked
        ' to enter the shown user ID manually.
        If My.Settings.Authentication = "SQL Server Authentication" Then
            Try
                cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
            Catch ex As Exception
                MsgBox("Set Manualy User ID = " & My.Settings.UserID & "", MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Prints one uncollated copy of whatever report cryRpt currently holds. If no preview has
        ' run, that may be none or an earlier one.
        cryRpt.PrintToPrinter(1, False, 1, 0)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnLayout_Click(sender As System.Object, e As EventArgs) Handles btnLayout.Click
        Dim tempProcess As New Process
        Dim ps As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))
        ps.UseShellExecute = True
        ps.WindowStyle = ProcessWindowStyle.Normal
        tempProcess.StartInfo = ps
        tempProcess.Start()
        ' Dispose only releases this process object. The started application keeps running.
        tempProcess.Dispose()
    End Sub
End Class
