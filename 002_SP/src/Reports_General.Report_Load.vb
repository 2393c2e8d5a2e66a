Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Reports_General
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the chosen report on each load. ReportType picks the .rpt file under Report beneath
    ''' the startup folder, and also the screen whose values fill the record filter and parameters.
    ''' Every branch closes and loads before touching formula or parameters, because both belong to
    ''' the loaded file.
    ''' </summary>
    Private Sub Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Height follows the MDI parent's current height on every load, minus a fixed 98. Width is
        ' changed only further down, for landscape reports.
        Me.Height = MDI_Parent.Height - 98
        ' Only Mode "Basic" maximizes; in any other mode the computed size stays.
        If Mode = "Basic" Then
            ' Report_Accounting's print button sets MdiParent only outside Basic mode, so when
            ' opened from there in Basic mode this form is its own top-level window and maximizing
            ' fills the screen. The height computed just above takes effect only once the window
            ' is restored from maximized.
            Me.WindowState = FormWindowState.Maximized
        End If
        ' Runs once per load, before any report is chosen.
        GET_System()
        ' Case labels are compared with ReportType as exact text, so a caller must pass the label
        ' spelled as it stands here. There is no Case Else: an unknown name loads nothing, yet the
        ' code after End Select still runs against cryRpt as it stands.
        Select Case ReportType
            ' Each label below names one layout file and the screen whose controls supply its
            ' filter. A caller sets the shared ReportType and then shows this form. Report_Load is
            ' bound to the Load event, which WinForms raises once per form instance, so calling
            ' Show again on an instance that is already loaded does not rebuild the report for a
            ' new ReportType.
            Case "BS Daftar Nasabah"
                ' The one report document is closed before each Load so it does not carry the
                ' previous report into the new one.
                cryRpt.Close()
                ' The path is StartupPath plus a fixed relative name, so the Report folder and its
                ' subfolders must sit beside the executable. No Try encloses this Select. An
                ' exception from Load, for example for a file that is not there, therefore leaves
                ' the handler at that point, before any binding to the viewer.
                cryRpt.Load(Application.StartupPath & "\Report\rptBS_Nasabah_List.rpt")
                ' chkAktif is read from the BS_Nasabah_List default form instance. The state that
                ' checkbox has at the moment this form loads is the one that decides the filter,
                ' so that screen must still hold the user's choice.
                With BS_Nasabah_List
                    ' Unchecked limits the list to active accounts. When checked, no formula is
                    ' assigned here, so the selection formula saved in the freshly loaded .rpt
                    ' file applies.
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        cryRpt.RecordSelectionFormula = "{BS_Nasabah_Q.Aktif} = True"
                    End If
                End With
                ' The order in each branch is formula and parameters first, then CrDBLogin, then
                ' ReportSource last, so the viewer receives the finished report.
                GET_PARAMETER()
                CrDBLogin()
                ' Every branch binds the same cryRpt object. btnPrint_Click_1 prints it and
                ' btnLayout_Click opens its file, so both buttons act on whichever report this
                ' handler loaded last.
                CR.ReportSource = cryRpt
            Case "BS Transaksi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptBS_Transaksi_List.rpt")
                ' IN #a# TO #b# is inclusive at both ends. .Date drops the time of day from the
                ' pickers. The dates become text in the current culture's format, and the report's
                ' formula parser must read that text as a date.
                cryRpt.RecordSelectionFormula = "{BS_Transaksi.Tgl_Trx} IN " & CrDateTime(BS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(BS_Transaksi_List.dtSampai.Value.Date)
                ' GET_PARAMETER runs first and GET_DATE_PARAMETER second. GET_DATE_PARAMETER looks
                ' up "BS Transaksi" in its own Select and reads the same BS_Transaksi_List pickers
                ' as this formula. For example, dtDari on 1 March and dtSampai on 31 March select
                ' the rows of 1 to 31 March inclusive, and they also set Dari and Sampai to those
                ' two days.
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "BS Transaksi Per Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptBS_Transaksi_Per Nasabah.rpt")
                ' There is only a lower date bound, so every transaction from dtDari onward is
                ' included. Rows with Jurnal_ID '00' are left out. The account number goes through
                ' FormulaText so a quote typed in the box cannot end the string literal early.
                ' This branch calls Refresh and skips GET_PARAMETER.
                cryRpt.RecordSelectionFormula = "{BS_Transaksi.Tgl_Trx} >= " & CrDateTime(BS_Transaksi_Per_Nasabah.dtDari.Value.Date) & "  AND {BS_Nasabah_Q.No_Rek}='" & FormulaText(BS_Transaksi_Per_Nasabah.txtNo_Rek.Text) & "' AND {BS_Transaksi.Jurnal_ID}<>'00'"
                ' This is the only BS branch that calls Refresh. Here it comes right after the
                ' formula is set and before the date parameters are applied.
                cryRpt.Refresh()
                ' GET_DATE_PARAMETER has a case for this label and fills both Dari and Sampai from
                ' BS_Transaksi_Per_Nasabah. The report therefore receives an end date, even though
                ' the formula above bounds only the start.
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header Wilayah.rpt")
                ' The region code comes from Wilayah.KodeWil and is placed inside the quotes as it
                ' stands. The Tgl_Bayar bounds use the PB_Angsuran_List pickers, which are the
                ' same pair GET_DATE_PARAMETER reads for "PB Angsuran Wilayah". The printed period
                ' and the selected payments therefore agree.
                cryRpt.RecordSelectionFormula = "{Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {PIUTANG_B_Header_Q.Tgl_Bayar} IN " & CrDateTime(PB_Angsuran_List.dtDari.Value.Date) & " TO " & CrDateTime(PB_Angsuran_List.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Transaksi Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_List Wilayah.rpt")
                ' Three conditions are joined by AND: journal not '00', the region code, and the
                ' inclusive Tgl_Trx range from KRK_Transaksi_List. Because all are ANDed, the
                ' order in which they are written does not change which rows pass.
                cryRpt.RecordSelectionFormula = " {KRK_Transaksi.Jurnal_ID}<>'00' AND {Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_List.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Transaksi Bunga Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Bunga_List Wilayah.rpt")
                ' Only the four listed transaction type codes are kept. "KRK Bunga" uses the same
                ' four, so a change to the set belongs in both places.
                cryRpt.RecordSelectionFormula = "{Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_List.dtSampai.Value.Date) & " AND ({KRK_Jenis_Trx.Kode}='4001' OR {KRK_Jenis_Trx.Kode}='4002' OR {KRK_Jenis_Trx.Kode}='5001' OR {KRK_Jenis_Trx.Kode}='5002')"
                ' GET_DATE_PARAMETER maps this label to KRK_Transaksi_List, as it does "KRK
                ' Transaksi Wilayah". Both regional KRK reports therefore print the period chosen
                ' on that one screen.
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi Per Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List Wilayah.rpt")
                ' This has the same shape as the regional KRK list: the region code, the inclusive
                ' range from TBS_Transaksi_List, and Jurnal_ID not '00'. Like every regional
                ' branch here, it relies on Wilayah.KodeWil already holding the code chosen before
                ' this form opened.
                cryRpt.RecordSelectionFormula = "{Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Bunga Per Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Bunga_List Wilayah.rpt")
                ' These are the same two codes as "TBS Bunga"; keep the two lists in step.
                cryRpt.RecordSelectionFormula = "{Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND ({TBS_Jenis_Trx.Kode}='4001' OR {TBS_Jenis_Trx.Kode}='4002')"
                ' GET_DATE_PARAMETER reads TBS_Transaksi_List for this label as well. The Dari and
                ' Sampai parameters therefore match the range in the formula above.
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Transaksi Per Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List Wilayah.rpt")
                ' The two CALDATRO regional branches read CALDATRO_Transaksi_List both for the
                ' filter and, through GET_DATE_PARAMETER, for the Dari and Sampai parameters.
                cryRpt.RecordSelectionFormula = "{Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Bunga Per Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Bunga_List Wilayah.rpt")
                ' Unlike the regional CALDATRO transaction list above, this filter has no
                ' Jurnal_ID condition. Rows are kept by region, by date and by the two type codes
                ' only.
                cryRpt.RecordSelectionFormula = "{Wilayah.Kode}='" & Wilayah.KodeWil & "' AND {CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND ({CALDATRO_Jenis_Trx.Kode}='4001' OR {CALDATRO_Jenis_Trx.Kode}='4002')"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi Kolektif"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List_Kolektif.rpt")
                ' This filters on TBS_Transaksi.Kolektor, the collector stored on each
                ' transaction. "TBS Transaksi Per Kolektor" filters on the account's collector in
                ' TBS_Nasabah_Q instead.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_Per_Kolektor.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_Per_Kolektor.dtSampai.Value.Date) & " AND {TBS_Transaksi.Kolektor}='" & FormulaText(TBS_Transaksi_Per_Kolektor.txtKolektor.Text) & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                ' GET_DATE_PARAMETER maps "TBS Transaksi Kolektif" to TBS_Transaksi_Per_Kolektor,
                ' the same screen this formula reads. The collector text is escaped by
                ' FormulaText, so a name containing a quote still forms one literal.
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Rekap Kolektif"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List_Kolektif_Rekap.rpt")
                ' There is no collector condition, so the recap covers every collector in the date
                ' range.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_Per_Kolektor.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_Per_Kolektor.dtSampai.Value.Date) & " AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                ' The recap shares its date source with the Kolektif list above. Both go through
                ' GET_DATE_PARAMETER's cases that read TBS_Transaksi_Per_Kolektor.
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "Surat Pengantar"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Surat_pengantar.rpt")
                ' This report takes its values from GET_PARAMETER_SURAT instead of GET_PARAMETER
                ' and has no record filter.
                GET_PARAMETER_SURAT()
                ' GET_PARAMETER is not called here, so nothing that routine sets reaches this
                ' report. Login and binding follow directly after GET_PARAMETER_SURAT.
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Sektor Kredit"
                ' Report_Accounting's print button sends its "Sektor Kredit" choice here under
                ' this label. This branch sets no selection formula and reads nothing from
                ' Report_Accounting itself, so the rows are decided by the formula saved in the
                ' file.
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\PB_Sektor_Kredit.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "Laporan Kegiatan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Laporan_Kegiatan.rpt")
                ' Single day: only rows whose Tanggal equals the chosen date are kept. No
                ' GET_PARAMETER call is made here.
                cryRpt.RecordSelectionFormula = "{L_K.Tanggal}=" & CrDateTime(Report_Accounting.dtSampai.Value.Date)
                ' Report_Accounting sets dtSampai before it opens this form. If the chosen period
                ' ends on 31 March, only L_K rows dated exactly 31 March are shown, not the whole
                ' period from its start date.
                cryRpt.Refresh()
                CrDBLogin()
                CR.ReportSource = cryRpt
            ' The title "DAFTAR KREDIT" and Status<=1 are set first as defaults. They stay in
            ' force when cboAnggota holds any text other than the three values handled below,
            ' whatever chkLunas says.
            Case "PB Daftar Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List.rpt")
                ' These parameter variables are shared by all branches, so each branch looks them
                ' up again on the newly loaded report. "Judul" must exist as a parameter name in
                ' the .rpt file.
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR KREDIT"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1"
                With PB_Nasabah_List
                    ' Checked chkLunas selects Status<=1 and unchecked selects Status>0. A record
                    ' with Status 1 passes both filters, Status 0 passes only the first, and
                    ' Status 2 only the second. NoAnggota<>0 and NoAnggota=0 split the rows into
                    ' the Anggota and Non Anggota lists.
                    If .chkLunas.CheckState = CheckState.Checked Then
                        If .cboAnggota.Text = "Tampilkan Semua" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR KREDIT"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1"
                        ' Example: with chkLunas checked and "Anggota" chosen, the title is DAFTAR
                        ' KREDIT ANGGOTA. A row with Status 0 and NoAnggota 15 is kept, while a
                        ' row with Status 2, or with NoAnggota 0, is dropped.
                        ElseIf .cboAnggota.Text = "Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR KREDIT ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1 AND {PIUTANG_B_Nasabah_Q.NoAnggota}<>0"
                        ElseIf .cboAnggota.Text = "Non Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR KREDIT NON ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1 AND {PIUTANG_B_Nasabah_Q.NoAnggota}=0"
                        End If
                    Else
                        ' With chkLunas unchecked, "Tampilkan Semua" replaces the default
                        ' Status<=1 with Status>0. A row with Status 0, which the default would
                        ' keep, is now dropped, and rows with Status 2 now appear.
                        If .cboAnggota.Text = "Tampilkan Semua" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR KREDIT"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                        ElseIf .cboAnggota.Text = "Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR KREDIT ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0 AND {PIUTANG_B_Nasabah_Q.NoAnggota}<>0"
                        ' "Non Anggota" keeps rows whose NoAnggota is exactly 0. With the box
                        ' unchecked, the row also needs Status above 0. For example, Status 1 with
                        ' NoAnggota 0 is kept, but Status 0 with NoAnggota 0 is not.
                        ElseIf .cboAnggota.Text = "Non Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR KREDIT NON ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0 AND {PIUTANG_B_Nasabah_Q.NoAnggota}=0"
                        End If
                    End If
                End With
                ' GET_PARAMETER is called only after the title and the formula are final, which is
                ' the same order the other branches use.
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah By Saldo"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Saldo.rpt")
                ' The eight fixed list variants from here on each set a title of their own and
                ' always filter Status>0. None of them reads PB_Nasabah_List's chkLunas or
                ' cboAnggota, so that screen's settings have no effect on these reports.
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR KREDIT BERDASARKAN SALDO"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                ' Status>0 here drops Status 0 rows whatever the screen shows. For example, a row
                ' with Status 0 appears in "PB Daftar Nasabah" when chkLunas is checked, but never
                ' in this list.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Wilayah"
                cryRpt.Close()
                ' This differs from the branch above only in the file and the title text. The
                ' formula holds no region condition, so accounts of every region with Status above
                ' 0 are included.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Wilayah.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR KREDIT BERDASARKAN WILAYAH"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Sektor"
                cryRpt.Close()
                ' There is no sector condition in the formula, so every sector's accounts with
                ' Status above 0 are included. Only the file and the title set this report apart.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Sektor.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR KREDIT BERDASARKAN SEKTOR KREDIT"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Sektor Rekap"
                cryRpt.Close()
                ' The Rekap file uses the same Status>0 filter as its detail counterpart. Only the
                ' layout and the title differ between the two.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Sektor_Rekap.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "REKAP SEKTOR KREDIT"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Alokasi"
                cryRpt.Close()
                ' The allocation pair, detail and Rekap, follows the same pattern: a fixed title,
                ' Status>0, then GET_PARAMETER.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Alokasi.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR KREDIT BERDASARKAN ALOKASI PEMBIAYAAN"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Alokasi Rekap"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Alokasi_Rekap.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "REKAP ALOKASI KREDIT"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Kelompok"
                cryRpt.Close()
                ' The group list, like the other fixed variants, applies no group condition. Every
                ' account with Status above 0 is passed to the layout.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Kelompok.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR KREDIT BERDASARKAN KELOMPOK"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Kelompok Rekap"
                cryRpt.Close()
                ' This is the last of the fixed-title variants. Its title REKAP KELOMPOK KREDIT is
                ' applied before the shared Status>0 filter.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Kelompok_Rekap.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "REKAP KELOMPOK KREDIT"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            ' This uses the same title and filter scheme as "PB Daftar Nasabah", with JAMINAN
            ' titles and defaults set first.
            Case "PB Daftar Jaminan"
                cryRpt.Close()
                ' Jaminan loads its own report file but filters the same PIUTANG_B_Nasabah_Q
                ' fields. The Status and NoAnggota rules therefore match those of "PB Daftar
                ' Nasabah" for every combination of the two controls.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_List_Jaminan.rpt")
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT"
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1"
                ' This reads the same PB_Nasabah_List controls as "PB Daftar Nasabah", so one
                ' setting on that screen drives both lists in the same way.
                With PB_Nasabah_List
                    If .chkLunas.CheckState = CheckState.Checked Then
                        If .cboAnggota.Text = "Tampilkan Semua" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1"
                        ElseIf .cboAnggota.Text = "Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1 AND {PIUTANG_B_Nasabah_Q.NoAnggota}<>0"
                        ' Example: checked with "Non Anggota" gives the title DAFTAR JAMINAN
                        ' KREDIT NON ANGGOTA and keeps rows with Status 0 or 1 and NoAnggota 0.
                        ElseIf .cboAnggota.Text = "Non Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT NON ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1 AND {PIUTANG_B_Nasabah_Q.NoAnggota}=0"
                        End If
                    Else
                        If .cboAnggota.Text = "Tampilkan Semua" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            ' Unchecked "Tampilkan Semua" changes only the status test, to
                            ' Status>0, and keeps the plain title DAFTAR JAMINAN KREDIT.
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                        ElseIf .cboAnggota.Text = "Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0 AND {PIUTANG_B_Nasabah_Q.NoAnggota}<>0"
                        ElseIf .cboAnggota.Text = "Non Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR JAMINAN KREDIT NON ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0 AND {PIUTANG_B_Nasabah_Q.NoAnggota}=0"
                        End If
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            ' Unlike the two lists above, no default is set before the With block. The final Else
            ' of each inner If catches every other combo text, so a title and a formula are always
            ' applied.
            Case "PB Daftar Nominatif"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nominatif.rpt")
                ' Only the parameter collection is read here. Each inner branch looks up Judul
                ' itself, and because every path through the With block ends in one of them, this
                ' report gets a title on every path.
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                With PB_Nasabah_List
                    If .chkLunas.CheckState = CheckState.Checked Then
                        ' "Anggota" is tested first, then "Non Anggota". Any other text, including
                        ' "Tampilkan Semua" or an empty combo, falls through to the Else.
                        If .cboAnggota.Text = "Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR NOMINATIF KREDIT ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1 AND {PIUTANG_B_Nasabah_Q.NoAnggota}<>0"
                        ElseIf .cboAnggota.Text = "Non Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR NOMINATIF KREDIT NON ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1 AND {PIUTANG_B_Nasabah_Q.NoAnggota}=0"
                        Else
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR NOMINATIF KREDIT"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            ' Example: with the box checked and cboAnggota empty, the code ends
                            ' here with DAFTAR NOMINATIF KREDIT and Status<=1. That is the same
                            ' result as choosing "Tampilkan Semua".
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}<=1"
                        End If
                    Else
                        If .cboAnggota.Text = "Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR NOMINATIF KREDIT ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0 AND {PIUTANG_B_Nasabah_Q.NoAnggota}<>0"
                        ElseIf .cboAnggota.Text = "Non Anggota" Then
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR NOMINATIF KREDIT NON ANGGOTA"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0 AND {PIUTANG_B_Nasabah_Q.NoAnggota}=0"
                        Else
                            crParameterFieldLocation = crParameterFieldDefinitions.Item("Judul")
                            crParameterValues = crParameterFieldLocation.CurrentValues
                            crParameterDiscreteValue = New ParameterDiscreteValue
                            crParameterDiscreteValue.Value = "DAFTAR NOMINATIF KREDIT"
                            crParameterValues.Add(crParameterDiscreteValue)
                            crParameterFieldLocation.ApplyCurrentValues(crParameterValues)
                            ' This is the unchecked fallback: Status>0 with no NoAnggota test, so
                            ' members and non-members both appear.
                            cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Status}>0"
                        End If
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Realisasi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Realisasi.rpt")
                ' The three Realisasi cases bound Realisasi with PB_Realisasi's pickers and differ
                ' only in the layout file. GET_DATE_PARAMETER maps all three labels to
                ' PB_Realisasi, so the printed period matches the selected rows in each.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Realisasi}IN " & CrDateTime(PB_Realisasi.dtDari.Value.Date) & " TO " & CrDateTime(PB_Realisasi.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Realisasi Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Realisasi_Kolektor.rpt")
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Realisasi}IN " & CrDateTime(PB_Realisasi.dtDari.Value.Date) & " TO " & CrDateTime(PB_Realisasi.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Realisasi Kolektor Rekap"
                cryRpt.Close()
                ' This is the recap layout. Its filter and parameters are built exactly as in the
                ' two Realisasi branches above.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Realisasi_kolektor_Rekap.rpt")
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Realisasi}IN " & CrDateTime(PB_Realisasi.dtDari.Value.Date) & " TO " & CrDateTime(PB_Realisasi.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Jatuh Tempo"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_JT.rpt")
                ' Selects loans due on or before today, where today is read from the clock when
                ' the form loads, so reopening on a later day widens the list.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.JT} <= " & CrDateTime(Date.Today.Date) & " And {PIUTANG_B_Nasabah_Q.Status}>0"
                ' No date picker is involved, so GET_DATE_PARAMETER is not called and the cut-off
                ' exists only in the formula. For example, a form loaded on 15 May lists loans
                ' with JT up to 15 May and Status above 0.
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header.rpt")
                ' Tgl_Bayar is the field bounded by the range. The three PB Angsuran branches use
                ' identical formulas with PB_Angsuran_List's pickers and differ only in the layout
                ' file loaded.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Header_Q.Tgl_Bayar} IN " & CrDateTime(PB_Angsuran_List.dtDari.Value.Date) & " TO " & CrDateTime(PB_Angsuran_List.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran Rekap Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header_Kolektor_Rekap.rpt")
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Header_Q.Tgl_Bayar} IN " & CrDateTime(PB_Angsuran_List.dtDari.Value.Date) & " TO " & CrDateTime(PB_Angsuran_List.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran Detail Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header_Kolektor.rpt")
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Header_Q.Tgl_Bayar} IN " & CrDateTime(PB_Angsuran_List.dtDari.Value.Date) & " TO " & CrDateTime(PB_Angsuran_List.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran Per Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header Per Nasabah.rpt")
                ' This is the same report file as the next case; only the screen supplying No_Rek
                ' differs.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.No_Rek} = '" & FormulaText(PB_Angsuran_Per_Nasabah.txtNo_Rek.Text) & "'"
                ' There is no date bound and no GET_PARAMETER or GET_DATE_PARAMETER call. Every
                ' payment row for the account number is selected, and Refresh follows the formula
                ' as in the other per-account branches.
                cryRpt.Refresh()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran Per Nasabah From Transaksi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header Per Nasabah.rpt")
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.No_Rek} = '" & FormulaText(PB_Angsuran.txtNo_Rek.Text) & "'"
                cryRpt.Refresh()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Angsuran Per User"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Header Per User.rpt")
                ' The user ID and the range both come from PB_Angsuran_Per_User.
                ' GET_DATE_PARAMETER reads the same form for this label, so the printed period
                ' matches the filter. The user ID is escaped, so a quote in it stays inside the
                ' literal.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Header_Q.User_ID} = '" & FormulaText(PB_Angsuran_Per_User.txtUserID.Text) & "' AND {PIUTANG_B_Header_Q.Tgl_Bayar} IN " & CrDateTime(PB_Angsuran_Per_User.dtDari.Value.Date) & " TO " & CrDateTime(PB_Angsuran_Per_User.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Nasabah Detail"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Nasabah_Detail.rpt")
                ' The account comes from PB_Nasabah's txtNo_Rek, the same box "PB Ilustrasi"
                ' reads. Both reports therefore print the account currently shown on that screen.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.No_Rek} = '" & FormulaText(PB_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            ' Two labels share this case and build the same report, so a caller gets identical
            ' output whichever label it sets.
            Case "PB Tunggakan By No_Rek", "PB Tunggakan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan.rpt")
                ' {@Bulan} names a formula stored in the report file, so renaming it there makes
                ' this selection fail. All six Tunggakan cases use this same filter.
                cryRpt.RecordSelectionFormula = "{@Bulan} > 0 AND {Piutang_B_Tunggakan.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tunggakan By Lama"
                cryRpt.Close()
                ' Only the file differs from the plain Tunggakan list. The same two conditions
                ' decide the rows.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan_ByLama.rpt")
                cryRpt.RecordSelectionFormula = "{@Bulan} > 0 AND {Piutang_B_Tunggakan.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tunggakan By Jumlah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan_ByJumlah.rpt")
                cryRpt.RecordSelectionFormula = "{@Bulan} > 0 AND {Piutang_B_Tunggakan.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tunggakan By Klasifikasi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan_Klasifikasi.rpt")
                cryRpt.RecordSelectionFormula = "{@Bulan} > 0 AND {Piutang_B_Tunggakan.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tunggakan By Wilayah"
                cryRpt.Close()
                ' Although the layout is per region, no Wilayah.KodeWil condition is added, so
                ' arrears from every region appear.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan_Wilayah.rpt")
                cryRpt.RecordSelectionFormula = "{@Bulan} > 0 AND {Piutang_B_Tunggakan.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tunggakan By Kolektor"
                cryRpt.Close()
                ' No collector condition is added here, so every collector's arrears appear in the
                ' layout.
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan_Kolektor.rpt")
                cryRpt.RecordSelectionFormula = "{@Bulan} > 0 AND {Piutang_B_Tunggakan.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tagihan dan Pembayaran"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tunggakan_Bayar.rpt")
                ' With no selection formula set, the one saved in the .rpt file applies.
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB_TB Header"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_TB_Header.rpt")
                ' This filters a date range but does not call GET_DATE_PARAMETER, unlike most
                ' ranged reports here.
                cryRpt.RecordSelectionFormula = "{TB_Header_Q.Tgl_Transaksi} IN " & CrDateTime(TB_Header_List.dtDari.Value.Date) & " TO " & CrDateTime(TB_Header_List.dtSampai.Value.Date)
                ' GET_PARAMETER is the only parameter routine called. The TB_Header_List range
                ' therefore reaches the report only through this formula, not as Dari or Sampai.
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Ilustrasi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Ilustrasi.rpt")
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.No_Rek} = '" & FormulaText(PB_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            ' Both Kaslifikasi labels are matched exactly as written, so a caller must use that
            ' spelling. Neither the summary nor the detail sets a formula, so each file's saved
            ' selection decides the rows.
            Case "PB Kaslifikasi Sumaries"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Klasifikasi.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Kaslifikasi Detail"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Klasifikasi_Detail.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Kaslifikasi Detail Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Klasifikasi_Detail_Wilayah.rpt")
                ' Filters by region only, with no date bound.
                cryRpt.RecordSelectionFormula = "{TBLNasabah.Wil} = '" & Wilayah.KodeWil & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Lunas"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Lunas.rpt")
                ' Last_Trx is the field bounded here, with the range taken from PB_Lunas.
                ' GET_DATE_PARAMETER reads the same pickers for this label.
                cryRpt.RecordSelectionFormula = "{Piutang_B_Lunas.Last_Trx} IN " & CrDateTime(PB_Lunas.dtDari.Value.Date) & " TO " & CrDateTime(PB_Lunas.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Tabungan Wajib"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptPB_Tabungan_Wajib.rpt")
                ' Only accounts whose Tab_Wajib is above zero are listed. A value of 0, or below
                ' 0, is left out.
                cryRpt.RecordSelectionFormula = "{PIUTANG_B_Nasabah_Q.Tab_Wajib}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Bunga Bulanan"
                cryRpt.Close()
                ' No formula is set, so the selection saved in the report file decides the rows.
                ' Only GET_PARAMETER adds anything before login.
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Bunga.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Nasabah_List.rpt")
                With TBS_Nasabah_List
                    ' This reads TBS_Nasabah_List's chkAktif. When it is checked, the saved
                    ' formula in the file applies unchanged.
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' With this formula an inactive account still appears while its balance is
                        ' above zero.
                        cryRpt.RecordSelectionFormula = "{TBS_Nasabah_Q.Aktif} = True OR {TBS_Nasabah_Q.Saldo}>0"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah By Saldo"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Nasabah_List_Saldo.rpt")
                With TBS_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' This follows the same rule as the plain TBS list and is driven by the
                        ' same checkbox on TBS_Nasabah_List.
                        cryRpt.RecordSelectionFormula = "{TBS_Nasabah_Q.Aktif} = True OR {TBS_Nasabah_Q.Saldo}>0"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Nasabah_List_Wilayah.rpt")
                ' This is always applied; this case does not look at chkAktif.
                cryRpt.RecordSelectionFormula = "{TBS_Nasabah_Q.Aktif} = True OR {TBS_Nasabah_Q.Saldo}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Per Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Nasabah_List_Kolektor.rpt")
                With TBS_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' The parentheses keep the OR together. AND binds tighter than OR, so
                        ' without them every active account of any collector would pass, and only
                        ' the balance test would be tied to Kolektor.
                        cryRpt.RecordSelectionFormula = "({TBS_Nasabah_Q.Aktif} = True OR {TBS_Nasabah_Q.Saldo}>0) AND {TBS_Nasabah_Q.Kolektor}='" & Kolektor & "'"
                    Else
                        ' Checked chkAktif drops the activity test and keeps every account of the
                        ' collector. Kolektor here is the shared value set before this form opens,
                        ' not a text box on TBS_Nasabah_List.
                        cryRpt.RecordSelectionFormula = "{TBS_Nasabah_Q.Kolektor}='" & Kolektor & "'"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi"
                cryRpt.Close()
                ' Users of level "Bag. Tabungan" see only their own entries. The report with the
                ' user column is loaded, User_ID is fixed to the logged-in user, and the account
                ' box is ignored.
                If UserLevel = "Bag. Tabungan" Then
                    cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List_WithUser.rpt")
                    ' User_ID is the shared logged-in value. The account number typed on
                    ' TBS_Transaksi_List plays no part at this level, and Jurnal_ID '00' rows are
                    ' still left out.
                    cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND {TBS_Transaksi.User_ID}='" & User_ID & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                    GET_PARAMETER()
                    GET_DATE_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                Else
                    ' An empty account box means all accounts. Both branches load the same report
                    ' file and differ only in the No_Rek condition.
                    If TBS_Transaksi_List.txtNo_Rek.Text = "" Then
                        cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List.rpt")
                        cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                    Else
                        cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List.rpt")
                        ' A box holding only spaces is not equal to "", so it takes this branch
                        ' and filters on No_Rek equal to those spaces. A typed 01'2 becomes
                        ' '01''2' inside the formula.
                        cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND {TBS_Transaksi.No_Rek}='" & FormulaText(TBS_Transaksi_List.txtNo_Rek.Text) & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                    End If
                    ' Both sub-branches meet here, so parameters, login and binding are written
                    ' once for the two No_Rek variants.
                    GET_PARAMETER()
                    GET_DATE_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                End If
            Case "TBS Bunga"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Bunga_List.rpt")
                ' Only transaction type codes 4001 and 4002 are kept. The Jurnal_ID test used in
                ' the transaction lists is not applied here.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND ({TBS_Jenis_Trx.Kode}='4001' OR {TBS_Jenis_Trx.Kode}='4002')"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Bunga Per Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Bunga_List_Kolektor.rpt")
                ' This adds a test of the shared Kolektor value against the account's collector in
                ' TBS_Nasabah_Q to the TBS Bunga filter.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND ({TBS_Jenis_Trx.Kode}='4001' OR {TBS_Jenis_Trx.Kode}='4002') AND {TBS_Nasabah_Q.Kolektor}='" & Kolektor & "'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi Per Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_Per Nasabah.rpt")
                ' There is only a lower date bound, as in the BS per-account branch. dtSampai on
                ' this screen reaches the report only as the Sampai parameter, through
                ' GET_DATE_PARAMETER.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} >= " & CrDateTime(TBS_Transaksi_Per_Nasabah.dtDari.Value.Date) & "  AND {TBS_Nasabah_Q.No_Rek}='" & FormulaText(TBS_Transaksi_Per_Nasabah.txtNo_Rek.Text) & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                cryRpt.Refresh()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi Per User"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List_WithUser.rpt")
                ' The user ID typed on this screen passes through FormulaText, and rows with
                ' Jurnal_ID '00' are left out.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_Per_User.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_Per_User.dtSampai.Value.Date) & " AND {TBS_Transaksi.User_ID}='" & FormulaText(TBS_Transaksi_Per_User.txtUserID.Text) & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi Per Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List_Kolektor.rpt")
                ' Filters on the account's collector in TBS_Nasabah_Q, taking the dates and
                ' collector from the Per_Kolektor screen.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_Per_Kolektor.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_Per_Kolektor.dtSampai.Value.Date) & " AND {TBS_Nasabah_Q.Kolektor}='" & FormulaText(TBS_Transaksi_Per_Kolektor.txtKolektor.Text) & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Transaksi Per Kolektor2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Transaksi_List_Kolektor.rpt")
                ' This uses the same report as above, but the dates come from TBS_Transaksi_List
                ' and the collector from the shared Kolektor value.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Transaksi_List.dtSampai.Value.Date) & " AND {TBS_Nasabah_Q.Kolektor}='" & Kolektor & "' AND {TBS_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Nasabah Detail"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Nasabah_Detail.rpt")
                ' A single account is taken from TBS_Nasabah's txtNo_Rek, with no date bound and
                ' no date parameters.
                cryRpt.RecordSelectionFormula = "{TBS_Nasabah_Q.No_Rek} = '" & FormulaText(TBS_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Baru"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBS_Baru.rpt")
                ' New accounts are found by the exact description 'Saldo Awal'. An opening entry
                ' worded any other way is not counted.
                cryRpt.RecordSelectionFormula = "{TBS_Transaksi.Keterangan} = 'Saldo Awal' AND {TBS_Transaksi.Tgl_Trx} IN " & CrDateTime(TBS_Baru.dtDari.Value.Date) & " TO " & CrDateTime(TBS_Baru.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Daftar Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Nasabah_List.rpt")
                With TBJ_Nasabah_List
                    If .chkLunas.CheckState = CheckState.Unchecked Then
                        ' Unchecked chkLunas keeps only rows with Sisa above zero; checked leaves
                        ' the report's saved formula.
                        cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.Sisa} > 0"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Daftar Nasabah Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Nasabah_List_Wilayah.rpt")
                ' The regional TBJ list always keeps rows with Sisa above zero, whatever
                ' TBJ_Nasabah_List's checkbox shows.
                cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.Sisa} > 0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Beban Bunga"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Bunga.rpt")
                ' Rows come from TBJ_Bunga_Auto within the TBJ_Auto_Bunga_List range.
                ' GET_DATE_PARAMETER's "TBJ Beban Bunga" case reads the same screen.
                cryRpt.RecordSelectionFormula = "{TBJ_Bunga_Auto.Tgl_Trx} IN " & CrDateTime(TBJ_Auto_Bunga_List.dtDari.Value.Date) & " TO " & CrDateTime(TBJ_Auto_Bunga_List.dtSampai.Value.Date)
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Nasabah Detail"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Nasabah_Detail.rpt")
                ' Detail and Detail Back load different files with identical filters, both taken
                ' from TBJ_Nasabah.txtNo_Rek.
                cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.No_Rek} = '" & FormulaText(TBJ_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Nasabah Detail Back"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\rptTBJ_Nasabah_Detail_Back.rpt")
                cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.No_Rek} = '" & FormulaText(TBJ_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Tabel"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Tabel.rpt")
                ' Filters the table by the text in cboJenis, escaped the same way as the account
                ' numbers.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Tabel.Jenis} = '" & FormulaText(CALDATRO_Tabel.cboJenis.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Ilustrasi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\CALDATRO_Ilustrasi.rpt")
                ' CALDATRO_Nasabah's account number drives Ilustrasi, Nasabah Detail and
                ' Sertifikat alike, so all three print the account on that screen.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.No_Rek} = '" & FormulaText(CALDATRO_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Bunga Bulanan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Bunga.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Daftar Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Nasabah_List.rpt")
                With CALDATRO_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' Unchecked keeps Aktif accounts only. Unlike the TBS list, a positive
                        ' balance does not bring an inactive account back in.
                        cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.Aktif} = True"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Daftar Nasabah Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Nasabah_List_Wilayah.rpt")
                ' This is applied every time, without reading chkAktif.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.Aktif} = True"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Nasabah JT"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Nasabah_JT.rpt")
                With CALDATRO_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' Applies only when chkAktif is unchecked: it keeps active accounts with a
                        ' positive balance whose JT is on or before the date GetLastDayOfMonth
                        ' returns for today. Checked leaves the saved formula, with no JT limit
                        ' set from here.
                        cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.Aktif} = True AND {CALDATRO_Nasabah_Q.JT}<= " & CrDateTime(GetLastDayOfMonth(Date.Today.Date)) & " AND {CALDATRO_Nasabah_Q.Saldo}>0"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Daftar Nasabah Per Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Nasabah_List_Kolektor.rpt")
                With CALDATRO_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' Unchecked adds Aktif = True to the collector test. Both conditions are
                        ' joined by AND, so no parentheses are needed, unlike the OR in the TBS
                        ' collector list.
                        cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.Aktif} = True AND {CALDATRO_Nasabah_Q.Kolektor}='" & Kolektor & "'"
                    Else
                        cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.Kolektor}='" & Kolektor & "'"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Transaksi"
                cryRpt.Close()
                ' Same per-user and per-account scheme as "TBS Transaksi".
                If UserLevel = "Bag. Tabungan" Then
                    cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List_WithUser.rpt")
                    ' At the restricted level, User_ID is the shared logged-in value, exactly as
                    ' in "TBS Transaksi".
                    cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Transaksi.User_ID}='" & User_ID & "' AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                    GET_PARAMETER()
                    GET_DATE_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                Else
                    ' An empty account box means all accounts; both branches load the same report
                    ' file.
                    If CALDATRO_Transaksi_List.txtNo_Rek.Text = "" Then
                        cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List.rpt")
                        cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                    Else
                        cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List.rpt")
                        cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Transaksi.No_Rek}='" & FormulaText(CALDATRO_Transaksi_List.txtNo_Rek.Text) & "' AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                    End If
                    GET_PARAMETER()
                    GET_DATE_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                End If
            ' There is no selection formula, but GET_DATE_PARAMETER still runs.
            Case "CALDATRO Tagihan"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Tagihan_List.rpt")
                GET_PARAMETER()
                ' GET_DATE_PARAMETER maps this label to CALDATRO_Transaksi_List. That screen's
                ' pickers reach the report only as Dari and Sampai.
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Bunga"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Bunga_List.rpt")
                ' Interest rows are picked by Jenis = 'Bunga', not by the numeric codes used in
                ' the TBS and KRK interest reports.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Jenis_Trx.Jenis}='Bunga'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Bunga Per Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Bunga_List.rpt")
                ' Same report file as "CALDATRO Bunga", with an added condition on the account's
                ' collector.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Jenis_Trx.Jenis}='Bunga' AND {CALDATRO_Nasabah_Q.Kolektor}='" & Kolektor & "'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Transaksi Per Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_Per Nasabah.rpt")
                ' There is only a lower date bound, as in the TBS per-account branch.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} >= " & CrDateTime(CALDATRO_Transaksi_Per_Nasabah.dtDari.Value.Date) & " AND {CALDATRO_Nasabah_Q.No_Rek}='" & FormulaText(CALDATRO_Transaksi_Per_Nasabah.txtNo_Rek.Text) & "' AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                ' Refresh is followed by GET_DATE_PARAMETER with no GET_PARAMETER call, as in the
                ' other two per-account branches that use only a lower bound.
                cryRpt.Refresh()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Transaksi Per User"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List_WithUser.rpt")
                ' The user ID comes from the Per_User screen and passes through FormulaText. The
                ' restricted-level branch above uses the shared User_ID instead.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_Per_User.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_Per_User.dtSampai.Value.Date) & " AND {CALDATRO_Transaksi.User_ID}='" & FormulaText(CALDATRO_Transaksi_Per_User.txtUserID.Text) & "' AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Transaksi Per Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List_Kolektor.rpt")
                ' This filters on the account's collector in CALDATRO_Nasabah_Q, read from the
                ' Per_Kolektor screen's text box.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_Per_Kolektor.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_Per_Kolektor.dtSampai.Value.Date) & " AND {CALDATRO_Nasabah_Q.Kolektor}='" & FormulaText(CALDATRO_Transaksi_Per_Kolektor.txtKolektor.Text) & "' AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Transaksi Per Kolektor2"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Transaksi_List_Kolektor.rpt")
                ' Kolektor2 uses the shared Kolektor value and CALDATRO_Transaksi_List's range.
                ' GET_DATE_PARAMETER also reads CALDATRO_Transaksi_List for this label.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Transaksi.Tgl_Trx} IN " & CrDateTime(CALDATRO_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(CALDATRO_Transaksi_List.dtSampai.Value.Date) & " AND {CALDATRO_Nasabah_Q.Kolektor}='" & Kolektor & "' AND {CALDATRO_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Nasabah Detail"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Nasabah_Detail.rpt")
                cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.No_Rek} = '" & FormulaText(CALDATRO_Nasabah.txtNo_Rek.Text) & "'"
                ' This per-account branch calls both Refresh and GET_PARAMETER, in that order, and
                ' passes no date parameters.
                cryRpt.Refresh()
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Sertifikat"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\CALDATRO\rptCALDATRO_Sertifikat.rpt")
                cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.No_Rek} = '" & FormulaText(CALDATRO_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Daftar Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Nasabah_List.rpt")
                With KRK_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' Unchecked chkAktif keeps only Aktif accounts, and checked leaves the
                        ' saved formula. The regional KRK list below follows the same checkbox.
                        cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.Aktif} = True"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Daftar Nasabah Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Nasabah_List_Wilayah.rpt")
                With KRK_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.Aktif} = True"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Nasabah JT"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Nasabah_JT.rpt")
                With KRK_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' Unlike the CALDATRO JT list, no balance condition is added. Any active
                        ' account whose JT falls on or before the GetLastDayOfMonth result for
                        ' today is listed.
                        cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.Aktif} = True AND {KRK_Nasabah_Q.JT}<=" & CrDateTime(GetLastDayOfMonth(Date.Today.Date))
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Nasabah Over Limit"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Nasabah_Over.rpt")
                With KRK_Nasabah_List
                    If .chkAktif.CheckState = CheckState.Unchecked Then
                        ' Over limit means Limit strictly below Saldo. A Limit of 10,000,000 with
                        ' Saldo 10,000,000 is not listed; Saldo 10,000,001 is.
                        cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.Aktif} = True AND {KRK_Nasabah_Q.Limit}<{KRK_Nasabah_Q.Saldo}"
                    End If
                End With
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Transaksi"
                cryRpt.Close()
                ' Same per-user and per-account scheme as "TBS Transaksi".
                If UserLevel = "Bag. Tabungan" Then
                    cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_List_WithUser.rpt")
                    ' This is the restricted-level filter with the shared User_ID, as in the TBS
                    ' and CALDATRO transaction lists.
                    cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_List.dtSampai.Value.Date) & " AND {KRK_Transaksi.User_ID}='" & User_ID & "' AND {KRK_Transaksi.Jurnal_ID}<>'00'"
                    GET_PARAMETER()
                    GET_DATE_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                Else
                    If KRK_Transaksi_List.txtNo_Rek.Text = "" Then
                        cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_List.rpt")
                        cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_List.dtSampai.Value.Date) & " AND {KRK_Transaksi.Jurnal_ID}<>'00'"
                    Else
                        cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_List.rpt")
                        ' The account filter goes through FormulaText. For example, No_Rek typed
                        ' as 01'2 becomes '01''2' in the formula.
                        cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_List.dtSampai.Value.Date) & " AND {KRK_Transaksi.No_Rek}='" & FormulaText(KRK_Transaksi_List.txtNo_Rek.Text) & "' AND {KRK_Transaksi.Jurnal_ID}<>'00'"
                    End If
                    GET_PARAMETER()
                    GET_DATE_PARAMETER()
                    CrDBLogin()
                    CR.ReportSource = cryRpt
                End If
            Case "KRK Bunga"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Bunga_List.rpt")
                ' Same four codes as "KRK Transaksi Bunga Wilayah"; keep the two in step.
                cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_List.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_List.dtSampai.Value.Date) & " AND ({KRK_Jenis_Trx.Kode}='4001' OR {KRK_Jenis_Trx.Kode}='4002' OR {KRK_Jenis_Trx.Kode}='5001' OR {KRK_Jenis_Trx.Kode}='5002')"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Transaksi Per Nasabah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_Per Nasabah.rpt")
                ' Both date bounds apply. Unlike the TBS and CALDATRO per-account reports, rows with
                ' Jurnal_ID '00' are kept here.
                cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_Per_Nasabah.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_Per_Nasabah.dtSampai.Value.Date) & " AND {KRK_Nasabah_Q.No_Rek}='" & FormulaText(KRK_Transaksi_Per_Nasabah.txtNo_Rek.Text) & "'"
                cryRpt.Refresh()
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Rekening Koran"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_Per Nasabah.rpt")
                ' Same report file as "KRK Transaksi Per Nasabah", fed from the KRK_Rekening_Koran
                ' screen.
                cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Rekening_Koran.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Rekening_Koran.dtSampai.Value.Date) & " AND {KRK_Nasabah_Q.No_Rek}='" & FormulaText(KRK_Rekening_Koran.txtNo_Rek.Text) & "'"
                ' Refresh is followed by GET_PARAMETER and GET_DATE_PARAMETER. GET_DATE_PARAMETER
                ' has its own "KRK Rekening Koran" case reading this screen, so the parameters
                ' match the filter.
                cryRpt.Refresh()
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Transaksi Per User"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Transaksi_List_WithUser.rpt")
                ' This is the per-user KRK list. The typed user ID is escaped, and journal '00'
                ' rows are left out.
                cryRpt.RecordSelectionFormula = "{KRK_Transaksi.Tgl_Trx} IN " & CrDateTime(KRK_Transaksi_Per_User.dtDari.Value.Date) & " TO " & CrDateTime(KRK_Transaksi_Per_User.dtSampai.Value.Date) & " AND {KRK_Transaksi.User_ID}='" & FormulaText(KRK_Transaksi_Per_User.txtUserID.Text) & "' AND {KRK_Transaksi.Jurnal_ID}<>'00'"
                GET_PARAMETER()
                GET_DATE_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Nasabah Detail"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\KRK\rptKRK_Nasabah_Detail.rpt")
                ' A single KRK account is taken from KRK_Nasabah, with no date bound.
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.No_Rek} = '" & FormulaText(KRK_Nasabah.txtNo_Rek.Text) & "'"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            ' Both labels set the Sampai parameter from Periodic_Daftar_Nasabah. Only the periodic
            ' label adds a selection formula, so "Daftar Anggota" keeps the formula saved in
            ' rptAnggota.rpt.
            Case "Daftar Anggota Periodic", "Daftar Anggota"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptAnggota.rpt")

                ' The date goes both to the report parameter "Sampai" and into the selection
                ' formula below, each read from the same picker, so the parameter and the rows use
                ' one cut-off date.
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                ' The Periodic branches set their parameters here instead of through
                ' GET_DATE_PARAMETER, which has no case for these labels. "Sampai" must exist in
                ' each of these files.
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    ' Example: a cut-off picker showing 30 June at 16:00 passes 30 June at 00:00
                    ' to Sampai.
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' Keeps members registered on or before the cut-off date, inclusive (the periodic list only).
                If ReportType = "Daftar Anggota Periodic" Then cryRpt.RecordSelectionFormula = "{Anggota_Daftar_Q.TglRegistrasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Daftar Nasabah Periodic"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptKRK_Nasabah_List.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' Saldo<>0 keeps negative as well as positive balances.
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.Tgl_Buka} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {KRK_Nasabah_Q.Saldo}<>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "KRK Daftar Nominatif"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptKRK_Nominatif.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' Besides the open date and a nonzero balance, each row's KRK_Transaksi_Periodic
                ' date must lie between Dari and Sampai inclusive. Rows outside that span are
                ' dropped.
                cryRpt.RecordSelectionFormula = "{KRK_Nasabah_Q.Tgl_Buka} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {KRK_Nasabah_Q.Saldo}<>0 AND {KRK_Transaksi_Periodic.Tgl_Trx} IN " & CrDateTime(Periodic_Daftar_Nasabah.dtDari.Value.Date) & " TO " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date)
                ' Only Sampai is applied as a parameter here, even though the formula also uses
                ' dtDari. Dari reaches the rows only through the formula.
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' Keeps loans realized on or before the cut-off with Sisa above zero. The
                ' following five Periodic PB cases use this same formula with different report
                ' layouts.
                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic Per Tanggal"
                cryRpt.Close()
                ' Per Tanggal and the cases after it repeat the Sampai parameter block unchanged,
                ' and only the Load path varies.
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List_Tanggal.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic Per Jenis"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List_Jenis.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic Per Alokasi"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List_Alokasi.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic Per Sektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List_Sektor.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic Per Kelompok"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List_Kelompok.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "PB Daftar Nasabah Periodic Per Kolektor"
                cryRpt.Close()
                ' Per Kolektor adds no collector condition, so every collector's loans that pass
                ' the cut-off and Sisa test appear.
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptPB_Nasabah_List_Kolektor.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                cryRpt.RecordSelectionFormula = "{Piutang_B_Nasabah_Q.Realisasi} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {Piutang_B_Nasabah_Q.Sisa}>0"
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "CALDATRO Daftar Nasabah Periodic"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptCALDATRO_Nasabah_List.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' Keeps accounts opened on or before the cut-off with a balance above zero.
                cryRpt.RecordSelectionFormula = "{CALDATRO_Nasabah_Q.Tgl_Buka} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {CALDATRO_Nasabah_Q.Saldo}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBJ Daftar Nasabah Periodic"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBJ_Nasabah_List.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' TBJ periodic rows need Tgl_Simpan on or before the cut-off and Sisa above zero.
                ' A Sisa of 0 or below is left out.
                cryRpt.RecordSelectionFormula = "{TBJ_Nasabah_Q.Tgl_Simpan} <= " & CrDateTime(Periodic_Daftar_Nasabah.dtSampai.Value.Date) & " AND {TBJ_Nasabah_Q.Sisa}>0"

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Periodic"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBS_Nasabah_List.rpt")

                ' Only the Dari and Sampai parameters are set. With no selection formula here, any
                ' date filtering is left to the report file. The next four TBS Periodic cases
                ' follow the same pattern.
                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    ' Example: Dari of 1 January and Sampai of 31 March reach the report as those
                    ' two days at 00:00. Which rows they select depends on how the file uses them.
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Periodic Kolektor"
                cryRpt.Close()
                ' This recap and the three list files after it take the same two parameters from
                ' Periodic_Daftar_Nasabah and set no formula.
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBS_Nasabah_Rekap_Kolektor.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Periodic Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBS_Nasabah_Rekap_Wilayah.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Periodic List Kolektor"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBS_Nasabah_List_Kolektor.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Periodic List Wilayah"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBS_Nasabah_List_Wilayah.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "TBS Daftar Nasabah Periodic List Jenis"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Periodic\rptTBS_Nasabah_List_Jenis.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = Periodic_Daftar_Nasabah.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "Daftar Aktiva"
                cryRpt.Close()
                ' No formula and no date are set, so Daftar Aktiva relies on the saved file plus
                ' GET_PARAMETER.
                cryRpt.Load(Application.StartupPath & "\Report\Aktiva_Daftar.rpt")
                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
            Case "Penyusutan Aktiva"
                cryRpt.Close()
                cryRpt.Load(Application.StartupPath & "\Report\Aktiva_Penyusutan.rpt")

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Dari")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    ' Penyusutan reads AktivaPenyusutan_List for both parameters, not the Periodic
                    ' screen used by the cases above.
                    .Value = AktivaPenyusutan_List.dtDari.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                crParameterFieldDefinitions = cryRpt.DataDefinition.ParameterFields
                crParameterFieldLocation = crParameterFieldDefinitions.Item("Sampai")
                crParameterValues = crParameterFieldLocation.CurrentValues
                crParameterDiscreteValue = New ParameterDiscreteValue
                With crParameterDiscreteValue
                    .Value = AktivaPenyusutan_List.dtSampai.Value.Date
                End With
                crParameterValues.Add(crParameterDiscreteValue)
                crParameterFieldLocation.ApplyCurrentValues(crParameterValues)

                ' The parameters and the formula read the same two pickers. Change them together
                ' so the printed period and the selected rows agree.
                cryRpt.RecordSelectionFormula = "{Aktiva_Penyusutan.Tanggal} IN " & CrDateTime(AktivaPenyusutan_List.dtDari.Value.Date) & " TO " & CrDateTime(AktivaPenyusutan_List.dtSampai.Value.Date)

                GET_PARAMETER()
                CrDBLogin()
                CR.ReportSource = cryRpt
        End Select

        ' Only landscape reports are widened; portrait reports keep the form's current width. For
        ' example, with a working area 1280 wide and a parent 1280 wide, the form becomes 980. A
        ' working area exactly 1024 wide is not greater than 1024, so the form becomes the parent
        ' width minus 20.
        If cryRpt.PrintOptions.PaperOrientation = PaperOrientation.Landscape Then
            ' PaperOrientation is read from the report just loaded, so the width follows each
            ' file's page setting. If no Case matched, the document as it stood decides.
            If Screen.PrimaryScreen.WorkingArea.Width > 1024 Then
                Me.Width = MDI_Parent.Width - 300
            Else
                Me.Width = MDI_Parent.Width - 20
            End If
        End If
        ' In the Crystal viewer, 1 selects fit to page width rather than a percentage.
        CR.Zoom(1)

        ' This runs after every branch has already called CrDBLogin and bound the report. The
        ' setting is compared as exact text. A failure only shows a message, and the form still
        ' opens.
        If My.Settings.Authentication = "SQL Server Authentication" Then
            ' My.Settings supplies the authentication mode, the user ID and the password. Any
            ' other mode text skips this block entirely.
            Try
                ' SetDatabaseLogon applies the saved user ID and password to the report's database
                ' connections. It runs as a second step, after CrDBLogin.
                cryRpt.SetDatabaseLogon(My.Settings.UserID, My.Settings.Password)
            Catch ex As Exception
                ' The message shows the user ID and the exception text but not the password.
                MsgBox("Set Manualy User ID = " & My.Settings.UserID & " ERROR LOGIN ODBC " & ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Prepares text for a single-quoted string in a Crystal formula. Nothing becomes an empty
    ''' string. Each single quote is doubled, so AB'12 becomes AB''12 and stays one literal inside
    ''' '...'.
    ''' </summary>
    Private Shared Function FormulaText(ByVal value As String) As String
        ' The function is Shared, so it reads no form state. Every branch that wraps typed text in
        ' quotes passes that text through here.
        If value Is Nothing Then
            Return ""
        End If
        ' Only the single quote is changed. An empty box yields '', which matches only empty
        ' fields rather than all rows.
        Return value.Replace("'", "''")
    End Function

End Class
