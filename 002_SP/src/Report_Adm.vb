' Shows one of many Crystal Reports documents in this viewer form, picked by the shared ReportType
' label. On load it reads the company header from the System table. For the matching label it then
' closes the previous document, loads a template file and filters it to one record keyed by text
' from another open form. It fills named parameters, logs the tables in and hands the document to
' the viewer CR. Parameter filling, table logon and database logon all act on the shared report
' object cryRpt, so each step assumes a template has already been loaded into it. Two buttons
' close the form or open the current template file in its default program.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Public Class Report_Adm

    ''' <summary>
    ''' Set by the caller before the form loads. Only the "Data Nasabah" case reads it, as the
    ''' customer key in the record filter.
    ''' </summary>
    Public No_ID As String
#Region "Proses Cetak"
    'Get Parameter data
    Sub GET_PARAMETER()
        ' Fills the parameters of the template currently loaded in cryRpt, so it must run after
        ' cryRpt.Load. Each block below follows one pattern: look up a parameter by name, take its
        ' current value collection, add one discrete value and apply the collection back to the
        ' field. The loaded template therefore needs a parameter of every name used here.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        ' This runs first so that Dalsatro, BH, Alamat and Telpon hold the current System row when
        ' they are pushed below.
        GET_System()

        ' Dalsatro receives the NamaPerusahaan column of the System row, or "-" if reading that
        ' row failed.
        crParameterFieldLocation = crParameterFieldDefinitions("Dalsatro")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Dalsatro
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' BH, Alamat and Telpon take the Unit, Alamat and Tlp columns in the same way.
        crParameterFieldLocation = crParameterFieldDefinitions("BH")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = BH
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Alamat")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Alamat
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Telpon")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Telpon
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' Lokasi, Ketua, Sekretaris and Kabag_Kredit are shared variables that this class reads
        ' but never assigns, so the report prints whatever they hold at load time.
        crParameterFieldLocation = crParameterFieldDefinitions("Lokasi")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Lokasi
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Ketua")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Ketua
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("Sekretaris")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = Sekretaris
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        ' Only the warning-letter template gets four extra parameters; every other ReportType
        ' stops after Sekretaris.
        Select Case ReportType
            Case "PB Peringatan"
                crParameterFieldLocation = crParameterFieldDefinitions("Kabag_Kredit")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = Kabag_Kredit
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Pokok")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                ' Pokok, Bunga and Denda are read from the PB_Peringatan form's text boxes at this
                ' moment and reach the report as the typed strings, with no number parsing.
                crParameterDiscreteValue.Value = PB_Peringatan.txtPokok.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Bunga")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = PB_Peringatan.txtBunga.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldLocation = crParameterFieldDefinitions("Denda")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = PB_Peringatan.txtDenda.Text
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        End Select
    End Sub

    ''' <summary>
    ''' Adds the penalty settings to the agreement templates. Report_Load calls it only for
    ''' "Perjanjian Kredit", "Perjanjian Kredit2" and "Perjanjian KRK", each time right after
    ''' GET_PARAMETER.
    ''' </summary>
    Sub GET_PARAMETER_Perjanjian()

        ' Refetching the collection lets this method work even when GET_PARAMETER has not just run
        ' on the same template.
        crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields

        crParameterFieldLocation = crParameterFieldDefinitions("Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        ' Here Denda comes from application settings, unlike the warning letter, where it comes
        ' from a text box.
        crParameterDiscreteValue.Value = My.Settings.PB_Denda
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

        crParameterFieldLocation = crParameterFieldDefinitions("P_Denda")
        crParameterValues = crParameterFieldLocation.CurrentValues
        crParameterDiscreteValue = New ParameterDiscreteValue
        crParameterDiscreteValue.Value = My.Settings.PB_Perhitungan_Denda
        crParameterValues.Add(crParameterDiscreteValue)
        crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
    End Sub
#End Region
#Region "Login DB"
    ''' <summary>
    ''' Loads the company header into the shared Dalsatro, BH, Alamat and Telpon, which
    ''' GET_PARAMETER then pushes into each template.
    ''' </summary>
    Sub GET_System()
        cmdSystem = New SqlCommand
        With cmdSystem
            ' The connection is opened and the reader created outside the Try, so a connection or
            ' query failure escapes to the caller instead of producing the "-" defaults.
            .Connection = CONN.Open
            ' Five columns are selected, but only the first four are read below.
            .CommandText = "SELECT (NamaPerusahaan),(Unit),(Alamat),(Tlp),(Promo) FROM System"
        End With
        Reader = cmdSystem.ExecuteReader

        Try
            ' With several rows the last one wins. With no rows the four variables keep whatever
            ' they held before, since nothing resets them.
            While Reader.Read
                ' CStr throws on a database null, which lands in the Catch. For example, a NULL
                ' Tlp sets all four values to "-", including the three already read successfully.
                Dalsatro = CStr((Reader.GetValue(0)))
                BH = CStr((Reader.GetValue(1)))
                Alamat = CStr((Reader.GetValue(2)))
                Telpon = CStr((Reader.GetValue(3)))
            End While

        Catch ex As Exception
            Dalsatro = "-"
            BH = "-"
            Alamat = "-"
            Telpon = "-"
            CONN.Close()


        End Try
        ' Runs after the Catch as well, so the connection is closed on both paths.
        CONN.Close()
    End Sub
    ''' <summary>
    ''' Gives every table of the loaded template the same user ID, password and CRQE connection
    ''' type, replacing each table's stored logon. The loop walks cryRpt.Database.Tables, so a
    ''' template must already be loaded. Report_Load calls CrDBLogin, not this method.
    ''' </summary>
    Sub Login_DB()
        ' untuk Login Database
        With crConnectionInfo
            .UserID = "Admin"
            .Password = "<password>"
            .Type = ConnectionInfoType.CRQE
        End With

        CrTables = cryRpt.Database.Tables
        For Each CrTable In CrTables
            ' Mengganti nilai variabel crtablelogoninfo yang berada pada
            crtableLogoninfo = CrTable.LogOnInfo
            ' The new connection info reaches the table only through ApplyLogOnInfo, which is why
            ' that call follows the assignment.
            crtableLogoninfo.ConnectionInfo = crConnectionInfo
            CrTable.ApplyLogOnInfo(crtableLogoninfo)

            'Mengaplikasi penggantian tersebut
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Turns any text into a quoted literal for a record selection formula. It wraps the value in
    ''' single quotes and doubles each embedded quote, so 12'3 becomes '12''3' and cannot end the
    ''' literal early. A Nothing value is treated as empty text.
    ''' </summary>
    Private Function FormulaString(ByVal value As String) As String
        Return "'" & If(value, String.Empty).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Builds the requested report when the form opens. The window is maximized only in "Basic"
    ''' mode, then the header row is read and a single ReportType case prepares cryRpt.
    ''' </summary>
    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Mode = "Basic" Then
            Me.WindowState = FormWindowState.Maximized

        End If
        ' Fills Dalsatro, BH, Alamat and Telpon before any template is chosen. GET_PARAMETER reads
        ' the System row again on its own.
        GET_System()
        ' The cases fall into groups by the form that supplies the key. "Data Nasabah" uses No_ID.
        ' Permohonan and the labels ending in 2 use Administrasi_Kredit.txtNo_Reg. "PB Peringatan"
        ' uses its own form. The plain PB labels use PB_Nasabah.txtNo_Rek, and the KRK labels use
        ' KRK_Nasabah.txtNo_Rek. If ReportType matches no label, nothing is loaded and the viewer
        ' is not given a new source.
        Select Case ReportType
            Case "Data Nasabah"
                ' cryRpt is shared and may still hold the last report shown, so it is closed
                ' before the new template is loaded into it.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptNasabah.rpt")
                ' The filter matches a single key value. For example, a No_ID of A'1 gives
                ' {TBLNasabah.No_ID} = 'A''1'.
                cryRpt.RecordSelectionFormula = "{TBLNasabah.No_ID} = " + FormulaString(No_ID)
                ' Parameters and logon are set before the viewer gets the document, so the first
                ' rendering already has header values and database access.
                GET_PARAMETER()
                Call CrDBLogin()
                ' Assigning ReportSource last hands the viewer a fully configured document.
                CR.ReportSource = cryRpt

            Case "Permohonan Kredit"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Permohonan.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "PB Peringatan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB Peringatan.rpt")
                ' This template is filtered on the arrears table Piutang_B_Tunggakan by the
                ' account typed on the PB_Peringatan form. That same form also supplies the Pokok,
                ' Bunga and Denda parameters.
                cryRpt.RecordSelectionFormula = "{Piutang_B_Tunggakan.No_Rek} = " + FormulaString(PB_Peringatan.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Perjanjian Jaminan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Perjanjian Jaminan.rpt")
                ' The plain PB labels all filter Piutang_B_Nasabah_Q by the account number on
                ' PB_Nasabah and differ only in template file.
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Perjanjian Kredit"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Perjanjian.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                ' The agreement templates also need the penalty parameters, pushed after the
                ' shared header parameters.
                GET_PARAMETER_Perjanjian()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Pengakuan Hutang"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Pengakuan Hutang.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Kuasa Menjual"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Kuasa Menjual.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Surat Persetujuan dan Kuasa Menjual"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Persetujuan dan Kuasa Menjual.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Surat Jaminan / Kuasa"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Jaminan Kuasa.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "FEO"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\FEO.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Bukti Serah Terima Jaminan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Bukti Serah Terima Jaminan.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Lain-Lain"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\PB\Lain-Lain.rpt")
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.No_Rek} = " + FormulaString(PB_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Perjanjian Jaminan2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Perjanjian Jaminan.rpt")
                ' The labels ending in 2 use the Administrasi folder's templates and filter
                ' Administrasi_Kredit by its registration number instead of an account number.
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Perjanjian Kredit2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Perjanjian.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                GET_PARAMETER_Perjanjian()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Pengakuan Hutang2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Pengakuan Hutang.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Kuasa Menjual2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Kuasa Menjual.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Surat Persetujuan dan Kuasa Menjual2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Persetujuan dan Kuasa Menjual.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Surat Jaminan / Kuasa2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Jaminan Kuasa.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "FEO2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\FEO.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Bukti Serah Terima Jaminan2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Bukti Serah Terima Jaminan.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Lain-Lain2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\Administrasi\Lain-Lain.rpt")
                cryRpt.RecordSelectionFormula = "{Administrasi_Kredit.No_Reg} = " + FormulaString(Administrasi_Kredit.txtNo_Reg.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Perjanjian Jaminan KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Perjanjian Jaminan.rpt")
                ' The KRK labels load from the KRK folder and filter KRK_Nasabah_Q by the account
                ' number on the KRK_Nasabah form.
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Perjanjian KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Perjanjian.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                GET_PARAMETER_Perjanjian()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Pengakuan Hutang KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Pengakuan Hutang.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Kuasa Menjual KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Kuasa Menjual.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Surat Persetujuan dan Kuasa Menjual KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Persetujuan dan Kuasa Menjual.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Surat Jaminan / Kuasa KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Jaminan Kuasa.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "FEO KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\FEO.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Bukti Serah Terima Jaminan KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Bukti Serah Terima Jaminan.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt

            Case "Lain-Lain KRK"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Adm\KRK\Lain-Lain.rpt")
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = " + FormulaString(KRK_Nasabah.txtNo_Rek.Text)
                GET_PARAMETER()
                Call CrDBLogin()
                CR.ReportSource = cryRpt
        End Select

        ' Runs after the Select for whatever document cryRpt now holds. If no case matched, that
        ' is still the previously loaded report.
        If My.Settings.Authentication = "SQL Server Authentication" Then
            Try
                ' Sets the configured SQL Server credentials on the document's tables, on top of
                ' the logon CrDBLogin applied.
                cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)

            Catch ex As Exception
                ' A failure is only reported with the user ID, and the form stays open showing the
                ' report as far as it was configured.
                MsgBox("Set Manualy User ID = " & My.Settings.UserID & "", MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub

    Private Sub btnTutup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutup.Click
        ' Closing the form leaves cryRpt loaded, and the next Report_Load closes it before loading
        ' another template.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the template file of the report now shown in whatever program the shell associates
    ''' with .rpt files.
    ''' </summary>
    Private Sub btnLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayout.Click
        Dim app As New Process
        Dim info As New ProcessStartInfo(Replace(cryRpt.FileName, "rassdk://", ""))

        info.UseShellExecute = True
        info.WindowStyle = ProcessWindowStyle.Normal

        app.StartInfo = info
        app.Start()
        ' Disposing releases only this Process object; the program it started keeps running.
        app.Dispose()
    End Sub
End Class
